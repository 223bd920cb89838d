''' <summary>
''' ログイン画面。顧客Webサービスでサインインし、成功したときだけ DialogResult.OK で閉じます。
''' </summary>
Public Class FrmLogin

    Private _IsJump As Boolean

    ''' <summary>
    ''' Read by Main.vb and passed on to FrmMenu; nothing on this form sets it.
    ''' </summary>
    Public ReadOnly Property IsJump() As Boolean
        Get
            Return _IsJump
        End Get
    End Property

    Private Sub FrmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' 前回ログインID
        Me.txtLoginId.Text = Setting.UserLogin.Instance.LoginId
    End Sub

    ''' <summary>
    ''' Shown fires after Load has filled in the remembered ID, so a returning user starts in the
    ''' password box.
    ''' </summary>
    Private Sub FrmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If String.IsNullOrEmpty(Me.txtLoginId.Text) Then
            Me.txtLoginId.Focus()
        Else
            Me.txtPassword.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ログインボタン。拒否されたときはメッセージを出して画面に留まります。
    ''' </summary>
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        ' result is read only when Login returns no customer.
        Dim result As WebService.LoginResultType
        Dim cs As WebService.Customer
        Try
            Me.Cursor = Cursors.WaitCursor
            cs = WebService.Customer.Login(Me.txtLoginId.Text, Me.txtPassword.Text, result)
        Catch ex As Net.WebException
            LibCommon.MsgBox.ShowExclamation(MsgText.Default.WebAccessErr)
            Return
        Finally
            Me.Cursor = Cursors.Default
        End Try

        If cs Is Nothing Then
            Select Case result
                Case WebService.LoginResultType.ErrPoint0
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrLoginPoint0)
                Case WebService.LoginResultType.ErrDate
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrLoginDate)
                ' Any refusal code besides the two above, including unknown ones, is reported as a
                ' wrong ID or password.
                Case Else
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrLoginPass)
            End Select
            Me.txtPassword.Focus()
            Me.txtPassword.SelectAll()
            Return
        End If

        ' The customer is stored before the dialog closes, because FrmMenu reads it on load to
        ' show the remaining print points. The ID is saved only here, after a successful login.
        Setting.User.Instance.Customer = cs
        Setting.UserLogin.Instance.LoginId = Me.txtLoginId.Text
        Setting.UserLogin.Save()
        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
