Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports HagakiSeikyusho
Imports HagakiSeikyusho.LocalConstant

''' <summary>
''' The data steps driven as a user drives them, in the main window behind the sign-in: select
''' data (with the Yayoi, Bugyo and PCA dialogs), the field mapping with FrmRelationDialog, and
''' the data list. DialogAnswerer answers the dialogs and message boxes the steps open.
''' </summary>
Public Class DataStepTests
    Implements IDisposable

    Private ReadOnly _tmp As String = Path.Combine(Path.GetTempPath(), "DataStepTests" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _menu As FrmMenu
    Private ReadOnly _answerer As DialogAnswerer
    ''' <summary>What to do with the next modal window of each form type; each used once.</summary>
    Private ReadOnly _answers As New Dictionary(Of String, Queue(Of Action(Of Form)))

    Public Sub New()
        Directory.CreateDirectory(_tmp)
        StartFresh()
        _menu = NewMenu()
        _answerer = New DialogAnswerer(AddressOf AnswerDialog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _answerer.Dispose()
        _menu.Close()
        _menu.Dispose()
        Application.DoEvents()
        Directory.Delete(_tmp, True)
    End Sub

#Region "helpers"

    Private Sub Answer(ByVal formName As String, ByVal action As Action(Of Form))
        If Not _answers.ContainsKey(formName) Then _answers(formName) = New Queue(Of Action(Of Form))
        _answers(formName).Enqueue(action)
    End Sub

    Private Function AnswerDialog(ByVal f As Form) As Boolean
        Dim queue As Queue(Of Action(Of Form)) = Nothing
        If Not _answers.TryGetValue(f.GetType().Name, queue) OrElse queue.Count = 0 Then Return False
        queue.Dequeue()(f)
        Return True
    End Function

    ''' <summary>Texts of the message boxes shown, in order.</summary>
    Private ReadOnly Property Messages() As String()
        Get
            Return _answerer.Messages.ToArray()
        End Get
    End Property

    ''' <summary>The step form the main window shows now.</summary>
    Private Function StepForm() As Form
        Return CurrentStep(_menu)
    End Function

    Private Sub Click(ByVal name As String)
        Find(Of Button)(StepForm(), name).PerformClick()
        Application.DoEvents()
    End Sub

    Private Sub ClickLink(ByVal name As String)
        Dim lnk As LinkLabel = Find(Of LinkLabel)(StepForm(), name)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lnk, New Object() {New LinkLabelLinkClickedEventArgs(Nothing)})
    End Sub

    ''' <summary>A new user's settings with the given content design chosen.</summary>
    Private Function NewUser(ByVal designCd As Integer) As Setting.User
        Dim u As Setting.User = DataTests.Prepare(ReadSystemType.Other, designCd, _tmp, ".csv")
        u.ReadSystemKbn = Nothing
        u.ReadFilekbn = Nothing
        u.TokFilePath = Nothing
        u.TokFilePathDM = Nothing
        u.HedFilePath = Nothing
        u.BodyFilePath = Nothing
        Return u
    End Function

    ''' <summary>Opens the select data step and fills it in as the user does.</summary>
    Private Sub SelectData(ByVal sys As String, ByVal fileType As String, ByVal dir As String, ByVal ext As String)
        ShowStep(_menu, "cmdNaviSelectData")
        Dim frm As Form = StepForm()
        Dim rdoSys As RadioButton = Find(Of RadioButton)(frm, "rdoSysTyp_" & sys)
        Assert.True(rdoSys.Visible)
        rdoSys.Checked = True
        Find(Of RadioButton)(frm, "rdoFileTyp_" & fileType).Checked = True
        For Each name As String In New String() {"Tok", "Hed", "Body"}
            Dim txt As TextBox = Find(Of TextBox)(frm, "txt" & name & "File")
            If txt.Enabled Then txt.Text = Path.Combine(dir, name.ToLower() & ext)
        Next
    End Sub

    ''' <summary>The data list as "print|No|customer|invoice No|lines|amount|message" lines.</summary>
    Private Function ListRows() As String()
        Dim grd As DataGridView = Find(Of DataGridView)(StepForm(), "grdList")
        Return grd.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) If(c.Value Is Nothing, "", c.Value.ToString())))).ToArray()
    End Function

    ''' <summary>Clicks a field link in a mapping grid and picks a column in the dialog it opens.</summary>
    Private Sub MapField(ByVal grid As String, ByVal field As String, ByVal column As Integer, Optional ByVal firstTitle As Boolean? = Nothing)
        Dim grd As DataGridView = Find(Of DataGridView)(StepForm(), grid)
        Dim row As Integer = grd.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(2).Value) = field).Index
        Answer("FrmRelationDialog", Sub(f)
                                        If firstTitle.HasValue Then Find(Of CheckBox)(f, "chkFirstTitle").Checked = firstTitle.Value
                                        Dim list As DataGridView = Find(Of DataGridView)(f, "grdField")
                                        list.CurrentCell = list(1, column)
                                        Find(Of Button)(f, "cmdOK").PerformClick()
                                    End Sub)
        ' The grid's link column (3) opens the dialog, as a mouse click on the link does.
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grd, New Object() {New DataGridViewCellEventArgs(3, row)})
        Application.DoEvents()
    End Sub

#End Region

    ''' <summary>
    ''' Yayoi, Bugyo and PCA: the step reads the three files, asks its own question in its dialog
    ''' and lists every card with its amount, and the errors and warnings the data has.
    ''' </summary>
    <Theory>
    <InlineData("Yayoi", 3, "rdoZeinuki", "True|1|株式会社山田商店  |1001|4|33,000|", "False|3|有限会社佐藤工務店  |1002|1|99,000|明細数オーバー", "False|4||1003|0|11,000|請求ヘッダ情報の得意先コードに該当する得意先情報が存在しません。")>
    <InlineData("Bugyo", 1, "rdoZeikomi", "True|1|株式会社北海商事  札幌支店|2001|5|55,000|", "True|2|有限会社東北運輸  |2002|2|22,000|", "False|3|関東精工株式会社  |2003|0|30,000|請求ヘッダ情報の御入金額が数値に変換できません。")>
    <InlineData("Pca", 1, "dtpPcaSeiShimeDate", "True|1|株式会社中部製作所  |1|4|33,000|", "True|2|近畿フーズ株式会社  京都営業所|2|2|13,300|", "False|3|株式会社中国四国九州沖縄ホールディングスサービス  |3|0|11,000|得意先情報の得意先名１が桁数オーバーです。全角20文字または半角40文字までです。")>
    Public Sub SelectData_PackageFiles_ListTheCards(ByVal sys As String, ByVal designCd As Integer, ByVal choice As String, ByVal first As String, ByVal middle As String, ByVal last As String)
        Dim u As Setting.User = NewUser(designCd)
        SelectData(sys, "CommaTxt", DataTests.Sample(sys.ToLower()), ".csv")
        Answer("FrmSettingFor" & sys & "Dialog", Sub(f)
                                                     Dim ctl As Control = f.Controls.Find(choice, True).Single()
                                                     If TypeOf ctl Is RadioButton Then DirectCast(ctl, RadioButton).Checked = True
                                                     If TypeOf ctl Is DateTimePicker Then DirectCast(ctl, DateTimePicker).Value = New Date(2024, 4, 30, 15, 20, 0)
                                                     Find(Of Button)(f, "cmdNext").PerformClick()
                                                 End Sub)
        Click("cmdNext")

        Assert.Empty(Messages)
        Assert.Equal("FrmNaviDataList", StepForm().Name)
        Dim rows As String() = ListRows()
        Assert.Equal(first, rows(0))
        Assert.Contains(middle, rows)
        Assert.Equal(last, rows(If(sys = "Yayoi", 3, 2)))
        Select Case sys
            Case "Yayoi"
                Assert.Equal(7, rows.Length)
                Assert.False(u.Yayoi_ZeiKomi)
            Case "Bugyo"
                Assert.True(u.Bugyo_ZeiKomi)
            Case "Pca"
                Assert.Equal(New Date(2024, 4, 30), u.Pca_SeiShimeDate)
        End Select
    End Sub

    ''' <summary>
    ''' Other: after select data the mapping step opens; each field is mapped by picking a column in
    ''' FrmRelationDialog (the first pick also sets "first row is the title"), then the list shows
    ''' the cards.
    ''' </summary>
    <Fact>
    Public Sub Other_MappingChosenInTheDialog_ListsTheCards()
        Dim u As Setting.User = NewUser(1)
        SelectData("Other", "TabText", DataTests.Sample("other"), ".txt")
        Click("cmdNext")
        Assert.Equal("FrmNaviRelation", StepForm().Name)

        MapField("grdTok", "得意先コード", 0, True)
        MapField("grdTok", "得意先名１", 1)
        MapField("grdTok", "得意先敬称", 9)
        Find(Of TabControl)(StepForm(), "TabControl1").SelectedIndex = 1
        MapField("grdHed", "請求書No", 0, True)
        MapField("grdHed", "得意先コード", 1)
        MapField("grdHed", "請求締日", 2)
        MapField("grdHed", "今回御請求額", 9)
        Find(Of TabControl)(StepForm(), "TabControl1").SelectedIndex = 2
        MapField("grdBody", "請求書No", 0, True)
        MapField("grdBody", "商品名", 4)
        MapField("grdBody", "数量", 5)
        MapField("grdBody", "金額", 8)
        ' The mapping grid shows the chosen column's title and the first record's value.
        Dim grdHed As DataGridView = Find(Of DataGridView)(StepForm(), "grdHed")
        Dim konSeiKin As DataGridViewRow = grdHed.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(2).Value) = "今回御請求額")
        Assert.Equal("今回請求額|9|19600", String.Join("|", konSeiKin.Cells(3).Value, konSeiKin.Cells(4).Value, konSeiKin.Cells(5).Value))
        Click("cmdNext")

        Assert.Empty(Messages)
        Assert.True(u.IsFirstTitleTok AndAlso u.IsFirstTitleHed AndAlso u.IsFirstTitleBody)
        Assert.Equal(New String() {
            "True|1|株式会社青空  |5001|3|19,600|",
            "True|2|白雲商事株式会社  |5002|1|5,500|",
            "False|3|白雲商事株式会社  |5001|0|1,100|請求ヘッダ情報の請求書Noが重複しています。",
            "False|4|白雲商事株式会社  |5003|0|2,200|請求明細情報の数量が数値に変換できません。"}, ListRows())
    End Sub

    ''' <summary>
    ''' A DM design reads only the customer file: the mapping step has the customer tab alone,
    ''' named with the DM customer file, and the list shows one card per customer without invoice
    ''' number or amount.
    ''' </summary>
    <Fact>
    Public Sub Dm_CustomersOnly_ListsOneCardEach()
        NewUser(5)
        SelectData("Other", "CommaTxt", DataTests.Sample("dm"), ".csv")
        Assert.False(Find(Of TextBox)(StepForm(), "txtHedFile").Enabled)
        Click("cmdNext")
        Assert.Equal(1, Find(Of TabControl)(StepForm(), "TabControl1").TabPages.Count)
        Assert.Equal("得意先ファイル: " & Path.Combine(DataTests.Sample("dm"), "tok.csv"), Find(Of Label)(StepForm(), "lblTokFile").Text)

        MapField("grdTok", "得意先コード", 0, True)
        MapField("grdTok", "得意先名１", 1)
        MapField("grdTok", "住所２", 4)
        Click("cmdNext")

        Assert.Empty(Messages)
        Assert.Equal(New String() {
            "True|1|渡辺六子  ||||",
            "True|2|山本七海  ||||",
            "False|3|||||得意先情報の得意先コードが入力されていません。",
            "False|4|斎藤九兵衛  ||||得意先情報の住所２が桁数オーバーです。全角20文字または半角40文字までです。"}, ListRows())
    End Sub

    ''' <summary>
    ''' A saved mapping to a column the file does not have is cleared, and a required field so
    ''' cleared is asked for before the step goes on.
    ''' </summary>
    <Fact>
    Public Sub Mapping_SavedColumnPastTheFile_IsAskedFor()
        Dim u As Setting.User = NewUser(5)
        u.ReadSystemKbn = ReadSystemType.Other
        u.RelationTok.TokCd.SelectField = 0
        u.RelationTok.TokNm1.SelectField = 99
        SelectData("Other", "CommaTxt", DataTests.Sample("dm"), ".csv")
        Click("cmdNext")
        Click("cmdNext")

        Assert.Equal(New String() {"得意先名１の関連付けを行って下さい。"}, Messages)
        Assert.Equal("FrmNaviRelation", StepForm().Name)
    End Sub

    ''' <summary>
    ''' A wrong file is caught by the step's own check and the step stays: an empty box, a missing
    ''' file, a file that is not text, files that do not split on the chosen separator, and a
    ''' separator that is not one character.
    ''' </summary>
    <Theory>
    <InlineData("Hed", "", "CommaTxt", "請求ヘッダ情報を選択して下さい。")>
    <InlineData("Body", "nothing.csv", "CommaTxt", "請求明細情報ファイルが存在しません。")>
    <InlineData("Tok", "tok.xls", "CommaTxt", "ファイルの種類が異なります。")>
    <InlineData("", "", "TabText", "データ読込に失敗しました。" & vbCrLf & "データの区切文字をご確認ください。")>
    <InlineData("", "", "Other", "区切文字1字を入力して下さい。")>
    Public Sub SelectData_WrongFile_IsReportedAndTheStepStays(ByVal box As String, ByVal file As String, ByVal fileType As String, ByVal message As String)
        NewUser(1)
        SelectData("Yayoi", fileType, DataTests.Sample("yayoi"), ".csv")
        If box <> "" Then Find(Of TextBox)(StepForm(), "txt" & box & "File").Text = If(file = "", "", Path.Combine(_tmp, file))
        If fileType = "Other" Then Find(Of TextBox)(StepForm(), "txtSeparator").Text = ""
        Answer("FrmSettingForYayoiDialog", Sub(f) Find(Of Button)(f, "cmdNext").PerformClick())
        Click("cmdNext")

        Assert.Equal(New String() {message}, Messages)
        Assert.Equal("FrmNaviSelectData", StepForm().Name)
    End Sub

    ''' <summary>
    ''' The data list's print marks: error cards cannot be printed, warning cards start unmarked,
    ''' "check all" leaves error cards alone, and with nothing marked the step does not go on.
    ''' </summary>
    <Fact>
    Public Sub DataList_PrintMarks()
        NewUser(3)
        SelectData("Yayoi", "CommaTxt", DataTests.Sample("yayoi"), ".csv")
        Answer("FrmSettingForYayoiDialog", Sub(f) Find(Of Button)(f, "cmdNext").PerformClick())
        Click("cmdNext")
        Dim prints As Func(Of String) = Function() String.Join(",", ListRows().Select(Function(r) r.Split("|"c)(0).Substring(0, 1)))
        Assert.Equal("T,F,F,F,T,T,T", prints())

        ClickLink("lnkCheckOn")
        Assert.Equal("T,T,T,F,T,T,T", prints())
        Find(Of RadioButton)(StepForm(), "rdoViewErr").Checked = True
        Assert.Equal(New String() {"4"}, ListRows().Select(Function(r) r.Split("|"c)(1)).ToArray())

        Find(Of RadioButton)(StepForm(), "rdoViewAll").Checked = True
        ClickLink("lnkCheckOff")
        Click("cmdNext")
        Assert.Equal(New String() {"出力データがありません。"}, Messages)
        Assert.Equal("FrmNaviDataList", StepForm().Name)
    End Sub

    ''' <summary>
    ''' FrmRelationDialog lists the columns by name, or by the first row when that row is the title,
    ''' each with the first record's value; OK gives the chosen column, Cancel none.
    ''' </summary>
    <Fact>
    Public Sub RelationDialog_ListsColumnsAndGivesTheChoice()
        Dim tbl As DataTable = LibCommon.Tool.CsvFile.ReadToDataTable(DataTests.Sample("other", "hed.txt"), LibCommon.Constant.Enc.ShiftJis, ControlChars.Tab, False, "HED")
        Using dlg As New FrmRelationDialog("今回御請求額", tbl, False)
            Dim list As DataGridView = Find(Of DataGridView)(dlg, "grdField")
            Assert.Equal("今回御請求額", Find(Of Label)(dlg, "lblHagakiItem").Text)
            Assert.Equal(14, list.Rows.Count)
            Assert.Equal("10|Field10|今回請求額", String.Join("|", list.Rows(9).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))
            Find(Of CheckBox)(dlg, "chkFirstTitle").Checked = True
            Assert.Equal("10|今回請求額|19600", String.Join("|", list.Rows(9).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))
            Answer("FrmRelationDialog", Sub(f)
                                            list.CurrentCell = list(1, 9)
                                            Find(Of Button)(f, "cmdOK").PerformClick()
                                        End Sub)
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
            Assert.Equal(9, dlg.SelectFieldIndex)
            Assert.True(dlg.SelectFirstTitle)
        End Using
        Using dlg As New FrmRelationDialog("今回御請求額", tbl, True)
            Answer("FrmRelationDialog", Sub(f) Find(Of Button)(f, "cmdCancel").PerformClick())
            Assert.Equal(DialogResult.Cancel, dlg.ShowDialog())
            Assert.Equal(-1, dlg.SelectFieldIndex)
        End Using
    End Sub

End Class
