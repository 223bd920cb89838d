Imports HagakiSeikyusho
Imports LibCommon
Imports LibCommon.Report

''' <summary>
''' The print dialog, the postcard printing handler (A5 one a page, A4 two a sheet, test print one
''' record) and the postcard view's paging. Dialogs are answered from a timer (DialogAnswerer).
''' </summary>
Public Class PrintTests
    Implements IDisposable

    Public Sub New()
        StartFresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    ''' <summary>Chooses range, side, paper and offset on the dialog, then clicks the button.</summary>
    Private Shared Function Answer(ByVal f As Form, ByVal range As String, ByVal from As Integer, ByVal [to] As Integer,
                                   ByVal side As String, ByVal paperIndex As Integer, ByVal button As String) As Boolean
        If Not TypeOf f Is FrmPrintDialog Then Return False
        If range <> "" Then Find(Of RadioButton)(f, range).Checked = True
        If from > 0 Then
            Find(Of NumericUpDown)(f, "nudFrom").Value = from
            Find(Of NumericUpDown)(f, "nudTo").Value = [to]
        End If
        If side <> "" Then Find(Of RadioButton)(f, side).Checked = True
        Find(Of ComboBox)(f, "cboPaper").SelectedIndex = paperIndex
        f.BeginInvoke(New MethodInvoker(AddressOf Find(Of Button)(f, button).PerformClick))
        Return True
    End Function

    <Theory>
    <InlineData("rdoAll", 0, 0, "rdoBoth", 0, False, 0, 4, 3, 1, False)>
    <InlineData("rdoCurrent", 0, 0, "rdoAtena", 1, False, 2, 2, 1, 4, True)>
    <InlineData("rdoRange", 4, 2, "rdoNaiyo", 1, False, 1, 3, 2, 4, True)>
    <InlineData("", 0, 0, "", 0, True, 0, 0, 3, 1, False)>
    Public Sub OutputClickCarriesTheChoicesIntoPrinterSettings(ByVal range As String, ByVal from As Integer, ByVal [to] As Integer,
            ByVal side As String, ByVal paperIndex As Integer, ByVal isTestPrint As Boolean,
            ByVal startIndex As Integer, ByVal endIndex As Integer, ByVal kind As Integer, ByVal paperCd As Integer, ByVal landscape As Boolean)
        Dim got As Report.OutputEventArgs = Nothing
        Using dlg As New FrmPrintDialog(), answerer As New DialogAnswerer(
                Function(f)
                    If TypeOf f Is FrmPrintDialog Then
                        Find(Of NumericUpDown)(f, "nudOffsetX").Value = 3
                        Find(Of NumericUpDown)(f, "nudOffsetY").Value = -2
                    End If
                    Return Answer(f, range, from, [to], side, paperIndex, "cmdPrint")
                End Function)
            dlg.AddPaper(ReportPaperType.A4Tate, ReportPaperType.A5Yoko)
            dlg.PrintDataCount = 5
            dlg.CurrentPrintDataIndex = 2
            AddHandler dlg.OutputClick, Sub(e)
                                            got = e
                                            e.PrintDialog.DialogResult = DialogResult.OK
                                        End Sub

            Assert.Equal(DialogResult.OK, dlg.ShowDialog(True, isTestPrint, String.Empty))
            Assert.Empty(answerer.Messages)
            Assert.Same(dlg, got.PrintDialog)
            Assert.Equal(Report.OutputEventArgs.OutputType.Print, got.OutputKbn)
            Dim ps As CsPrinterSettings = got.PrinterSettings
            Assert.Equal(New Drawing.Printing.PrinterSettings().PrinterName, ps.PrinterName)
            Assert.Equal(startIndex, ps.PrintStartIndex)
            Assert.Equal(endIndex, ps.PrintEndIndex)
            Assert.Equal(CType(kind, CsPrinterSettings.PrintKindType), ps.PrintKind)
            Assert.Equal(paperCd, ps.ReportPaperCd)
            Assert.Equal(If(paperCd = ReportPaperType.A4Tate, Drawing.Printing.PaperKind.A4, Drawing.Printing.PaperKind.A5),
                         ps.DefaultPageSettings.PaperSize.Kind)
            Assert.Equal(landscape, ps.DefaultPageSettings.Landscape)
            Assert.Equal(New Point(3, -2), ps.OffsetMargin)
        End Using
    End Sub

    <Theory>
    <InlineData("cmdCancel", DialogResult.Cancel, -1)>
    <InlineData("cmdPreview", DialogResult.OK, Report.OutputEventArgs.OutputType.Preview)>
    <InlineData("cmdFile", DialogResult.OK, Report.OutputEventArgs.OutputType.File)>
    Public Sub EachButtonRaisesItsOutputAndCancelRaisesNone(ByVal button As String, ByVal result As DialogResult, ByVal outputKbn As Integer)
        Dim kinds As New List(Of Integer)
        Dim rangeShown As Boolean = True
        Using dlg As New FrmPrintDialog(), answerer As New DialogAnswerer(
                Function(f)
                    If TypeOf f Is FrmPrintDialog Then rangeShown = Find(Of GroupBox)(f, "grpRange").Visible OrElse Find(Of GroupBox)(f, "grpKind").Visible
                    Return Answer(f, "", 0, 0, "", 0, button)
                End Function)
            dlg.AddPaper(ReportPaperType.A4Yoko)
            AddHandler dlg.OutputClick, Sub(e)
                                            kinds.Add(e.OutputKbn)
                                            e.PrintDialog.DialogResult = DialogResult.OK
                                        End Sub

            Assert.Equal(result, dlg.ShowDialog(False, False, String.Empty))
            Assert.Equal(If(outputKbn < 0, New Integer() {}, New Integer() {outputKbn}), kinds.ToArray())
            ' Without the range (the left-out list) the dialog hides the range and the side.
            Assert.False(rangeShown)
        End Using
    End Sub

End Class
