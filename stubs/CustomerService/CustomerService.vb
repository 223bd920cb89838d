' Stand-in for the vendor's customer web service (My.Settings HagakiSeikyusho_WsCustomer_Customer
' of the program: sign-in, licence and print-billing server), which cannot be had. It answers
' the two calls WebService.Customer makes, in the ASMX HTTP POST form (POST <url>/<method> with
' form values, an XML reply), on 127.0.0.1 only:
'   Login        refuses every sign-in (Status ErrPass); no login ID or password is ever accepted.
'   GetCustomer  answers unpaid: print billing by sheets with no prints left (CanPrnSuu 0).
' Usage: mono CustomerService.exe [prefix], default prefix http://127.0.0.1:58081/
Imports System.Net
Imports System.Text

Public Class Program
    Public Const DefaultPrefix As String = "http://127.0.0.1:58081/"

    Public Shared Sub Main(ByVal args As String())
        Dim prefix As String = If(args.Length > 0, args(0), DefaultPrefix)
        Start(prefix)
        Console.WriteLine("Customer service stand-in on " & prefix & " (refuses every sign-in)")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts answering on prefix in a background thread and returns the listener.</summary>
    Public Shared Function Start(ByVal prefix As String) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim th As New Threading.Thread(Sub() Serve(listener))
        th.IsBackground = True
        th.Start()
        Return listener
    End Function

    Private Shared Sub Serve(ByVal listener As HttpListener)
        Do While listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim path As String = ctx.Request.Url.AbsolutePath
            Dim form = Web.HttpUtility.ParseQueryString(New IO.StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd())
            Dim reply As String = Nothing
            If ctx.Request.HttpMethod = "POST" AndAlso path.EndsWith("/Login") Then
                reply = "<Customer><Status>ErrPass</Status></Customer>"
            ElseIf ctx.Request.HttpMethod = "POST" AndAlso path.EndsWith("/GetCustomer") Then
                Dim id As Integer
                Integer.TryParse(form("CsId"), id)
                reply = "<Customer><CsId>" & id & "</CsId><LoginId></LoginId><CsRankKbn>2</CsRankKbn><CanPrnSuu>0</CanPrnSuu></Customer>"
            End If
            If reply Is Nothing Then
                ctx.Response.StatusCode = 404
            Else
                Dim body As Byte() = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & reply)
                ctx.Response.ContentType = "text/xml; charset=utf-8"
                ctx.Response.OutputStream.Write(body, 0, body.Length)
            End If
            ctx.Response.Close()
        Loop
    End Sub
End Class
