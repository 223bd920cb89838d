Imports System.Text.RegularExpressions
Imports HagakiSeikyusho
Imports LibCommon
Imports LibCommon.Report
Imports DataDynamics.ActiveReports

''' <summary>
''' The print dialog, the postcard printing handler (A5 one a page, A4 two a sheet, test print one
''' record) and the postcard view's paging. Dialogs are answered from a timer (DialogAnswerer).
''' </summary>
Public Class PrintTests
    Implements IDisposable

    ''' <summary>
    ''' Setting.User.Instance and the ini are static and shared with ProgramTests. Each test
    ''' therefore starts from the shipped ini and an empty user.
    ''' </summary>
    Public Sub New()
        StartFresh()
    End Sub

    ''' <summary>
    ''' Holds nothing to release; the constructor's reset prepares the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    ''' <summary>Chooses range, side, paper and offset on the dialog, then clicks the button.</summary>
    Private Shared Function Answer(ByVal f As Form, ByVal range As String, ByVal from As Integer, ByVal [to] As Integer,
                                   ByVal side As String, ByVal paperIndex As Integer, ByVal button As String) As Boolean
        ' Returns False for any other form, so DialogAnswerer goes on to its timeout handling. An
        ' empty range or side, or a from of zero, leaves the dialog's own choice.
        If Not TypeOf f Is FrmPrintDialog Then Return False
        If range <> "" Then Find(Of RadioButton)(f, range).Checked = True
        If from > 0 Then
            ' From and to are set only together, and only when a range is given.
            Find(Of NumericUpDown)(f, "nudFrom").Value = from
            Find(Of NumericUpDown)(f, "nudTo").Value = [to]
        End If
        If side <> "" Then Find(Of RadioButton)(f, side).Checked = True
        ' The paper index counts the entries added with AddPaper, in the order they were added.
        Find(Of ComboBox)(f, "cboPaper").SelectedIndex = paperIndex
        ' A dialog the click leaves open (the handler failed) is cancelled, so the test fails
        ' instead of waiting for it.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            Try
                                                Find(Of Button)(f, button).PerformClick()
                                            Finally
                                                If f.DialogResult = DialogResult.None Then f.DialogResult = DialogResult.Cancel
                                            End Try
                                        End Sub))
        ' True tells DialogAnswerer this form is dealt with, so it is not visited again.
        Return True
    End Function

    ''' <summary>
    ''' Worked rows. The current record (index 2) prints from 2 to 2, address side only, kind 1, on
    ''' the second paper (code 4, landscape). The range 4 to 2 comes out as 1 to 3: the ends are
    ''' swapped and made zero-based. The test print ignores range and side and prints index 0, both
    ''' sides.
    ''' </summary>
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
                        ' The offsets are set on every visit, before Answer clicks, and must come
                        ' back as OffsetMargin (3, -2).
                        Find(Of NumericUpDown)(f, "nudOffsetX").Value = 3
                        Find(Of NumericUpDown)(f, "nudOffsetY").Value = -2
                    End If
                    Return Answer(f, range, from, [to], side, paperIndex, "cmdPrint")
                End Function)
            ' Two papers are added, so index 0 is A4 upright and index 1 is A5 landscape.
            dlg.AddPaper(ReportPaperType.A4Tate, ReportPaperType.A5Yoko)
            dlg.PrintDataCount = 5
            dlg.CurrentPrintDataIndex = 2
            ' Records the arguments and closes the dialog with OK, so ShowDialog can return.
            AddHandler dlg.OutputClick, Sub(e)
                                            got = e
                                            e.PrintDialog.DialogResult = DialogResult.OK
                                        End Sub

            ' The first argument True shows the range and side groups; the next test passes False
            ' and expects them hidden.
            Assert.Equal(DialogResult.OK, dlg.ShowDialog(True, isTestPrint, String.Empty))
            ' An empty list means no message box appeared and no form was cancelled on timeout.
            Assert.Empty(answerer.Messages)
            Assert.Same(dlg, got.PrintDialog)
            Assert.Equal(Report.OutputEventArgs.OutputType.Print, got.OutputKbn)
            Dim ps As CsPrinterSettings = got.PrinterSettings
            ' The chosen printer must be the machine's default, which a new PrinterSettings
            ' reports.
            Assert.Equal(New Drawing.Printing.PrinterSettings().PrinterName, ps.PrinterName)
            Assert.Equal(startIndex, ps.PrintStartIndex)
            Assert.Equal(endIndex, ps.PrintEndIndex)
            Assert.Equal(CType(kind, CsPrinterSettings.PrintKindType), ps.PrintKind)
            Assert.Equal(paperCd, ps.ReportPaperCd)
            ' The A4 upright code gives A4 paper; the other paper in these rows gives A5.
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
                    ' The groups' visibility is read on the first visit, before the click, and
                    ' either visible group makes the check fail.
                    If TypeOf f Is FrmPrintDialog Then rangeShown = Find(Of GroupBox)(f, "grpRange").Visible OrElse Find(Of GroupBox)(f, "grpKind").Visible
                    Return Answer(f, "", 0, 0, "", 0, button)
                End Function)
            dlg.AddPaper(ReportPaperType.A4Yoko)
            AddHandler dlg.OutputClick, Sub(e)
                                            kinds.Add(e.OutputKbn)
                                            e.PrintDialog.DialogResult = DialogResult.OK
                                        End Sub

            Assert.Equal(result, dlg.ShowDialog(False, False, String.Empty))
            ' Cancel raises nothing; each other button raises exactly one output of its own kind.
            Assert.Equal(If(outputKbn < 0, New Integer() {}, New Integer() {outputKbn}), kinds.ToArray())
            ' Without the range (the left-out list) the dialog hides the range and the side.
            Assert.False(rangeShown)
        End Using
    End Sub

    ''' <summary>Print data of count cards; card k is for customer "得意先k".</summary>
    Private Shared Function MakeData(ByVal count As Integer) As DsReport
        ' Each k from 3 to count copies record 1: its customer, its header and its body rows, all
        ' under key and customer code k. The sample's own records come first, and a count of 2 or
        ' less adds none.
        Dim ds As DsReport = DsReport.CreateDumyData(3)
        For k As Integer = 3 To count
            Dim tok As DsReport.TokRow = ds.Tok.NewTokRow()
            tok.ItemArray = ds.Tok(0).ItemArray
            tok.TokCd = k.ToString()
            ds.Tok.AddTokRow(tok)
            Dim hed As DsReport.HedRow = ds.Hed.NewHedRow()
            hed.ItemArray = ds.Hed(0).ItemArray
            hed.KeyNo = k
            hed.TokCd = k.ToString()
            ds.Hed.AddHedRow(hed)
            ' ToArray takes the matching rows before the loop adds copies, so the table is not
            ' changed while it is being enumerated.
            For Each body As DsReport.BodyRow In ds.Body.Rows.Cast(Of DsReport.BodyRow)().Where(Function(b) b.KeyNo = 1).ToArray()
                Dim copy As DsReport.BodyRow = ds.Body.NewBodyRow()
                copy.ItemArray = body.ItemArray
                copy.KeyNo = k
                ds.Body.AddBodyRow(copy)
            Next
        Next
        ' Every customer, the sample ones included, is named by the prefix plus its code, which is
        ' what Cards looks for.
        For Each tok As DsReport.TokRow In ds.Tok
            tok.TokNm1 = "得意先" & tok.TokCd
        Next
        ' Leaves the data set with no pending row changes after all the edits.
        ds.AcceptChanges()
        Return ds
    End Function

    ''' <summary>The cards (customer numbers) drawn on a page, as "2,3".</summary>
    Private Shared Function Cards(ByVal page As Document.Page) As String
        ' Collects each number that follows the customer prefix in any text of the page, removes
        ' repeats, and sorts them as strings, e.g. "2,3". String order matches number order only
        ' while codes are single digits.
        Return String.Join(",", page.Items.OfType(Of Document.PageText)().
            SelectMany(Function(t) Regex.Matches(t.Text, "得意先(\d+)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value)).
            Distinct().OrderBy(Function(c) c))
    End Function

    ''' <summary>
    ''' Pages are joined with "|". So "2,3|2,3|4|4" is an address sheet and a content sheet for
    ''' cards 2 and 3, then the same for card 4 alone.
    ''' </summary>
    Private Shared Function Cards(ByVal doc As Document.Document) As String
        Return String.Join("|", doc.Pages.Select(Function(p) Cards(p)))
    End Function

    ''' <summary>
    ''' The handler's pages for a range, side and paper (A4縦 or A5横 for the upright designs),
    ''' through Preview: one card a page on A5, two a sheet on A4 (address sheet, then content
    ''' sheet), and only the first card for the test print.
    ''' </summary>
    <Theory>
    <InlineData(1, "rdoRange", 2, 4, "rdoBoth", False, "2|2|3|3|4|4", 5.84)>
    <InlineData(1, "rdoRange", 2, 4, "rdoNaiyo", False, "2|3|4", 5.84)>
    <InlineData(0, "rdoRange", 2, 4, "rdoBoth", False, "2,3|2,3|4|4", 11.69)>
    <InlineData(0, "rdoAll", 0, 0, "rdoAtena", False, "1,2|3,4|5", 11.69)>
    <InlineData(0, "rdoCurrent", 0, 0, "rdoBoth", False, "3|3", 11.69)>
    <InlineData(1, "", 0, 0, "", True, "1|1", 5.84)>
    <InlineData(0, "", 0, 0, "", True, "1|1", 11.69)>
    Public Sub HandlerMakesOneCardAPageOnA5AndTwoASheetOnA4(ByVal paperIndex As Integer, ByVal range As String, ByVal from As Integer, ByVal [to] As Integer,
                                                           ByVal side As String, ByVal isTestPrint As Boolean, ByVal expected As String, ByVal pageHeight As Single)
        ' Worked rows. On A5, range 2 to 4 with both sides gives an address page and a content
        ' page per card: six pages, 5.84 inches high. On A4 the same range pairs cards 2 and 3 on
        ' one sheet per side, on pages 11.69 inches high. "All" with the address side only gives
        ' three A4 sheets holding 1,2, 3,4 and 5.
        ChooseDesigns(1, 1)
        Dim usr As HagakiSeikyusho.Setting.User = HagakiSeikyusho.Setting.User.Instance
        usr.ReportSetting = New ReportSetting()
        Dim mng As New Report.ReportHagakiManager With {
            .ReportSetting = usr.ReportSetting, .TestPrint = isTestPrint, .PrintData = MakeData(5), .CurrentPrintDataIndex = If(isTestPrint, -1, 2)}
        Dim pages As String = Nothing
        Dim heights As New List(Of Single)
        Using answerer As New DialogAnswerer(
                Function(f)
                    ' The preview is found by its type name. Its document is read here and the
                    ' form closed, which ends the modal preview so Print can return.
                    If f.GetType().Name = "FrmPreview" Then
                        Dim doc As Document.Document = Find(Of Viewer.Viewer)(f, "Viewer1").Document
                        pages = Cards(doc)
                        heights.AddRange(doc.Pages.Select(Function(p) p.Height))
                        f.Close()
                        Return True
                    End If
                    Return Answer(f, range, from, [to], side, paperIndex, "cmdPreview")
                End Function)
            ' Print returns only after the answerer has answered the dialog and closed the
            ' preview.
            Assert.True(mng.Print(usr.LayoutAtena, usr.LayoutNaiyo, True))
            Assert.Empty(answerer.Messages)
        End Using
        Assert.Equal(expected, pages)
        ' Page heights are compared to two decimal places.
        Assert.All(heights, Sub(h) Assert.Equal(pageHeight, h, 2))
    End Sub

    ''' <summary>
    ''' 印刷 in the postcard view for a print-billing customer asks the customer service first: the
    ''' stand-in answers no print points left, so it says so, prints nothing and keeps the dialog
    ''' open, and the main window shows the points read back.
    ''' </summary>
    <Fact>
    Public Sub PrintForABillingCustomerWithoutPointsIsRefused()
        ChooseDesigns(1, 1)
        HagakiSeikyusho.Setting.User.Instance.ReportSetting = New ReportSetting()
        HagakiSeikyusho.Setting.User.Instance.ReportData = MakeData(2)
        ' Returns Nothing when another process already answers on the port. Only a listener
        ' started here is closed in Finally.
        Dim listener As Net.HttpListener = StartCustomerService()
        Dim dialogResult As DialogResult = DialogResult.None
        Try
            Using menu As FrmMenu = NewMenu(), answerer As New DialogAnswerer(
                    Function(f)
                        ' The print dialog's result is captured when it closes; a handler that
                        ' fails leaves Cancel, because Answer sets it.
                        If TypeOf f Is FrmPrintDialog Then AddHandler f.FormClosed, Sub() dialogResult = f.DialogResult
                        ' Print every record, both sides, on the second paper.
                        Return Answer(f, "rdoAll", 0, 0, "rdoBoth", 1, "cmdPrint")
                    End Function)
                ' Goes straight to the postcard view step.
                ShowStep(menu, "cmdNaviDisp")
                Find(Of Button)(CurrentStep(menu), "cmdPrint").PerformClick()

                ' Exactly one message box is expected: the points message, with nothing printed
                ' before it.
                Assert.Equal(New String() {"プリントポイント(pp)が足りません。 " & vbCrLf & "弊社オンラインストアより、ppをご購入下さい。"}, answerer.Messages.ToArray())
                Assert.Equal(DialogResult.Cancel, dialogResult)
                Assert.Contains("：0pp", Find(Of Windows.Forms.Label)(menu, "lblPrintPoint").Text)
            End Using
        Finally
            If listener IsNot Nothing Then listener.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The postcard view: first, previous, next, last and a typed page (clamped to the cards; text
    ''' that is no number puts the current page back) show that card on both sides.
    ''' </summary>
    <Theory>
    <InlineData("cmdNext", "2/5", "2")>
    <InlineData("cmdLast", "5/5", "5")>
    <InlineData("cmdLast btnPrev", "4/5", "4")>
    <InlineData("cmdNext cmdNext btnFirst", "1/5", "1")>
    <InlineData("btnPrev", "1/5", "1")>
    <InlineData("cmdLast cmdNext", "5/5", "5")>
    <InlineData("=3", "3/5", "3")>
    <InlineData("=9", "5/5", "5")>
    <InlineData("=0", "1/5", "1")>
    <InlineData("cmdNext =abc", "2/5", "2")>
    Public Sub PostcardViewPagesThroughTheCards(ByVal clicks As String, ByVal pageText As String, ByVal card As String)
        ' Clicks are space-separated toolbar item names, or "=n" to type n into the page box and
        ' press Enter. Worked cases: "=9" with five cards shows 5/5 and "=0" shows 1/5. btnPrev on
        ' the first card and cmdNext on the last both stay put.
        ChooseDesigns(1, 1)
        HagakiSeikyusho.Setting.User.Instance.ReportSetting = New ReportSetting()
        HagakiSeikyusho.Setting.User.Instance.ReportData = MakeData(5)
        Using frm As New FrmNaviHagakiDisp()
            frm.Show()
            ' DoEvents lets the form finish loading before the toolbar is read.
            Application.DoEvents()
            Dim bar As ToolStrip = Find(Of ToolStrip)(frm, "ToolStrip1")
            Dim page As ToolStripTextBox = DirectCast(bar.Items("txtPage"), ToolStripTextBox)
            ' Spaces are removed before comparing, so only the numbers and the slash count.
            Assert.Equal("1/5", page.Text.Replace(" ", ""))
            For Each click As String In clicks.Split(" "c)
                If click.StartsWith("=") Then
                    page.Text = click.Substring(1)
                    ' The ToolStripTextBox has no way to simulate a key, so Control.OnKeyDown is
                    ' invoked by reflection on its inner TextBox with Enter.
                    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                        Invoke(page.TextBox, New Object() {New KeyEventArgs(Keys.Enter)})
                Else
                    bar.Items(click).PerformClick()
                End If
            Next

            Assert.Equal(pageText, page.Text.Replace(" ", ""))
            ' Both viewers must show the same single card, so the address and content sides move
            ' together.
            Assert.Equal(card, Cards(Find(Of Viewer.Viewer)(frm, "viwAtena").Document))
            Assert.Equal(card, Cards(Find(Of Viewer.Viewer)(frm, "viwNaiyo").Document))
        End Using
    End Sub

End Class
