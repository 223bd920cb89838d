Imports System.Collections.Specialized
Imports System.Xml

Namespace WebService
    ''' <summary>
    ''' 顧客ランク区分
    ''' </summary>
    Public Enum CustomerRankType
        ''' <summary>ライセンス（定額）</summary>
        License = 1
        ''' <summary>枚数課金（印刷のたびにプリントポイントを消費する）</summary>
        SheetsBilling = 2
    End Enum

    ''' <summary>
    ''' ログイン結果
    ''' </summary>
    Public Enum LoginResultType
        ''' <summary>
        ''' Ok is the first member and so has value 0, the type's default; Login sets the ByRef
        ''' result on every path, so callers never depend on that default.
        ''' </summary>
        Ok
        ''' <summary>ログインID・パスワード違い</summary>
        ErrPass
        ''' <summary>プリントポイント0</summary>
        ErrPoint0
        ''' <summary>有効期限切れ</summary>
        ErrDate
    End Enum

    ''' <summary>
    ''' ログインした顧客。顧客Webサービス（My.Settings.HagakiSeikyusho_WsCustomer_Customer）から
    ''' 取得します。サービスへはASMXのHTTP POST形式（URL/メソッド名 にフォーム値を送り、XMLを受け取る）で
    ''' 問い合わせます。通信に失敗した場合は Net.WebException が呼び出し元へ伝わります。
    ''' </summary>
    Public Class Customer

        Private _CsId As Integer
        Private _LoginId As String = String.Empty
        ''' <summary>
        ''' Holds 0 until Fill runs, a value that is neither License nor SheetsBilling.
        ''' </summary>
        Private _CsRankKbn As CustomerRankType
        Private _CanPrnSuu As Integer

        ''' <summary>顧客ID</summary>
        Public Property CsId() As Integer
            Get
                Return _CsId
            End Get
            Set(ByVal value As Integer)
                _CsId = value
            End Set
        End Property

        ''' <summary>ログインID</summary>
        Public Property LoginId() As String
            Get
                Return _LoginId
            End Get
            Set(ByVal value As String)
                _LoginId = value
            End Set
        End Property

        ''' <summary>顧客ランク区分</summary>
        Public Property CsRankKbn() As CustomerRankType
            Get
                Return _CsRankKbn
            End Get
            Set(ByVal value As CustomerRankType)
                _CsRankKbn = value
            End Set
        End Property

        ''' <summary>印刷可能枚数（残りプリントポイント）</summary>
        Public Property CanPrnSuu() As Integer
            Get
                Return _CanPrnSuu
            End Get
            Set(ByVal value As Integer)
                _CanPrnSuu = value
            End Set
        End Property

        ''' <summary>
        ''' サービスにログインします。結果が Ok のときだけ顧客を返し、それ以外は Nothing を返します。
        ''' </summary>
        Public Shared Function Login(ByVal loginId As String, ByVal password As String, ByRef result As LoginResultType) As Customer
            Dim values As New NameValueCollection
            ' These pairs are sent as the URL-encoded form body by UploadValues in Invoke.
            values.Add("LoginId", loginId)
            values.Add("Password", password)
            Dim doc As XmlDocument = Invoke("Login", values)

            ' Only an explicit "Ok" signs in; any other or missing status is a refusal.
            Select Case GetText(doc, "Status")
                Case "Ok"
                    result = LoginResultType.Ok
                Case "ErrPoint0"
                    result = LoginResultType.ErrPoint0
                Case "ErrDate"
                    result = LoginResultType.ErrDate
                Case Else
                    ' A response without a Status element makes GetText return an empty string,
                    ' which lands here, so a malformed reply reads as a wrong ID or password.
                    result = LoginResultType.ErrPass
            End Select
            If result <> LoginResultType.Ok Then Return Nothing

            Dim cs As New Customer
            ' Fill reads the customer fields from the same response, so a successful login needs
            ' no second request.
            cs.Fill(doc)
            Return cs
        End Function

        ''' <summary>
        ''' 顧客IDでサービスから読み直します（ランク、印刷可能枚数）。
        ''' </summary>
        Public Sub RecreateById()
            Dim values As New NameValueCollection
            ' Only the ID is posted, so this needs _CsId set by an earlier Login or through CsId;
            ' Fill then overwrites LoginId as well with whatever the service returns.
            values.Add("CsId", _CsId.ToString())
            Fill(Invoke("GetCustomer", values))
        End Sub

        Private Sub Fill(ByVal doc As XmlDocument)
            ' CInt of the empty string that a missing element yields throws InvalidCastException,
            ' so a response lacking any of these four elements fails here instead of leaving a
            ' default.
            _CsId = CInt(GetText(doc, "CsId"))
            _LoginId = GetText(doc, "LoginId")
            ' The cast does not check membership: a rank of 3 becomes CustomerRankType 3, which
            ' matches neither named member.
            _CsRankKbn = CType(CInt(GetText(doc, "CsRankKbn")), CustomerRankType)
            _CanPrnSuu = CInt(GetText(doc, "CanPrnSuu"))
        End Sub

        ''' <summary>
        ''' メソッドを呼び出し、応答のXMLを返します。接続できない、HTTPエラー等は Net.WebException。
        ''' </summary>
        Private Shared Function Invoke(ByVal method As String, ByVal values As NameValueCollection) As XmlDocument
            ' The method name is appended as a path segment, so a setting ending in Customer.asmx
            ' gives Customer.asmx/Login.
            Dim url As String = My.Settings.HagakiSeikyusho_WsCustomer_Customer & "/" & method
            Dim body As Byte()
            Using client As New Net.WebClient
                ' An HTTP error status raises WebException here, so the parsing below only sees a
                ' successful response body.
                body = client.UploadValues(url, "POST", values)
            End Using
            Dim doc As New XmlDocument
            ' The body is decoded as UTF-8 whatever charset the response declares; a body that is
            ' not XML throws XmlException from LoadXml.
            doc.LoadXml(Text.Encoding.UTF8.GetString(body))
            Return doc
        End Function

        Private Shared Function GetText(ByVal doc As XmlDocument, ByVal name As String) As String
            ' Item finds only a direct child of the root element with that name, the first one if
            ' several share it.
            Dim node As XmlNode = doc.DocumentElement.Item(name)
            If node Is Nothing Then Return String.Empty
            Return node.InnerText
        End Function
    End Class
End Namespace
