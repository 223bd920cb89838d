' Produces report DataSets for printing from the current one. CopyPrintData copies the whole set
' and drops Hed rows by their IsPrint flag, while CopyData builds a fresh set from one Hed row and
' the Tok and Body rows that GetTokRows and GetBodyRows return for it. CreateDumyData fills a new
' set with two Tok/Hed pairs, linked by TokCd, each with a chosen number of Body rows sharing its
' KeyNo.
Namespace Report
Partial Public Class DsReport

    ''' <summary>
    ''' 呼出元での表示状態に応じた印刷用DSを生成する
    ''' </summary>
    ''' <param name="isPrint">印刷する場合True</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CopyPrintData(ByVal isPrint As Boolean) As DsReport
        ' Working on a copy leaves this instance's rows untouched.
        Dim ds As DsReport = DirectCast(Me.Copy, DsReport)
        Dim dr As DataRow
        ' The Boolean is concatenated as text, so with isPrint True the filter reads IsPrint=False
        ' and only rows marked for printing survive. Select returns an array, so deleting inside
        ' the loop does not disturb the iteration.
        For Each dr In ds.Hed.Select("IsPrint=" & (Not isPrint))
            dr.Delete()
        Next
        Return ds
    End Function

    ''' <summary>
    ''' 印刷用データコピー：同一明細行の複数税率対応
    ''' </summary>
    ''' <param name="index"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CopyData(ByVal index As Integer) As DsReport
        Dim dsCopy As New DsReport
        ' Hed(index) reads by position, so index must fall within the Hed row count.
        Dim ChkHead As DsReport.HedRow = Me.Hed(index)

        dsCopy.Hed.Rows.Add(ChkHead.ItemArray)
        Dim tokData As DsReport.TokRow
        Dim bodyData As DsReport.BodyRow
        ' Body rows are copied inside this loop, so they are added once per related Tok row, and a
        ' header with no Tok rows gets none.
        For Each tokData In ChkHead.GetTokRows()
            dsCopy.Tok.Rows.Add(tokData.ItemArray)
            For Each bodyData In ChkHead.GetBodyRows()
                dsCopy.Body.Rows.Add(bodyData.ItemArray)
            Next
        Next
        Return dsCopy
    End Function

    '売上伝票（上場企業向け標準フォーマット）用ダミーデータ生成関数
    Public Shared Function CreateDumyData(ByVal iBodyMaxRowCnt As Integer) As DsReport
        Dim ds As New DsReport

        'ヘッダー作成
        For i As Integer = 1 To 2
            '得意先取得
            Dim dummyTok As DsReport.TokRow = ds.Tok.NewTokRow()
            ' i takes the values 1 and 2, so TokCd becomes "1" and "2", matching the TokCd set on
            ' the Hed row below.
            dummyTok.TokCd = i.ToString

            dummyTok.TokNm1 = "得意先名１＿７８９０１２３４５６７８９０"
            dummyTok.TokNm2 = "得意先名２＿７８９０１２３４５６７８９０"
            dummyTok.TokBushoNm1 = "部署名１＿６７８９０１２３４５６７８９０"
            dummyTok.TokBushoNm2 = "部署名２＿６７８９０１２３４５６７８９０"
            dummyTok.TokYakuNm = "役職名＿５６７８９０"
            dummyTok.TokTanNm = "担当者名＿６７８９０"
            dummyTok.TokYubin = "123-4567"
            dummyTok.TokAddr1 = "住所１＿５６７８９０１２３４５６７８９０"
            dummyTok.TokAddr2 = "住所２＿５６７８９０１２３４５６７８９０"
            dummyTok.FurikomiKozaInfo = "振込先情報＿７８９０１２３４５６７８９０１２３４５６７８９０"

            ds.Tok.Rows.Add(dummyTok)

            Dim rowHed As DsReport.HedRow = ds.Hed.NewHedRow()
            rowHed.KeyNo = i
            ' For i = 1 this gives "1234567891".
            rowHed.SeikyuNo = (1234567890 + i).ToString()
            rowHed.SeikyuEdaNo = 1
            rowHed.TokCd = i.ToString
            ' This is the last day of the current month; for example, in a non-leap February
            ' DaysInMonth returns 28.
            rowHed.SeiShime = New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
            rowHed.ZenSeiKin = 123456789
            rowHed.Nyukin = 123456789
            rowHed.ChoseiKin = 123456789
            rowHed.KuriKin = 123456789
            rowHed.UriKin = 123456789
            rowHed.ZeiKin = 123456789
            rowHed.KonSeiKin = 123456789
            rowHed.TsujoKin = 123456789
            rowHed.TsujoZeiKin = 123456789
            rowHed.KeigenKin = 123456789
            rowHed.KeigenZeiKin = 123456789
            rowHed.IsPrint = True
            rowHed.ErrorContent = String.Empty
            rowHed.WarningContent = String.Empty
            ds.Hed.Rows.Add(rowHed)

            '明細作成
            Dim row As DsReport.BodyRow
            ' GyoNo runs from 0 to iBodyMaxRowCnt - 1, so a count of zero or less adds no Body
            ' rows.
            For cnt As Integer = 0 To iBodyMaxRowCnt - 1
                row = ds.Body.NewBodyRow
                row.KeyNo = i
                row.DenDate = New Date(2010, 1, 15)
                row.DenNo = i.ToString
                row.GyoNo = cnt
                row.ShoCd = "12345678901234"
                row.ShoNm = "商品名＿５６７８９０１２３４５６７８"
                row.ColorNm = "カラー7"
                row.SizeNm = "サイズ7"
                row.IriSuu = 123456789
                row.CaseSuu = 123456789
                row.MeiSuu = 1234567
                row.MeiTani = "単位"
                row.MeiTanka = 12345678
                row.MeiKin = 12345678
                row.MeiNyuKin = 12345678
                row.MeiBiko = "備考＿４５６７８９０１２３４５６７８９０"
                ' Only GyoNo 1 and 2 get flag 1, so each header carries a mix of flag values.
                If cnt = 1 OrElse cnt = 2 Then
                    row.ShoZeiKazeiFlg = 1
                Else
                    row.ShoZeiKazeiFlg = 0
                End If

                ds.Body.Rows.Add(row)
            Next
        Next
        Return ds
    End Function
End Class
End Namespace
