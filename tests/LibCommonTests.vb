Imports System.Collections
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Xml.Serialization
Imports LibCommon
Imports LibCommon.Constant
Imports LibCommon.Report

''' <summary>A temp folder per test class instance, removed afterwards.</summary>
Public MustInherit Class TempFolderTest
    Implements IDisposable

    Protected ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "LibCommonTests_" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        Directory.CreateDirectory(Dir)
    End Sub

    Protected Function WriteFile(ByVal name As String, ByVal text As String) As String
        Dim p As String = Path.Combine(Dir, name)
        File.WriteAllText(p, text, Enc.ShiftJis)
        Return p
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Dir, True)
    End Sub
End Class

''' <summary>CSV/TSV reading (Tool.CsvFile), as User.vb reads the customer, header and detail files.</summary>
Public Class CsvFileTests
    Inherits TempFolderTest

    ''' <summary>Fields split on the separator; quotes keep separators and "" inside a field.</summary>
    <Theory>
    <InlineData("a,b,c", ","c, "a|b|c")>
    <InlineData("""a,b"",c", ","c, "a,b|c")>
    <InlineData("""say """"hi"""""",x", ","c, "say ""hi""|x")>
    <InlineData("a,""b""", ","c, "a|b")>
    <InlineData("a,,b", ","c, "a||b")>
    <InlineData(",a", ","c, "|a")>
    <InlineData("a,b,", ","c, "a|b")>
    <InlineData("a" & vbTab & "b,c", ChrW(9), "a|b,c")>
    <InlineData("""""", ","c, "")>
    Public Sub LineToArraySplitsFields(ByVal line As String, ByVal sep As Char, ByVal expected As String)
        Assert.Equal(expected, String.Join("|", Tool.CsvFile.LineToArray(line, sep)))
    End Sub

    <Fact>
    Public Sub EmptyLineGivesNoFields()
        Assert.Empty(Tool.CsvFile.LineToArray("", ","c))
    End Sub

    ''' <summary>
    ''' The widest line decides the columns; short lines leave DBNull. Without a title row the
    ''' columns are Field1..N and every line is data.
    ''' </summary>
    <Fact>
    Public Sub ReadToDataTableWithoutTitle()
        Dim p As String = WriteFile("tok.csv", "001,株式会社ＡＢＣ,""東京都,港区""" & vbCrLf & "002,山田商店" & vbCrLf)

        Dim dt As DataTable = Tool.CsvFile.ReadToDataTable(p, Enc.ShiftJis, ","c, False, "TOK")

        Assert.Equal("TOK", dt.TableName)
        Assert.Equal(New String() {"Field1", "Field2", "Field3"}, dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("株式会社ＡＢＣ", dt.Rows(0)(1))
        Assert.Equal("東京都,港区", dt.Rows(0)(2))
        Assert.Equal(DBNull.Value, dt.Rows(1)(2))
    End Sub

    ''' <summary>A title row names the columns and is not data; a shorter title keeps FieldN names.</summary>
    <Fact>
    Public Sub ReadToDataTableWithTitle()
        Dim p As String = WriteFile("hed.tsv", "コード" & vbTab & "金額" & vbCrLf & "1" & vbTab & "100" & vbTab & "x" & vbCrLf)

        Dim dt As DataTable = Tool.CsvFile.ReadToDataTable(p, Enc.ShiftJis, ChrW(9), True, "HED")

        Assert.Equal(New String() {"コード", "金額", "Field3"}, dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("100", dt.Rows(0)("金額"))
    End Sub

    <Fact>
    Public Sub ReadToDataTableErrors()
        Dim dup As String = WriteFile("dup.csv", "a,a" & vbCrLf & "1,2" & vbCrLf)
        Assert.Throws(Of DuplicateNameException)(Function() Tool.CsvFile.ReadToDataTable(dup, Enc.ShiftJis, ","c, True, "T"))
        Assert.Throws(Of FileNotFoundException)(Function() Tool.CsvFile.ReadToDataTable(Path.Combine(Dir, "none.csv"), Enc.ShiftJis, ","c, False, "T"))
    End Sub
End Class

''' <summary>INI reading (Tool.IniFile), as Setting.Ini reads HagakiSeikyusho.ini.</summary>
Public Class IniFileTests
    Inherits TempFolderTest

    <Fact>
    Public Sub LoadIniReadsNameValueLines()
        Dim p As String = WriteFile("a.ini",
            "[UseCustom] = 1 // 独自帳票を使う" & vbCrLf &
            vbCrLf &
            "[CustomLibraryName]" & vbTab & "=" & vbTab & "Custom Lib.dll" & vbCrLf)

        Dim dic As Dictionary(Of String, String) = Tool.IniFile.LoadIni(p, Enc.ShiftJis)

        Assert.Equal(2, dic.Count)
        Assert.Equal("1", dic("[UseCustom]"))
        Assert.Equal("Custom Lib.dll", dic("[CustomLibraryName]"))
    End Sub

    ''' <summary>A line needs exactly one '='; a name may appear once.</summary>
    <Theory>
    <InlineData("[UseCustom]", GetType(FormatException))>
    <InlineData("[A]=b=c", GetType(FormatException))>
    <InlineData("[A]=1" & vbCrLf & "[A]=2", GetType(ArgumentException))>
    Public Sub LoadIniRejectsBadLines(ByVal text As String, ByVal expected As Type)
        Dim p As String = WriteFile("bad.ini", text)
        Dim ex As Exception = Record.Exception(Sub() Tool.IniFile.LoadIni(p, Enc.ShiftJis))
        Assert.IsType(expected, ex)
    End Sub

    <Fact>
    Public Sub LoadIniNamesTheMissingFile()
        Dim p As String = Path.Combine(Dir, "HagakiSeikyusho.ini")
        Dim ex As FileNotFoundException = Assert.Throws(Of FileNotFoundException)(Function() Tool.IniFile.LoadIni(p, Enc.ShiftJis))
        Assert.Contains(p, ex.Message)
    End Sub
End Class

''' <summary>Tax breakdown text (Tool.Shohizei.CreateUchiwake) printed on the invoices.</summary>
Public Class ShohizeiTests

    ''' <summary>
    ''' Amounts: KonSeiKin, ZeiKin, TsujoKin, TsujoZeiKin, KeigenKin, KeigenZeiKin; Nothing = null.
    ''' No breakdown gives the old single-rate text; otherwise reduced rate first, then standard.
    ''' </summary>
    <Theory>
    <InlineData(11000, 1000, Nothing, Nothing, Nothing, Nothing, "(税率10%対象 11,000  税 1,000)")>
    <InlineData(11000, 1000, 0, 0, 0, 0, "(税率10%対象 11,000  税 1,000)")>
    <InlineData(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "(税率10%対象 0  税 0)")>
    <InlineData(0, 0, 10000, 1000, Nothing, Nothing, "(税率10%対象 10,000  税 1,000)")>
    <InlineData(0, 0, Nothing, Nothing, 5000, 400, "(税率8%対象 5,000  税 400)")>
    <InlineData(0, 0, 10000, 1000, 5000, 400, "(税率8%対象 5,000  税 400 / 税率10%対象 10,000  税 1,000)")>
    <InlineData(0, 0, 0, 1000, 0, 0, "(税率10%対象 0  税 1,000)")>
    <InlineData(0, 0, -2000, -200, 0, 0, "(税率10%対象 -2,000  税 -200)")>
    Public Sub CreateUchiwake(ByVal konSeiKin As Object, ByVal zeiKin As Object, ByVal tsujoKin As Object, ByVal tsujoZeiKin As Object,
                              ByVal keigenKin As Object, ByVal keigenZeiKin As Object, ByVal expected As String)
        Dim ds As New DsReport()
        Dim r As DsReport.HedRow = ds.Hed.NewHedRow()
        r.KeyNo = 1
        If konSeiKin IsNot Nothing Then r.KonSeiKin = CDec(konSeiKin)
        If zeiKin IsNot Nothing Then r.ZeiKin = CDec(zeiKin)
        If tsujoKin IsNot Nothing Then r.TsujoKin = CDec(tsujoKin)
        If tsujoZeiKin IsNot Nothing Then r.TsujoZeiKin = CDec(tsujoZeiKin)
        If keigenKin IsNot Nothing Then r.KeigenKin = CDec(keigenKin)
        If keigenZeiKin IsNot Nothing Then r.KeigenZeiKin = CDec(keigenZeiKin)
        ds.Hed.AddHedRow(r)

        Assert.Equal(expected, Tool.Shohizei.CreateUchiwake(r))
    End Sub
End Class

''' <summary>Number formatting (Tool.Number.FormatInteger) of quantities and unit prices on the invoices.</summary>
Public Class NumberTests

    ''' <summary>Thousands separators; an all-zero fraction is dropped, any other is kept as written.</summary>
    <Theory>
    <InlineData("1234567", "1,234,567")>
    <InlineData("0", "0")>
    <InlineData("12.00", "12")>
    <InlineData("1234.5", "1,234.5")>
    <InlineData("1234.50", "1,234.50")>
    <InlineData("-1234.5", "-1,234.5")>
    <InlineData("-0.5", "-0.5")>
    <InlineData("-3", "-3")>
    <InlineData("1.12345678901", "1.12345678901")>
    Public Sub FormatInteger(ByVal value As String, ByVal expected As String)
        Assert.Equal(expected, Tool.Number.FormatInteger(Decimal.Parse(value, CultureInfo.InvariantCulture)))
    End Sub

    <Fact>
    Public Sub FormatIntegerOutsideInt32Throws()
        Assert.Throws(Of OverflowException)(Function() Tool.Number.FormatInteger(3000000000D))
    End Sub

    ''' <summary>Round-up is a ceiling at the kept precision.</summary>
    <Theory>
    <InlineData("1.01", 0, "2")>
    <InlineData("1.2", 1, "1.2")>
    Public Sub ToRoundUp(ByVal value As String, ByVal digits As Integer, ByVal expected As String)
        Assert.Equal(Decimal.Parse(expected, CultureInfo.InvariantCulture), Tool.Number.ToRoundUp(Decimal.Parse(value, CultureInfo.InvariantCulture), digits))
    End Sub
End Class

''' <summary>The constant items (Constant.*) and their XML form.</summary>
Public Class ConstantTests

    Public Shared ReadOnly Lists As New Dictionary(Of String, IList) From {
        {"DirectionType", DirectionType.Items}, {"RptBunruiType", RptBunruiType.Items},
        {"SeikyuRanType", SeikyuRanType.Items}, {"TushinRanType", TushinRanType.Items},
        {"MeiGyoType", MeiGyoType.Items}, {"PrnYearType", PrnYearType.Items},
        {"ImageZoomType", ImageZoomType.Items}, {"HorizontalTextAlignType", HorizontalTextAlignType.Items},
        {"FillCharType", FillCharType.Items}, {"ShoZeiKazeiFlg", ShoZeiKazeiFlg.Items}}

    Private Shared Function RoundTrip(ByVal item As ConstantItem) As ConstantItem
        Dim x As New XmlSerializer(item.GetType())
        Using sw As New StringWriter()
            x.Serialize(sw, item)
            Return DirectCast(x.Deserialize(New StringReader(sw.ToString())), ConstantItem)
        End Using
    End Function

    ''' <summary>
    ''' Every item of every list is stored as its code alone and read back with its name and alias;
    ''' this needs the codes of a list to be distinct.
    ''' </summary>
    <Theory>
    <InlineData("DirectionType")>
    <InlineData("RptBunruiType")>
    <InlineData("SeikyuRanType")>
    <InlineData("TushinRanType")>
    <InlineData("MeiGyoType")>
    <InlineData("PrnYearType")>
    <InlineData("ImageZoomType")>
    <InlineData("HorizontalTextAlignType")>
    <InlineData("FillCharType")>
    <InlineData("ShoZeiKazeiFlg")>
    Public Sub EveryItemSurvivesXml(ByVal listName As String)
        Dim items As List(Of ConstantItem) = Lists(listName).Cast(Of ConstantItem)().ToList()
        Assert.NotEmpty(items)
        Assert.Equal(items.Count, items.Select(Function(i) i.Cd).Distinct().Count())
        For Each item As ConstantItem In items
            Dim back As ConstantItem = RoundTrip(item)
            Assert.IsType(item.GetType(), back)
            Assert.True(item.Equals(back))
            Assert.Equal(item.Name, back.Name)
            Assert.Equal(item.AliasName, back.AliasName)
        Next
    End Sub

    ''' <summary>The XML holds the code only: an unknown code reads as an empty item, text as an error.</summary>
    <Fact>
    Public Sub XmlWithUnknownOrBadCode()
        Dim x As New XmlSerializer(GetType(FillCharType))
        Dim unknown As FillCharType = DirectCast(x.Deserialize(New StringReader("<FillCharType>7</FillCharType>")), FillCharType)
        Assert.Equal(0, unknown.Cd)
        Assert.Equal("", unknown.Name)
        Assert.Equal("", unknown.AliasName)
        Assert.Throws(Of InvalidOperationException)(Function() x.Deserialize(New StringReader("<FillCharType>Zero</FillCharType>")))
    End Sub

    ''' <summary>= and &lt;&gt; compare codes only (across lists too); Equals also needs the same list.</summary>
    <Fact>
    Public Sub ComparisonRules()
        Assert.True(DirectionType.Tate = RptBunruiType.MeisaiSeikyusho)
        Assert.False(DirectionType.Tate.Equals(RptBunruiType.MeisaiSeikyusho))
        Assert.True(DirectionType.Tate <> DirectionType.Yoko)
        Dim none As DirectionType = Nothing
        Assert.True(none = Nothing)
        Assert.False(none = DirectionType.Tate)
        Assert.True(DirectionType.Tate <> none)
        Assert.False(none <> Nothing)
    End Sub

    ''' <summary>Items are found by code or by name only; a missing one gives Nothing.</summary>
    <Fact>
    Public Sub CollectionLookup()
        Assert.Same(PrnYearType.Wareki, PrnYearType.Items.GetItem(4))
        Assert.Same(PrnYearType.SeirekiYear2, PrnYearType.Items.GetItem("西暦(年2桁)"))
        Assert.Null(PrnYearType.Items.GetItem(1))
        Assert.Null(FillCharType.Items.GetItem("0"))     ' alias names are not looked up
    End Sub

    ''' <summary>
    ''' Combo boxes bound to Items.Copy() (as the settings form binds its zoom kinds) each keep
    ''' their own selection.
    ''' </summary>
    <Fact>
    Public Sub CopiesBindComboBoxesApart()
        Using f As New Form()
            Dim a As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .ValueMember = "Cd", .DisplayMember = "Name"}
            Dim b As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .ValueMember = "Cd", .DisplayMember = "Name"}
            f.Controls.Add(a)
            f.Controls.Add(b)
            a.DataSource = ImageZoomType.Items.Copy()
            b.DataSource = ImageZoomType.Items.Copy()
            f.Show()

            a.SelectedItem = ImageZoomType.None
            b.SelectedItem = ImageZoomType.Waku

            Assert.Same(ImageZoomType.None, a.SelectedItem)
            Assert.Same(ImageZoomType.Waku, b.SelectedItem)
        End Using
    End Sub

    ''' <summary>File kinds are told by extension, ignoring case.</summary>
    <Theory>
    <InlineData("C:\data\TOK.CSV", True, False, False)>
    <InlineData("a.txt", True, False, False)>
    <InlineData("logo.JPEG", False, False, True)>
    <InlineData("mark.emf", False, False, True)>
    <InlineData("annai.docx", False, True, False)>
    <InlineData("annai.Pdf", False, True, False)>
    <InlineData("a.xls", False, False, False)>
    <InlineData("noext", False, False, False)>
    <InlineData(Nothing, False, False, False)>
    Public Sub FileKinds(ByVal path As String, ByVal isText As Boolean, ByVal isOle As Boolean, ByVal isPicture As Boolean)
        Assert.Equal(isText, TextFile.IsTextFile(path))
        Assert.Equal(isOle, ReportImage.IsOleFile(path))
        Assert.Equal(isPicture, ReportImage.IsPictureFile(path))
    End Sub

    ''' <summary>Dialog filters are label|pattern pairs: text, and images, Word, Pdf in that order.</summary>
    <Fact>
    Public Sub DialogFilters()
        Assert.Equal("テキストファイル(*.txt;*.csv)|*.txt;*.csv", TextFile.GetTextFilterString())
        Dim parts As String() = ReportImage.GetImageFilterStringAll().Split("|"c)
        Assert.Equal(6, parts.Length)
        Assert.Equal(ReportImage.GetImageFilterString(), parts(0) & "|" & parts(1))
        Assert.Equal("*.doc;*.docx", parts(3))
        Assert.Equal("*.pdf", parts(5))
    End Sub
End Class

''' <summary>DsReport's copy functions, which feed the print preview and the exclusion list.</summary>
Public Class DsReportTests

    Private Shared Function WithIsPrint(ByVal ParamArray flags As Object()) As DsReport
        Dim ds As DsReport = DsReport.CreateDumyData(1)
        ds.Hed.Clear()
        ds.Body.Clear()
        For i As Integer = 0 To flags.Length - 1
            Dim r As DsReport.HedRow = ds.Hed.NewHedRow()
            r.KeyNo = i + 1
            r.TokCd = "1"
            If flags(i) IsNot Nothing Then r.IsPrint = CBool(flags(i))
            ds.Hed.AddHedRow(r)
        Next
        Return ds
    End Function

    ''' <summary>
    ''' CopyPrintData(True) keeps the headers to print, CopyPrintData(False) the excluded ones;
    ''' headers with no IsPrint stay in both. The source data is left as it was.
    ''' </summary>
    <Theory>
    <InlineData(True, "1,3,4")>
    <InlineData(False, "2,4")>
    Public Sub CopyPrintDataFiltersOnIsPrint(ByVal isPrint As Boolean, ByVal expectedKeys As String)
        Dim ds As DsReport = WithIsPrint(True, False, True, Nothing)

        Dim copy As DsReport = ds.CopyPrintData(isPrint)

        Assert.Equal(expectedKeys, String.Join(",", copy.Hed.Cast(Of DsReport.HedRow)().Select(Function(r) r.KeyNo.ToString()).ToArray()))
        Assert.Equal(4, ds.Hed.Count)
        Assert.Equal(ds.Tok.Count, copy.Tok.Count)
    End Sub

    ''' <summary>CopyData(i) takes header i with its customer and its own detail lines only.</summary>
    <Fact>
    Public Sub CopyDataTakesOneInvoice()
        Dim ds As DsReport = DsReport.CreateDumyData(3)

        Dim copy As DsReport = ds.CopyData(1)

        Assert.Equal(1, copy.Hed.Count)
        Assert.Equal(2, copy.Hed(0).KeyNo)
        Assert.Equal(1, copy.Tok.Count)
        Assert.Equal("2", copy.Tok(0).TokCd)
        Assert.Equal(3, copy.Body.Count)
        Assert.True(copy.Body.Cast(Of DsReport.BodyRow)().All(Function(b) b.KeyNo = 2))
        Assert.Equal(3, copy.Hed(0).GetBodyRows().Length)
        Assert.Equal(6, ds.Body.Count)
    End Sub

    ''' <summary>A header whose customer is missing gets no detail lines either.</summary>
    <Fact>
    Public Sub CopyDataWithoutCustomerHasNoLines()
        Dim ds As DsReport = DsReport.CreateDumyData(2)
        ds.Tok.Select("TokCd = '1'")(0).Delete()

        Dim copy As DsReport = ds.CopyData(0)

        Assert.Equal(1, copy.Hed.Count)
        Assert.Equal(0, copy.Tok.Count)
        Assert.Equal(0, copy.Body.Count)
    End Sub

    <Fact>
    Public Sub CopyDataOutOfRangeThrows()
        Dim ds As DsReport = DsReport.CreateDumyData(1)
        Assert.Throws(Of IndexOutOfRangeException)(Function() ds.CopyData(2))
    End Sub
End Class

''' <summary>Shift-JIS byte rules (Tool.Character): field limits in User.vb, padding in the reports.</summary>
Public Class CharacterTests

    <Theory>
    <InlineData("abc", 3)>
    <InlineData("あいう", 6)>
    <InlineData("ｱｲｳ", 3)>
    <InlineData("A社-１", 6)>
    <InlineData("", 0)>
    <InlineData(Nothing, 0)>
    Public Sub GetBytesCountsShiftJis(ByVal s As String, ByVal expected As Integer)
        Assert.Equal(expected, Tool.Character.GetBytes(s))
    End Sub

    ''' <summary>Exactly n bytes: cut at the end or padded with spaces, never half a 2-byte character.</summary>
    <Theory>
    <InlineData("abc", 5, "abc  ")>
    <InlineData("abcdef", 3, "abc")>
    <InlineData("あいう", 6, "あいう")>
    <InlineData("あいう", 4, "あい")>
    <InlineData("あいう", 5, "あい ")>
    <InlineData("aあ", 2, "a ")>
    <InlineData("ｱｲｳ", 2, "ｱｲ")>
    <InlineData("", 2, "  ")>
    <InlineData("abc", 0, "")>
    Public Sub FixByteString(ByVal s As String, ByVal n As Integer, ByVal expected As String)
        Dim result As String = Tool.Character.FixByteString(s, n)
        Assert.Equal(expected, result)
        Assert.Equal(n, Tool.Character.GetBytes(result))
    End Sub

    <Theory>
    <InlineData("Custom12", True)>
    <InlineData("Custom", False)>
    <InlineData("MyCustom1", False)>
    Public Sub IsMatchRegexPattern(ByVal s As String, ByVal expected As Boolean)
        Assert.Equal(expected, Tool.Character.IsMatchRegexPattern(s, "^Custom[0-9]+"))
    End Sub
End Class

''' <summary>Dates (Tool.Calendar): era dates on the invoices, and dates read from the import files.</summary>
Public Class CalendarTests

    <Theory>
    <InlineData(2019, 4, 30, "平成31年04月30日")>
    <InlineData(2019, 5, 1, "令和01年05月01日")>
    <InlineData(1989, 1, 7, "昭和64年01月07日")>
    <InlineData(1989, 1, 8, "平成01年01月08日")>
    <InlineData(2024, 12, 31, "令和06年12月31日")>
    Public Sub ToWareki(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer, ByVal expected As String)
        Assert.Equal(expected, Tool.Calendar.ToWareki(New Date(y, m, d), "ggyy年MM月dd日"))
    End Sub

    ''' <summary>
    ''' False: western dates, eight digits or with separators. True: era dates, six digits in the
    ''' current era or text starting with the era letter or name. Anything else is no date.
    ''' </summary>
    <Theory>
    <InlineData("20190501", False, "2019-05-01")>
    <InlineData("2019/05/01", False, "2019-05-01")>
    <InlineData("2019/5/1", False, "2019-05-01")>
    <InlineData("2019-05-01", False, "2019-05-01")>
    <InlineData(" 20190501 ", False, "2019-05-01")>
    <InlineData("20190230", False, Nothing)>
    <InlineData("2019050", False, Nothing)>
    <InlineData("190501", False, Nothing)>
    <InlineData("abc", False, Nothing)>
    <InlineData("", False, Nothing)>
    <InlineData("H31/01/31", True, "2019-01-31")>
    <InlineData("R01.05.01", True, "2019-05-01")>
    <InlineData("R1/5/1", True, "2019-05-01")>
    <InlineData("平成31年1月31日", True, "2019-01-31")>
    <InlineData("令和2年2月29日", True, "2020-02-29")>
    <InlineData("令和元年5月1日", True, "2019-05-01")>
    <InlineData("010501", True, "2019-05-01")>
    <InlineData("061231", True, "2024-12-31")>
    <InlineData("011301", True, Nothing)>
    <InlineData("R01/13/01", True, Nothing)>
    <InlineData("R03/02/29", True, Nothing)>
    <InlineData("20190501", True, Nothing)>
    <InlineData("", True, Nothing)>
    Public Sub ToDate(ByVal s As String, ByVal isWareki As Boolean, ByVal expected As String)
        Dim d As Date? = Tool.Calendar.ToDate(s, isWareki)
        If expected Is Nothing Then
            Assert.False(d.HasValue)
        Else
            Assert.Equal(Date.ParseExact(expected, "yyyy-MM-dd", CultureInfo.InvariantCulture), d.Value)
        End If
    End Sub
End Class

''' <summary>ReportSetting, stored in User.xml through XmlSerializer and read by the reports.</summary>
Public Class ReportSettingTests

    Private Shared Function RoundTrip(ByVal s As ReportSetting) As ReportSetting
        Dim x As New XmlSerializer(GetType(ReportSetting))
        Using sw As New StringWriter()
            x.Serialize(sw, s)
            Return DirectCast(x.Deserialize(New StringReader(sw.ToString())), ReportSetting)
        End Using
    End Function

    ''' <summary>Every setting, set away from its initial value, comes back from the XML.</summary>
    <Fact>
    Public Sub EverySettingSurvivesXml()
        Dim s As New ReportSetting()
        Dim props As PropertyInfo() = GetType(ReportSetting).GetProperties()
        For Each p As PropertyInfo In props
            Select Case p.PropertyType
                Case GetType(String) : p.SetValue(s, "値<" & p.Name & ">&", Nothing)
                Case GetType(Boolean) : p.SetValue(s, True, Nothing)
                Case GetType(Integer) : p.SetValue(s, p.Name.Length, Nothing)
                Case Else
                    Dim items As IList = DirectCast(p.PropertyType.GetField("Items").GetValue(Nothing), IList)
                    p.SetValue(s, items(items.Count - 1), Nothing)
            End Select
        Next

        Dim back As ReportSetting = RoundTrip(s)

        Assert.Equal(67, props.Length)
        For Each p As PropertyInfo In props
            Assert.True(Object.Equals(p.GetValue(s, Nothing), p.GetValue(back, Nothing)), p.Name)
        Next
        Assert.Equal("0", back.DenNoFillCharKbn.AliasName)
    End Sub

    ''' <summary>
    ''' A new setting, saved and read back, can be printed from: fill characters, alignment, year
    ''' and zoom kinds are set, the empty colours read as Color.Empty, and the headings are the
    ''' settings form's initial ones.
    ''' </summary>
    <Fact>
    Public Sub NewSettingCanBePrintedFrom()
        Dim r As ReportSetting = RoundTrip(New ReportSetting())

        Assert.Equal("    42", "42".PadLeft(6, CChar(r.SeikyuNoFillCharKbn.AliasName)))
        Assert.Equal("    42", "42".PadLeft(6, CChar(r.DenNoFillCharKbn.AliasName)))
        Assert.True(r.DenNoAlignKbn = HorizontalTextAlignType.Left)
        Assert.True(r.PrnYearKbn = PrnYearType.SeirekiYear4)
        Assert.True(r.ImageSealZoomKbn = ImageZoomType.Kotei)
        Assert.Equal(Color.Empty, ColorTranslator.FromHtml(r.HeaderBackColorStr))
        Assert.Equal("日付 伝票No 商品 数量 単位 単価 金額 今回御請求額",
                     String.Join(" ", r.MeiTitleDate, r.MeiTitleDenNo, r.MeiTitleHinNm, r.MeiTitleSuu, r.MeiTitleTani, r.MeiTitleTanka, r.MeiTitleUriage, r.TitleOnlyKonSeiKin))
        Assert.Equal("前回請求額 御入金額 調整額 繰越金額 御買上額 内消費税額 今回御請求額",
                     String.Join(" ", r.TitleZenSeiKin, r.TitleNyukin, r.TitleChoseiKin, r.TitleKuriKin, r.TitleUriKin, r.TitleZeiKin, r.TitleKonSeiKin))
    End Sub
End Class
