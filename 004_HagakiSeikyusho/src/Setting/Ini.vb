' Loads HagakiSeikyusho.ini from the application folder into one shared Ini instance. Load must
' run before Instance is used, because Instance is Nothing until then, and each call replaces the
' instance. A missing key raises FormatException naming the file and the key.
Option Explicit On
Imports LibCommon

Namespace Setting
Public Class Ini
    Private Shared ReadOnly IniFileName As String = "HagakiSeikyusho.ini"
    Private Shared ReadOnly IniFilePath As String = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, IniFileName)
    Private Shared _Instance As Ini

    Public Shared ReadOnly Property Instance() As Ini
        Get
            Return _Instance
        End Get
    End Property

    ''' <summary>
    ''' iniファイルを読み込みます
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Load()
        ' The file is read as Shift-JIS, and keys are looked up literally with their brackets,
        ' such as [UseCustom].
        Dim iniMap As Generic.Dictionary(Of String, String) = New Generic.Dictionary(Of String, String)
        iniMap = LibCommon.Tool.IniFile.LoadIni(Ini.IniFilePath, LibCommon.Constant.Enc.ShiftJis)
        Ini._Instance = New Ini()

        Dim key As String
        key = "[UseCustom]"
        If Not iniMap.ContainsKey(key) Then
            Throw New FormatException(String.Format("{0}ファイルに{1}が設定されていません。", IniFileName, key))
        End If

        ' Only the exact text 1 turns UseCustom on; any other value, including an empty one,
        ' leaves it off.
        If (iniMap.Item(key).ToString = "1") Then
            Ini._Instance._UseCustom = True
        Else
            Ini._Instance._UseCustom = False
        End If

        key = "[CustomLibraryName]"
        If Not iniMap.ContainsKey(key) Then
            Throw New FormatException(String.Format("{0}ファイルに{1}が設定されていません。", IniFileName, key))
        End If
        ' Required even when UseCustom is off, and stored exactly as read.
        Ini._Instance._CustomLibraryName = iniMap.Item(key).ToString

    End Sub

    ''' <summary>
    ''' Private, so instances come only from Load.
    ''' </summary>
    Private Sub New()
    End Sub

    Private _UseCustom As Boolean
    Public ReadOnly Property UseCustom() As Boolean
        Get
            Return _UseCustom
        End Get
    End Property

    Private _CustomLibraryName As String
    Public ReadOnly Property CustomLibraryName() As String
        Get
            Return _CustomLibraryName
        End Get
    End Property
End Class
End Namespace
