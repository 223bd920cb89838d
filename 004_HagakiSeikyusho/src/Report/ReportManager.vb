' Prints the exclusion list report through the shared print dialog. PrintJogaiList stores its data
' set and report setting in _args and hooks Output to OutputClick. Output reads them back by
' position, so the two must stay in that order.
Option Explicit On 

Imports LibReport
Imports LibCommon
Imports LibCommon.Constant
Imports LibCommon.Tool
Imports LibControl
Imports DataDynamics.ActiveReports.Document

Namespace Report
Public Class ReportManager
    Inherits ReportManagerBase

    Private _args() As Object
    Public Sub PrintJogaiList(ByVal customer As WebService.Customer, ByVal dsNotPrn As LibCommon.Report.DsReport, ByVal rptSetting As LibCommon.ReportSetting)
        Me._args = New Object() {dsNotPrn, rptSetting}
        ' Only A4 landscape is offered and the file button is hidden; Using disposes the dialog
        ' whatever it returns.
        Using rptDlg As New FrmPrintDialog()
            rptDlg.AddPaper(LibCommon.Report.ReportPaperType.A4Yoko)
            rptDlg.ShowFileButton = False
            AddHandler rptDlg.OutputClick, AddressOf Output
            If rptDlg.ShowDialog(False, False, String.Empty) = DialogResult.Cancel Then
                Return
            End If
        End Using

    End Sub

    Private Sub Output(ByVal e As OutputEventArgs)
        Dim dsJogaiCstm As LibCommon.Report.DsReport = DirectCast(Me._args(0), LibCommon.Report.DsReport)
        Dim rptSetting As LibCommon.ReportSetting = DirectCast(Me._args(1), LibCommon.ReportSetting)
        Using rpt As DataDynamics.ActiveReports.ActiveReport = New LibReport.RptJogaiList(dsJogaiCstm, rptSetting)
            ' Applies the dialog's printer, paper and offset before Run, so the report is laid out
            ' for them.
            Me.SetReportSetting(rpt, e.PrinterSettings)
            rpt.Document.Name = My.Application.Info.Title
            rpt.Run()

            ' Print and Preview both end by closing the dialog with OK, while File throws before
            ' that point.
            Select Case e.OutputKbn
                Case OutputEventArgs.OutputType.Print
                    rpt.Document.Print(False, True, False)
                Case OutputEventArgs.OutputType.Preview
                    Using frm As New LibReport.FrmPreview(rpt)
                        frm.ShowDialog()
                    End Using
                Case OutputEventArgs.OutputType.File
                    Throw New NotSupportedException("除外リストのファイル出力はサポートしていません。")
            End Select

            e.PrintDialog.DialogResult = Windows.Forms.DialogResult.OK
        End Using
    End Sub

End Class

End Namespace
