' Builds a postcard-sized invoice report whose header shows the customer, closing date, invoice
' number, balance summary, sender and bank details, and whose detail band lists one line per item.
' ReportStart applies colour and layout settings and fills the header fields from the Hed row
' found by HedKeyNo. DataInitialize registers the unbound field names that the other handlers
' write. FetchData hands the report one Body row of that same header per call, tracked by
' _iBodyIdx. Detail_Format shades every other printed detail using its own counter I.
Imports LibCommon.Constant
Imports LibCommon.Report
Imports LibCommon.Tool
Imports DDCssLib
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class RptHgTateSeikyuM1Pt8
    Inherits HagakiReportNaiyoBase

    '****************************************************
    ' 定数/変数
    '****************************************************
    Const CON_SeikyushoCanNotCalc As String = ""

    ''' <summary>
    ''' Index of the next Body row FetchData will emit; it starts at zero and only ever grows, so
    ''' the walk through the rows happens once per instance.
    ''' </summary>
    Dim _iBodyIdx As Integer = 0
    ''' <summary>
    ''' Counts detail bands formatted so far; Detail_Format uses its parity to alternate shading.
    ''' </summary>
    Dim I As Integer

    '****************************************************
    ' コンストラクタ
    '****************************************************
    Public Sub New()
        ' InitializeComponent creates the designer controls (labels, lines, shapes, pictures) that
        ' every event handler below refers to.
        MyBase.New()
        InitializeComponent()
    End Sub

    '****************************************************
    ' ReportイベントのStartイベント
    '****************************************************
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' レポート出力に設定を適用
        Dim hColor As Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.HeaderBackColorStr)
        ' All four colours come from HTML-style colour strings in the settings. Header back,
        ' header fore, alternate-row and line colours are resolved once here and reused below.
        Dim hColorF As Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.HeaderForeColorStr)
        Dim acColor As Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        Dim lineColor As Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.LineColorStr)
        Dim iSec As Integer
        Dim iCtl As Integer
        Dim sName As String
        ' Walks every control in every section and dispatches on the runtime type name. Every
        ' Label, in any section, takes the header fore colour, and every line-like control takes
        ' the configured line colour.
        For iSec = 0 To Me.Sections.Count - 1
            For iCtl = 0 To Me.Sections(iSec).Controls.Count - 1
                sName = Me.Sections(iSec).Controls(iCtl).GetType.Name
                If sName = "Label" Then
                    CType(Me.Sections(iSec).Controls(iCtl), DataDynamics.ActiveReports.Label).ForeColor = hColorF
                ElseIf sName = "Line" Then
                    ' Mid(...,1,14) compares the first 14 characters, exactly the length of
                    ' "linMidashiTate". A line named, for example, "linMidashiTate2" turns white
                    ' when the header text is white, so it does not show as a rule across the
                    ' header band; otherwise it gets the normal line colour.
                    If Mid(CType(Me.Sections(iSec).Controls(iCtl), Line).Name, 1, 14) = "linMidashiTate" AndAlso hColorF = Color.White Then
                        CType(Me.Sections(iSec).Controls(iCtl), Line).LineColor = Color.White
                    Else
                        CType(Me.Sections(iSec).Controls(iCtl), Line).LineColor = lineColor
                    End If
                ElseIf sName = "CrossSectionBox" Then
                    CType(Me.Sections(iSec).Controls(iCtl), CrossSectionBox).LineColor = lineColor
                ElseIf sName = "CrossSectionLine" Then
                    CType(Me.Sections(iSec).Controls(iCtl), CrossSectionLine).LineColor = lineColor
                End If
            Next iCtl
        Next iSec

        ' The two header shapes and both current-balance labels share the header background, so
        ' they read as one header band.
        Me.shpMeisaiHedBackColor.BackColor = hColor
        Me.shpSeikyuHedBackColor.BackColor = hColor
        Me.lblKonSeiKin.BackColor = hColor
        Me.lblOnlyKonSeikin.BackColor = hColor
        ' With no visible alternate shading (white or transparent), the top rule of the detail
        ' area is drawn and the header's bottom rule hidden. With a real shading colour, the
        ' header's bottom rule is drawn instead.
        If acColor = Color.White OrElse acColor = Color.Transparent Then
            Me.linDatailTop.Visible = True
            Me.linHedBottom.Visible = False
        Else
            Me.linDatailTop.Visible = False
            Me.linHedBottom.Visible = True
        End If

        '控表示
        If Me.IsHikaePrint Then
            ' The copy marker text and its frame are shown or hidden together.
            txtHikae.Visible = True
            shpHikae.Visible = True
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If

        Fields("NaiyoAnnaiStr").Value = ReportSetting.NaiyoAnnaiStr

        '社判画像があるか判定
        Dim SealPath As String = ReportSetting.ImageSealPath
        ' The same existence check is repeated further down before the image is loaded. Both
        ' places must agree on whether the seal area is used.
        If System.IO.File.Exists(SealPath) Then
            '社判を印字する場合は、印字したユーザー名をその分左に寄せる
            txtUsrNm.Left = txtUsrNm.Left - picUsrMark.Width
            txtUsrTorokuNo.Left = txtUsrTorokuNo.Left - picUsrMark.Width
        Else
            '社判を印字しない場合は、印字枠を消しユーザー名を揃える
            picUsrMark.Visible = False
        End If

        '通信欄
        If LayoutNaiyo.TushinRanKbn = TushinRanType.None Then
            ' With no message column, the entire page footer is hidden. In the Text mode its frame
            ' takes the line colour and the message text is filled in; other modes leave the
            ' footer untouched.
            Me.PageFooter.Visible = False
        ElseIf LayoutNaiyo.TushinRanKbn = TushinRanType.Text Then
            Me.shpTsushin.LineColor = lineColor
            Fields("NaiyoTsushinStr").Value = ReportSetting.NaiyoTsushinStr
        End If

        '請求欄
        If LayoutNaiyo.SeikyuRanKbn = SeikyuRanType.ZenSei Then
            ' The previous-balance layout shows the ghZenSeikin group. Any other layout shows the
            ' current-amount-only group and also hides the greeting text.
            Me.ghZenSeikin.Visible = True
            Me.ghKonSeikin.Visible = False
        Else
            Me.ghZenSeikin.Visible = False
            Me.ghKonSeikin.Visible = True
            txtGoaisatsu.Visible = False
        End If

        'ヘッダレコード
        Dim hedRow As LibCommon.Report.DsReport.HedRow
        ' FetchData repeats this same lookup, so header and details always come from the same Hed
        ' row.
        hedRow = Me.ReportData.Hed.FindByKeyNo(Me.HedKeyNo)

        '得意先レコード
        Dim tokRow As LibCommon.Report.DsReport.TokRow
        ' Takes the first customer row under the header; at least one is required.
        tokRow = hedRow.GetTokRows()(0)

        Dim Keisho As String
        If String.IsNullOrEmpty(tokRow.TokKeisho) Then
            ' Falls back to the honorific 様 when the customer record has none.
            Keisho = "様"
        Else
            Keisho = tokRow.TokKeisho
        End If

        ' The two name parts are joined by the ReportTool helper, then a space and the honorific
        ' are appended.
        Fields("TokNm").Value = ReportTool.StringConnectCrLf(tokRow.TokNm1, tokRow.TokNm2) & " " & Keisho

        If hedRow.IsSeiShimeNull Then
            Fields("SeiShime").Value = String.Empty
        Else
            ' 和暦設定
            Select Case ReportSetting.PrnYearKbn
                Case PrnYearType.Wareki
                    Fields("SeiShime").Value = LibCommon.Tool.Calendar.ToWareki(hedRow.SeiShime, "ggyy年MM月dd日") & "締め分"
                Case PrnYearType.SeirekiYear2
                    Fields("SeiShime").Value = hedRow.SeiShime.ToString("yy年MM月dd日") & "締め分"
                Case Else
                    Fields("SeiShime").Value = hedRow.SeiShime.ToString("yyyy年MM月dd日") & "締め分"
            End Select
        End If

        If ReportSetting.SeikyuNoAlignKbn = HorizontalTextAlignType.Right Then
            Dim cFillChar As Char = ReportSetting.SeikyuNoFillCharKbn.AliasName
            Dim iKeta As Integer = ReportSetting.SeikyuNoKetaSuu
            ' Right alignment pads the number on the left to the configured width. For example,
            ' invoice 123 with width 6 and fill character '0' gives "No.000123". PadLeft never
            ' truncates, so a 7-digit number prints in full.
            Fields("SeikyuNo").Value = "No." & hedRow.SeikyuNo.ToString().PadLeft(iKeta, cFillChar)

        Else
            Fields("SeikyuNo").Value = "No." & hedRow.SeikyuNo.ToString()
        End If

        ' Each of the six summary items follows the same rule. If its print flag is off, both
        ' title and amount are blank. If on, the title prints and the amount prints only when the
        ' column is not null, formatted "#,##0" (1234567 becomes "1,234,567").
        If ReportSetting.IsPrnTitleZenSeiKin Then
            Fields("TitleZenSeiKin").Value = ReportSetting.TitleZenSeiKin
            If hedRow.IsZenSeiKinNull Then
                Fields("ZenSeiKin").Value = String.Empty
            Else
                Fields("ZenSeiKin").Value = hedRow.ZenSeiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleZenSeiKin").Value = String.Empty
            Fields("ZenSeiKin").Value = String.Empty
        End If
        If ReportSetting.IsPrnTitleNyukin Then
            Fields("TitleNyukin").Value = ReportSetting.TitleNyukin
            If hedRow.IsNyukinNull Then
                Fields("Nyukin").Value = String.Empty
            Else
                Fields("Nyukin").Value = hedRow.Nyukin.ToString("#,##0")
            End If
        Else
            Fields("TitleNyukin").Value = String.Empty
            Fields("Nyukin").Value = String.Empty
        End If
        If ReportSetting.IsPrnTitleChoseiKin Then
            Fields("TitleChoseiKin").Value = ReportSetting.TitleChoseiKin
            If hedRow.IsChoseiKinNull Then
                Fields("ChoseiKin").Value = String.Empty
            Else
                Fields("ChoseiKin").Value = hedRow.ChoseiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleChoseiKin").Value = String.Empty
            Fields("ChoseiKin").Value = String.Empty
        End If
        If ReportSetting.IsPrnTitleKuriKin Then
            Fields("TitleKuriKin").Value = ReportSetting.TitleKuriKin
            If hedRow.IsKuriKinNull Then
                Fields("KuriKin").Value = String.Empty
            Else
                Fields("KuriKin").Value = hedRow.KuriKin.ToString("#,##0")
            End If
        Else
            Fields("TitleKuriKin").Value = String.Empty
            Fields("KuriKin").Value = String.Empty
        End If
        If ReportSetting.IsPrnTitleUriKin Then
            Fields("TitleUriKin").Value = ReportSetting.TitleUriKin
            If hedRow.IsUriKinNull Then
                Fields("UriKin").Value = String.Empty
            Else
                Fields("UriKin").Value = hedRow.UriKin.ToString("#,##0")
            End If
        Else
            Fields("TitleUriKin").Value = String.Empty
            Fields("UriKin").Value = String.Empty
        End If
        If ReportSetting.IsPrnTitleZeiKin Then
            Fields("TitleZeiKin").Value = ReportSetting.TitleZeiKin
            If hedRow.IsZeiKinNull Then
                Fields("ZeiKin").Value = String.Empty
            Else
                Fields("ZeiKin").Value = hedRow.ZeiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleZeiKin").Value = String.Empty
            Fields("ZeiKin").Value = String.Empty
        End If
        ' The current-billing titles and amount are not governed by any print flag and are always
        ' filled.
        Fields("TitleKonSeiKin").Value = ReportSetting.TitleKonSeiKin
        Fields("TitleOnlyKonSeiKin").Value = ReportSetting.TitleOnlyKonSeiKin
        If hedRow.IsKonSeiKinNull Then
            Fields("KonSeiKin").Value = String.Empty
        Else
            Fields("KonSeiKin").Value = hedRow.KonSeiKin.ToString("#,##0")
        End If

        '内税額の算出 (税率区分ごとに一括集計して表示)
        Dim sUchiwake As String
        ' The tax breakdown text is built from the header row. It goes into whichever billing
        ' section ReportStart made visible above.
        sUchiwake = LibCommon.Tool.Shohizei.CreateUchiwake(hedRow)

        If LayoutNaiyo.SeikyuRanKbn = LibCommon.Constant.SeikyuRanType.ZenSei Then
            txtUchiwakeZen.Text = sUchiwake
        Else
            txtUchiwakeKon.Text = sUchiwake
        End If

        '先頭・末尾スペース除去
        Dim nm1 As String = ReportSetting.UsrNm1
        Dim nm2 As String = ReportSetting.UsrNm2
        ReportTool.SpacePadding(nm1, nm2)
        Fields("UsrNm").Value = ReportTool.StringConnectCrLf(nm1, nm2)

        ' The registration number passes through a display helper rather than being printed raw.
        Fields("UsrTorokuNo").Value = ReportTool.GetDspUsrTorokuNo(ReportSetting.UsrTorokuNo)

        ' 画像があるか判定
        If System.IO.File.Exists(SealPath) Then

            ' 印影・ロゴ画像表示サイズをレイアウト指定に連動
            If ReportSetting.ImageSealZoomKbn = ImageZoomType.Kotei Then
                ' Fixed mode maps to Zoom, frame mode to Stretch, and anything else to Clip.
                picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            Else
                If ReportSetting.ImageSealZoomKbn = ImageZoomType.Waku Then
                    picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
                Else
                    picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
                End If
            End If

            ' 社判・ロゴ画像表示・非表示設定
            picUsrMark.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(SealPath)))
        End If
        Fields("Ginko").Value = ReportSetting.FurikomiKozaInfo

        '見出し
        Me.lblNohinDate.Text = ReportSetting.MeiTitleDate
        ' Detail column headings come straight from the layout settings.
        Me.lblDenpyoNo.Text = ReportSetting.MeiTitleDenNo
        Me.lblShohin.Text = ReportSetting.MeiTitleHinNm
        Me.lblSuryo.Text = ReportSetting.MeiTitleSuu
        Me.lblTani.Text = ReportSetting.MeiTitleTani
        Me.lblNohinTanka.Text = ReportSetting.MeiTitleTanka
        Me.lblKonUriKin.Text = ReportSetting.MeiTitleUriage

    End Sub

    '****************************************************
    ' ReportイベントのDataInitializeイベント
    '****************************************************
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' Unbound fields must be registered by name before values are assigned to them. These
        ' names match the strings used in ReportStart and FetchData.
        Fields.Add("NaiyoAnnaiStr")
        Fields.Add("TokNm")
        Fields.Add("SeiShime")
        Fields.Add("SeikyuNo")
        Fields.Add("UsrNm")
        Fields.Add("UsrTorokuNo")
        Fields.Add("Ginko")
        Fields.Add("TitleZenSeiKin")
        Fields.Add("TitleNyukin")
        Fields.Add("TitleChoseiKin")
        Fields.Add("TitleKuriKin")
        Fields.Add("TitleUriKin")
        Fields.Add("TitleZeiKin")
        Fields.Add("TitleKonSeiKin")
        Fields.Add("TitleOnlyKonSeiKin")
        Fields.Add("ZenSeiKin")
        Fields.Add("Nyukin")
        Fields.Add("ChoseiKin")
        Fields.Add("KuriKin")
        Fields.Add("UriKin")
        Fields.Add("ZeiKin")
        Fields.Add("KonSeikin")
        Fields.Add("DenDate")
        Fields.Add("DenNo")
        Fields.Add("ShoNm")
        Fields.Add("MeiSuu")
        Fields.Add("MeiTani")
        Fields.Add("MeiTanka")
        Fields.Add("MeiKin")
        Fields.Add("Biko")
        Fields.Add("NaiyoTsushinStr")
    End Sub

    '****************************************************
    ' ReportイベントのFetchDataイベント
    '****************************************************
    Private Sub Report_FetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        '同一伝票№の一番目のヘッダレコード取得
        Dim hedRow As LibCommon.Report.DsReport.HedRow = Me.ReportData.Hed.FindByKeyNo(Me.HedKeyNo)
        '同一HedKeyNo内のMeisaiレコード一覧取得
        Dim bodyRows() As LibCommon.Report.DsReport.BodyRow = hedRow.GetBodyRows
        'Bodyレコードがない場合、空データの１回だけ回して終了
        If bodyRows.Length = 0 And Me._iBodyIdx = 0 Then
            ' No detail rows: one blank detail is emitted on the first call, so the band still
            ' prints. On the second call _iBodyIdx is 1, the Else branch runs, 1 >= 0 holds, and
            ' EOF ends the data.
            Fields("DenDate").Value = String.Empty
            Fields("DenNo").Value = String.Empty
            Fields("ShoNm").Value = String.Empty
            Fields("MeiSuu").Value = String.Empty
            Fields("MeiTani").Value = String.Empty
            Fields("MeiTanka").Value = String.Empty
            Fields("MeiKin").Value = String.Empty
            Fields("Biko").Value = String.Empty
        Else
            'レコードを全て回し終わったならばEOF = trueをセットし、データ表示を終了する
            If Me._iBodyIdx >= bodyRows.Length Then
                ' With 3 rows, calls with index 0, 1 and 2 fill fields, and the fourth call stops
                ' here without incrementing.
                eArgs.EOF = True
                Return
            End If
            ' 日付
            If bodyRows(Me._iBodyIdx).IsDenDateNull Then
                Fields("DenDate").Value = String.Empty
            Else
                ' Detail dates use a two-digit year with slashes, independent of the header's
                ' year-style setting.
                Fields("DenDate").Value = bodyRows(Me._iBodyIdx).DenDate.ToString("yy/MM/dd")
            End If
            ' 伝票NO
            If String.IsNullOrEmpty(bodyRows(Me._iBodyIdx).DenNo) Then
                Fields("DenNo").Value = String.Empty
            Else
                ' Left alignment prints the slip number unpadded. Right and centre both pad to the
                ' configured width first; for example, "45" with width 5 and fill '0' becomes
                ' "00045". Only the alignment differs between those two.
                If ReportSetting.DenNoAlignKbn = HorizontalTextAlignType.Left Then
                    Fields("DenNo").Value = bodyRows(Me._iBodyIdx).DenNo.ToString()
                    Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    Dim cFillChar As Char = ReportSetting.DenNoFillCharKbn.AliasName
                    Dim iKeta As Integer = ReportSetting.DenNoKetaSuu
                    Fields("DenNo").Value = bodyRows(Me._iBodyIdx).DenNo.ToString().PadLeft(iKeta, cFillChar)

                    If ReportSetting.DenNoAlignKbn = HorizontalTextAlignType.Right Then
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                    Else
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                    End If
                End If
            End If
            ' 商品名（課税区分によって0:無印（通常課税商品か非課税商品），1:＊軽減税率商品に設定）
            Dim ShoZeiKazeiFlg As Integer = LibCommon.Constant.ShoZeiKazeiFlg.Tsujo.Cd
            ' A null tax flag is treated as the normal-tax code. Only the reduced-rate code
            ' switches the prefix to KeigenMark; every other code keeps TsujoMark.
            If Not bodyRows(Me._iBodyIdx).IsShoZeiKazeiFlgNull Then ShoZeiKazeiFlg = bodyRows(Me._iBodyIdx).ShoZeiKazeiFlg
            Dim MarkStr As String = LibCommon.Constant.Shohizei.TsujoMark
            If ShoZeiKazeiFlg = LibCommon.Constant.ShoZeiKazeiFlg.Keigen.Cd Then MarkStr = LibCommon.Constant.Shohizei.KeigenMark
            Fields("ShoNm").Value = MarkStr & bodyRows(Me._iBodyIdx).ShoNm.ToString()

            ' 数量
            If bodyRows(Me._iBodyIdx).IsMeiSuuNull Then
                Fields("MeiSuu").Value = String.Empty
            Else
                Fields("MeiSuu").Value = LibCommon.Tool.Number.FormatInteger(bodyRows(Me._iBodyIdx).MeiSuu)
            End If
            ' 単位
            Fields("MeiTani").Value = bodyRows(Me._iBodyIdx).MeiTani.ToString()
            ' 単価
            If bodyRows(Me._iBodyIdx).IsMeiTankaNull Then
                Fields("MeiTanka").Value = String.Empty
            Else
                Fields("MeiTanka").Value = LibCommon.Tool.Number.FormatInteger(bodyRows(Me._iBodyIdx).MeiTanka)
            End If
            ' 金額
            If bodyRows(Me._iBodyIdx).IsMeiNyuKinNull Then
                ' A payment amount, when present, takes precedence over the sales amount. The
                ' sales amount is used only when no payment is recorded, and blank if both are
                ' null.
                If bodyRows(Me._iBodyIdx).IsMeiKinNull Then
                    Fields("MeiKin").Value = String.Empty
                Else
                    Fields("MeiKin").Value = bodyRows(Me._iBodyIdx).MeiKin.ToString("#,##0")
                End If
            Else
                Fields("MeiKin").Value = bodyRows(Me._iBodyIdx).MeiNyuKin.ToString("#,##0")
            End If
            ' 備考
            Fields("Biko").Value = bodyRows(Me._iBodyIdx).MeiBiko.ToString()
        End If
        ' ReportFetchData()で使用するカウンタをインクリメント
        Me._iBodyIdx += 1

        ' Reached after filling a row, either real or the single blank one, telling the report
        ' another detail exists.
        eArgs.EOF = False
    End Sub



    '--------------------------------------------------------------------------------
    ' Detail_Format()：明細　ForMatイベント
    ' 機能：順成色反転
    '--------------------------------------------------------------------------------

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Even counts, starting with the first detail at 0, get no background. Odd counts get the
        ' alternate colour, giving banded rows.
        If I Mod 2 = 0 Then
            shpDetailBackColor.BackColor = Color.Transparent                        '背景色なし
        Else
            shpDetailBackColor.BackColor = System.Drawing.ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        End If
        I += 1
    End Sub

End Class
