''' <summary>
''' 印刷ダイアログ: printer, paper, range, side and offset; raises OutputClick for Print, Preview
''' and File. (Outline; filled in by the printing work.)
''' </summary>
Public Class FrmPrintDialog
    Inherits LibControl.CsForm

    Public Event OutputClick(ByVal e As Report.OutputEventArgs)

    Public Property ShowFileButton() As Boolean
    Public Property ShowPreviewButton() As Boolean
    Public Property PrintDataCount() As Integer
    Public Property CurrentPrintDataIndex() As Integer

    Public Sub AddPaper(ByVal ParamArray papers As LibCommon.Report.ReportPaperType())
    End Sub

    Public Overloads Function ShowDialog(ByVal showRange As Boolean, ByVal isTestPrint As Boolean, ByVal title As String) As DialogResult
        Return MyBase.ShowDialog()
    End Function
End Class
