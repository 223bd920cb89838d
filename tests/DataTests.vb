Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports HagakiSeikyusho
Imports HagakiSeikyusho.LocalConstant
Imports LibCommon

''' <summary>
''' The data steps' rules: Setting.User.LoadUserData and CreateReportData on the sample exports
''' under data\ (Yayoi, Bugyo, PCA, Other with a mapping, DM), checking the built Tok/Hed/Body rows.
''' </summary>
Public Class DataTests
    Implements IDisposable

    Private ReadOnly _tmp As String = Path.Combine(Path.GetTempPath(), "DataTests" & Guid.NewGuid().ToString("N"))

    Private Const HED_COLS As String = "KeyNo,SeikyuNo,SeikyuEdaNo,TokCd,SeiShime,ZenSeiKin,Nyukin,ChoseiKin,KuriKin,UriKin,ZeiKin,KonSeiKin,ErrorContent,WarningContent"
    Private Const BODY_COLS As String = "KeyNo,GyoNo,DenDate,DenNo,ShoCd,ShoNm,MeiSuu,MeiTani,MeiTanka,MeiKin,MeiNyuKin"
    Private Const TOK_COLS As String = "TokCd,TokNm1,TokNm2,TokKeisho,TokBushoNm1,TokTanNm,TokYubin,TokAddr1,TokAddr2"

    Public Sub New()
        Directory.CreateDirectory(_tmp)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_tmp, True)
    End Sub

#Region "helpers"

    Friend Shared Function Sample(ByVal ParamArray parts As String()) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", Path.Combine(parts))
    End Function

    ''' <summary>
    ''' Puts the shared Setting.User in the state the data steps leave for one system and design:
    ''' the files, a fresh ReportSetting and the package's default mapping (Other: none).
    ''' </summary>
    Friend Shared Function Prepare(ByVal sys As ReadSystemType, ByVal designCd As Integer, ByVal dir As String, ByVal ext As String) As Setting.User
        Dim designs As New HagakiDesign.NaiyoList()
        designs.Load(False)
        Dim u As Setting.User = Setting.User.Instance
        u.LayoutNaiyo = designs.GetLayoutItem(designCd)
        u.ReportSetting = New ReportSetting()
        u.ReadSystemKbn = sys
        u.ReadFilekbn = If(ext = ".txt", ReadFileType.TabText, ReadFileType.CommaText)
        u.TokFilePath = Path.Combine(dir, "tok" & ext)
        u.TokFilePathDM = Path.Combine(dir, "tok" & ext)
        u.HedFilePath = Path.Combine(dir, "hed" & ext)
        u.BodyFilePath = Path.Combine(dir, "body" & ext)
        u.RelationTok = New Relation.Tok()
        u.RelationHed = New Relation.Hed()
        u.RelationBody = New Relation.Body()
        u.IsFirstTitleTok = False
        u.IsFirstTitleHed = False
        u.IsFirstTitleBody = False
        u.Yayoi_ZeiKomi = Nothing
        u.Bugyo_ZeiKomi = Nothing
        u.Pca_SeiShimeDate = Nothing
        u.UserData = Nothing
        u.ReportData = Nothing
        If sys <> ReadSystemType.Other Then
            u.RelationTok.SetDefaultSelectFields(sys)
            u.RelationHed.SetDefaultSelectFields(sys)
            u.RelationBody.SetDefaultSelectFields(sys)
        End If
        Return u
    End Function

    ''' <summary>
    ''' The mapping a user chooses for the Other sample (columns as in data\other\*.txt).
    ''' </summary>
    Friend Shared Function PrepareOther(ByVal dir As String) As Setting.User
        Dim u As Setting.User = Prepare(ReadSystemType.Other, 1, dir, ".txt")
        u.IsFirstTitleTok = True
        u.IsFirstTitleHed = True
        u.IsFirstTitleBody = True
        Map(u.RelationTok, "TokCd,TokNm1,TokNm2,TokBushoNm1,TokYakuNm,TokTanNm,TokYubin,TokAddr1,TokAddr2,TokKeisho")
        Map(u.RelationHed, "SeikyuNo,TokCd,SeiShime,ZenSeiKin,Nyukin,ChoseiKin,KuriKin,UriKin,ZeiKin,KonSeiKin,TsujoKin,TsujoZeiKin,KeigenKin,KeigenZeiKin")
        Map(u.RelationBody, "SeikyuNo,DenDate,DenNo,ShoCd,ShoNm,MeiSuu,MeiTani,MeiTanka,MeiKin,MeiNyuKin,MeiBiko,ShoZeiKazeiFlg")
        Return u
    End Function

    ''' <summary>Maps the named fields to columns 0, 1, 2 … in that order.</summary>
    Private Shared Sub Map(ByVal rel As Relation.RelationCollection, ByVal names As String)
        Dim col As Integer = 0
        For Each name As String In names.Split(","c)
            rel.GetItem(name).SelectField = col
            col += 1
        Next
    End Sub

    Private Shared Function Build(ByVal u As Setting.User) As LibCommon.Report.DsReport
        Assert.False(u.LoadUserData())
        u.CreateReportData()
        Return u.ReportData
    End Function

    Private Shared Function Text(ByVal v As Object) As String
        If v Is DBNull.Value Then Return String.Empty
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
        If TypeOf v Is Decimal Then Return CDec(v).ToString(CultureInfo.InvariantCulture)
        Return v.ToString()
    End Function

    Private Shared Function Heds(ByVal ds As LibCommon.Report.DsReport) As IEnumerable(Of LibCommon.Report.DsReport.HedRow)
        Return ds.Hed.Rows.Cast(Of LibCommon.Report.DsReport.HedRow)()
    End Function

    ''' <summary>The rows of a table as "a|b|c" lines of the named columns.</summary>
    Friend Shared Function Lines(ByVal tbl As DataTable, ByVal cols As String) As String()
        Return tbl.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", cols.Split(","c).Select(Function(c) Text(r(c))))).ToArray()
    End Function

    ''' <summary>
    ''' Copies the Other sample to the temp folder with one cell of one file replaced; a further
    ''' call changes the copy.
    ''' </summary>
    Private Function OtherVariant(ByVal file As String, ByVal row As Integer, ByVal col As Integer, ByVal value As String) As String
        For Each name As String In New String() {"tok", "hed", "body"}
            Dim copy As String = Path.Combine(_tmp, name & ".txt")
            If Not IO.File.Exists(copy) Then IO.File.Copy(Sample("other", name & ".txt"), copy)
        Next
        Dim target As String = Path.Combine(_tmp, file & ".txt")
        Dim rows As String() = IO.File.ReadAllLines(target, Constant.Enc.ShiftJis)
        Dim cells As String() = rows(row).Split(ControlChars.Tab)
        cells(col) = value
        rows(row) = String.Join(ControlChars.Tab, cells)
        IO.File.WriteAllLines(target, rows, Constant.Enc.ShiftJis)
        Return _tmp
    End Function

#End Region

#Region "one per system"

    <Fact>
    Public Sub Yayoi_BuildsInvoicesLinesAndCustomers()
        Dim u As Setting.User = Prepare(ReadSystemType.Yayoi, 3, Sample("yayoi"), ".csv")
        u.Yayoi_ZeiKomi = False
        Dim ds As LibCommon.Report.DsReport = Build(u)

        ' Design 3 holds 9 lines a card, so Y002's 10 lines go on two cards with a warning.
        Assert.Equal(New String() {
            "1|1001|1|Y001|2024/04/30|55000|55000||0|30000|3000|33000||",
            "2|1002|1|Y002|2024/04/30|0|0||0|90000|9000|99000||明細数オーバー",
            "3|1002|2|Y002|2024/04/30|0|0||0|90000|9000|99000||明細数オーバー",
            "4|1003|1|Y003|2024/04/30|11000|0||11000|0|0|11000|請求ヘッダ情報の得意先コードに該当する得意先情報が存在しません。|",
            "5|1004|1|Y004|2024/04/30|22000|22000||0|0|0|0||",
            "6|1005|1|Y005|2024/04/30|0|0||0|0|0|0||",
            "7|1006|1|Y006|2024/04/30|0|0||0|-3000|-300|-3300||"}, Lines(ds.Hed, HED_COLS))
        Assert.Equal(New String() {
            "1|1|2024/04/05|101|A-001|ボールペン 黒|10|本|1000|10000|",
            "1|2|2024/04/12|102|B-010|コピー用紙 A4|4|箱|5000|20000|",
            "1|3|2024/04/12|102||消費税||||3000|",
            "1|4|2024/04/25|201||振込入金|||||55000"}, Lines(ds.Body, BODY_COLS).Take(4).ToArray())
        Assert.Equal("9,1,2", String.Join(",", New Integer() {2, 3, 7}.Select(Function(k) ds.Hed.FindByKeyNo(k).GetBodyRows().Length)))
        Assert.Equal("3|10|2024/04/20|120||消費税||||9000|", Lines(ds.Body, BODY_COLS)(13))
        Assert.Equal("1|ボールペン 黒|10|1|黒|", String.Join("|", New String() {"KeyNo", "ShoNm", "IriSuu", "CaseSuu", "ColorNm", "MeiBiko"}.Select(Function(c) Text(ds.Body(0)(c)))))
        Assert.Equal(New String() {
            "Y001|株式会社山田商店||御中|営業部|山田太郎|100-0001|東京都千代田区千代田1-1|山田ビル3F",
            "Y002|有限会社佐藤工務店||様||佐藤花子|530-0001|大阪府大阪市北区梅田2-2|",
            "Y004|鈴木物産株式会社||御中|経理課||460-0008|愛知県名古屋市中区栄3-3|",
            "Y005|高橋商店||様|||812-0011|福岡県福岡市博多区博多駅前4-4|",
            "Y006|伊藤電機株式会社||様|総務部|伊藤次郎|980-0021|宮城県仙台市青葉区中央5-5|"}, Lines(ds.Tok, TOK_COLS))
    End Sub

    <Fact>
    Public Sub Bugyo_BuildsInvoicesLinesAndCustomers()
        Dim u As Setting.User = Prepare(ReadSystemType.Bugyo, 1, Sample("bugyo"), ".csv")
        u.Bugyo_ZeiKomi = True
        Dim ds As LibCommon.Report.DsReport = Build(u)

        ' Report lines and the title row of the header file are dropped; 御入金額 "未定" is an error.
        Assert.Equal(New String() {
            "1|2001|1|B001|2024/04/30|80000|80000|0|0|55000|5000|55000||",
            "2|2002|1|B002|2024/04/30|0|0|0|0|22000|2000|22000||",
            "3|2003|1|B003|2024/04/30|30000||0|30000|0|0|30000|請求ヘッダ情報の御入金額が数値に変換できません。|"}, Lines(ds.Hed, HED_COLS))
        ' Only 売上, 伝票消費税, 入金 and 売上伝票合計 lines are kept (not the one 計上 at invoice time).
        Assert.Equal(New String() {
            "1|1|2024/04/03|301|S-100|ノート A5|100|冊|200|20000|",
            "1|2|2024/04/03|301|S-200|ファイル|100|冊|300|30000|",
            "1|3|2024/04/03|301||【消費税】||||5000|",
            "1|4|2024/04/03|301||【伝票計】||||55000|",
            "1|5|2024/04/10|401||*御入金額[振込]|||||80000",
            "2|1|2024/04/18|302|S-300|梱包材|20|個|1000|20000|",
            "2|2|2024/04/18|302||【消費税】||||2000|"}, Lines(ds.Body, BODY_COLS))
        Assert.Equal(New String() {
            "B001|株式会社北海商事|札幌支店|御中|購買部|小林一郎|060-0001|北海道札幌市中央区北1条西1-1|",
            "B002|有限会社東北運輸||様|||020-0021|岩手県盛岡市中央通2-2|",
            "B003|関東精工株式会社||様|資材課|加藤三郎|330-0063|埼玉県さいたま市浦和区高砂3-3|"}, Lines(ds.Tok, TOK_COLS))
        Assert.Equal("北海銀行 本店 普通 1234567", ds.Tok(0).FurikomiKozaInfo)
    End Sub

    <Fact>
    Public Sub Pca_BuildsInvoicesLinesAndCustomers()
        Dim u As Setting.User = Prepare(ReadSystemType.Pca, 1, Sample("pca"), ".csv")
        u.Pca_SeiShimeDate = New Date(2024, 4, 30)
        Dim ds As LibCommon.Report.DsReport = Build(u)

        ' Invoice numbers are counted, the closing date is the one chosen, a 41+ byte name is an error.
        Assert.Equal(New String() {
            "1|1|1|P001|2024/04/30|40000|40000|0|0|30000|3000|33000||",
            "2|2|1|P002|2024/04/30|10000|5000|-500|4500|8000|800|13300||",
            "3|3|1|P003|2024/04/30|0|0|0|0|10000|1000|11000|得意先情報の得意先名１が桁数オーバーです。全角20文字または半角40文字までです。|"}, Lines(ds.Hed, HED_COLS))
        ' Only record kind 10 is read; a name in ［ ］ is a deposit, an empty name is the slip total.
        Assert.Equal(New String() {
            "1|1|2024/04/02|501||ボルト M6|100|本|100|10000|",
            "1|2|2024/04/02|501||ナット M6|200|個|100|20000|",
            "1|3|2024/04/02|501||伝票計||||30000|",
            "1|4|2024/04/20|601||［入金］振込|||||40000",
            "2|1|2024/04/11|502||調味料セット|4|箱|2000|8000|",
            "2|2|2024/04/25|602||［入金］現金|||||5000"}, Lines(ds.Body, BODY_COLS))
        Assert.Equal(New String() {
            "P001|株式会社中部製作所||御中|総務部||450-0002|愛知県名古屋市中村区名駅1-1|",
            "P002|近畿フーズ株式会社|京都営業所|様|営業課|中村四郎|600-8216|京都府京都市下京区東塩小路町2-2|京都駅前ビル",
            "P003|株式会社中国四国九州沖縄ホールディングスサービス||御中|||730-0011|広島県広島市中区基町3-3|"}, Lines(ds.Tok, TOK_COLS))
    End Sub

    <Fact>
    Public Sub Other_BuildsInvoicesFromTheChosenMapping()
        Dim ds As LibCommon.Report.DsReport = Build(PrepareOther(Sample("other")))

        Assert.Equal(New String() {
            "1|5001|1|K01|2024/04/30|12000|12000|0|0|18000|1600|19600||",
            "2|5002|1|K02|2024/04/30|0|0|0|0|5000|500|5500||",
            "3|5001|1|K02|2024/04/30|0|0|0|0|1000|100|1100|請求ヘッダ情報の請求書Noが重複しています。|",
            "4|5003|1|K02|2024/04/30|0|0|0|0|2000|200|2200|請求明細情報の数量が数値に変換できません。|"}, Lines(ds.Hed, HED_COLS))
        Assert.Equal("10000|1000|8000|600", Lines(ds.Hed, "TsujoKin,TsujoZeiKin,KeigenKin,KeigenZeiKin")(0))
        Assert.Equal(New String() {
            "1|1|2024/04/01|701|X-01|珈琲豆 深煎り|2|kg|4000|8000||軽減税率|2",
            "1|2|2024/04/09|702|X-02|コーヒーミル|1|台|10000|10000|||1",
            "1|3|2024/04/20|801||入金|||||12000||",
            "2|1|2024/04/12|703|X-03|ペーパーフィルター|10|袋|500|5000|||1"}, Lines(ds.Body, BODY_COLS & ",MeiBiko,ShoZeiKazeiFlg"))
        Assert.Equal(New String() {
            "K01|株式会社青空||様|企画部|青木五郎|150-0001|東京都渋谷区神宮前1-1|",
            "K02|白雲商事株式会社|横浜支店|御中|||220-0011|神奈川県横浜市西区高島2-2|"}, Lines(ds.Tok, TOK_COLS))
    End Sub

    <Fact>
    Public Sub Dm_BuildsOneCardPerCustomer()
        Dim u As Setting.User = Prepare(ReadSystemType.Other, 5, Sample("dm"), ".csv")
        u.IsFirstTitleTok = True
        Map(u.RelationTok, "TokCd,TokNm1,TokYubin,TokAddr1,TokAddr2,TokKeisho")
        u.HedFilePath = Path.Combine(_tmp, "none.csv")
        u.BodyFilePath = Path.Combine(_tmp, "none.csv")
        Dim ds As LibCommon.Report.DsReport = Build(u)

        Assert.Equal(New String() {
            "1|D001|",
            "2|D002|",
            "3||得意先情報の得意先コードが入力されていません。",
            "4|D004|得意先情報の住所２が桁数オーバーです。全角20文字または半角40文字までです。"}, Lines(ds.Hed, "KeyNo,TokCd,ErrorContent"))
        Assert.Equal(New String() {
            "D001|渡辺六子||様|||160-0022|東京都新宿区新宿1-1|新宿ハイツ101",
            "D002|山本七海||様|||231-0023|神奈川県横浜市中区山下町2-2|",
            "D004|斎藤九兵衛||様|||330-0802|埼玉県さいたま市大宮区宮町4-4|大宮マンション東棟最上階特別室ペントハウス"}, Lines(ds.Tok, TOK_COLS))
        Assert.Equal(0, ds.Body.Rows.Count)
    End Sub

#End Region

#Region "rules"

    ''' <summary>
    ''' Yayoi exports sales with tax and takes it off only when told 税抜; Bugyo exports them without
    ''' and adds it only when told 税込. Not chosen ("") leaves the file's amount.
    ''' </summary>
    <Theory>
    <InlineData("yayoi", "False", 30000)>
    <InlineData("yayoi", "True", 33000)>
    <InlineData("yayoi", "", 33000)>
    <InlineData("bugyo", "True", 55000)>
    <InlineData("bugyo", "False", 50000)>
    <InlineData("bugyo", "", 50000)>
    Public Sub TaxInOrOut_SetsTheSalesAmount(ByVal sys As String, ByVal zeiKomi As String, ByVal uriKin As Integer)
        Dim choice As Boolean? = Nothing
        If zeiKomi <> "" Then choice = Boolean.Parse(zeiKomi)
        Dim u As Setting.User
        If sys = "yayoi" Then
            u = Prepare(ReadSystemType.Yayoi, 1, Sample(sys), ".csv")
            u.Yayoi_ZeiKomi = choice
        Else
            u = Prepare(ReadSystemType.Bugyo, 1, Sample(sys), ".csv")
            u.Bugyo_ZeiKomi = choice
        End If
        Dim ds As LibCommon.Report.DsReport = Build(u)

        Assert.Equal(CDec(uriKin), ds.Hed(0).UriKin)
    End Sub

    ''' <summary>PCA has no closing date in its files: every card gets the one chosen in the dialog.</summary>
    <Theory>
    <InlineData(2024, 4, 30)>
    <InlineData(2023, 12, 20)>
    Public Sub Pca_EveryCardGetsTheChosenClosingDate(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer)
        Dim u As Setting.User = Prepare(ReadSystemType.Pca, 1, Sample("pca"), ".csv")
        u.Pca_SeiShimeDate = New Date(y, m, d)
        Dim ds As LibCommon.Report.DsReport = Build(u)

        Assert.Equal(New String() {"1", "2", "3"}, Heds(ds).Select(Function(h) h.SeikyuNo).ToArray())
        Assert.All(Heds(ds), Sub(h) Assert.Equal(New Date(y, m, d), h.SeiShime))
    End Sub

    ''' <summary>
    ''' A field over its byte length or not a number/date is reported on the card (first message
    ''' shown); the limit itself passes. One cell of the Other sample's first record is replaced.
    ''' </summary>
    <Theory>
    <InlineData("hed", 0, "123456789", "請求ヘッダ情報の請求書Noが桁数オーバーです。全角6文字または半角12文字までです。")>
    <InlineData("hed", 1, "K0123456789ABC", "")>
    <InlineData("hed", 1, "K0123456789ABCD", "請求ヘッダ情報の得意先コードが桁数オーバーです。全角7文字または半角14文字までです。")>
    <InlineData("hed", 2, "2024/13/45", "請求ヘッダ情報の請求締日が日付に変換できません。")>
    <InlineData("hed", 9, "未請求", "請求ヘッダ情報の今回御請求額が数値に変換できません。")>
    <InlineData("hed", 12, "8000円", "請求ヘッダ情報の軽減税率金額が数値に変換できません。")>
    <InlineData("tok", 1, "株式会社青空あいうえおかきくけこさしすせ", "")>
    <InlineData("tok", 1, "株式会社青空あいうえおかきくけこさしすせそ", "得意先情報の得意先名１が桁数オーバーです。全角20文字または半角40文字までです。")>
    <InlineData("tok", 6, "150-00011", "得意先情報の郵便番号が桁数オーバーです。半角8文字までです。")>
    <InlineData("body", 4, "珈琲豆深煎りあいうえおかきくけこさしすせそ", "請求明細情報の商品名が桁数オーバーです。全角20文字または半角40文字までです。")>
    <InlineData("body", 8, "八千", "請求明細情報の金額が数値に変換できません。")>
    <InlineData("body", 11, "1.5", "請求明細情報の消費税課税区分が数値に変換できません。")>
    Public Sub FieldTooLongOrNotANumber_IsAnError(ByVal file As String, ByVal col As Integer, ByVal value As String, ByVal message As String)
        Dim u As Setting.User = PrepareOther(OtherVariant(file, 1, col, value))
        If file = "hed" AndAlso col = 1 Then
            ' The customer file holds the same code, so only the length rule speaks.
            OtherVariant("tok", 1, 0, value)
        End If
        Dim ds As LibCommon.Report.DsReport = Build(u)

        Assert.Equal(message, ds.Hed(0).ErrorContent.Split(","c)(0))
    End Sub

    ''' <summary>
    ''' The settings step's "do not print" choices: all-zero cards, zero and negative amounts due,
    ''' and detail lines carrying a deposit. Shown as customer:lines for each card built.
    ''' </summary>
    <Theory>
    <InlineData("", "Y001:4,Y002:10,Y003:0,Y004:0,Y005:0,Y006:2")>
    <InlineData("IsNotPrn_AllZero", "Y001:4,Y002:10,Y003:0,Y004:0,Y006:2")>
    <InlineData("IsNotPrn_Zero", "Y001:4,Y002:10,Y003:0,Y006:2")>
    <InlineData("IsNotPrn_Minus", "Y001:4,Y002:10,Y003:0,Y004:0,Y005:0")>
    <InlineData("IsNotPrn_Meisai", "Y001:3,Y002:10,Y003:0,Y004:0,Y005:0,Y006:2")>
    Public Sub SkipFlags_LeaveOutCardsOrLines(ByVal flag As String, ByVal expected As String)
        Dim u As Setting.User = Prepare(ReadSystemType.Yayoi, 1, Sample("yayoi"), ".csv")
        If flag <> "" Then CallByName(u.ReportSetting, flag, CallType.Set, True)
        Dim ds As LibCommon.Report.DsReport = Build(u)

        Assert.Equal(expected, String.Join(",", Heds(ds).Select(Function(h) h.TokCd & ":" & h.GetBodyRows().Length)))
    End Sub

    ''' <summary>
    ''' LoadUserData's own checks: every file the design reads must exist, and files that split
    ''' into one column mean the separator is wrong (also for DM, which reads only customers).
    ''' </summary>
    <Theory>
    <InlineData(1, "hed", ".csv", "請求ヘッダ情報")>
    <InlineData(1, "body", ".csv", "請求明細情報")>
    <InlineData(4, "body", ".csv", "")>
    <InlineData(5, "hed", ".csv", "")>
    <InlineData(1, "", ".txt", "データの区切文字をご確認ください。")>
    <InlineData(4, "", ".txt", "データの区切文字をご確認ください。")>
    <InlineData(5, "", ".txt", "データの区切文字をご確認ください。")>
    Public Sub LoadUserData_ReportsMissingFilesAndAWrongSeparator(ByVal designCd As Integer, ByVal missing As String, ByVal ext As String, ByVal message As String)
        For Each name As String In New String() {"tok", "hed", "body"}
            If name <> missing Then IO.File.Copy(Sample("yayoi", name & ".csv"), Path.Combine(_tmp, name & ext))
        Next
        ' A comma file read as tab text splits into one column.
        Dim u As Setting.User = Prepare(ReadSystemType.Yayoi, designCd, _tmp, ext)

        If message = "" Then
            Assert.False(u.LoadUserData())
        Else
            Dim ex As CsException.UserException = Assert.Throws(Of CsException.UserException)(Sub() u.LoadUserData())
            Assert.StartsWith(message, ex.Message)
        End If
    End Sub

    ''' <summary>
    ''' Bugyo dates that start with an era letter are read as wareki, others as western dates,
    ''' row by row.
    ''' </summary>
    <Fact>
    Public Sub Bugyo_WarekiAndWesternDatesInOneFile()
        Dim ds As LibCommon.Report.DsReport = Build(Prepare(ReadSystemType.Bugyo, 1, BugyoVariant("""2024/04/03""", """R06/04/03"""), ".csv"))

        Assert.Equal("", ds.Hed(0).ErrorContent)
        Assert.Equal(New String() {"1|2024/04/03", "1|2024/04/03"}, Lines(ds.Body, "KeyNo,DenDate").Take(2).ToArray())
    End Sub

    ''' <summary>A sales line whose amount is not a number is an error on its card, not a failed run.</summary>
    <Fact>
    Public Sub Bugyo_SalesAmountNotANumber_IsAnError()
        Dim ds As LibCommon.Report.DsReport = Build(Prepare(ReadSystemType.Bugyo, 1, BugyoVariant(",20000,", ",二万,"), ".csv"))

        Assert.Equal("請求明細情報の金額が数値に変換できません。", ds.Hed(0).ErrorContent)
    End Sub

    ''' <summary>Copies the Bugyo sample to the temp folder with text replaced in its first detail line.</summary>
    Private Function BugyoVariant(ByVal oldText As String, ByVal newText As String) As String
        For Each name As String In New String() {"tok", "hed", "body"}
            Dim rows As String() = IO.File.ReadAllLines(Sample("bugyo", name & ".csv"), Constant.Enc.ShiftJis)
            If name = "body" Then rows(5) = rows(5).Replace(oldText, newText)
            IO.File.WriteAllLines(Path.Combine(_tmp, name & ".csv"), rows, Constant.Enc.ShiftJis)
        Next
        Return _tmp
    End Function

#End Region

End Class
