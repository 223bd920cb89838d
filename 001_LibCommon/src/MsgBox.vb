' Wraps MessageBox.Show in shared helpers that set the caption to the application title and choose
' the icon, so callers pass only the message and, in some overloads, the buttons. Each helper
' returns the DialogResult of the dialog the user closed.
Imports System.Windows.Forms

Public Class MsgBox

    ''' <summary>
    ''' Read once, from the assembly title, when the class is first used.
    ''' </summary>
    Private Shared _Title As String = My.Application.Info.Title

    Public Shared Function ShowErr(ByVal msg As String) As DialogResult
        Return MessageBox.Show(msg, _Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    Public Shared Function ShowExclamation(ByVal msg As String) As DialogResult
        Return MessageBox.Show(msg, _Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Function
    ''' <summary>
    ''' msg is a composite format string whose {0} is filled by replace; for example, "File {0} not
    ''' found" with "a.txt" shows "File a.txt not found".
    ''' </summary>
    Public Shared Function ShowExclamation(ByVal msg As String, ByVal replace As String) As DialogResult
        Return MessageBox.Show(String.Format(msg, replace), _Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Function
    Public Shared Function ShowExclamation(ByVal msg As String, ByVal btn As MessageBoxButtons) As DialogResult
        Return MessageBox.Show(msg, _Title, btn, MessageBoxIcon.Exclamation)
    End Function

    Public Shared Function ShowInfomation(ByVal msg As String) As DialogResult
        Return MessageBox.Show(msg, _Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function
    Public Shared Function ShowInfomation(ByVal msg As String, ByVal btn As MessageBoxButtons) As DialogResult
        Return MessageBox.Show(msg, _Title, btn, MessageBoxIcon.Information)
    End Function

    ''' <summary>
    ''' Only Yes and No buttons are offered, so callers compare the result against DialogResult.Yes
    ''' or DialogResult.No.
    ''' </summary>
    Public Shared Function ShowQuestion(ByVal msg As String) As DialogResult
        Return MessageBox.Show(msg, _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    End Function

End Class
