' Builds a vertical postcard-sized invoice on ActiveReports from one header row and its detail
' rows in ReportData, chosen by HedKeyNo. ReportStart colours the controls, decides which sections
' and boxes are visible, and fills the header-level fields from ReportSetting and the header row.
' DataInitialize registers every field name, and the names that ReportStart and FetchData write
' must match those names. FetchData then supplies one detail row per call, tracked by _iBodyIdx,
' and Detail_Format shades every other printed detail row.
Imports System.Drawing
Imports LibCommon
Imports LibCommon.Report
Imports LibCommon.Constant
Imports LibCommon.Tool
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class RptHgTateSeikyuM2Pt7
    Inherits LibReport.HagakiReportNaiyoBase

    Const CON_SeikyushoCanNotCalc As String = ""

    '明細行インデックス
    Private _iBodyIdx As Integer = 0

    ''' <summary>
    ''' Counts formatted detail sections for the alternating shading in Detail_Format. It is
    ''' separate from _iBodyIdx and is incremented only there.
    ''' </summary>
    Dim I As Integer

#Region "イベントメソッド"
    ''' <summary>
    ''' Sets colours, visibility and all non-detail fields once, before any detail rows are fetched.
    ''' It needs the header row for HedKeyNo to exist and to have at least one Tok row, because both
    ''' are used without checks.
    ''' </summary>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Dim colTitleBackColor As Color
        Dim colTitleForeColor As Color
        Dim colAlterBackColor As Color
        Dim colLine As Color
        'Header back color
        colTitleBackColor = ColorTranslator.FromHtml(ReportSetting.HeaderBackColorStr)
        'Header Font color
        colTitleForeColor = ColorTranslator.FromHtml(ReportSetting.HeaderForeColorStr)
        'Alternate back color
        colAlterBackColor = ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        'Line Color
        colLine = ColorTranslator.FromHtml(ReportSetting.LineColorStr)

        ' Walks every control in every section and recolours it according to its runtime type
        ' name. Controls of other types, or subclasses whose type name differs, are left
        ' untouched.
        Dim iSec As Integer = 0
        Dim j As Integer = 0
        For iSec = 0 To Sections.Count - 1
            For j = 0 To Sections(iSec).Controls.Count - 1
                Select Case Sections(iSec).Controls(j).GetType.Name
                    Case "Label"
                        'Font
                        DirectCast(Sections(iSec).Controls(j), Label).ForeColor = colTitleForeColor
                    Case "Line"
                        ' The first part of the name is compared with "linMidashiTate". Taking the
                        ' shorter length only stops Substring from throwing on short names.
                        ' "linMidashiTate2" (15 chars) is cut to 14 and matches, while "linA"
                        ' stays "linA" and can never equal the 14-character text.
                        Dim strName As String = DirectCast(DirectCast(Sections(iSec).Controls(j), Line), ARControl).Name
                        Dim strHikaku As String = "linMidashiTate"
                        Dim intLength As Integer
                        If strName.Length < strHikaku.Length Then
                            intLength = strName.Length
                        Else
                            intLength = strHikaku.Length
                        End If
                        If strName.Substring(0, intLength) = strHikaku AndAlso colTitleForeColor = Color.White Then
                            DirectCast(Sections(iSec).Controls(j), Line).LineColor = Color.White
                        Else
                            '縦線Color
                            DirectCast(Sections(iSec).Controls(j), Line).LineColor = colLine
                        End If

                    Case "CrossSectionBox"
                        DirectCast(Sections(iSec).Controls(j), CrossSectionBox).LineColor = colLine
                    Case "CrossSectionLine"
                        '縦線Color
                        DirectCast(Sections(iSec).Controls(j), CrossSectionLine).LineColor = colLine
                End Select
            Next
        Next

        '背景色
        shpMeisaiHedBackColor.BackColor = colTitleBackColor
        shpSeikyuHedBackColor.BackColor = colTitleBackColor
        lblKonSeiKin.BackColor = colTitleBackColor
        lblOnlyKonSeikin.BackColor = colTitleBackColor
        ' With a white or transparent alternate colour, the line at the top of the detail area is
        ' shown. Otherwise the header's bottom line is shown instead.
        If colAlterBackColor = Color.White OrElse colAlterBackColor = Color.Transparent Then
            linDatailTop.Visible = True
            linHedBottom.Visible = False
        Else
            linDatailTop.Visible = False
            linHedBottom.Visible = True

        End If

        '控をPrintするかしないか
        If IsHikaePrint Then
            txtHikae.Visible = True
            shpHikae.Visible = True
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If

        'ここからデータの設定 
        '内容案内
        Fields("NaiyoAnnaiStr").Value = ReportSetting.NaiyoAnnaiStr

        '送状を設定 
        Dim strImageSeal As String = ReportSetting.ImageSealPath
        ' When the seal image file exists, the user name and registration number move left by the
        ' picture's width so they sit beside it. Without the file, the picture is hidden and the
        ' text keeps its designed position.
        If IO.File.Exists(strImageSeal) Then
            Me.txtUsrNm.Left = Me.txtUsrNm.Left - Me.picUsrMark.Width
            Me.txtUsrTorokuNo.Left = Me.txtUsrTorokuNo.Left - Me.picUsrMark.Width
        Else
            Me.picUsrMark.Visible = False
        End If

        ' TushinRanType.None hides the whole page footer, and Text fills the message text and its
        ' box colour. Any other value leaves the footer as designed.
        If Me.LayoutNaiyo.TushinRanKbn = Constant.TushinRanType.None Then
            Me.PageFooter.Visible = False
        ElseIf Me.LayoutNaiyo.TushinRanKbn = Constant.TushinRanType.Text Then
            shpTsushin.LineColor = colLine
            Fields("NaiyoTsushinStr").Value = ReportSetting.NaiyoTsushinStr
        End If

        '請求欄区分
        If Me.LayoutNaiyo.SeikyuRanKbn = Constant.SeikyuRanType.ZenSei Then
            Me.ghZenSeikin.Visible = True
            Me.ghKonSeikin.Visible = False
        Else
            Me.ghZenSeikin.Visible = False
            Me.ghKonSeikin.Visible = True
            Me.txtGoaisatsu.Visible = False
        End If

        '宛名印刷区分
        Dim hed As LibCommon.Report.DsReport.HedRow
        hed = ReportData.Hed.FindByKeyNo(HedKeyNo)

        Dim tok As LibCommon.Report.DsReport.TokRow
        ' Only the first Tok row of the header is used for the addressee.
        tok = hed.GetTokRows()(0)

        Dim strTokkey As String
        If String.IsNullOrEmpty(tok.TokKeisho) Then
            strTokkey = "様"
        Else
            strTokkey = tok.TokKeisho
        End If
        Fields("TokNm").Value = ReportTool.StringConnectCrLf(tok.TokNm1, tok.TokNm2) & " " & strTokkey
        '請求締め日を設定 
        If hed.IsSeiShimeNull Then
            Fields("SeiShime").Value = String.Empty
        Else
            ' The closing date uses the Japanese era, a two-digit year or a four-digit year,
            ' according to PrnYearKbn. Each form is followed by 締め分. A null date prints nothing.
            Select Case ReportSetting.PrnYearKbn
                Case PrnYearType.Wareki
                    ' 和暦年表記の場合
                    Fields("SeiShime").Value = LibCommon.Tool.Calendar.ToWareki(hed.SeiShime, "ggyy年MM月dd日") & "締め分"
                Case PrnYearType.SeirekiYear2
                    ' 西暦下2桁の場合
                    Fields("SeiShime").Value = hed.SeiShime.ToString("yy年MM月dd日") & "締め分"
                Case Else
                    ' 西暦4桁の場合
                    Fields("SeiShime").Value = hed.SeiShime.ToString("yyyy年MM月dd日") & "締め分"
            End Select
        End If

        '請求NOの配置が右の場合、前にゼロをPrint
        If ReportSetting.SeikyuNoAlignKbn = HorizontalTextAlignType.Right Then
            ' The fill character is taken from the setting's AliasName. Padding only happens for
            ' right alignment. For example, SeikyuNo 123 with 6 digits and fill '0' gives
            ' "No.000123". PadLeft never shortens, so a longer number prints whole.
            Dim cFillChar As Char = CType(ReportSetting.SeikyuNoFillCharKbn.AliasName, Char)
            Dim iKetasu As Integer = ReportSetting.SeikyuNoKetaSuu
            Fields("SeikyuNo").Value = "No." & hed.SeikyuNo.ToString.PadLeft(iKetasu, cFillChar)
        Else
            Fields("SeikyuNo").Value = "No." & hed.SeikyuNo.ToString
        End If

        '前回請求額
        If ReportSetting.IsPrnTitleZenSeiKin Then
            '項目名称
            Fields("TitleZenSeiKin").Value = ReportSetting.TitleZenSeiKin
            ' Each amount row follows the same rule. If its print flag is off, both the title and
            ' the value are blank. A null value is blank, and otherwise it is formatted "#,##0",
            ' so 1234567 becomes "1,234,567".
            If hed.IsZenSeiKinNull Then
                Fields("ZenSeiKin").Value = String.Empty
            Else
                Fields("ZenSeiKin").Value = hed.ZenSeiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleZenSeiKin").Value = String.Empty
            Fields("ZenSeiKin").Value = String.Empty
        End If
        '入金
        If ReportSetting.IsPrnTitleNyukin Then
            Fields("TitleNyukin").Value = ReportSetting.TitleNyukin
            If hed.IsNyukinNull Then
                Fields("Nyukin").Value = String.Empty
            Else
                Fields("Nyukin").Value = hed.Nyukin.ToString("#,##0")
            End If
        Else
            Fields("TitleNyukin").Value = String.Empty
            Fields("Nyukin").Value = String.Empty
        End If
        '調整
        If ReportSetting.IsPrnTitleChoseiKin Then
            Fields("TitleChoseiKin").Value = ReportSetting.TitleChoseiKin
            If hed.IsChoseiKinNull Then
                Fields("ChoseiKin").Value = String.Empty
            Else
                Fields("ChoseiKin").Value = hed.ChoseiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleChoseiKin").Value = String.Empty
            Fields("ChoseiKin").Value = String.Empty
        End If

        '繰越金額
        If ReportSetting.IsPrnTitleKuriKin Then
            Fields("TitleKuriKin").Value = ReportSetting.TitleKuriKin
            If hed.IsKuriKinNull Then
                Fields("KuriKin").Value = String.Empty
            Else
                Fields("KuriKin").Value = hed.KuriKin.ToString("#,##0")
            End If
        Else
            Fields("TitleKuriKin").Value = String.Empty
            Fields("KuriKin").Value = String.Empty
        End If

        '売上額
        If ReportSetting.IsPrnTitleUriKin Then
            Fields("TitleUriKin").Value = ReportSetting.TitleUriKin
            If hed.IsUriKinNull Then
                Fields("UriKin").Value = String.Empty
            Else
                Fields("UriKin").Value = hed.UriKin.ToString("#,##0")
            End If
        Else
            Fields("TitleUriKin").Value = String.Empty
            Fields("UriKin").Value = String.Empty
        End If

        '消費税額
        If ReportSetting.IsPrnTitleZeiKin Then
            Fields("TitleZeiKin").Value = ReportSetting.TitleZeiKin
            If hed.IsZeiKinNull Then
                Fields("ZeiKin").Value = String.Empty
            Else
                Fields("ZeiKin").Value = hed.ZeiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleZeiKin").Value = String.Empty
            Fields("ZeiKin").Value = String.Empty
        End If

        ' Both current-billing titles are always filled, whatever the print flags are, because
        ' only one totals header is visible at a time.
        Fields("TitleKonSeiKin").Value = ReportSetting.TitleKonSeiKin

        Fields("TitleOnlyKonSeiKin").Value = ReportSetting.TitleOnlyKonSeiKin

        '今回請求額
        If hed.IsKonSeiKinNull Then
            Fields("KonSeiKin").Value = String.Empty
        Else
            Fields("KonSeiKin").Value = hed.KonSeiKin.ToString("#,##0")
        End If

        '消費税内訳 
        Dim strTax As String = LibCommon.Tool.Shohizei.CreateUchiwake(hed)
        ' The tax breakdown text goes to the box inside whichever totals header was made visible
        ' above.
        If Me.LayoutNaiyo.SeikyuRanKbn = Constant.SeikyuRanType.ZenSei Then
            Me.txtUchiwakeZen.Text = strTax
        Else
            Me.txtUchiwakeKon.Text = strTax
        End If


        '担当者名を設定 
        
        Dim usrNm1, usrNm2 As String
        usrNm1 = ReportSetting.UsrNm1
        usrNm2 = ReportSetting.UsrNm2
        ' The two user name parts go through ReportTool.SpacePadding before being joined with a
        ' line break.
        ReportTool.SpacePadding(usrNm1, usrNm2)
        Fields("UsrNm").Value = ReportTool.StringConnectCrLf(usrNm1, usrNm2)

        '登録番号を設定
        Fields("UsrTorokuNo").Value = ReportTool.GetDspUsrTorokuNo(ReportSetting.UsrTorokuNo)


        '送状を設定 

        If IO.File.Exists(strImageSeal) Then

            ' Kotei keeps the aspect ratio, Waku stretches the image to the frame, and any other
            ' value clips it.
            Select Case ReportSetting.ImageSealZoomKbn

                Case Constant.ImageZoomType.Kotei
                    picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom

                Case Constant.ImageZoomType.Waku
                    picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch

                Case Else
                    picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip

            End Select

            ' The image is decoded from bytes read into memory, so the Image holds a MemoryStream
            ' rather than the file itself.
            picUsrMark.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strImageSeal)))

        End If

        '振込先情報を設定 
        Fields("Ginko").Value = ReportSetting.FurikomiKozaInfo


        '明細タイトルを設定 
        lblNohinDate.Text = ReportSetting.MeiTitleDate
        ' Detail column captions come straight from ReportSetting.
        lblDenpyoNo.Text = ReportSetting.MeiTitleDenNo
        lblShohin.Text = ReportSetting.MeiTitleHinNm
        lblSuryo.Text = ReportSetting.MeiTitleSuu
        lblTani.Text = ReportSetting.MeiTitleTani
        lblNohinTanka.Text = ReportSetting.MeiTitleTanka
        lblKonUriKin.Text = ReportSetting.MeiTitleUriage

    End Sub

    ''' <summary>
    ''' Registers each field name that ReportStart and FetchData assign.
    ''' </summary>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        ' 組合せリポートに貼り付け時、項目名が重複しないようにこちらでも対処する。
        Fields.Add("NaiyoAnnaiStr")         ' 案内行１
        Fields.Add("TokNm")                 ' 宛先
        Fields.Add("SeiShime")              ' 請求締め日
        Fields.Add("SeikyuNo")              ' 請求No
        Fields.Add("UsrNm")                 ' 担当者
        Fields.Add("UsrTorokuNo")           ' 登録番号
        Fields.Add("Ginko")                 ' 振込先
        Fields.Add("TitleZenSeiKin")        ' タイトル 前回請求額
        Fields.Add("TitleNyukin")           ' タイトル 入金
        Fields.Add("TitleChoseiKin")        ' タイトル 調整
        Fields.Add("TitleKuriKin")          ' タイトル 繰越
        Fields.Add("TitleUriKin")           ' タイトル 売上額
        Fields.Add("TitleZeiKin")           ' タイトル 消費税額
        Fields.Add("TitleKonSeiKin")        ' タイトル 今回請求額
        Fields.Add("TitleOnlyKonSeiKin")    ' タイトル 今回請求額 単発
        Fields.Add("ZenSeiKin")             ' 前回請求額
        Fields.Add("Nyukin")                ' 入金
        Fields.Add("ChoseiKin")             ' 調整
        Fields.Add("KuriKin")               ' 繰り越し金額
        Fields.Add("UriKin")                ' 売上額
        Fields.Add("ZeiKin")                ' 消費税額
        Fields.Add("KonSeikin")             ' 今回請求額
        Fields.Add("DenDate")               ' 伝票日付
        Fields.Add("DenNo")                 ' 伝票No
        Fields.Add("ShoNm")                 ' 商品名
        Fields.Add("ColorNm")               ' 色
        Fields.Add("SizeNm")                ' サイズ
        Fields.Add("MeiSuu")                ' 数量
        Fields.Add("MeiTani")               ' 単位
        Fields.Add("MeiTanka")              ' 単価
        Fields.Add("MeiKin")                ' 売上額
        Fields.Add("Biko")                  ' 備考
        Fields.Add("NaiyoTsushinStr")       ' 通信欄
    End Sub

    ''' <summary>
    ''' The report engine calls this repeatedly, and each call fills the detail fields for the row
    ''' at _iBodyIdx. Setting EOF to True ends the detail data. With 3 body rows, calls at index 0,
    ''' 1 and 2 supply rows, and the call at index 3 ends the report.
    ''' </summary>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        Dim hed As LibCommon.Report.DsReport.HedRow
        hed = ReportData.Hed.FindByKeyNo(Me.HedKeyNo)

        Dim bodys() As LibCommon.Report.DsReport.BodyRow
        bodys = hed.GetBodyRows
        ' With no body rows, the first call writes one blank row and moves the index to 1. The
        ' next call then fails this test and reaches the EOF check (1 >= 0), so exactly one empty
        ' row is printed.
        If bodys.Length = 0 And _iBodyIdx = 0 Then
            ' データがない場合でもここでは終了しない。
            ' 帳票にフッターを印刷している場合、データがない場合の処理ではそのフッターが
            ' 印刷されないため、空の明細を1行出力する。
            Fields("DenDate").Value = String.Empty
            Fields("DenNo").Value = String.Empty
            Fields("ShoNm").Value = String.Empty
            Fields("ColorNm").Value = String.Empty
            Fields("SizeNm").Value = String.Empty
            Fields("MeiSuu").Value = String.Empty
            Fields("MeiTani").Value = String.Empty
            Fields("MeiTanka").Value = String.Empty
            Fields("MeiKin").Value = String.Empty
            Fields("Biko").Value = String.Empty
        Else
            If _iBodyIdx >= bodys.Length Then
                ' すべての明細行を印刷した
                eArgs.EOF = True
                Exit Sub
            End If

            If bodys(_iBodyIdx).IsDenDateNull Then
                Fields("DenDate").Value = String.Empty
            Else
                ' Slip dates print as two-digit year/month/day, and a null date prints blank.
                Fields("DenDate").Value = bodys(_iBodyIdx).DenDate.ToString("yy/MM/dd")
            End If
            ' Left alignment prints the slip number as stored. Right and center alignment pad it
            ' to DenNoKetaSuu digits with the configured fill character. An empty number leaves
            ' txtDenNo with the alignment set by an earlier row.
            If String.IsNullOrEmpty(bodys(_iBodyIdx).DenNo) Then
                Fields("DenNo").Value = String.Empty
            ElseIf ReportSetting.DenNoAlignKbn = Constant.HorizontalTextAlignType.Left Then
                Fields("DenNo").Value = bodys(_iBodyIdx).DenNo.ToString
                Me.txtDenNo.Alignment = TextAlignment.Left
            Else
                Dim cFillChar As Char = CType(ReportSetting.DenNoFillCharKbn.AliasName, Char)
                Dim iKetasu As Integer = ReportSetting.DenNoKetaSuu
                Fields("DenNo").Value = bodys(_iBodyIdx).DenNo.ToString.PadLeft(iKetasu, cFillChar)
                If ReportSetting.DenNoAlignKbn = Constant.HorizontalTextAlignType.Right Then
                    Me.txtDenNo.Alignment = TextAlignment.Right
                Else
                    Me.txtDenNo.Alignment = TextAlignment.Center
                End If
            End If
            ' A null tax flag counts as Tsujo. Only the Keigen code gets the reduced-rate mark,
            ' and every other code gets the normal mark, which is prefixed to the product name.
            Dim intShoZeiKazeiFlg As Integer = Constant.ShoZeiKazeiFlg.Tsujo.Cd
            If Not bodys(_iBodyIdx).IsShoZeiKazeiFlgNull Then
                intShoZeiKazeiFlg = bodys(_iBodyIdx).ShoZeiKazeiFlg
            End If
            Dim strKazeiKbnMark As String = LibCommon.Constant.Shohizei.TsujoMark

            If intShoZeiKazeiFlg = Constant.ShoZeiKazeiFlg.Keigen.Cd Then
                strKazeiKbnMark = LibCommon.Constant.Shohizei.KeigenMark
            End If

            Fields("ShoNm").Value = strKazeiKbnMark & bodys(_iBodyIdx).ShoNm.ToString

            Fields("ColorNm").Value = bodys(_iBodyIdx).ColorNm.ToString
            Fields("SizeNm").Value = bodys(_iBodyIdx).SizeNm.ToString

            ' Quantity and unit price go through Number.FormatInteger, and null values print
            ' blank.
            If bodys(_iBodyIdx).IsMeiSuuNull Then
                Fields("MeiSuu").Value = String.Empty
            Else
                Fields("MeiSuu").Value = Tool.Number.FormatInteger(bodys(_iBodyIdx).MeiSuu)
            End If

            Fields("MeiTani").Value = bodys(_iBodyIdx).MeiTani.ToString

            If bodys(_iBodyIdx).IsMeiTankaNull Then
                Fields("MeiTanka").Value = String.Empty
            Else
                Fields("MeiTanka").Value = Tool.Number.FormatInteger(bodys(_iBodyIdx).MeiTanka)
            End If

            ' A payment amount (MeiNyuKin) takes priority over the sales amount in the same
            ' column. MeiKin is shown only when MeiNyuKin is null.
            If bodys(_iBodyIdx).IsMeiNyuKinNull Then
                If bodys(_iBodyIdx).IsMeiKinNull Then
                    Fields("MeiKin").Value = String.Empty
                Else
                    Fields("MeiKin").Value = bodys(_iBodyIdx).MeiKin.ToString("#,##0")
                End If
            Else
                Fields("MeiKin").Value = bodys(_iBodyIdx).MeiNyuKin.ToString("#,##0")
            End If

            Fields("Biko").Value = bodys(_iBodyIdx).MeiBiko.ToString
        End If

        ' インデックスをインクリメント
        _iBodyIdx += 1

        ' False tells the engine this call supplied a row to print.
        eArgs.EOF = False
    End Sub


#End Region

 
    ''' <summary>
    ''' Even counts (0, 2, …) use a transparent background and odd counts use the alternate colour.
    ''' So the first detail row is unshaded and the second is shaded.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '背景色交互
        If I Mod 2 = 0 Then
            shpDetailBackColor.BackColor = Color.Transparent
        Else
            shpDetailBackColor.BackColor = ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        End If
        I += 1
    End Sub

End Class
