' Shared page setup for the report managers. SetReportSetting points a report at the printer
' chosen in the dialog and then calls SetReprtPaper. SetReprtPaper copies that printer's paper
' size and orientation onto the report and shifts the margins by the user's offset. Callers apply
' these before Run.
Option Explicit On 

Imports DataDynamics.ActiveReports.Document
Namespace Report

Public MustInherit Class ReportManagerBase

    Protected Sub SetReportSetting(ByVal rpt As DataDynamics.ActiveReports.ActiveReport, ByVal printerSetting As LibCommon.CsPrinterSettings)
        ' Both the printer name and the settings object come from the dialog's CsPrinterSettings.
        rpt.Document.Printer.PrinterName = printerSetting.PrinterName
        rpt.Document.Printer.PrinterSettings = printerSetting
        Me.SetReprtPaper(rpt, printerSetting)
    End Sub

    Protected Sub SetReprtPaper(ByVal rpt As DataDynamics.ActiveReports.ActiveReport, ByVal printerSetting As LibCommon.CsPrinterSettings)
        rpt.PageSettings.PaperName = printerSetting.DefaultPageSettings.PaperSize.PaperName
        rpt.PageSettings.PaperKind = printerSetting.DefaultPageSettings.PaperSize.Kind
        ' PaperSize is in hundredths of an inch and PageSettings in inches, so A4's 827 x 1169
        ' becomes 8.27 x 11.69.
        rpt.PageSettings.PaperWidth = Convert.ToSingle(printerSetting.DefaultPageSettings.PaperSize.Width / 100)
        rpt.PageSettings.PaperHeight = Convert.ToSingle(printerSetting.DefaultPageSettings.PaperSize.Height / 100)
        If printerSetting.DefaultPageSettings.Landscape Then
            rpt.PageSettings.Orientation = PageOrientation.Landscape
        Else
            rpt.PageSettings.Orientation = PageOrientation.Portrait
        End If

        ' OffsetMargin is divided by 10 and read as centimetres, so it holds millimetres: an X of
        ' 5 gives 0.5 cm, about 0.197 in.
        Dim marginTmp As Single = rpt.CmToInch(printerSetting.OffsetMargin.X / 10)
        Dim valueM As Single = marginTmp
        marginTmp = rpt.CmToInch(printerSetting.OffsetMargin.Y / 10)
        Dim valueMover As Single = rpt.PageSettings.Margins.Top + marginTmp
        Dim valueMshita As Single = rpt.PageSettings.Margins.Bottom - marginTmp

        ' The offset moves the printable area without resizing it, by adding to one margin and
        ' subtracting from the opposite one.
        Dim valueMhidari As Single = rpt.PageSettings.Margins.Left + valueM
        Dim valueMmigi As Single = rpt.PageSettings.Margins.Right - valueM

        ' Margins below zero are clamped to 0, so a large offset can shrink the printable area
        ' instead of only shifting it.
        rpt.PageSettings.Margins.Top = CType(IIf(valueMover < 0, 0, valueMover), Single)
        rpt.PageSettings.Margins.Bottom = CType(IIf(valueMshita < 0, 0, valueMshita), Single)
        rpt.PageSettings.Margins.Left = CType(IIf(valueMhidari < 0, 0, valueMhidari), Single)
        rpt.PageSettings.Margins.Right = CType(IIf(valueMmigi < 0, 0, valueMmigi), Single)
    End Sub

End Class
End Namespace
