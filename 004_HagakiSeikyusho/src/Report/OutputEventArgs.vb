' Carries what a print dialog passes to its OutputClick handler: print, preview or file, the
' chosen printer settings, and the dialog itself. Handlers use these to read the settings and to
' close the dialog through its DialogResult.
Imports LibCommon

Namespace Report

Public Class OutputEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Both report managers throw NotSupportedException for File, so only Print and Preview produce
    ''' output.
    ''' </summary>
    Public Enum OutputType As Integer
        Print
        Preview
        File
    End Enum
    Private _OutputKbn As OutputType
    Public Property OutputKbn() As OutputType
        Get
            Return _OutputKbn
        End Get
        Set(ByVal Value As OutputType)
            _OutputKbn = Value
        End Set
    End Property

    Private _PrinterSettings As CsPrinterSettings = New CsPrinterSettings()
    Public Property PrinterSettings() As CsPrinterSettings
        Get
            Return _PrinterSettings
        End Get
        Set(ByVal Value As CsPrinterSettings)
            _PrinterSettings = Value
        End Set
    End Property

    Private _PrintDialog As FrmPrintDialog = New FrmPrintDialog()
    Public Property PrintDialog() As FrmPrintDialog
        Get
            Return _PrintDialog
        End Get
        Set(ByVal Value As FrmPrintDialog)
            _PrintDialog = Value
        End Set
    End Property

End Class
End Namespace
