''' <summary>
''' メイン画面。手順ボタン（レイアウト→印刷設定→データ選択→項目割付（その他のみ）→データ一覧→
''' ハガキ表示）と、選択中の手順画面（FrmNavi*）を子フォームとして表示します。手順画面は
''' ParentForm（この画面）を通して EnabledNaviButton / ShowNaviForm / ShowPrintPoint を呼びます。
''' </summary>
Public Class FrmMenu

    Private _JumpHome As Boolean
    Private _Manu As Boolean

    ''' <summary>表示中の手順画面</summary>
    Private _NaviForm As Form

    ''' <summary>手順ボタン（手順の順）</summary>
    Private _NaviButtons As LibControl.CsButton()

    Public Sub New(ByVal jumpHome As Boolean, ByVal manu As Boolean)
        InitializeComponent()

        ' Kept as given by Main.vb; no screen uses them.
        _JumpHome = jumpHome
        _Manu = manu

        ' Array order is the step order; ShowNaviForm uses a button's index here to decide which
        ' later steps to disable.
        _NaviButtons = New LibControl.CsButton() {cmdNaviLayout, cmdNaviSetting, cmdNaviSelectData, _
                                                  cmdNaviRelation, cmdNaviDataList, cmdNaviDisp}

        ' The layout step resolves every design thumbnail against this folder beside the program.
        FrmNaviLayout.HAGAKI_DESIGN_DIR = IO.Path.Combine(Application.StartupPath, "HagakiDesign")
    End Sub

    Private Sub FrmMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The points are shown first, then the layout step opens as the first screen.
        ShowPrintPoint()
        ShowNaviForm(cmdNaviLayout, True)
    End Sub

    Private Sub cmdNavi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cmdNaviLayout.Click, cmdNaviSetting.Click, cmdNaviSelectData.Click, _
        cmdNaviRelation.Click, cmdNaviDataList.Click, cmdNaviDisp.Click
        ' All six step buttons share this handler and open their step enabled.
        ShowNaviForm(DirectCast(sender, LibControl.CsButton), True)
    End Sub

    Private Sub cmdSettingImportExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettingImportExport.Click
        ' Using disposes the dialog once it closes.
        Using dlg As New FrmSettingImportExport
            dlg.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' 手順ボタンの使用可否を設定します。
    ''' </summary>
    Public Sub EnabledNaviButton(ByVal button As LibControl.CsButton, ByVal enabled As Boolean)
        button.Enabled = enabled
    End Sub

    ''' <summary>
    ''' ボタンの手順画面を表示します。後の手順のボタンは使用不可になり、「次へ」で進み直します。
    ''' データ一覧の前に帳票データが未作成なら作成し、作成できなかったときは画面を切り替えません。
    ''' </summary>
    Public Sub ShowNaviForm(ByVal button As LibControl.CsButton, ByVal enabled As Boolean)
        ' ReportData is made only when missing, so an existing set is reused; on failure this
        ' returns before any button or screen changes, leaving the current step shown.
        If button Is cmdNaviDataList AndAlso Setting.User.Instance.ReportData Is Nothing Then
            If Not CreateReportData() Then Return
        End If

        Dim idx As Integer = Array.IndexOf(_NaviButtons, button)
        ' Example: idx 2 (data selection) disables buttons 3 to 5, leaves 0 to 2 as they were, and
        ' gives only button 2 the active tab image. A button outside the array gives idx -1, which
        ' disables all of them.
        For i As Integer = 0 To _NaviButtons.Length - 1
            If i > idx Then _NaviButtons(i).Enabled = False
            _NaviButtons(i).BackgroundImage = If(i = idx, My.Resources.Resources.tab_act, My.Resources.Resources.tab_def)
        Next
        ' Applied after the loop, so the given state wins even when the loop has just disabled
        ' this button.
        EnabledNaviButton(button, enabled)

        ' The old step is usually the one whose button handler is calling here, so it is only
        ' taken off the screen now and disposed once that handler has returned.
        If _NaviForm IsNot Nothing Then
            Dim oldForm As Form = _NaviForm
            oldForm.Hide()
            pnlNavi.Controls.Remove(oldForm)
            Me.BeginInvoke(New MethodInvoker(AddressOf oldForm.Dispose))
        End If

        Dim frm As Form = CreateNaviForm(button)
        ' A form must stop being top-level before it can be added to a panel's Controls, or Add
        ' throws ArgumentException.
        frm.TopLevel = False
        frm.FormBorderStyle = FormBorderStyle.None
        frm.Dock = DockStyle.Fill
        pnlNavi.Controls.Add(frm)
        _NaviForm = frm
        frm.Show()
    End Sub

    Private Function CreateNaviForm(ByVal button As LibControl.CsButton) As Form
        ' Any button not matched above, cmdNaviDisp included, gets the postcard display step.
        If button Is cmdNaviLayout Then Return New FrmNaviLayout
        If button Is cmdNaviSetting Then Return New FrmNaviSetting
        If button Is cmdNaviSelectData Then Return New FrmNaviSelectData
        If button Is cmdNaviRelation Then Return New FrmNaviRelation
        If button Is cmdNaviDataList Then Return New FrmNaviDataList
        Return New FrmNaviHagakiDisp
    End Function

    ''' <summary>
    ''' 残りプリントポイント（印刷可能枚数）を表示します。
    ''' </summary>
    Public Sub ShowPrintPoint()
        If Setting.User.Instance.Customer Is Nothing Then
            lblPrintPoint.Text = String.Empty
        Else
            ' "#,0" groups thousands, so 12345 points show as "残りプリントポイント：12,345pp".
            lblPrintPoint.Text = String.Format("残りプリントポイント：{0:#,0}pp", Setting.User.Instance.Customer.CanPrnSuu)
        End If
    End Sub

#Region "帳票データ作成"

    ''' <summary>
    ''' Setting.User.CreateReportData を別スレッドで実行し（そのメソッドの注記どおり）、進捗を表示します。
    ''' UserException はメッセージを表示して False を返し、その他の例外はそのまま送出します。
    ''' </summary>
    Private Function CreateReportData() As Boolean
        Dim usr As Setting.User = Setting.User.Instance
        Dim err As Exception = Nothing
        ' err is shared with the worker through the lambda and read only after the thread has
        ' ended.
        Dim worker As New Threading.Thread( _
            Sub()
                Try
                    usr.CreateReportData()
                Catch ex As Exception
                    err = ex
                End Try
            End Sub)

        ' Attached before the worker starts so no progress report is missed, and removed in
        ' Finally even when the loop fails.
        AddHandler usr.CreateReportDataEvent, AddressOf User_CreateReportDataEvent
        ' Nothing can be clicked while the data is made; the bar still shows the progress.
        pnlHeader.Enabled = False
        pnlNavi.Enabled = False
        prgCreate.Value = 0
        prgCreate.Visible = True
        lblCreate.Visible = True
        Me.Cursor = Cursors.WaitCursor
        Try
            worker.Start()
            ' DoEvents keeps the form painting and runs the progress calls the worker posts;
            ' Join(20) waits at most 20 ms per turn, so the loop ends soon after the thread does.
            Do While worker.IsAlive
                Application.DoEvents()
                worker.Join(20)
            Loop
            ' Progress posted by the worker's last events is shown before the bar goes away.
            Application.DoEvents()
        Finally
            RemoveHandler usr.CreateReportDataEvent, AddressOf User_CreateReportDataEvent
            Me.Cursor = Cursors.Default
            prgCreate.Visible = False
            lblCreate.Visible = False
            pnlHeader.Enabled = True
            pnlNavi.Enabled = True
        End Try

        If TypeOf err Is LibCommon.CsException.UserException Then
            LibCommon.MsgBox.ShowExclamation(err.Message)
            Return False
        ElseIf err IsNot Nothing Then
            ' Rethrowing through ExceptionDispatchInfo keeps the worker's original stack trace.
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
        End If
        Return True
    End Function

    ''' <summary>
    ''' 作成処理のスレッドから呼ばれるため、表示はUIスレッドへ渡します。
    ''' </summary>
    Private Sub User_CreateReportDataEvent(ByVal current As Integer, ByVal total As Integer)
        ' BeginInvoke posts the call and returns at once, so the worker goes on without waiting
        ' for the UI thread.
        Me.BeginInvoke(New Action(Of Integer, Integer)(AddressOf ShowProgress), current, total)
    End Sub

    Private Sub ShowProgress(ByVal current As Integer, ByVal total As Integer)
        ' Maximum stays at least 1 and Value is clamped to it: total 0 gives Maximum 1, and
        ' current 150 with total 100 gives Value 100.
        prgCreate.Maximum = Math.Max(total, 1)
        prgCreate.Value = Math.Min(current, prgCreate.Maximum)
    End Sub

#End Region

End Class
