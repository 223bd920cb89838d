' Builds the consumption-tax breakdown text for a report header row. Null amounts count as zero.
' When all reduced-rate and standard-rate fields are zero, the older single-rate line is built
' from KonSeiKin and ZeiKin. Otherwise one part is produced for each rate that has an amount or a
' tax.
Imports LibCommon.Report.DsReport

Namespace Tool
Public Class Shohizei

    Public Shared Function CreateUchiwake(ByVal rowHed As HedRow) As String

        Dim sReturn As String = String.Empty
        Dim konseikin As Decimal = 0
        If Not rowHed.IsKonSeiKinNull Then konseikin = rowHed.KonSeiKin
        Dim zeikin As Decimal = 0
        If Not rowHed.IsZeiKinNull Then zeikin = rowHed.ZeiKin
        Dim tsujokin As Decimal = 0
        If Not rowHed.IsTsujoKinNull Then tsujokin = rowHed.TsujoKin
        Dim tsujozeikin As Decimal = 0
        If Not rowHed.IsTsujoZeiKinNull Then tsujozeikin = rowHed.TsujoZeiKin
        Dim keigenkin As Decimal = 0
        If Not rowHed.IsKeigenKinNull Then keigenkin = rowHed.KeigenKin
        Dim keigenzeikin As Decimal = 0
        If Not rowHed.IsKeigenZeiKinNull Then keigenzeikin = rowHed.KeigenZeiKin

        If tsujokin = 0 AndAlso tsujozeikin = 0 AndAlso keigenkin = 0 AndAlso keigenzeikin = 0 Then
            '旧様式（軽減税率非対応）
            sReturn = "税率" & LibCommon.Constant.Shohizei.TsujoZeiRitsu.ToString & "%対象 " & konseikin.ToString("#,##0") & "  税 " & zeikin.ToString("#,##0")
        Else
            '新様式
            Dim sKeigen As String = String.Empty
            ' KeigenKin 1000 with KeigenZeiKin 80 gives the reduced rate followed by %対象 1,000  税
            ' 80. Amounts are formatted as whole numbers with thousands separators.
            If keigenkin <> 0 OrElse keigenzeikin <> 0 Then
                '軽減税率
                sKeigen = "税率" & LibCommon.Constant.Shohizei.KeigenZeiRitsu.ToString & "%対象 " & keigenkin.ToString("#,##0") & "  税 " & keigenzeikin.ToString("#,##0")
            End If

            Dim sTujo As String = String.Empty
            If tsujokin <> 0 OrElse tsujozeikin <> 0 Then
                '通常の消費税率
                sTujo = "税率" & LibCommon.Constant.Shohizei.TsujoZeiRitsu.ToString & "%対象 " & tsujokin.ToString("#,##0") & "  税 " & tsujozeikin.ToString("#,##0")
            End If

            ' When both rates are present they are joined with " / ", reduced rate first.
            If sKeigen.Length <> 0 AndAlso sTujo.Length <> 0 Then
                sReturn = sKeigen & " / " & sTujo
            ElseIf sKeigen.Length <> 0 AndAlso sTujo.Length = 0 Then
                sReturn = sKeigen
            ElseIf sKeigen.Length = 0 AndAlso sTujo.Length <> 0 Then
                sReturn = sTujo
            End If

        End If

        ' Each branch above produces text, so the result is always wrapped in parentheses.
        If sReturn.Length <> 0 Then sReturn = "(" & sReturn & ")"

        Return sReturn

    End Function

End Class
End Namespace
