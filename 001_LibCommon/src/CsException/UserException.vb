' Application exception whose message is used as given or formatted by placing one string into its
' {0} placeholder.
Namespace CsException
    ''' <summary>
    ''' ユーザーException
    ''' </summary>
    Public Class UserException
        Inherits System.Exception

        Public Sub New(ByVal msg As String)
            MyBase.New(msg)
        End Sub

        Public Sub New(ByVal msg As String, ByVal replace As String)
            MyBase.New(String.Format(msg, replace))
        End Sub
    End Class

End Namespace
