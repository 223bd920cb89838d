' An ActiveReports report that prints one detail line per Hed row of the given dataset: closing
' date, key number, the first linked Tok customer, bill number, count of Body rows, amount, and
' the first error or warning item. The constructor stores the dataset and settings, ReportStart
' fixes the print time once, and DataInitialize registers the unbound fields. FetchData then walks
' the Hed rows with an index cursor, and PageStart stamps the date and page number. The
' BeforePrint handlers add up the section heights on the page, and PageFooter_Format uses that sum
' to stretch the footer over the rest of the page before resetting it.
#Region "参照"

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Imports LibCommon

#End Region

''' <summary>
''' _iHedIdx is the read cursor into Hed and is never reset, so each instance can run through its
''' data only once; _SectionHeightTotal holds the heights printed on the current page only.
''' </summary>
Public Class RptJogaiList

#Region "プロパティ"


    ' 印刷しないための情報
    Private _dsNotPrn As Report.DsReport
    ' 印刷日時
    Private _datPrnDateTime As DateTime
    ' ヘッダーのインデックス
    Private _iHedIdx As Integer = 0
    ' 設定クラス
    Private _setting As ReportSetting

    ' レポートの部分で使われている高さの合計
    Private _SectionHeightTotal As Single = 0




#End Region

#Region "レポートイベント"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="dsNotPrn">印刷しない請求データと理由を持つデータセット</param>
    ''' <param name="rptSetting">帳票の設定</param>
    ''' <remarks></remarks>
    Sub New(ByVal dsNotPrn As Report.DsReport, ByVal rptSetting As ReportSetting)
        InitializeComponent()
        ' FetchData and PageStart read these without any Nothing check, so both must be set before
        ' the report runs.
        _dsNotPrn = dsNotPrn
        _setting = rptSetting
    End Sub
    ''' <summary>
    ''' レポートスタート時の算出処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' 印刷日時
        _datPrnDateTime = DateTime.Now
    End Sub

    ''' <summary>
    ''' レポートデータの初期化
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

        ' These unbound fields must exist before FetchData and PageStart assign values to them by
        ' these exact names.
        Me.Fields.Add("SeiShime")
        Me.Fields.Add("PrintDate")
        Me.Fields.Add("PageNo")

        Me.Fields.Add("No")
        Me.Fields.Add("TokCd")
        Me.Fields.Add("TokNm1")
        Me.Fields.Add("TokNm2")
        Me.Fields.Add("SeikyuNo")
        Me.Fields.Add("MeiSuu")
        Me.Fields.Add("KonSeiKin")
        Me.Fields.Add("Err")

    End Sub
    ''' <summary>
    ''' 請求データの取得
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="eArgs">取得の状態</param>
    ''' <remarks></remarks>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' 対象最後の場合はイベント終わり
        If _iHedIdx >= _dsNotPrn.Hed.Count Then
            ' Setting EOF ends the data, so an empty Hed table prints no detail lines.
            eArgs.EOF = True
            Return
        End If

        ' Child rows come through the dataset relations of this Hed row, and GetBodyRows supplies
        ' only the count printed under MeiSuu.
        Dim dr As Report.DsReport.HedRow = _dsNotPrn.Hed(_iHedIdx)
        Dim aryBody As Report.DsReport.BodyRow()
        Dim aryTok As Report.DsReport.TokRow() = dr.GetTokRows
        aryBody = dr.GetBodyRows


        ' 締め日
        If dr.IsSeiShimeNull Then
            Fields("SeiShime").Value = String.Empty
        Else
            ' PrnYearKbn selects the era format, a two-digit year or a four-digit year, and any
            ' unknown value falls back to the four-digit year.
            Select Case _setting.PrnYearKbn
                Case Constant.PrnYearType.Wareki
                    Fields("SeiShime").Value = Tool.Calendar.ToWareki(dr.SeiShime, "ggyy年MM月dd日") & "締め分"
                Case Constant.PrnYearType.SeirekiYear2
                    Fields("SeiShime").Value = dr.SeiShime.ToString("yy年MM月dd日") & "締め分"
                Case Else
                    Fields("SeiShime").Value = dr.SeiShime.ToString("yyyy年MM月dd日") & "締め分"
            End Select

        End If
        ' キー番号
        Fields("No").Value = dr.KeyNo.ToString

        ' 得意先情報
        If aryTok.Length > 0 Then
            ' Only the first Tok row is used; with none, these fields print blank for this row.
            Fields("TokCd").Value = aryTok(0).TokCd.ToString
            Fields("TokNm1").Value = aryTok(0).TokNm1.ToString
            Fields("TokNm2").Value = aryTok(0).TokNm2.ToString
        Else
            Fields("TokCd").Value = String.Empty
            Fields("TokNm1").Value = String.Empty
            Fields("TokNm2").Value = String.Empty
        End If

        ' 請求書No
        If _setting.SeikyuNoAlignKbn = Constant.HorizontalTextAlignType.Right Then
            ' PadLeft only widens the value and never cuts it: number 123 with 6 digits and fill
            ' character '0' gives "000123", while "1234567" stays unchanged.
            Dim fillChar As Char = _setting.SeikyuNoFillCharKbn.AliasName
            Dim length As Integer = _setting.SeikyuNoKetaSuu
            Fields("SeikyuNo").Value = dr.SeikyuNo.ToString.PadLeft(length, fillChar)
        Else
            Fields("SeikyuNo").Value = dr.SeikyuNo.ToString
        End If


        ' 今回御請求金額
        If dr.IsKonSeiKinNull Then
            Fields("KonSeiKin").Value = String.Empty
        Else
            ' "#,##0" adds thousands separators, so 1234567 prints as "1,234,567".
            Fields("KonSeiKin").Value = dr.KonSeiKin.ToString("#,##0")
        End If

        ' 明細数
        Fields("MeiSuu").Value = aryBody.Length.ToString("#,##0")

        ' エラー内容/警告内容
        Fields("Err").Value = dr.ErrorContent.Split(",")(0)
        ' Err first takes the first comma-separated item of ErrorContent, for example "E1,E2"
        ' gives "E1"; only when ErrorContent is empty is it replaced by the first item of
        ' WarningContent.
        If String.IsNullOrEmpty(dr.ErrorContent) Then
            Fields("Err").Value = dr.WarningContent.Split(",")(0)
        End If

        ' 状態をデータが読み込まれている（EOf=False）にする
        _iHedIdx += 1
        ' EOF False tells ActiveReports that a record was supplied and that FetchData should be
        ' called again; the cursor has already moved to the next Hed row.
        eArgs.EOF = False
    End Sub

    ''' <summary>
    ''' ページ開始時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RptJogaiList_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
        ' 印刷日時
        Select Case _setting.PrnYearKbn
            Case Constant.PrnYearType.Wareki
                ' The time comes from ReportStart, so every page shows the same print time instead
                ' of the time that page was rendered.
                Fields("PrintDate").Value = Tool.Calendar.ToWareki(_datPrnDateTime, "ggyy年MM月dd日") & _datPrnDateTime.ToString(" HH:mm")
            Case Constant.PrnYearType.SeirekiYear2
                Fields("PrintDate").Value = _datPrnDateTime.ToString("yy年MM月dd日 HH:mm")
            Case Else
                Fields("PrintDate").Value = _datPrnDateTime.ToString("yyyy年MM月dd日 HH:mm")
        End Select

        ' ページ番号
        Fields("PageNo").Value = "Page," & Me.PageNumber.ToString("###0").PadLeft(4)
    End Sub

#End Region

#Region "レポート帳票イベント"

    ''' <summary>
    ''' ヘッダーグループが印刷されるときの操作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GroupHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.BeforePrint
        ' ヘッダーの高さを加算
        _SectionHeightTotal += GroupHeader1.Height
    End Sub

    ''' <summary>
    ''' 明細グループが印刷されるときの操作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' 明細の高さを加算
        _SectionHeightTotal += Detail.Height
    End Sub

    ''' <summary>
    ''' フッターのフォーマット中の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' フッター高さを使えるすべて切り取るように調整
        Dim PaperHeight As Single
        ' In landscape the usable vertical extent is the paper's width, so the two dimensions
        ' swap.
        If Me.PageSettings.Orientation = PageOrientation.Landscape Then
            ' 横向き
            PaperHeight = Me.PageSettings.PaperWidth
        Else
            ' 縦向き
            PaperHeight = Me.PageSettings.PaperHeight
        End If
        ' The footer takes whatever height is left: paper 11, margins 0.5 + 0.5, page header 1 and
        ' sections 6 leave a footer of 3.
        Me.PageFooter.Height = PaperHeight - _
         (Me.PageSettings.Margins.Top + _
         Me.PageSettings.Margins.Bottom + _
         Me.PageHeader.Height + _
         _SectionHeightTotal)

        ' Resetting here lets the next page's GroupHeader1 and Detail heights start from zero.
        _SectionHeightTotal = 0
    End Sub

#End Region

End Class
