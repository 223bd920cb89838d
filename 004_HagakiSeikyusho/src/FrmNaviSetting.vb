' Hosts one settings step of a navigation flow inside a parent FrmMenu. Loading runs
' initialization, sets defaults, then passes both layout objects to SetControlCondition. Next
' validates, copies control values into Setting.User.Instance, saves, and moves to the
' data-selection step. Test print copies the values the same way but does not save, and prints
' dummy rows. Browse and color buttons find the control they edit through their Tag property, so
' each button's Tag must hold that TextBox or panel.
Imports LibCommon

Partial Public Class FrmNaviSetting
    Inherits LibControl.CsForm

    ''' <summary>
    ''' The order matters: Initialize runs first, then defaults are filled in, and only then does
    ''' display control run over the filled-in state.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期化
        Call Initialize()

        'デフォルト値セット
        Call SetDefaultValue()

        '表示制御（初期起動時：利用設定されていない項目を非表示）
        Call SetControlCondition(Setting.User.Instance.LayoutAtena)
        ' SetControlCondition receives layout objects here but combo boxes from the
        ' SelectedValueChanged handlers, so it must accept either kind of sender.
        Call SetControlCondition(Setting.User.Instance.LayoutNaiyo)
    End Sub

#Region " 次へ（FrmSelectData） "

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Assumes this form is hosted inside a FrmMenu; any other parent makes the cast fail.
        Dim frm As FrmMenu = CType(Me.ParentForm, FrmMenu)
        ' This step's navigation button is re-enabled before validation, so it stays enabled even
        ' when the input check below stops the move.
        frm.EnabledNaviButton(frm.cmdNaviSetting, True)

        'エラーがある場合には、先へ進まない
        If IsInputErr(sender) Then Exit Sub

        '項目退避
        Call UpdateSetting()

        'iniファイルへ書込み
        Setting.User.Save()

        '次へフォーカス移動
        frm.ShowNaviForm(frm.cmdNaviSelectData, True)
    End Sub

#End Region

#Region " かぶせテスト印刷 "

    Private Sub cmdTestPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestPrint.Click
        ' Validation comes first, so invalid input never reaches the report.
        If IsInputErr(sender) Then Exit Sub

        ' The stored values are updated in memory only; unlike Next, nothing is written to the
        ' settings file.
        CType(Me.ParentForm, FrmMenu).ShowPrintPoint()

        '項目退避
        Call UpdateSetting()

        '印刷テスト（マスタは使用せず）
        Dim rpt As New Report.ReportHagakiManager

        'カスタム対応
        If Setting.Ini.Instance.UseCustom Then rpt.CustomLibraryNm = Setting.Ini.Instance.CustomLibraryName

        rpt.ReportSetting = Setting.User.Instance.ReportSetting
        rpt.HikaePrint = False
        rpt.TestPrint = True
        rpt.Billing = False
        rpt.Customer = Setting.User.Instance.Customer
        ' Dummy rows are generated up to the content layout's MaxRowCnt, so the test page shows
        ' the largest table the layout allows.
        rpt.PrintData = LibCommon.Report.DsReport.CreateDumyData(Setting.User.Instance.LayoutNaiyo.MaxRowCnt)
        ' The index is set to -1 before Print, which takes both layouts.
        rpt.CurrentPrintDataIndex = -1
        rpt.Print(Setting.User.Instance.LayoutAtena, Setting.User.Instance.LayoutNaiyo, True)
    End Sub

#End Region

#Region " 画面表示制御 "

    Private Sub cboFurikomiKbn_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '番号選択時（表示制御）
        Call SetControlCondition(sender)
    End Sub

    Private Sub cboSeikyuDenpyoNoAlignKbn_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDenNoAlignKbn.SelectedValueChanged, cboSeikyuNoAlignKbn.SelectedValueChanged
        '番号選択時（表示制御）
        Call SetControlCondition(sender)
    End Sub

#End Region

#Region " 資料印刷設定 "

    ''' <summary>
    ''' 捺印パス参照ボタンクリック
    ''' </summary>
    Private Sub cmdImageSealPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImageSealPath.Click
        ' Tag must hold the target TextBox. If the dialog is cancelled, the method exits and the
        ' text is left unchanged.
        Dim btn As Button = DirectCast(sender, Button)
        Dim fileName As String
        Dim txt As TextBox = DirectCast(btn.Tag, TextBox)
        Using dlg As New OpenFileDialog
            ' The seal browse uses GetImageFilterString, while the two other browse handlers use
            ' the All variant.
            dlg.Filter = Constant.ReportImage.GetImageFilterString()
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = dlg.FileName
        End Using
        ' The file name is kept outside the Using block, so the dialog is disposed before the
        ' TextBox is updated.
        txt.Text = fileName
    End Sub

    ''' <summary>
    ''' 画像パス参照ボタンクリック（宛名）
    ''' </summary>
    Private Sub cmdAtenaImagePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImageSecret.Click, cmdImageJisha.Click
        Dim btn As Button = DirectCast(sender, Button)
        Dim fileName As String
        Dim txt As TextBox = DirectCast(btn.Tag, TextBox)
        Using dlg As New OpenFileDialog
            dlg.Filter = Constant.ReportImage.GetImageFilterStringAll()
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = dlg.FileName
        End Using
        txt.Text = fileName
    End Sub

    ''' <summary>
    ''' 色選択ボタンクリック
    ''' </summary>
    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLineColor.Click, cmdAlternateBackColor.Click, cmdHeaderBackColor.Click, cmdHeaderForeColor.Click
        Dim btn As Button = DirectCast(sender, Button)
        Dim pnl As Control = DirectCast(btn.Tag, Control)
        Dim c As Color
        Using dlg As New ColorDialog
            ' The panel's current color is converted to an OLE integer and offered as a custom
            ' swatch; the dialog's selected color is not preset to it.
            dlg.CustomColors = New Integer() {ColorTranslator.ToOle(pnl.BackColor)}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            c = dlg.Color
        End Using
        pnl.BackColor = c
    End Sub

    Private Sub cboColorPattern_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColorPattern.SelectedValueChanged
        Dim ci As HagakiDesign.ColorPatternItem = DirectCast(cboColorPattern.SelectedItem, HagakiDesign.ColorPatternItem)
        ' Picking a pattern overwrites all four preview panels, replacing any colors chosen
        ' earlier through cmdColor_Click.
        pnlHeaderBackColor.BackColor = ci.HeaderBackColor
        pnlHeaderForeColor.BackColor = ci.HeaderForeColor
        pnlAlternateBackColor.BackColor = ci.AlternateBackColor
        pnlLineColor.BackColor = ci.LineColor
    End Sub

    ''' <summary>
    ''' 画像パス参照ボタンクリック（内容）
    ''' </summary>
    Private Sub cmdNaiyoImagePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImageTushin.Click, cmdImageZentai.Click
        Dim btn As Button = DirectCast(sender, Button)
        Dim fileName As String
        Dim txt As TextBox = DirectCast(btn.Tag, TextBox)
        Using dlg As New OpenFileDialog
            dlg.Filter = Constant.ReportImage.GetImageFilterStringAll()
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = dlg.FileName
        End Using
        txt.Text = fileName
    End Sub

#End Region

#Region " 汎用ボタン処理 "

    Private Sub cmdCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCustom.Click
        ' The custom DLL is looked up in the application's startup folder under the name set in
        ' the ini settings.
        Dim path As String = System.IO.Path.Combine(Application.StartupPath, Setting.Ini.Instance.CustomLibraryName)

        Dim asm As System.Reflection.Assembly
        Try
            ' Only a missing file is reported to the user; any other load error propagates.
            asm = System.Reflection.Assembly.LoadFrom(path)
        Catch ex As System.IO.FileNotFoundException
            MsgBox.ShowErr(path & "を配置してください。")
            Exit Sub
        End Try

        '指定された型名が、DLL内に実際に存在するか、大文字小文字を区別して検索
        Dim t As Type = Nothing
        ' For example, an assembly named Foo must contain a type named Foo.Main.
        t = asm.GetType(asm.GetName().Name & ".Main")
        If t Is Nothing Then
            MsgBox.ShowErr(path & "に" & asm.GetName().Name & ".Mainが見つかりません。")
            Exit Sub
        End If

        'Mainクラスのインスタンスを作成
        Dim param0() As Object = Nothing
        ' CreateInstance with no arguments calls Main's parameterless constructor.
        Dim instance As Object = t.InvokeMember(Nothing, System.Reflection.BindingFlags.CreateInstance, Nothing, Nothing, param0)
        'メソッドの呼び出し
        Dim param1() As Object = Nothing
        ' CustomStart is called with no arguments, and its result is cast to String.
        Dim returnValue As String = CType(t.InvokeMember("CustomStart", System.Reflection.BindingFlags.InvokeMethod, Nothing, instance, param1), String)
    End Sub

#End Region


    Private Sub cmdClearZenSei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearZenSei.Click
        '前請求設定は、内部的に表示を空にしてはいるが、既に保存されている設定がもしあれば、それは空にならない
        '＊実は、そのようなケースがあり得る
        ' たとえば、一度フォーマットAで利用した後、フォーマットB（前請求印字なし）をアサインすると、
        ' Bの設定値は空になるが、実はAの方がアサインされており、それにより前請求設定があらわれてしまう、ともいえる
        txtTitleZenSeiKin.Text = "前回御請求額"
        ' Each caption is reset to its fixed default, whatever was typed there before.
        txtTitleNyukin.Text = "御入金額"
        txtTitleChoseiKin.Text = "調整額"
        txtTitleKuriKin.Text = "繰越金額"
        txtTitleUriKin.Text = "御買上額"
        txtTitleZeiKin.Text = "消費税額"
        txtTitleKonSeiKin.Text = "今回御請求額"
    End Sub
    Private Sub cmdClearKonSei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearKonSei.Click
        ' Only the single current-billing caption is reset here, separate from the seven captions
        ' cleared by cmdClearZenSei.
        txtTitleOnlyKonSeiKin.Text = "今回御請求額"
    End Sub
    Private Sub cmdClearMeiTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearMeiTitle.Click
        ' This resets the seven detail-table column headings to their default labels.
        txtMeiTitleDate.Text = "日付"
        txtMeiTitleDenNo.Text = "伝票No"
        txtMeiTitleHinNm.Text = "商品"
        txtMeiTitleSuu.Text = "数量"
        txtMeiTitleTani.Text = "単位"
        txtMeiTitleTanka.Text = "単価"
        txtMeiTitleUriage.Text = "金額"
    End Sub
End Class
