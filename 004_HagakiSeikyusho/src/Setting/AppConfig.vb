' Exposes four values from the application's appSettings section by fixed key. Each value is read
' on every access and is Nothing when its key is absent.
Option Explicit On
Imports System.Configuration

Namespace Setting
Public Class AppConfig
    Public Shared ReadOnly Property WebServiceUserID() As String
        Get
            Return ConfigurationManager.AppSettings("APPKEY_WU")
        End Get
    End Property
    Public Shared ReadOnly Property WebServicePassword() As String
        Get
            Return ConfigurationManager.AppSettings("APPKEY_WP")
        End Get
    End Property

    Public Shared ReadOnly Property PswdEncKey_EcCube() As String
        Get
            Return ConfigurationManager.AppSettings("APPKEY_EP")
        End Get
    End Property

    Public Shared ReadOnly Property PswdEncKey_Setting() As String
        Get
            Return ConfigurationManager.AppSettings("APPKEY_SP")
        End Get
    End Property


End Class
End Namespace
