Namespace Setting
    ''' <summary>
    ''' 前回ログイン情報（ログインIDのみ。パスワードは保存しません）。User.xml と同じフォルダの
    ''' UserLogin.xml に保存します。Instance は Load 前でも既定値で使えます。
    ''' </summary>
    <Serializable()> _
    Public Class UserLogin
        ''' <summary>
        ''' GetDirectoryName drops the last segment of UserAppDataPath, which in Windows Forms is
        ''' the product-version folder, so one UserLogin.xml is shared by every version of the
        ''' application.
        ''' </summary>
        Public Shared ReadOnly XMLPATH As String = System.IO.Path.Combine( _
            System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.UserAppDataPath), _
            "UserLogin.xml")

        Private Shared _Instance As UserLogin

        Public Shared ReadOnly Property Instance() As UserLogin
            Get
                ' Created on first access with an empty LoginId; Load later replaces the object,
                ' so a reference taken from Instance before Load keeps the old values.
                If (_Instance Is Nothing) Then
                    _Instance = New UserLogin
                End If
                Return _Instance
            End Get
        End Property

        ''' <summary>
        ''' 前回ログイン情報をXmlファイルから読み込みます。ファイルがない、または読めない内容の
        ''' ときは現在の内容のままです。
        ''' </summary>
        Public Shared Sub Load()
            If (Not System.IO.File.Exists(XMLPATH)) Then
                Return
            End If
            Using fs As New System.IO.FileStream(XMLPATH, IO.FileMode.Open, IO.FileAccess.Read)
                ' Only InvalidOperationException, which XmlSerializer raises for XML it cannot map
                ' to UserLogin, is swallowed and leaves _Instance as it was; errors opening the
                ' file still reach the caller.
                Try
                    Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(UserLogin))
                    _Instance = DirectCast(serializer.Deserialize(fs), UserLogin)
                Catch ex As InvalidOperationException
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' 前回ログイン情報をXmlに保存します。
        ''' </summary>
        Public Shared Sub Save()
            ' FileMode.Create truncates any existing file; because Instance builds a default
            ' object when none exists, Save before Load writes an empty LoginId.
            Using fs As New System.IO.FileStream(XMLPATH, IO.FileMode.Create, IO.FileAccess.Write)
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(UserLogin))
                serializer.Serialize(fs, Instance)
            End Using
        End Sub

        Private _LoginId As String = String.Empty

        ''' <summary>前回ログインID</summary>
        Public Property LoginId() As String
            Get
                Return _LoginId
            End Get
            Set(ByVal value As String)
                _LoginId = value
            End Set
        End Property
    End Class
End Namespace
