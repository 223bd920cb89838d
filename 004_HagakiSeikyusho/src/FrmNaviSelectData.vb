' Lets the user choose the source system, the text file format, the separator and up to three data
' files (customer, invoice header and invoice detail), then stores these choices in the shared
' Setting.User.Instance. On load, Initialize tags each radio button with its enum value and
' disables the file inputs that the current report type does not use. SetDefaultValue then
' restores the saved choices into the controls. The Next button validates the enabled inputs and
' may open a settings dialog for the selected system. It then writes the choices back, reloads the
' user data, saves the settings and asks the parent FrmMenu to show the next page.
Imports LibCommon
Imports LibCommon.Constant
Imports LibControl

''' <summary>
''' データ選択
''' </summary>
Partial Public Class FrmNaviSelectData
    Inherits CsForm

#Region "定数/変数/アクセサ"

    ''' <summary>
    ''' Set by grpFileTyp_Enter to whichever file-type radio button is checked when focus enters
    ''' that group.
    ''' </summary>
    Private _SelectedFileTypeRadio As RadioButton ' 選択されたファイル形式ラジオボタン

#End Region

#Region "フォームイベント"

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initialize must run first: SetDefaultValue casts each radio button's Tag to an enum and
        ' reads the text boxes' Enabled state, and Initialize sets both.
        Call Me.Initialize()            ' 初期化
        Call Me.SetDefaultValue()       ' 既定値設定
    End Sub

    ''' <summary>
    ''' ファイル選択ボタンクリック時処理
    ''' </summary>
    Private Sub cmdOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTokFile.Click, cmdHedFile.Click, cmdBodyFile.Click
        Dim cmd As Button = DirectCast(sender, Button)
        ' One handler serves all three browse buttons, because Initialize stores each button's
        ' target text box in its Tag.
        Dim txt As TextBox = DirectCast(cmd.Tag, TextBox)
        Dim filter = Constant.TextFile.GetTextFilterString

        Dim path As String
        Using dlg As New OpenFileDialog
            dlg.Filter = filter
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                path = dlg.FileName
            Else
                ' Cancelling leaves the text box unchanged. Because of this exit, path is always
                ' assigned before it is written below.
                Exit Sub
            End If
        End Using

        txt.Text = path
    End Sub

    ''' <summary>
    ''' 次へボタンクリック時処理
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNext.Click
        Dim btn As FrmMenu = DirectCast(Me.ParentForm, FrmMenu)
        ' The navigation button is enabled before validation, so it stays enabled even when the
        ' checks below fail.
        btn.EnabledNaviButton(btn.cmdNaviSelectData, True)

        ' 入力チェック
        If Me.IsInputErr(sender) Then
            Exit Sub
        End If

        ' DM reports skip the settings dialogs. For other reports, the checked system picks the
        ' dialog, and Other shows none. Cancelling a dialog exits before any setting is changed.
        If Setting.User.Instance.LayoutNaiyo.RptBunruiKbn <> RptBunruiType.DM Then
            If rdoSysTyp_Yayoi.Checked Then
                ' 弥生販売時はダイアログで他データソースとの関連を設定する
                Using dlg As New FrmSettingForYayoiDialog
                    If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End Using
            ElseIf rdoSysTyp_Bugyo.Checked Then
                ' 商奉行の場合はデータソースとの関連を設定する
                ' ヘッダ部／明細部のデータソース関連設定
                Using dlg As New FrmSettingForBugyoDialog
                    If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End Using
            ElseIf rdoSysTyp_Pca.Checked Then
                ' pca商魂の場合はデータソースとの関連を設定する
                ' pca商魂との関連を設定する
                Using dlg As New FrmSettingForPcaDialog
                    If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End Using
            End If
        End If

        ' システム
        With Setting.User.Instance
            ' The previous system is kept so that a change can be detected after the loop.
            Dim oldReadSystemKbn As LocalConstant.ReadSystemType = Setting.User.Instance.ReadSystemKbn

            Dim sel_ctls As System.Windows.Forms.Control
            ' The Tag set in Initialize carries the enum value. If no radio button is checked,
            ' ReadSystemKbn keeps its old value.
            For Each sel_ctls In grpSysTyp.Controls
                If TypeOf (sel_ctls) Is System.Windows.Forms.RadioButton Then
                    With DirectCast(sel_ctls, System.Windows.Forms.RadioButton)
                        '選択されたものを取得
                        If .Checked = True Then
                            Setting.User.Instance.ReadSystemKbn = DirectCast(.Tag, LocalConstant.ReadSystemType)
                        End If
                    End With
                End If
            Next

            ' システム種別が変更された時は選択された項目、初回フラグを初期化
            If oldReadSystemKbn <> Setting.User.Instance.ReadSystemKbn Then
                ' Switching systems, for example from Bugyo to Pca, clears the selected fields and
                ' the first-title flags of all three relations, so mappings made for the old
                ' system do not carry over.
                Setting.User.Instance.RelationTok.ClearSelectField()
                Setting.User.Instance.RelationHed.ClearSelectField()
                Setting.User.Instance.RelationBody.ClearSelectField()
                Setting.User.Instance.IsFirstTitleTok = False
                Setting.User.Instance.IsFirstTitleHed = False
                Setting.User.Instance.IsFirstTitleBody = False
            End If

            ' 弥生販売を選択時の「調整金額ラベルを設定する」の既定値はOFF
            If Setting.User.Instance.ReadSystemKbn = LocalConstant.ReadSystemType.Yayoi Then
                ' Each time Next is pressed with Yayoi selected, the adjustment-amount label is
                ' switched off and its text cleared, overwriting any earlier choice.
                Setting.User.Instance.ReportSetting.IsPrnTitleChoseiKin = False
                Setting.User.Instance.ReportSetting.TitleChoseiKin = String.Empty
            End If

            'データファイル選択
            For Each sel_ctls In grpFileTyp.Controls
                If TypeOf (sel_ctls) Is System.Windows.Forms.RadioButton Then
                    With DirectCast(sel_ctls, System.Windows.Forms.RadioButton)
                        '選択されたもの
                        If .Checked = True Then
                            Setting.User.Instance.ReadFilekbn = DirectCast(.Tag, LocalConstant.ReadFileType)
                        End If
                    End With
                End If
            Next
            ' An empty separator keeps the stored one. CChar takes the first character, so "," is
            ' stored as ','. IsInputErr enforces exactly one character only while the separator
            ' box is enabled.
            If Not String.IsNullOrEmpty(Me.txtSeparator.Text) Then
                Setting.User.Instance.TextSeparator = CChar(txtSeparator.Text)
            End If

            ' 得意先情報ファイル
            If txtTokFile.Enabled Then
                ' DM keeps its customer file in TokFilePathDM, so DM and non-DM reports each
                ' remember their own path. Disabled boxes are skipped and their stored paths stay
                ' as they were.
                If Setting.User.Instance.LayoutNaiyo.RptBunruiKbn = RptBunruiType.DM Then
                    .TokFilePathDM = txtTokFile.Text
                Else
                    .TokFilePath = txtTokFile.Text
                End If
            End If
            ' 請求ヘッダ情報ファイル
            If txtHedFile.Enabled Then
                .HedFilePath = txtHedFile.Text
            End If
            ' 請求明細情報ファイル
            If txtBodyFile.Enabled Then
                .BodyFilePath = txtBodyFile.Text
            End If

            ' ユーザーデータuser.xmlの読込
            Try
                ' Runs after the new paths are set. On a UserException the handler returns before
                ' Save, although the in-memory settings have already been changed.
                Setting.User.Instance.LoadUserData()
            Catch outEx As CsException.UserException
                MsgBox.ShowExclamation(MsgText.Default.ErrReadData & vbCrLf & outEx.Message)
                Exit Sub
            End Try

            ' For Yayoi, Bugyo and Pca the default select fields are set from the system type once
            ' the user data is loaded. Other keeps whatever mapping the relation page produces.
            If Not rdoSysTyp_Other.Checked Then
                ' ユーザーデータxmlの読込後に３データとリレーションを設定する
                .RelationTok.SetDefaultSelectFields(.ReadSystemKbn)
                .RelationHed.SetDefaultSelectFields(.ReadSystemKbn)
                .RelationBody.SetDefaultSelectFields(.ReadSystemKbn)
            End If

            ' データ選択フォームの情報と現在の出力帳票の内容と差異がでるため、出力帳票の再設定を行う
            .ReportData = Nothing

            ' ユーザー設定保存
            Setting.User.Save()
        End With

        '次の画面は選択されたシステム別による条件で分岐
        Select Case Setting.User.Instance.ReadSystemKbn
            ' Other goes to the relation page for manual mapping; every other system goes straight
            ' to the data list page.
            Case LocalConstant.ReadSystemType.Other
                Call btn.ShowNaviForm(btn.cmdNaviRelation, True)
            Case Else
                Call btn.ShowNaviForm(btn.cmdNaviDataList, True)
        End Select
    End Sub

    ''' <summary>
    ''' ファイル形式変更時処理
    ''' </summary>
    Private Sub grpFileTyp_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFileTyp.Enter
        ' Records which file-type radio button was checked before the user's click changes it, and
        ' stops at the first checked one.
        Dim sel_ctls As System.Windows.Forms.Control

        ' Enter()イベントより先に選択されていたボタンを記憶する
        For Each sel_ctls In grpFileTyp.Controls
            If TypeOf (sel_ctls) Is System.Windows.Forms.RadioButton Then
                With DirectCast(sel_ctls, System.Windows.Forms.RadioButton)
                    '選択されたもの
                    If .Checked = True Then
                        ' 現在のファイル形式を記憶
                        Me._SelectedFileTypeRadio = DirectCast(sel_ctls, RadioButton)
                        Exit Sub
                    End If
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' ファイル形式変更時処理
    ''' </summary>
    Private Sub rdoFileTyp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Attached in Initialize to every radio button in grpFileTyp, so the separator panel is
        ' enabled only while the Other file type is checked.
        pnlSeparator.Enabled = rdoFileTyp_Other.Checked
    End Sub

#End Region

#Region "メソッド"

    ''' <summary>
    ''' 初期化
    ''' </summary>
    Private Sub Initialize()
        'システム種別
        rdoSysTyp_Yayoi.Tag = LocalConstant.ReadSystemType.Yayoi
        ' Tags map each radio button to its enum value. cmdNext_Click and SetDefaultValue read
        ' them back with DirectCast.
        rdoSysTyp_Bugyo.Tag = LocalConstant.ReadSystemType.Bugyo
        rdoSysTyp_Pca.Tag = LocalConstant.ReadSystemType.Pca
        rdoSysTyp_Other.Tag = LocalConstant.ReadSystemType.Other

        rdoFileTyp_CommaTxt.Tag = LocalConstant.ReadFileType.CommaText
        rdoFileTyp_TabText.Tag = LocalConstant.ReadFileType.TabText
        rdoFileTyp_Other.Tag = LocalConstant.ReadFileType.Other

        ' ファイル形式変更時イベント設定
        Dim sel_ctls As System.Windows.Forms.Control
        ' Handlers are added here rather than through Handles, so any radio button in the group
        ' triggers rdoFileTyp_CheckedChanged.
        For Each sel_ctls In grpFileTyp.Controls
            If TypeOf (sel_ctls) Is System.Windows.Forms.RadioButton Then
                AddHandler DirectCast(sel_ctls, System.Windows.Forms.RadioButton).CheckedChanged, AddressOf rdoFileTyp_CheckedChanged
            End If
        Next

        ' Starts disabled. When SetDefaultValue later checks rdoFileTyp_Other, the handler above
        ' enables the panel again.
        pnlSeparator.Enabled = False

        ' ファイル選択ボタン
        cmdTokFile.Tag = txtTokFile
        ' Each browse button's Tag points to the text box it fills, for cmdOpenFile_Click.
        cmdHedFile.Tag = txtHedFile
        cmdBodyFile.Tag = txtBodyFile

        ' 出力内容によるデータソース画面の対象部分の有効無効状態。ラベル設定も行う
        Select Case Setting.User.Instance.LayoutNaiyo.RptBunruiKbn
            ' GokeiSeikyusho uses no detail file, and DM uses only the customer file. Other report
            ' types keep all three inputs enabled. Disabled inputs are skipped when restoring,
            ' validating and saving.
            Case RptBunruiType.GokeiSeikyusho
                cmdBodyFile.Enabled = False
                txtBodyFile.Enabled = False

            Case RptBunruiType.DM
                cmdHedFile.Enabled = False
                txtHedFile.Enabled = False
                cmdBodyFile.Enabled = False
                txtBodyFile.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' 既定値設定
    ''' </summary>
    Private Sub SetDefaultValue()
        ' Nothing in the settings means no previous choice: the system defaults to Other and the
        ' file type to comma text.
        With Setting.User.Instance
            ' 初期化
            If Setting.User.Instance.ReadSystemKbn Is Nothing Then
                rdoSysTyp_Other.Checked = True
            Else
                Dim sel_ctls As System.Windows.Forms.Control
                For Each sel_ctls In grpSysTyp.Controls
                    If TypeOf (sel_ctls) Is System.Windows.Forms.RadioButton Then
                        With DirectCast(sel_ctls, System.Windows.Forms.RadioButton)
                            ' Checking the matching radio button also unchecks the others in the
                            ' group, and the loop stops at the first match.
                            If DirectCast(.Tag, LocalConstant.ReadSystemType) = Setting.User.Instance.ReadSystemKbn Then
                                .Checked = True
                                Exit For
                            End If
                        End With
                    End If
                Next
            End If

            If Setting.User.Instance.ReadFilekbn Is Nothing Then
                rdoFileTyp_CommaTxt.Checked = True
            Else
                Dim sel_ctls As System.Windows.Forms.Control
                For Each sel_ctls In grpFileTyp.Controls
                    If TypeOf (sel_ctls) Is System.Windows.Forms.RadioButton Then
                        With DirectCast(sel_ctls, System.Windows.Forms.RadioButton)
                            ' Checking a file-type radio button here fires
                            ' rdoFileTyp_CheckedChanged, which sets the separator panel's state to
                            ' match the restored file type.
                            If DirectCast(.Tag, LocalConstant.ReadFileType) = Setting.User.Instance.ReadFilekbn Then
                                .Checked = True
                                Exit For
                            End If
                        End With
                    End If
                Next
            End If

            ' The stored separator character is shown as a one-character string.
            Me.txtSeparator.Text = CStr(Setting.User.Instance.TextSeparator)

            If txtTokFile.Enabled Then
                ' 得意先情報ファイル
                If Setting.User.Instance.LayoutNaiyo.RptBunruiKbn = RptBunruiType.DM Then
                    Me.txtTokFile.Text = .TokFilePathDM
                Else
                    Me.txtTokFile.Text = .TokFilePath
                End If
            End If
            ' 請求ヘッダ情報ファイル
            If txtHedFile.Enabled Then
                Me.txtHedFile.Text = .HedFilePath
            End If
            ' 請求明細情報ファイル
            If txtBodyFile.Enabled Then
                Me.txtBodyFile.Text = .BodyFilePath
            End If
        End With
    End Sub

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <param name="sender">イベントハンドラのsender</param>
    ''' <returns>True:エラー、False:エラー無し</returns>
    Private Function IsInputErr(ByVal sender As Object) As Boolean
        ' The function returns True on the first failed check, after showing a message and
        ' focusing the relevant control. If sender is not cmdNext, or every check passes, it
        ' reaches End Function and returns the default False.
        If sender.Equals(cmdNext) Then
            ' 1.【データファイル選択】が区切りファイルの場合のみ入力をチェック
            ' 区切り文字チェック
            If Me.txtSeparator.Enabled Then
                ' The separator must be exactly one character, so both empty and multi-character
                ' entries are rejected.
                If Me.txtSeparator.Text.Length <> 1 Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrInput, "区切文字1字")
                    Me.txtSeparator.Focus()
                    Return True
                End If
            End If

            ' Each enabled file is checked in the same order: empty, invalid path characters,
            ' LibCommon's IsTextFile test (reported as an extension error), then existence on
            ' disk.
            If txtTokFile.Enabled Then
                ' 得意先情報ファイル
                If String.IsNullOrEmpty(Me.txtTokFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrSelect, "得意先情報")
                    Me.cmdTokFile.Focus()
                    Return True
                End If

                ' IndexOfAny returns -1 only when the path contains none of the characters that
                ' System.IO reports as invalid.
                If Me.txtTokFile.Text.IndexOfAny(System.IO.Path.GetInvalidPathChars) <> -1 Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "得意先情報")
                    Me.cmdTokFile.Focus()
                    Return True
                End If

                If Not LibCommon.Constant.TextFile.IsTextFile(Me.txtTokFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "得意先情報")
                    Me.cmdTokFile.Focus()
                    Return True
                End If

                ' Existence is checked last, so File.Exists only ever receives a path that passed
                ' the character and IsTextFile checks.
                If Not System.IO.File.Exists(Me.txtTokFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "得意先情報")
                    Me.cmdTokFile.Focus()
                    Return True
                End If
            End If

            ' The header file runs the same four checks as the customer file, skipped when
            ' disabled (as for DM reports).
            If txtHedFile.Enabled Then
                ' 請求ヘッダ情報ファイル
                If String.IsNullOrEmpty(Me.txtHedFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrSelect, "請求ヘッダ情報")
                    Me.cmdHedFile.Focus()
                    Return True
                End If

                If Me.txtHedFile.Text.IndexOfAny(System.IO.Path.GetInvalidPathChars) <> -1 Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "請求ヘッダ情報")
                    Me.cmdHedFile.Focus()
                    Return True
                End If

                If Not LibCommon.Constant.TextFile.IsTextFile(Me.txtHedFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "請求ヘッダ情報")
                    Me.cmdHedFile.Focus()
                    Return True
                End If

                If Not System.IO.File.Exists(Me.txtHedFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "請求ヘッダ情報")
                    Me.cmdHedFile.Focus()
                    Return True
                End If
            End If

            ' The detail file runs the same four checks, skipped when disabled (as for
            ' GokeiSeikyusho and DM reports).
            If txtBodyFile.Enabled Then
                ' 請求明細情報ファイル
                If String.IsNullOrEmpty(Me.txtBodyFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrSelect, "請求明細情報")
                    Me.cmdBodyFile.Focus()
                    Return True
                End If

                If Me.txtBodyFile.Text.IndexOfAny(System.IO.Path.GetInvalidPathChars) <> -1 Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "請求明細情報")
                    Me.cmdBodyFile.Focus()
                    Return True
                End If

                If Not LibCommon.Constant.TextFile.IsTextFile(Me.txtBodyFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "請求明細情報")
                    Me.cmdBodyFile.Focus()
                    Return True
                End If

                If Not System.IO.File.Exists(Me.txtBodyFile.Text) Then
                    MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "請求明細情報")
                    Me.cmdBodyFile.Focus()
                    Return True
                End If
            End If
        End If
    End Function

#End Region

End Class
