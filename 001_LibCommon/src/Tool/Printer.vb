' Shows the printer driver's properties dialog for a PrinterSettings object through the Windows
' spooler API and writes the choices back into it. ShowPrinterProperty opens the printer and sizes
' and fills a DEVMODE buffer. Nested Finally blocks then release the buffer, the DEVMODE handle
' and the printer handle, in reverse order of acquisition.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Namespace Tool
''' <summary>
''' プリンタへの出力を行う処理のクラス
''' </summary>
''' <remarks></remarks>
Public Class Printer

    Private Declare Auto Function OpenPrinter Lib "winspool.drv" (ByVal pPrinterName As String, _
                                                                  ByRef phPrinter As IntPtr, _
                                                                  ByVal pDefault As IntPtr) As Integer

    Private Declare Auto Function DocumentProperties Lib "winspool.drv" (ByVal hwnd As IntPtr, _
                                                                        ByVal hPrinter As IntPtr, _
                                                                        ByVal pDeviceName As String, _
                                                                        ByVal pDevModeOut As IntPtr, _
                                                                        ByVal pDevModeIn As IntPtr, _
                                                                        ByVal fMode As Integer) As Integer

    Private Declare Auto Function ClosePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Integer

    Private Declare Auto Function GlobalLock Lib "kernel32" (ByVal hmem As IntPtr) As IntPtr

    Private Declare Auto Function GlobalFree Lib "kernel32" (ByVal hmem As IntPtr) As Integer

    Private Declare Auto Function GlobalUnlock Lib "kernel32" (ByVal hMem As IntPtr) As Integer

    ''' <summary>
    ''' These are flags for DocumentProperties. With fMode 0 it only reports the DEVMODE size. The
    ''' combination used below reads the input DEVMODE, prompts the user and writes the result to
    ''' the output buffer.
    ''' </summary>
    Private Const DM_OUT_BUFFER As Short = 2
    Private Const DM_IN_PROMPT As Short = 4
    Private Const DM_IN_BUFFER As Short = 8

    ''' <summary>
    ''' 印刷設定の表示
    ''' </summary>
    ''' <param name="hwnd"></param>
    ''' <param name="printsetting"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ShowPrinterProperty(ByVal hwnd As IntPtr, _
                                               ByVal printsetting As PrinterSettings) As Boolean

        Dim hprinter As IntPtr = IntPtr.Zero
        Dim ir As Integer = OpenPrinter(printsetting.PrinterName, _
                                        hprinter, _
                                        IntPtr.Zero)
        ' OpenPrinter returns zero on failure. Nothing has been acquired yet, so returning here
        ' needs no cleanup.
        If ir = 0 OrElse hprinter = IntPtr.Zero Then Return False

        Try
            Dim nsize As Integer
            Dim hdevmode As IntPtr
            Dim pdevmode As IntPtr

            ' This first call only returns the number of bytes the driver's DEVMODE needs, which
            ' sizes the output buffer.
            nsize = DocumentProperties(IntPtr.Zero, hprinter, printsetting.PrinterName, IntPtr.Zero, IntPtr.Zero, 0)

            ' GetHdevmode returns a global memory handle holding the current settings. It is
            ' locked to get the pointer the driver reads, and freed in the Finally below.
            hdevmode = printsetting.GetHdevmode

            pdevmode = GlobalLock(hdevmode)

            Try
                Dim poutput As IntPtr = Marshal.AllocHGlobal(nsize)

                Try
                    ir = DocumentProperties(hwnd, hprinter, printsetting.PrinterName, poutput, pdevmode, DM_IN_BUFFER Or DM_OUT_BUFFER Or DM_IN_PROMPT)

                    ' A result of 1 means the dialog closed with OK. On cancel or error the
                    ' function ends without Return, so it gives False and the settings are left
                    ' unchanged.
                    If ir = 1 Then
                        printsetting.SetHdevmode(poutput)
                        Return True
                    End If
                Finally
                    Marshal.FreeHGlobal(poutput)
                End Try
            Finally
                GlobalUnlock(hdevmode)
                GlobalFree(hdevmode)
            End Try
        Finally
            ClosePrinter(hprinter)
        End Try

    End Function

End Class
End Namespace
