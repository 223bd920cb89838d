' Fills an ActiveReports invoice-postcard layout for the header row selected by HedKeyNo, in
' ReportData. ReportStart applies colours from ReportSetting, shows or hides sections according to
' LayoutNaiyo, and writes the summary fields from the header row and its first customer row.
' DataInitialize registers the unbound field names that ReportStart and FetchData later write by
' name. FetchData returns the header's body rows one per call, using _iBodyIdx as a cursor.
' Detail_Format alternates the detail background with its own counter, and both counters only ever
' increase within an instance.
Imports LibCommon.Constant

''' <summary>
''' RptHgYokoSeikyuM1Pt8 の概要の説明です。
''' </summary>
Partial Public Class RptHgYokoSeikyuM1Pt8
    Inherits HagakiReportNaiyoBase

    Private Const CON_SeikyushoCanNotCalc As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "レポートイベント"
    ''' <summary>
    ''' Each colour comes from an HTML colour string through ColorTranslator.FromHtml. The loop then
    ''' visits every control in every section and recolours it only when its runtime type name is
    ''' exactly Label, Line, CrossSectionBox or CrossSectionLine. All labels, not just header ones,
    ''' get the header fore colour. Any other control type is left as designed.
    ''' </summary>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        'フォント関連

        Dim dblBackColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.HeaderBackColorStr)          'ヘッダーの背景色

        Dim dblForeColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.HeaderForeColorStr)          'ヘッダーの文字色

        Dim dblAlternateColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)  '明細の交互の背景色

        Dim dblLineColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.LineColorStr)               '罫線の色

        'ヘッダー色設定
        For sectionIdx As Integer = 0 To Me.Sections.Count - 1
            For j As Integer = 0 To Me.Sections(sectionIdx).Controls.Count - 1
                ' Matching is on GetType().Name, so a control of a derived class with a different
                ' type name would match no case and keep its designer colour.
                Select Case ((Me.Sections(sectionIdx).Controls(j)).GetType).Name
                    Case "Label"
                        CType(Me.Sections(sectionIdx).Controls(j), DataDynamics.ActiveReports.Label).ForeColor = dblForeColor

                    Case "Line"
                        Dim lineName As String = CType(Me.Sections(sectionIdx).Controls(j), DataDynamics.ActiveReports.Line).Name
                        ' Math.Min keeps Substring in range for names shorter than the
                        ' 14-character prefix. For example, a line named "linA" yields "linA",
                        ' which does not match, so it gets the line colour. Lines whose names
                        ' start with linMidashiTate are drawn white only when the header text
                        ' colour equals White. Otherwise they get the line colour.
                        If (lineName.Substring(0, Math.Min(lineName.Length, "linMidashiTate".Length)) = "linMidashiTate") _
                            AndAlso (dblForeColor = System.Drawing.Color.White) Then
                            CType(Me.Sections(sectionIdx).Controls(j), DataDynamics.ActiveReports.Line).LineColor = System.Drawing.Color.White
                        Else
                            CType(Me.Sections(sectionIdx).Controls(j), DataDynamics.ActiveReports.Line).LineColor = dblLineColor
                        End If

                    Case "CrossSectionBox"
                        CType(Me.Sections(sectionIdx).Controls(j), DataDynamics.ActiveReports.CrossSectionBox).LineColor = dblLineColor

                    Case "CrossSectionLine"
                        CType(Me.Sections(sectionIdx).Controls(j), DataDynamics.ActiveReports.CrossSectionLine).LineColor = dblLineColor

                End Select
            Next
        Next

        '背景色
        Me.shpMeisaiHedBackColor.BackColor = dblBackColor   '明細ヘッダー
        Me.shpSeikyuHedBackColor.BackColor = dblBackColor   '請求明細ヘッダー
        Me.lblKonSeiKin.BackColor = dblBackColor            '今回御請求額
        Me.lblOnlyKonSeikin.BackColor = dblBackColor        '角丸今回御請求額

        ' Exactly one of the two rules is visible. When the alternate colour equals White or
        ' Transparent, the detail's top line is drawn instead of the header's bottom line.
        If dblAlternateColor = System.Drawing.Color.White OrElse dblAlternateColor = System.Drawing.Color.Transparent Then
            Me.linDatailTop.Visible = True
            Me.linHedBottom.Visible = False
        Else
            Me.linDatailTop.Visible = False
            Me.linHedBottom.Visible = True
        End If

        ' The copy stamp text and its shape are shown or hidden together, following IsHikaePrint.
        If Me.IsHikaePrint Then
            Me.txtHikae.Visible = True
            Me.shpHikae.Visible = True
        Else
            Me.txtHikae.Visible = False
            Me.shpHikae.Visible = False
        End If

        'タイトル
        Me.Fields("NaiyoAnnaiStr").Value = ReportSetting.NaiyoAnnaiStr

        '角印イメージ
        Dim filePath As String = ReportSetting.ImageSealPath
        ' When the seal image file exists, the user name and registration number move left by the
        ' picture's width to leave room for it. Otherwise the picture is hidden. The same
        ' File.Exists check on filePath is repeated later, before the image is loaded and its
        ' SizeMode is chosen.
        If (System.IO.File.Exists(filePath)) Then
            Me.txtUsrNm.Left = Me.txtUsrNm.Left - Me.picUsrMark.Width
            Me.txtUsrTorokuNo.Left = Me.txtUsrTorokuNo.Left - Me.picUsrMark.Width
        Else
            Me.picUsrMark.Visible = False
        End If
        '通信欄
        If LayoutNaiyo.TushinRanKbn = LibCommon.Constant.TushinRanType.None Then
            ' None hides the whole page footer. Text colours the footer box and fills its text.
            ' Any other value leaves the footer visible, with nothing assigned here.
            Me.PageFooter.Visible = False
        ElseIf LayoutNaiyo.TushinRanKbn = LibCommon.Constant.TushinRanType.Text Then
            '色反転をしたとき、横線をどうするか
            Me.shpTsushin.LineColor = dblLineColor
            Me.Fields("NaiyoTsushinStr").Value = ReportSetting.NaiyoTsushinStr
        End If

        'どの請求欄を使用するか(前回ご請求額+ご入金額とご請求額使用/前回ご請求額+調整額+繰越額とご請求額使用)
        If LayoutNaiyo.SeikyuRanKbn = LibCommon.Constant.SeikyuRanType.ZenSei Then
            '前回ご請求額+ご入金額使用
            Me.ghZenSeikin.Visible = True   'ヘッダ
            Me.ghKonSeikin.Visible = False  'ヘッダ
        Else
            '前回ご請求額+調整額+繰越額使用
            Me.ghZenSeikin.Visible = False  'ヘッダ
            Me.ghKonSeikin.Visible = True   'ヘッダ

            ' Only the non-ZenSei layout hides the greeting text. The ZenSei branch leaves
            ' txtGoaisatsu's visibility as designed.
            Me.txtGoaisatsu.Visible = False
        End If


        ' The code needs a header row for HedKeyNo and at least one customer row under it, because
        ' it indexes the first row without checking. A second customer row, if any, is ignored.
        Dim drHed As LibCommon.Report.DsReport.HedRow = ReportData.Hed.FindByKeyNo(HedKeyNo)

        '得意先データは必ず1行しか存在しない
        Dim drTok As LibCommon.Report.DsReport.TokRow = drHed.GetTokRows()(0)

        '敬称
        Dim dspKeisho As String
        ' When the honorific is null or empty, the default honorific is used. Either way it is
        ' appended after a single space, following the joined two-line customer name.
        If String.IsNullOrEmpty(drTok.TokKeisho) Then
            dspKeisho = "様"
        Else
            dspKeisho = drTok.TokKeisho
        End If

        '請求先名1 + 改行 + 請求先名2 + スペース1文字 + 敬称
        Me.Fields("TokNm").Value = ReportTool.StringConnectCrLf(drTok.TokNm1, drTok.TokNm2) & " " & dspKeisho

        'お締日付
        If drHed.IsSeiShimeNull Then
            '値なし
            Me.Fields("SeiShime").Value = String.Empty
        Else
            ' Wareki formats through Calendar.ToWareki with an era pattern. SeirekiYear2 uses a
            ' two-digit year, and any other value falls to a four-digit year. All three append
            ' 締め分.
            Select Case ReportSetting.PrnYearKbn
                Case PrnYearType.Wareki
                    '和暦
                    Me.Fields("SeiShime").Value = LibCommon.Tool.Calendar.ToWareki(drHed.SeiShime, "ggyy年MM月dd日") & "締め分"

                Case PrnYearType.SeirekiYear2
                    '西暦2桁
                    Me.Fields("SeiShime").Value = drHed.SeiShime.ToString("yy年MM月dd日") & "締め分"

                Case Else
                    '西暦4桁
                    Me.Fields("SeiShime").Value = drHed.SeiShime.ToString("yyyy年MM月dd日") & "締め分"

            End Select

        End If

        '請求書番号
        If ReportSetting.SeikyuNoAlignKbn = LibCommon.Constant.HorizontalTextAlignType.Right Then
            '右寄せ
            Dim strFillChar As Char = CChar((CType(ReportSetting.SeikyuNoFillCharKbn, ConstantItem)).AliasName)
            Dim length As Integer = ReportSetting.SeikyuNoKetaSuu
            ' PadLeft adds fill characters on the left up to SeikyuNoKetaSuu. For example,
            ' SeikyuNo 123, length 6 and fill character '0' give "No.000123". A number already at
            ' least that long is left unchanged. CChar takes the first character of the setting's
            ' AliasName.
            Me.Fields("SeikyuNo").Value = "No." & drHed.SeikyuNo.ToString.PadLeft(length, strFillChar)
        Else
            '左寄せ
            Me.Fields("SeikyuNo").Value = "No." & drHed.SeikyuNo.ToString
        End If

        '前回請求額
        '設定でタイトルを印字する場合
        If ReportSetting.IsPrnTitleZenSeiKin Then
            ' The same rule applies to every summary amount through 消費税. With the print flag off,
            ' both the title and the amount are blank even when a value exists. With the flag on
            ' and a null value, the title prints over a blank amount. "#,##0" groups thousands, so
            ' 1234567 prints as "1,234,567".
            Me.Fields("TitleZenSeiKin").Value = ReportSetting.TitleZenSeiKin
            If drHed.IsZenSeiKinNull Then
                '値なし
                Me.Fields("ZenSeiKin").Value = String.Empty
            Else
                Me.Fields("ZenSeiKin").Value = drHed.ZenSeiKin.ToString("#,##0")
            End If
        Else
            '設定でタイトルを印字しない場合
            Me.Fields("TitleZenSeiKin").Value = String.Empty
            Me.Fields("ZenSeiKin").Value = String.Empty
        End If

        '入金額
        If ReportSetting.IsPrnTitleNyukin Then
            Me.Fields("TitleNyukin").Value = ReportSetting.TitleNyukin
            If drHed.IsNyukinNull Then
                '値なし
                Me.Fields("Nyukin").Value = String.Empty
            Else
                Me.Fields("Nyukin").Value = drHed.Nyukin.ToString("#,##0")
            End If
        Else
            '設定でタイトルを印字しない場合
            Me.Fields("TitleNyukin").Value = String.Empty
            Me.Fields("Nyukin").Value = String.Empty
        End If

        '調整額
        If ReportSetting.IsPrnTitleChoseiKin Then
            Me.Fields("TitleChoseiKin").Value = ReportSetting.TitleChoseiKin
            If drHed.IsChoseiKinNull Then
                '値なし
                Me.Fields("ChoseiKin").Value = String.Empty
            Else
                Me.Fields("ChoseiKin").Value = drHed.ChoseiKin.ToString("#,##0")
            End If
        Else
            '設定でタイトルを印字しない場合
            Me.Fields("TitleChoseiKin").Value = String.Empty
            Me.Fields("ChoseiKin").Value = String.Empty
        End If

        '繰越額
        If ReportSetting.IsPrnTitleKuriKin Then
            Me.Fields("TitleKuriKin").Value = ReportSetting.TitleKuriKin
            If drHed.IsKuriKinNull Then
                '値なし
                Me.Fields("KuriKin").Value = String.Empty
            Else
                Me.Fields("KuriKin").Value = drHed.KuriKin.ToString("#,##0")
            End If
        Else
            '設定でタイトルを印字しない場合
            Me.Fields("TitleKuriKin").Value = String.Empty
            Me.Fields("KuriKin").Value = String.Empty
        End If

        '御売上額
        If ReportSetting.IsPrnTitleUriKin Then
            ' 御売上額 and 消費税 are filled whatever SeikyuRanKbn is. The layout choice only affects
            ' which header section is visible and where the breakdown text goes.
            Me.Fields("TitleUriKin").Value = ReportSetting.TitleUriKin
            If drHed.IsUriKinNull Then
                '値なし
                Me.Fields("UriKin").Value = String.Empty
            Else
                Me.Fields("UriKin").Value = drHed.UriKin.ToString("#,##0")
            End If
        Else
            '設定でタイトルを印字しない場合
            Me.Fields("TitleUriKin").Value = String.Empty
            Me.Fields("UriKin").Value = String.Empty
        End If

        '消費税
        If ReportSetting.IsPrnTitleZeiKin Then
            Me.Fields("TitleZeiKin").Value = ReportSetting.TitleZeiKin
            If drHed.IsZeiKinNull Then
                '値なし
                Me.Fields("ZeiKin").Value = String.Empty
            Else
                Me.Fields("ZeiKin").Value = drHed.ZeiKin.ToString("#,##0")
            End If
        Else
            '設定でタイトルを印字しない場合
            Me.Fields("TitleZeiKin").Value = String.Empty
            Me.Fields("ZeiKin").Value = String.Empty
        End If

        '今回ご請求額
        Me.Fields("TitleKonSeiKin").Value = ReportSetting.TitleKonSeiKin
        Me.Fields("TitleOnlyKonSeiKin").Value = ReportSetting.TitleOnlyKonSeiKin

        If drHed.IsKonSeiKinNull Then
            '値なし
            Me.Fields("KonSeiKin").Value = String.Empty
        Else
            Me.Fields("KonSeiKin").Value = drHed.KonSeiKin.ToString("#,##0")
        End If

        '内訳表示
        Dim uchiwakeStr As String = LibCommon.Tool.Shohizei.CreateUchiwake(drHed)
        ' The breakdown text from Shohizei.CreateUchiwake goes into just one of the two text
        ' boxes. The layout test matches the one that chose between ghZenSeikin and ghKonSeikin.
        If LayoutNaiyo.SeikyuRanKbn = LibCommon.Constant.SeikyuRanType.ZenSei Then
            Me.txtUchiwakeZen.Text = uchiwakeStr
        Else
            Me.txtUchiwakeKon.Text = uchiwakeStr
        End If

        '事業所名1＋スペース1文字＋事業所名2
        Dim usrNm1 As String = ReportSetting.UsrNm1
        Dim usrNm2 As String = ReportSetting.UsrNm2
        ' The two user-name parts are local copies of the settings. They pass through
        ' ReportTool.SpacePadding before StringConnectCrLf joins them into one two-line field.
        ReportTool.SpacePadding(usrNm1, usrNm2)
        Me.Fields("UsrNm").Value = ReportTool.StringConnectCrLf(usrNm1, usrNm2)

        '事業者登録番号
        Me.Fields("UsrTorokuNo").Value = ReportTool.GetDspUsrTorokuNo(ReportSetting.UsrTorokuNo)

        '角印
        If (System.IO.File.Exists(filePath)) Then
            '角印イメージがある場合

            '角印縮小モード
            If ReportSetting.ImageSealZoomKbn = LibCommon.Constant.ImageZoomType.Kotei Then
                '固定フレームに合わせて縮小
                picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            ElseIf ReportSetting.ImageSealZoomKbn = LibCommon.Constant.ImageZoomType.Waku Then
                '枠に合わせて縮小
                picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
            Else
                '拡大縮小しない
                picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
            End If

            '印鑑イメージのセット
            picUsrMark.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(filePath)))
        End If

        '振込口座
        Me.Fields("Ginko").Value = ReportSetting.FurikomiKozaInfo

        '明細のタイトル
        Me.lblNohinDate.Text = ReportSetting.MeiTitleDate
        ' These column titles are Labels, so they were already given the header fore colour by the
        ' section loop above. Only their text is set here.
        Me.lblDenpyoNo.Text = ReportSetting.MeiTitleDenNo
        Me.lblShohin.Text = ReportSetting.MeiTitleHinNm
        Me.lblSuryo.Text = ReportSetting.MeiTitleSuu
        Me.lblTani.Text = ReportSetting.MeiTitleTani
        Me.lblNohinTanka.Text = ReportSetting.MeiTitleTanka
        Me.lblKonUriKin.Text = ReportSetting.MeiTitleUriage

    End Sub

    ''' <summary>
    ''' These field names must match, character for character, the names that ReportStart and
    ''' FetchData pass to Fields(...). Detail controls bound to DenDate through MeiKin receive new
    ''' values on each FetchData call.
    ''' </summary>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("NaiyoAnnaiStr")

        Me.Fields.Add("TokNm")
        Me.Fields.Add("SeiShime")
        Me.Fields.Add("SeikyuNo")
        Me.Fields.Add("UsrNm")
        Me.Fields.Add("UsrTorokuNo")
        Me.Fields.Add("Ginko")

        Me.Fields.Add("TitleZenSeiKin")
        Me.Fields.Add("TitleNyukin")
        Me.Fields.Add("TitleChoseiKin")
        Me.Fields.Add("TitleKuriKin")
        Me.Fields.Add("TitleUriKin")
        Me.Fields.Add("TitleZeiKin")
        Me.Fields.Add("TitleKonSeiKin")
        Me.Fields.Add("TitleOnlyKonSeiKin")
        Me.Fields.Add("ZenSeiKin")
        Me.Fields.Add("Nyukin")
        Me.Fields.Add("ChoseiKin")
        Me.Fields.Add("KuriKin")
        Me.Fields.Add("UriKin")
        Me.Fields.Add("ZeiKin")
        Me.Fields.Add("KonSeikin")

        Me.Fields.Add("DenDate")
        Me.Fields.Add("DenNo")
        Me.Fields.Add("ShoNm")
        Me.Fields.Add("MeiSuu")
        Me.Fields.Add("MeiTani")
        Me.Fields.Add("MeiTanka")
        Me.Fields.Add("MeiKin")

        Me.Fields.Add("NaiyoTsushinStr")
    End Sub

    'Bodyに複数レコードを表示させるための処理
    Private _iBodyIdx As Integer = 0
    ''' <summary>
    ''' The header and its body rows are looked up again on every call, and _iBodyIdx selects the
    ''' current row. For three body rows, calls one to three fill rows 0 to 2 and set EOF False, and
    ''' the fourth call sets EOF True. With no body rows, the first call emits one blank detail and
    ''' moves the index to 1. The second call then falls to the Else branch, where 1 &gt;= 0 ends
    ''' the data.
    ''' </summary>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

        '伝票行データ
        Dim drHed As LibCommon.Report.DsReport.HedRow = ReportData.Hed.FindByKeyNo(HedKeyNo)
        Dim drBody() As LibCommon.Report.DsReport.BodyRow = drHed.GetBodyRows

        If drBody.Length = 0 And _iBodyIdx = 0 Then
            '元データがない場合でも、１行は必ず出力するよう調整

            Me.Fields("DenDate").Value = String.Empty
            Me.Fields("DenNo").Value = String.Empty
            Me.Fields("ShoNm").Value = String.Empty
            Me.Fields("MeiSuu").Value = String.Empty
            Me.Fields("MeiTani").Value = String.Empty
            Me.Fields("MeiTanka").Value = String.Empty
            Me.Fields("MeiKin").Value = String.Empty

        Else
            If _iBodyIdx >= drBody.Length Then
                eArgs.EOF = True
                Return
            End If

            '日付
            If drBody(_iBodyIdx).IsDenDateNull Then
                '値なし
                Me.Fields("DenDate").Value = String.Empty
            Else
                Me.Fields("DenDate").Value = drBody(_iBodyIdx).DenDate.ToString("yy/MM/dd")
            End If

            '伝票No
            If String.IsNullOrEmpty(drBody(_iBodyIdx).DenNo) Then
                '値なし
                Me.Fields("DenNo").Value = String.Empty
            Else
                ' Left shows the number as stored. Any other setting first pads it on the left to
                ' DenNoKetaSuu. For example, "45" with length 5 and fill '*' becomes "***45", then
                ' right- or centre-aligned. The alignment is written to the shared txtDenNo
                ' control on every fetch that has a number.
                If ReportSetting.DenNoAlignKbn = LibCommon.Constant.HorizontalTextAlignType.Left Then
                    '左寄せ
                    Me.Fields("DenNo").Value = drBody(_iBodyIdx).DenNo.ToString
                    Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    '文字埋め
                    Dim strDenNo As String
                    Dim strFillChar As Char = CChar((CType(ReportSetting.DenNoFillCharKbn, ConstantItem)).AliasName)
                    Dim length As Integer = ReportSetting.DenNoKetaSuu
                    strDenNo = drBody(_iBodyIdx).DenNo.ToString.PadLeft(length, strFillChar)
                    Me.Fields("DenNo").Value = strDenNo

                    If ReportSetting.DenNoAlignKbn = LibCommon.Constant.HorizontalTextAlignType.Right Then
                        '右寄せ
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                    Else
                        '中央寄せ
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                    End If
                End If
            End If

            '商品名
            Dim iShoZeiKazeiFlg As Integer = (CType(LibCommon.Constant.ShoZeiKazeiFlg.Tsujo, ConstantItem)).Cd
            ' A null tax flag counts as the normal code. Only the reduced-rate code gets
            ' KeigenMark, and every other code, unknown ones included, gets TsujoMark in front of
            ' the product name.
            If drBody(_iBodyIdx).IsShoZeiKazeiFlgNull = False Then
                iShoZeiKazeiFlg = drBody(_iBodyIdx).ShoZeiKazeiFlg
            End If
            Dim strMark As String = LibCommon.Constant.Shohizei.TsujoMark
            If iShoZeiKazeiFlg = (CType(LibCommon.Constant.ShoZeiKazeiFlg.Keigen, ConstantItem)).Cd Then
                strMark = LibCommon.Constant.Shohizei.KeigenMark
            End If

            Me.Fields("ShoNm").Value = strMark & drBody(_iBodyIdx).ShoNm.ToString

            '数量
            If drBody(_iBodyIdx).IsMeiSuuNull Then
                '値なし
                Me.Fields("MeiSuu").Value = String.Empty
            Else
                ' Quantity and unit price both go through Number.FormatInteger, while the line
                ' amount below uses "#,##0".
                Me.Fields("MeiSuu").Value = LibCommon.Tool.Number.FormatInteger(drBody(_iBodyIdx).MeiSuu)
            End If

            '単位
            Me.Fields("MeiTani").Value = drBody(_iBodyIdx).MeiTani.ToString

            '単価
            If drBody(_iBodyIdx).IsMeiTankaNull Then
                '値なし
                Me.Fields("MeiTanka").Value = String.Empty
            Else

                Me.Fields("MeiTanka").Value = LibCommon.Tool.Number.FormatInteger(drBody(_iBodyIdx).MeiTanka)
            End If

            '金額
            If drBody(_iBodyIdx).IsMeiNyuKinNull Then
                ' A non-null MeiNyuKin takes priority over MeiKin, so a payment row shows its
                ' payment amount. The cell is blank only when both are null.
                If drBody(_iBodyIdx).IsMeiKinNull Then
                    Me.Fields("MeiKin").Value = String.Empty
                Else
                    Me.Fields("MeiKin").Value = drBody(_iBodyIdx).MeiKin.ToString("#,##0")
                End If
            Else
                '入金行の場合
                Me.Fields("MeiKin").Value = drBody(_iBodyIdx).MeiNyuKin.ToString("#,##0")
            End If
        End If

        ' The index also advances after the blank-row case. That is what makes the next call with
        ' no body rows reach the EOF branch instead of printing another blank row.
        _iBodyIdx += 1
        eArgs.EOF = False
    End Sub

    Private I As Integer
    '交互の色つけ
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If ((I Mod 2) = 0) Then
            Me.shpDetailBackColor.BackColor = System.Drawing.Color.Transparent
        Else
            Me.shpDetailBackColor.BackColor = System.Drawing.ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        End If
        I += 1
    End Sub

#End Region

End Class
