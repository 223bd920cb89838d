Imports System.IO
Imports System.Reflection
Imports HagakiSeikyusho
Imports LibCommon

''' <summary>
''' Answers the modal dialogs that the code under test opens (LibCommon.MsgBox's message boxes,
''' file dialogs, the program's own dialogs) from a WinForms timer, which ticks inside their modal
''' loops. Message box texts are collected in Messages; Yes/OK is pressed.
''' </summary>
Friend NotInheritable Class DialogAnswerer
    Implements IDisposable

    ''' <summary>
    ''' A 50 ms interval answers a dialog within a tick or two of its opening.
    ''' </summary>
    Private WithEvents _timer As New Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly _answer As Func(Of Form, Boolean)
    ''' <summary>
    ''' Forms already answered. A form may stay open until its modal loop ends, and it must not be
    ''' answered twice.
    ''' </summary>
    Private ReadOnly _done As New HashSet(Of Form)
    ''' <summary>
    ''' When each unanswered modal form was first seen, for the ten-second limit in Tick.
    ''' </summary>
    Private ReadOnly _seen As New Dictionary(Of Form, DateTime)
    ''' <summary>
    ''' Message box texts in the order they were shown, followed by any timeout or error notes.
    ''' Tests compare the whole list.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <param name="answer">Called for other modal forms; returns True when it dealt with one.</param>
    Public Sub New(Optional ByVal answer As Func(Of Form, Boolean) = Nothing)
        _answer = answer
        ' Ticking starts at construction, so the answerer must be created before the code that
        ' opens dialogs runs.
        _timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        Try
            ' A copy of the open forms is iterated, because answering a form can close it and
            ' change Application.OpenForms.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                ' Only visible modal forms are answered; the test's own modeless forms are
                ' skipped.
                If Not f.Visible OrElse Not f.Modal OrElse _done.Contains(f) Then Continue For
                ' The platform's message box form is recognised by its type name, and its private
                ' text and button fields are read. YesNo is answered Yes, any other buttons OK.
                If f.GetType().Name = "MessageBoxForm" Then
                    _done.Add(f)
                    Messages.Add(CStr(GetField(f, "msgbox_text")))
                    Dim buttons As MessageBoxButtons = CType(GetField(f, "msgbox_buttons"), MessageBoxButtons)
                    f.DialogResult = If(buttons = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK)
                    ' At most one form is answered per tick. A form opened as a result of the
                    ' answer is handled on a later tick.
                    Return
                End If
                ' The callback decides for any other modal form, and a True result marks the form
                ' as done.
                If _answer IsNot Nothing AndAlso _answer(f) Then
                    _done.Add(f)
                    Return
                End If
                ' Nothing answers it: closed after a while so that a test fails instead of hanging.
                If Not _seen.ContainsKey(f) Then _seen(f) = DateTime.Now
                ' Ten seconds after it was first seen, an unanswered form is cancelled and noted
                ' in Messages, so a test that compares Messages fails.
                If DateTime.Now - _seen(f) > TimeSpan.FromSeconds(10) Then
                    _done.Add(f)
                    Messages.Add("unanswered " & f.GetType().Name & " " & f.Text)
                    f.DialogResult = DialogResult.Cancel
                End If
            Next
        Catch ex As Exception
            ' Errors are recorded in Messages instead of being thrown from the tick, where the
            ' test would not see them.
            Messages.Add("error " & ex.ToString())
        End Try
    End Sub

    ''' <summary>Answers an open or save file dialog (Mono's own dialog form) with the path.</summary>
    Public Shared Function AnswerFileDialog(ByVal f As Form, ByVal path As String) As Boolean
        ' On this platform file dialogs run in a form of this type, and its owner field holds the
        ' FileDialog; any other form gives False.
        If f.GetType().Name <> "DialogForm" Then Return False
        Dim dlg As Object = GetField(f, "owner")
        If Not TypeOf dlg Is FileDialog Then Return False
        ' Types the path into the dialog's file name box, then posts the open/save button handler,
        ' which runs after this tick inside the dialog's loop.
        CType(GetField(dlg, "fileNameComboBox"), ComboBox).Text = path
        Dim click As MethodInfo = GetType(FileDialog).GetMethod("OnClickOpenSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic)
        f.BeginInvoke(New MethodInvoker(Sub() click.Invoke(dlg, New Object() {f, EventArgs.Empty})))
        Return True
    End Function

    ''' <summary>
    ''' Walks up the base types, because GetField with NonPublic does not return private fields
    ''' declared in a base class. Returns Nothing when no type in the chain has the field.
    ''' </summary>
    Private Shared Function GetField(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType()
        Do While t IsNot Nothing
            Dim fi As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If fi IsNot Nothing Then Return fi.GetValue(o)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the ticks; forms still open afterwards are no longer answered.
        _timer.Dispose()
    End Sub
End Class

''' <summary>
''' What the program's tests share: User.xml and UserLogin.xml in a temporary folder (never the
''' user's own), a fresh Setting.User, the shipped ini, and finding controls by name.
''' </summary>
Friend Module ProgramTestEnv
    ''' <summary>
    ''' StartFresh reads this field before XMLPATH in the same call. Module initialisation therefore
    ''' sets the environment variable before the settings path is first read there.
    ''' </summary>
    Private ReadOnly _configHome As String = SetConfigHome()

    Private Function SetConfigHome() As String
        ' Mono puts Application.UserAppDataPath under XDG_CONFIG_HOME; scripts/test.sh already
        ' points it at a temporary folder, and a run without it gets one here.
        Dim dir As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        ' A value outside the temporary folder is replaced, so the tests never write into a real
        ' configuration folder.
        If String.IsNullOrEmpty(dir) OrElse Not dir.StartsWith(Path.GetTempPath()) Then
            dir = Path.Combine(Path.GetTempPath(), "HagakiTests" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(dir)
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        End If
        Return dir
    End Function

    ''' <summary>Shipped ini, no User.xml and an empty Setting.User.Instance.</summary>
    Public Sub StartFresh()
        ' Stops before writing anything if the settings path lies outside the test folder.
        Assert.StartsWith(_configHome, HagakiSeikyusho.Setting.User.XMLPATH)
        ' An empty User element makes Load build a new, empty Instance. The file is then deleted,
        ' so every test starts with no User.xml, which several tests check with File.Exists.
        File.WriteAllText(HagakiSeikyusho.Setting.User.XMLPATH, "<?xml version=""1.0""?><User />")
        Dim before As HagakiSeikyusho.Setting.User = HagakiSeikyusho.Setting.User.Instance
        HagakiSeikyusho.Setting.User.Load()
        ' NotSame proves that Load replaced the instance instead of keeping the old one.
        Assert.NotSame(before, HagakiSeikyusho.Setting.User.Instance)
        File.Delete(HagakiSeikyusho.Setting.User.XMLPATH)
        ' Reads whatever ini is in place now; ProgramTests.Dispose writes ShippedIni back after
        ' each of its tests.
        HagakiSeikyusho.Setting.Ini.Load()
    End Sub

    ''' <summary>Reads User.xml back into Setting.User.Instance.</summary>
    Public Function Reload() As HagakiSeikyusho.Setting.User
        ' Called after a step's Next or a Save; the file must have been written by the code under
        ' test.
        Assert.True(File.Exists(HagakiSeikyusho.Setting.User.XMLPATH), "User.xml was not written")
        Dim before As HagakiSeikyusho.Setting.User = HagakiSeikyusho.Setting.User.Instance
        HagakiSeikyusho.Setting.User.Load()
        Assert.NotSame(before, HagakiSeikyusho.Setting.User.Instance)
        Return HagakiSeikyusho.Setting.User.Instance
    End Function

    ''' <summary>
    ''' Searches every descendant and requires exactly one match, so a duplicated name fails here
    ''' instead of returning the wrong control.
    ''' </summary>
    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Dim found As Control() = parent.Controls.Find(name, True)
        Assert.Equal(1, found.Length)
        Return DirectCast(found(0), T)
    End Function

    ''' <summary>The step form the menu shows now.</summary>
    Public Function CurrentStep(ByVal menu As FrmMenu) As Form
        ' The step is a form hosted inside pnlNavi; Single requires exactly one at a time.
        Return Find(Of Panel)(menu, "pnlNavi").Controls.OfType(Of Form).Single()
    End Function

    ''' <summary>
    ''' A signed-in customer of the sheets-billing rank with 5 print points is set before the menu
    ''' is built; the layout test reads "5pp" off its label.
    ''' </summary>
    Public Function NewMenu() As FrmMenu
        HagakiSeikyusho.Setting.User.Instance.Customer = New WebService.Customer With {
            .CsId = 1, .CsRankKbn = WebService.CustomerRankType.SheetsBilling, .CanPrnSuu = 5}
        Dim menu As New FrmMenu(False, False)
        menu.Show()
        ' DoEvents lets the menu finish loading and show its first step.
        Application.DoEvents()
        Return menu
    End Function

    ''' <summary>Chooses the designs as the layout step would, without going through it.</summary>
    Public Sub ChooseDesigns(ByVal atenaCd As Integer, ByVal naiyoCd As Integer)
        ' Load(False) reads each design list, and GetLayoutItem picks one by code. No direction
        ' check happens here, so callers pass matching codes.
        Dim atena As New HagakiDesign.AtenaList
        atena.Load(False)
        Dim naiyo As New HagakiDesign.NaiyoList
        naiyo.Load(False)
        HagakiSeikyusho.Setting.User.Instance.LayoutAtena = atena.GetLayoutItem(atenaCd)
        HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo = naiyo.GetLayoutItem(naiyoCd)
    End Sub

    Public Sub ShowStep(ByVal menu As FrmMenu, ByVal buttonName As String)
        ' DoEvents lets the new step load before the test looks for it.
        menu.ShowNaviForm(Find(Of LibControl.CsButton)(menu, buttonName), True)
        Application.DoEvents()
    End Sub

    Public Sub WriteIni(ByVal text As String)
        ' The ini is written next to the program, in the Shift-JIS encoding this code uses for it.
        File.WriteAllText(Path.Combine(Application.StartupPath, "HagakiSeikyusho.ini"), text, Constant.Enc.ShiftJis)
    End Sub

    ''' <summary>
    ''' Starts the customer service stand-in; Nothing when the one scripts/start.sh started is
    ''' already answering on the port.
    ''' </summary>
    Public Function StartCustomerService() As Net.HttpListener
        Try
            ' An HttpListenerException, with the port already taken, becomes Nothing, which tells
            ' the caller there is nothing to close.
            Return CustomerService.Program.Start(CustomerService.Program.DefaultPrefix)
        Catch ex As Net.HttpListenerException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Written back by ProgramTests.Dispose, so an ini rewritten by one test does not reach the
    ''' next.
    ''' </summary>
    Public Const ShippedIni As String = "[UseCustom]=0" & vbCrLf & "[CustomLibraryName]=" & vbCrLf
End Module

Public Class ProgramTests
    Implements IDisposable

    Public Sub New()
        StartFresh()
    End Sub

    ''' <summary>
    ''' Restores and reloads the shipped ini after every test, including the ini tests that rewrite
    ''' it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        WriteIni(ShippedIni)
        HagakiSeikyusho.Setting.Ini.Load()
    End Sub

    <Fact>
    Public Sub MenuOpensLayoutStepWithTheDesignsAndNextSavesTwoChoicesThenShowsSettings()
        Using menu As FrmMenu = NewMenu()
            Dim layout As Form = CurrentStep(menu)
            Assert.IsType(Of FrmNaviLayout)(layout)
            Assert.Same(menu, layout.ParentForm)
            Assert.Contains("5pp", Find(Of Label)(menu, "lblPrintPoint").Text)

            Dim lvAtena As ListView = Find(Of ListView)(layout, "lvAtena")
            Dim lvNaiyo As ListView = Find(Of ListView)(layout, "lvNaiyo")
            Assert.Equal(New String() {"縦型 宛名", "縦型 宛名（A6）", "横型 宛名"},
                         lvAtena.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            Assert.Equal(9, lvNaiyo.Items.Count)

            ' List items are looked up by key. Keys "3" and "8" are a pair the layout step
            ' accepts, saved as the horizontal address design and the two-line content design.
            lvAtena.Items("3").Selected = True
            lvNaiyo.Items("8").Selected = True
            Find(Of Button)(layout, "cmdNext").PerformClick()
            Application.DoEvents()

            ' Next must both save User.xml and move to the settings step; Reload reads the saved
            ' choices back from the file.
            Assert.IsType(Of FrmNaviSetting)(CurrentStep(menu))
            Dim saved As HagakiSeikyusho.Setting.User = Reload()
            Assert.Equal("RptHgYokoAtenaAdr", saved.LayoutAtena.RptNm)
            Assert.Equal("RptHgYokoSeikyuM2Pt7", saved.LayoutNaiyo.RptNm)
            Assert.Equal(Constant.MeiGyoType.Two, saved.LayoutNaiyo.MeiGyoKbn)
        End Using
    End Sub

    <Fact>
    Public Sub LayoutStepRefusesDesignsOfDifferentDirections()
        Using menu As FrmMenu = NewMenu(), answerer As New DialogAnswerer()
            Dim layout As Form = CurrentStep(menu)
            ' Keys "1" and "6" are a pair of different directions. The result is one message, no
            ' step change and no User.xml.
            Find(Of ListView)(layout, "lvAtena").Items("1").Selected = True
            Find(Of ListView)(layout, "lvNaiyo").Items("6").Selected = True
            Find(Of Button)(layout, "cmdNext").PerformClick()

            Assert.Equal(New String() {"宛名面と内容面の用紙方向が異なります。"}, answerer.Messages.ToArray())
            Assert.Same(layout, CurrentStep(menu))
            Assert.False(File.Exists(HagakiSeikyusho.Setting.User.XMLPATH))
        End Using
    End Sub

    <Fact>
    Public Sub SettingStepOpensWithColourPatternsAndNextSavesTheSettings()
        ChooseDesigns(1, 1)
        Using menu As FrmMenu = NewMenu()
            ShowStep(menu, "cmdNaviSetting")
            Dim settingStep As Form = CurrentStep(menu)
            Assert.IsType(Of FrmNaviSetting)(settingStep)

            Dim patterns As ComboBox = Find(Of ComboBox)(settingStep, "cboColorPattern")
            Assert.Equal(New String() {"ブルー", "グリーン", "オレンジ", "モノクロ"},
                         patterns.Items.Cast(Of HagakiDesign.ColorPatternItem).Select(Function(p) p.PtnNm).ToArray())
            ' Index 1 is the second pattern; its header colour is saved as #2E7D32, compared
            ' ignoring case.
            patterns.SelectedIndex = 1
            Find(Of TextBox)(settingStep, "txtUsrNm1").Text = "株式会社テスト商事"
            Find(Of Button)(settingStep, "cmdNext").PerformClick()
            Application.DoEvents()

            Assert.IsType(Of FrmNaviSelectData)(CurrentStep(menu))
            Dim saved As ReportSetting = Reload().ReportSetting
            Assert.Equal("株式会社テスト商事", saved.UsrNm1)
            Assert.Equal("#2E7D32", saved.HeaderBackColorStr, ignoreCase:=True)
        End Using
    End Sub

    <Theory>
    <InlineData("seal.txt", "ファイルの種類が異なります。")>
    <InlineData("missing.png", "社印画像ファイルが存在しません。")>
    Public Sub SettingStepCheckReportsABadSealImageAndStays(ByVal fileName As String, ByVal message As String)
        ChooseDesigns(1, 1)
        Using menu As FrmMenu = NewMenu(), answerer As New DialogAnswerer()
            ShowStep(menu, "cmdNaviSetting")
            Dim settingStep As Form = CurrentStep(menu)
            ' The path lies in a folder the test never creates. A wrong extension and a missing
            ' file each give their own message, and neither saves anything.
            Find(Of TextBox)(settingStep, "txtImageSealPath").Text = Path.Combine(Path.GetTempPath(), "nowhere", fileName)
            Find(Of Button)(settingStep, "cmdNext").PerformClick()

            Assert.Equal(New String() {message}, answerer.Messages.ToArray())
            Assert.Same(settingStep, CurrentStep(menu))
            Assert.False(File.Exists(HagakiSeikyusho.Setting.User.XMLPATH))
        End Using
    End Sub

    <Fact>
    Public Sub UseCustomShowsTheCustomButtonWhichSaysWhenTheAddOnIsMissing()
        ' UseCustom is on, with a library name that has no file next to the program. The button
        ' shows, and clicking it names the path where the library is expected.
        WriteIni("[UseCustom]=1" & vbCrLf & "[CustomLibraryName]=HagakiCustom.dll" & vbCrLf)
        HagakiSeikyusho.Setting.Ini.Load()
        ChooseDesigns(1, 1)
        Using menu As FrmMenu = NewMenu(), answerer As New DialogAnswerer()
            ShowStep(menu, "cmdNaviSetting")
            Dim custom As Button = Find(Of Button)(CurrentStep(menu), "cmdCustom")
            Assert.True(custom.Visible)
            custom.PerformClick()

            Assert.Equal(New String() {Path.Combine(Application.StartupPath, "HagakiCustom.dll") & "を配置してください。"},
                         answerer.Messages.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CustomButtonIsHiddenWithoutUseCustom()
        ChooseDesigns(1, 1)
        Using menu As FrmMenu = NewMenu()
            ShowStep(menu, "cmdNaviSetting")
            Assert.False(Find(Of Button)(CurrentStep(menu), "cmdCustom").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExportFromTheMenuWritesUserXmlToTheChosenFile()
        ChooseDesigns(3, 8)
        ' Saves first so that there is a User.xml to export. The exported file must then match it
        ' byte for byte.
        HagakiSeikyusho.Setting.User.Save()
        Dim target As String = Path.Combine(Path.GetTempPath(), "export" & Guid.NewGuid().ToString("N") & ".xml")
        Try
            Using menu As FrmMenu = NewMenu(), answerer As New DialogAnswerer(
                Function(f)
                    If TypeOf f Is FrmSettingImportExport Then
                        Find(Of RadioButton)(f, "rdoExport").Checked = True
                        ' The Next click is posted so that it runs inside the export form's modal
                        ' loop, after this tick. The file dialog it opens is answered with the
                        ' target path on a later tick.
                        f.BeginInvoke(New MethodInvoker(AddressOf Find(Of Button)(f, "cmdNext").PerformClick))
                        Return True
                    End If
                    Return DialogAnswerer.AnswerFileDialog(f, target)
                End Function)
                Find(Of Button)(menu, "cmdSettingImportExport").PerformClick()

                Assert.Equal(New String() {"設定情報のエクスポートが正常終了しました。"}, answerer.Messages.ToArray())
                Assert.Equal(File.ReadAllBytes(HagakiSeikyusho.Setting.User.XMLPATH), File.ReadAllBytes(target))
            End Using
        Finally
            File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub ImportCopiesTheChosenFileOverUserXmlThenRestarts()
        ' Application.Restart would start the test runner again; in the runner's test AppDomain
        ' there is no entry assembly, so it throws NotSupportedException instead.
        Assert.Null(Assembly.GetEntryAssembly())
        ChooseDesigns(3, 8)
        ' User.xml is saved with designs 3 and 8 and copied to the source file, then saved again
        ' with designs 1 and 1. After the import, Reload must show design 3 again, which proves
        ' the file was copied over.
        HagakiSeikyusho.Setting.User.Save()
        Dim source As String = Path.Combine(Path.GetTempPath(), "import" & Guid.NewGuid().ToString("N") & ".xml")
        File.Copy(HagakiSeikyusho.Setting.User.XMLPATH, source)
        ChooseDesigns(1, 1)
        HagakiSeikyusho.Setting.User.Save()
        Try
            Using dlg As New FrmSettingImportExport(), answerer As New DialogAnswerer(
                Function(f) DialogAnswerer.AnswerFileDialog(f, source))
                dlg.Show()
                Find(Of RadioButton)(dlg, "rdoImport").Checked = True
                Assert.Throws(Of NotSupportedException)(Sub() Find(Of Button)(dlg, "cmdNext").PerformClick())

                ' The two messages must appear in this order: the restart question, answered Yes,
                ' then the success notice.
                Assert.Equal(New String() {"設定ファイルを有効にするためにアプリケーションを再起動しますが、よろしいですか？", "設定情報のインポートが正常終了しました。" & vbCrLf & "アプリケーションを再起動します。"}, answerer.Messages.ToArray())
                Assert.Equal(3, Reload().LayoutAtena.DesignCd)
            End Using
        Finally
            File.Delete(source)
        End Try
    End Sub

    <Fact>
    Public Sub DataListStepShowsTheUserExceptionOfCreateReportDataInsteadOfTheStep()
        ChooseDesigns(1, 5)
        Dim usr As HagakiSeikyusho.Setting.User = HagakiSeikyusho.Setting.User.Instance
        ' The TOK table has a single column A, but the first customer field is mapped to column 3.
        ' Building the report data then fails with a user exception whose message is shown; the
        ' layout step stays and ReportData stays Nothing.
        usr.ReadSystemKbn = LocalConstant.ReadSystemType.Other
        usr.UserData = New DataSet()
        usr.UserData.Tables.Add("TOK").Columns.Add("A")
        usr.RelationTok(0).SelectField = 3
        Using menu As FrmMenu = NewMenu(), answerer As New DialogAnswerer()
            Dim layout As Form = CurrentStep(menu)
            ShowStep(menu, "cmdNaviDataList")

            Assert.Equal(New String() {"得意先情報データの割付が正しくありません。" & vbCrLf & "読込ファイルまたは項目の割付を確認して下さい。"}, answerer.Messages.ToArray())
            Assert.Same(layout, CurrentStep(menu))
            Assert.Null(usr.ReportData)
        End Using
    End Sub

    ''' <summary>
    ''' Worked rows: file code 1 reloads with a comma alias, 2 with a tab and 9 with an empty alias.
    ''' Each row saves both items and must read back equal items with the same names.
    ''' </summary>
    <Theory>
    <InlineData(1, 1, ",")>
    <InlineData(2, 2, vbTab)>
    <InlineData(3, 9, "")>
    <InlineData(9, 1, ",")>
    Public Sub ConstantItemsRoundTripInsideUserXml(ByVal systemCd As Integer, ByVal fileCd As Integer, ByVal separator As String)
        HagakiSeikyusho.Setting.User.Instance.ReadSystemKbn = LocalConstant.ReadSystemType.Items.GetItem(systemCd)
        HagakiSeikyusho.Setting.User.Instance.ReadFilekbn = LocalConstant.ReadFileType.Items.GetItem(fileCd)
        HagakiSeikyusho.Setting.User.Save()

        Dim saved As HagakiSeikyusho.Setting.User = Reload()
        ' Assert.True with = compares by the items' own equality operator.
        Assert.True(saved.ReadSystemKbn = LocalConstant.ReadSystemType.Items.GetItem(systemCd))
        Assert.Equal(LocalConstant.ReadSystemType.Items.GetItem(systemCd).Name, saved.ReadSystemKbn.Name)
        Assert.True(saved.ReadFilekbn = LocalConstant.ReadFileType.Items.GetItem(fileCd))
        Assert.Equal(separator, saved.ReadFilekbn.AliasName)
    End Sub

    ''' <summary>
    ''' "|" in the data becomes CRLF before writing. Worked rows: "true" is not 1, so UseCustom is
    ''' False. " 1 // …" reads as 1, so spaces and a trailing comment are allowed. Key order does
    ''' not matter, and an empty library name reads as empty.
    ''' </summary>
    <Theory>
    <InlineData("[UseCustom]=1|[CustomLibraryName]=Addon.dll", True, "Addon.dll")>
    <InlineData("[CustomLibraryName]=|[UseCustom]=0", False, "")>
    <InlineData("[UseCustom]=true|[CustomLibraryName]=Addon.dll", False, "Addon.dll")>
    <InlineData("[UseCustom]= 1 // 有効|[CustomLibraryName]=Addon.dll", True, "Addon.dll")>
    Public Sub IniReadsUseCustomOnlyForExactlyOne(ByVal lines As String, ByVal useCustom As Boolean, ByVal libraryName As String)
        WriteIni(lines.Replace("|", vbCrLf))
        HagakiSeikyusho.Setting.Ini.Load()
        Assert.Equal(useCustom, HagakiSeikyusho.Setting.Ini.Instance.UseCustom)
        Assert.Equal(libraryName, HagakiSeikyusho.Setting.Ini.Instance.CustomLibraryName)
    End Sub

    <Theory>
    <InlineData("[UseCustom]=1")>
    <InlineData("[CustomLibraryName]=Addon.dll")>
    Public Sub IniWithoutAKeyIsRefused(ByVal lines As String)
        ' Missing either key makes Load throw FormatException.
        WriteIni(lines)
        Assert.Throws(Of FormatException)(Sub() HagakiSeikyusho.Setting.Ini.Load())
    End Sub

    <Fact>
    Public Sub LoginFormOffersTheLastLoginId()
        ' Saves one ID and changes the value in memory, so Load must bring the saved ID back for
        ' the form to offer it. The login file is deleted afterwards, so later tests start without
        ' one.
        HagakiSeikyusho.Setting.UserLogin.Instance.LoginId = "last@example.com"
        HagakiSeikyusho.Setting.UserLogin.Save()
        HagakiSeikyusho.Setting.UserLogin.Instance.LoginId = "other@example.com"
        Try
            HagakiSeikyusho.Setting.UserLogin.Load()
            Using login As New FrmLogin()
                login.Show()
                Assert.Equal("last@example.com", Find(Of TextBox)(login, "txtLoginId").Text)
            End Using
        Finally
            File.Delete(HagakiSeikyusho.Setting.UserLogin.XMLPATH)
        End Try
    End Sub

    <Fact>
    Public Sub EverySignInIsRefusedAndTheLoginFormStays()
        ' While the service answers, the sign-in must be refused with one message; the form stays
        ' open, without OK, and no customer is set.
        Dim listener As Net.HttpListener = StartCustomerService()
        Try
            Using login As New FrmLogin(), answerer As New DialogAnswerer()
                login.Show()
                Find(Of TextBox)(login, "txtLoginId").Text = "user@example.com"
                Find(Of TextBox)(login, "txtPassword").Text = "password"
                Find(Of Button)(login, "cmdLogin").PerformClick()

                Assert.Equal(New String() {"ログインに失敗しました。メールアドレス、パスワードをご確認下さい。"}, answerer.Messages.ToArray())
                Assert.True(login.Visible)
                Assert.NotEqual(DialogResult.OK, login.DialogResult)
                Assert.Null(HagakiSeikyusho.Setting.User.Instance.Customer)

                ' The communication failure is checked only when this test started the listener
                ' and can therefore close it; otherwise that part is skipped.
                If listener IsNot Nothing Then
                    ' With no service answering, the sign-in reports the communication failure.
                    listener.Close()
                    ' Cleared so that Finally does not close the listener a second time.
                    listener = Nothing
                    Find(Of Button)(login, "cmdLogin").PerformClick()
                    Assert.Equal("通信エラーが発生しました。インターネットの接続状態をご確認後、再度、実行して下さい。", answerer.Messages.Last())
                    Assert.True(login.Visible)
                End If
            End Using
        Finally
            If listener IsNot Nothing Then listener.Close()
        End Try
    End Sub
End Class
