' Lets only one copy of the program run at a time by checking a named mutex. It then loads
' settings, shows a login dialog and runs the menu form until the menu closes. Unhandled UI-thread
' exceptions are routed to an error box.
Imports System.Threading

Public Class Main
    ''' <summary>
    ''' アプリケーションのメイン エントリ ポイントです。
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        Dim createdNew As Boolean
        ' Requests initial ownership; createdNew comes back False when the name is already held,
        ' so a second launch only shows the error.
        Dim appMutex As Mutex = New Mutex(True, "HagakiSeikyusho", _
                createdNew)
        If Not createdNew Then
            LibCommon.MsgBox.ShowErr( _
                "多重起動はできません。")
        Else
            AddHandler System.Windows.Forms.Application.ThreadException, _
                New ThreadExceptionEventHandler( _
                    AddressOf Application_ThreadException)

            Application.EnableVisualStyles()

            Setting.Ini.Load()
            Setting.UserLogin.Load()
            Setting.User.Load()


            Dim jumpHome As Boolean
            Using login As New FrmLogin()
                ' Any result other than OK ends the program without opening the menu.
                If login.ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If
                jumpHome = login.IsJump
            End Using

            ' Only an exact first argument "-manu" sets the flag; with no arguments it is False.
            Dim manu As Boolean = (args.Length > 0 AndAlso args(0) = "-manu")


            Application.Run(New FrmMenu(jumpHome, manu))

            ' Reached only after the menu's message loop ends.
            appMutex.ReleaseMutex()
        End If
    End Sub

    Public Shared Sub Application_ThreadException(ByVal sender As Object, _
        ByVal e As ThreadExceptionEventArgs)

        Dim ex As Exception = e.Exception

        ' Shows the exception type, message and stack trace in one dialog.
        LibCommon.MsgBox.ShowErr( _
            "予期しないエラーが発生しました。開発元にお知らせください。" & _
            vbCrLf & vbCrLf & _
            "【エラー内容】" & vbCrLf & _
            ex.GetType.Name & vbCrLf & _
            ex.Message & vbCrLf & _
            "【スタックトレース】" & vbCrLf & _
            ex.StackTrace)
    End Sub
End Class
