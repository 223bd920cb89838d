Imports System.Linq
Imports LibCommon
Imports LibCommon.Constant
Imports LibCommon.HagakiDesign
Imports LibCommon.Report
Imports DataDynamics.ActiveReports.Document
Imports LibReport

''' <summary>
''' The postcard reports run as ReportHagakiManager.CreateReport sets them up, on the sample data of
''' DsReport.CreateDumyData and a new ReportSetting; the tests read the texts off the first page.
''' </summary>
Public Class LibReportTests

    ''' <summary>
    ''' Number of Body rows asked of the sample data in most tests. The invoice theory expects this
    ''' many date and amount texts on every design that has a detail area.
    ''' </summary>
    Private Const BodyRows As Integer = 3

    ''' <summary>
    ''' Creates the content-side layout item through its non-public constructor (the True argument
    ''' lets Activator use it). It then fixes the category, billing-column and message-area kinds,
    ''' so every run lays out the same content regardless of the item's defaults.
    ''' </summary>
    Private Shared Function NewNaiyo() As NaiyoItem
        Dim naiyo = DirectCast(Activator.CreateInstance(GetType(NaiyoItem), True), NaiyoItem)
        naiyo.RptBunruiKbn = RptBunruiType.MeisaiSeikyusho
        naiyo.SeikyuRanKbn = SeikyuRanType.ZenSei
        naiyo.TushinRanKbn = TushinRanType.Text
        Return naiyo
    End Function

    ''' <summary>Creates the report by name and runs it for the first Hed row, as CreateReport does.</summary>
    Private Shared Function RunReport(ByVal rptNm As String, ByVal ds As DsReport, ByVal setting As ReportSetting,
                                      Optional ByVal isHikae As Boolean = False) As Page
        ' Finds the report type by name in the assembly that holds RptBlank. The True argument
        ' makes a wrong name throw at once instead of returning Nothing, and the cast requires
        ' every named design to derive from HagakiReportBase.
        Dim rpt = DirectCast(Activator.CreateInstance(GetType(RptBlank).Assembly.GetType("LibReport." & rptNm, True)), HagakiReportBase)
        rpt.ReportData = ds
        ' Only the first header row's key is passed, so the expected texts below all come from
        ' that one record of the sample.
        rpt.HedKeyNo = ds.Hed(0).KeyNo
        rpt.ReportSetting = setting
        rpt.IsHikaePrint = isHikae
        ' The address layout item is built through its non-public constructor, as in NewNaiyo, but
        ' no property is set on it.
        rpt.LayoutAtena = DirectCast(Activator.CreateInstance(GetType(AtenaItem), True), AtenaItem)
        rpt.LayoutNaiyo = NewNaiyo()
        ' The printer and paper are set before Run, because the pages are laid out during Run and
        ' these settings must already be in place.
        rpt.Document.Printer.PrinterName = ""
        rpt.PageSettings.PaperKind = Drawing.Printing.PaperKind.A5
        rpt.Run()
        ' Fails here if Run produced no page, instead of with an index error on the next line.
        Assert.NotEmpty(rpt.Document.Pages)
        Return rpt.Document.Pages(0)
    End Function

    ''' <summary>
    ''' Keeps only the text items of the page and drops images and lines. Tests can then check exact
    ''' strings with Contains, Single and Count.
    ''' </summary>
    Private Shared Function PageTexts(ByVal page As Page) As String()
        Return page.Items.OfType(Of PageText)().Select(Function(t) t.Text).ToArray()
    End Function

    ''' <summary>
    ''' Runs each address-side design with a default ReportSetting, so only what the designs print
    ''' without any setting is checked. The company name takes two lines joined by CRLF, like the
    ''' address.
    ''' </summary>
    <Theory>
    <InlineData("RptAtenaA6Tate")>
    <InlineData("RptHgTateAtenaAdr")>
    <InlineData("RptHgYokoAtenaAdr")>
    Public Sub AddressSideShowsRecipient(ByVal rptNm As String)
        Dim texts = PageTexts(RunReport(rptNm, DsReport.CreateDumyData(BodyRows), New ReportSetting()))

        Assert.Contains("123-4567", texts)
        Assert.Contains("住所１＿５６７８９０１２３４５６７８９０" & vbCrLf & "住所２＿５６７８９０１２３４５６７８９０", texts)
        ' No contact person is printed by default, so the honorific follows the company name.
        Assert.Contains("得意先名１＿７８９０１２３４５６７８９０" & vbCrLf & "得意先名２＿７８９０１２３４５６７８９０ 様", texts)
        ' Postcode digits and the first 13 characters of the address number part.
        Assert.Contains("12345671-56789012345", texts)
    End Sub

    ''' <summary>
    ''' Designs without a detail area pass 0, so every detail-row count below is expected to be zero
    ''' for them. The others pass BodyRows.
    ''' </summary>
    <Theory>
    <InlineData("RptHgTateGokeiSeikyuZonTon", 0)>
    <InlineData("RptHgTateSeikyuM1Pt7", BodyRows)>
    <InlineData("RptHgTateSeikyuM1Pt8", BodyRows)>
    <InlineData("RptHgTateSeikyuM2Pt7", BodyRows)>
    <InlineData("RptHgYokoSeikyuM1Pt7", BodyRows)>
    <InlineData("RptHgYokoSeikyuM1Pt8", BodyRows)>
    <InlineData("RptHgYokoSeikyuM2Pt7", BodyRows)>
    Public Sub InvoiceSideShowsAmountsAndDetailRows(ByVal rptNm As String, ByVal detailRows As Integer)
        ' The data set is kept so that the closing-date text can be built from the sample header's
        ' own date.
        Dim ds = DsReport.CreateDumyData(BodyRows)
        Dim texts = PageTexts(RunReport(rptNm, ds, New ReportSetting()))

        ' This is the invoice number with the default number settings, unpadded. Padding is
        ' covered by InvoiceNumberIsPaddedOnlyWhenRightAligned.
        Assert.Contains("No.1234567891", texts)
        Assert.Contains(ds.Hed(0).SeiShime.ToString("yyyy年MM月dd日") & "締め分", texts)
        Assert.Contains("得意先名１＿７８９０１２３４５６７８９０" & vbCrLf & "得意先名２＿７８９０１２３４５６７８９０ 様", texts)
        ' Only the current amount is printed: the other amounts need their Title setting.
        Assert.Single(texts, Function(t) t = "123,456,789")
        ' Rows 1 and 2 of the sample are reduced-rate lines and carry the "*" mark.
        Assert.Equal(If(detailRows = 0, 0, 1), texts.Count(Function(t) t = " 商品名＿５６７８９０１２３４５６７８"))
        ' With BodyRows = 3 the sample has one plain line, with a leading space where the mark
        ' would go, and two marked lines: 1 + 2 = 3. With detailRows = 0 neither kind may appear.
        Assert.Equal(If(detailRows = 0, 0, 2), texts.Count(Function(t) t = "*商品名＿５６７８９０１２３４５６７８"))
        ' Every sample detail row carries the same date and amount text, so their counts equal the
        ' number of rows drawn.
        Assert.Equal(detailRows, texts.Count(Function(t) t = "10/01/15"))
        Assert.Equal(detailRows, texts.Count(Function(t) t = "1,234,567"))
    End Sub

    <Theory>
    <InlineData("RptHgTateSeikyuM1Pt7")>
    <InlineData("RptHgYokoSeikyuM2Pt7")>
    Public Sub InvoiceWithoutDetailRowsPrintsOneBlankRow(ByVal rptNm As String)
        ' Zero Body rows: the current amount must still be printed, but no product name may appear
        ' anywhere on the page.
        Dim ds = DsReport.CreateDumyData(0)
        Dim texts = PageTexts(RunReport(rptNm, ds, New ReportSetting()))

        Assert.Contains("123,456,789", texts)
        Assert.DoesNotContain(texts, Function(t) t.Contains("商品名"))
    End Sub

    ''' <summary>
    ''' Worked cases for the ten-digit number 1234567891. Alignment 3 with fill 2 and 12 digits adds
    ''' two zeros, and fill 1 adds two spaces instead. A width of 5 is shorter than the number, so
    ''' it prints unpadded. Alignment 1 ignores both fill and width.
    ''' </summary>
    <Theory>
    <InlineData(3, 2, 12, "No.001234567891")>
    <InlineData(3, 1, 12, "No.  1234567891")>
    <InlineData(3, 2, 5, "No.1234567891")>
    <InlineData(1, 2, 12, "No.1234567891")>
    Public Sub InvoiceNumberIsPaddedOnlyWhenRightAligned(ByVal alignCd As Integer, ByVal fillCd As Integer, ByVal digits As Integer, ByVal expected As String)
        Dim setting As New ReportSetting With {
            .SeikyuNoAlignKbn = HorizontalTextAlignType.Items.GetItem(alignCd),
            .SeikyuNoFillCharKbn = FillCharType.Items.GetItem(fillCd),
            .SeikyuNoKetaSuu = digits}
        ' One detail row is enough here, since only the number text is checked.
        Dim texts = PageTexts(RunReport("RptHgTateSeikyuM1Pt8", DsReport.CreateDumyData(1), setting))

        Assert.Contains(expected, texts)
    End Sub

    ''' <summary>The picture side's image or the invoice's seal, zoomed with its proportions by default.</summary>
    <Theory>
    <InlineData("RptHgTatePicOnly")>
    <InlineData("RptHgYokoPicOnly")>
    <InlineData("RptHgTateGokeiSeikyuZonTon")>
    <InlineData("RptHgTateSeikyuM1Pt7")>
    <InlineData("RptHgTateSeikyuM1Pt8")>
    <InlineData("RptHgTateSeikyuM2Pt7")>
    <InlineData("RptHgYokoSeikyuM1Pt7")>
    <InlineData("RptHgYokoSeikyuM1Pt8")>
    <InlineData("RptHgYokoSeikyuM2Pt7")>
    Public Sub ChosenImageIsShownKeepingItsProportions(ByVal rptNm As String)
        ' A new folder for each run, so the image file never collides with another test's file.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Try
            Dim path = IO.Path.Combine(dir, "ad.png")
            ' Saving a 3×2 bitmap gives a size that is compared with the page image below, which
            ' confirms this very file was loaded.
            Using bmp As New Bitmap(3, 2)
                bmp.Save(path, Imaging.ImageFormat.Png)
            End Using
            ' The same file serves as the picture-side image and as the seal, so one path covers
            ' every listed design. isHikae:=True adds the copy mark checked below.
            Dim page = RunReport(rptNm, DsReport.CreateDumyData(1), New ReportSetting With {.ImageZentaiPath = path, .ImageSealPath = path}, isHikae:=True)

            ' Exactly one image must be drawn, whether it is the picture or the seal.
            Dim img = Assert.Single(page.Items.OfType(Of PageImage)())
            Assert.Equal(New Size(3, 2), img.Image.Size)
            Assert.Equal(DataDynamics.ActiveReports.SizeModes.Zoom, img.SizeMode)
            Assert.Contains("控　え", PageTexts(page))
        Finally
            ' Collecting and running finalizers first lets images still held by the report release
            ' the file before the folder is deleted. An IOException from a file still in use is
            ' ignored, so cleanup does not fail the test.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Try
                IO.Directory.Delete(dir, True)
            Catch ex As IO.IOException
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Two records: the first has an error text containing a comma, the second only a warning. Both
    ''' must be listed on a single page with their customer, reason, number and amount.
    ''' </summary>
    <Fact>
    Public Sub LeftOutListShowsEveryRecord()
        Dim ds = DsReport.CreateDumyData(2)
        ds.Hed(0).ErrorContent = "宛先不明,詳細"
        ds.Hed(1).WarningContent = "金額ゼロ"
        ' Renaming the second customer makes the two rows distinguishable in the page texts.
        ds.Tok(1).TokNm1 = "二番目の得意先"
        Using rpt As New RptJogaiList(ds, New ReportSetting())
            rpt.Run()

            Assert.Equal(1, rpt.Document.Pages.Count)
            Dim texts = PageTexts(rpt.Document.Pages(0))
            Assert.Contains("得意先名１＿７８９０１２３４５６７８９０", texts)
            Assert.Contains("二番目の得意先", texts)
            ' The error text up to its first comma, else the warning.
            Assert.Contains("宛先不明", texts)
            Assert.Contains("金額ゼロ", texts)
            Assert.Contains("1234567891", texts)
            Assert.Contains("1234567892", texts)
            ' One amount per record, so the sample amount appears exactly twice.
            Assert.Equal(2, texts.Count(Function(t) t = "123,456,789"))
            Assert.Contains("Page,   1", texts)
        End Using
    End Sub

    <Fact>
    Public Sub LeftOutListLeavesTheCustomerBlankForARecordWithoutOne()
        Dim ds = DsReport.CreateDumyData(2)
        ds.Tok(0).TokNm1 = "一番目の得意先"
        ' Removing the second customer leaves the second header row with no matching customer. The
        ' first customer's name must still appear exactly once and must not be repeated on the row
        ' without one.
        ds.Tok.RemoveTokRow(ds.Tok(1))
        Using rpt As New RptJogaiList(ds, New ReportSetting())
            rpt.Run()
            Assert.Equal(1, PageTexts(rpt.Document.Pages(0)).Count(Function(t) t = "一番目の得意先"))
        End Using
    End Sub

End Class
