''' <summary>
''' Fills a postcard-style invoice report with one header and a variable number of detail rows.
''' Report_ReportStart colours the controls, shows or hides sections according to the layout and
''' settings, and writes header values into named fields: customer, closing date, invoice number,
''' amounts, sender and bank text. Those values come from ReportSetting and from the header row that
''' HedKeyNo selects. Report_DataInitialize registers every field name that the other handlers write
''' to by name. Report_FetchData supplies one detail record per call, stepping the shared counter
''' _iBodyIdx through the header's body rows until it sets EOF. Detail_Format stripes the printed
''' rows using its own counter I, and neither counter is ever reset.
''' </summary>
Public Class RptHgYokoSeikyuM1Pt7
    Inherits HagakiReportNaiyoBase


    '小数点などの計算は出来ません 
    Private Const CON_SeikyushoCanNotCalc As String = ""

#Region "レポート初期設定"
#Region "レポート開始時"
    '*********************************************************************************
    'プロシージャ名  : レポート開始時
    'パラメータ      : なし 
    'ROUTINE-NAME    : ReportStart 
    'CATEGORY        : ReportStart 
    '機能            : レポートフィールド設定値 
    '備考            :  
    '*********************************************************************************
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        'ｸﾞﾘｯﾄﾞの背景色文字列(固定) 
        Dim sBackColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.HeaderBackColorStr)
        ' All four colours come from HTML colour strings in the settings: the header foreground
        ' colour goes on every label and is compared with white below, the alternate colour
        ' decides which divider line shows, and the line colour goes on every line-type control.
        Dim sFrontColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.HeaderForeColorStr)
        Dim aBackColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        Dim LineColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(ReportSetting.LineColorStr)

        Dim I1, I2 As Integer
        Dim I3 As Integer = 0
        ' Visits every control in every section and picks a branch by its runtime type name, so
        ' only controls whose class is exactly named Label, Line, CrossSectionBox or
        ' CrossSectionLine are recoloured.
        For I1 = 0 To Me.Sections.Count - 1
            For I2 = 0 To Me.Sections(I1).Controls.Count - 1
                Select Case Me.Sections(I1).Controls(I2).GetType.Name
                    Case "Label"
                        Dim lb As DataDynamics.ActiveReports.Label = Me.Sections(I1).Controls(I2)
                        lb.ForeColor = sFrontColor
                    Case "Line"
                        Dim ln As DataDynamics.ActiveReports.Line = Me.Sections(I1).Controls(I2)
                        Dim NmCheck As String = ln.Name
                        Const TEXT_MidaTate As String = "linMidashiTate"
                        Dim nMoji As Integer
                        ' nMoji caps the prefix length at the name's own length so Substring
                        ' cannot run past the end; a 4-character name like "linA" is compared
                        ' whole and fails, while "linMidashiTate2" has its first 14 characters
                        ' compared and matches.
                        If NmCheck.Length < TEXT_MidaTate.Length Then
                            nMoji = NmCheck.Length
                        Else
                            nMoji = TEXT_MidaTate.Length
                        End If
                        If (NmCheck.Substring(0, nMoji)) = TEXT_MidaTate Then
                            ' Heading lines (names starting with linMidashiTate) turn white when
                            ' the header text is white; every other line, and heading lines under
                            ' any other text colour, get the configured line colour.
                            If sFrontColor = Color.White Then
                                ln.LineColor = Color.White  'HTMLカラーの白
                            Else
                                ln.LineColor = LineColor
                            End If
                        Else
                            ln.LineColor = LineColor
                        End If
                    Case "CrossSectionBox"
                        Dim csb As DataDynamics.ActiveReports.CrossSectionBox = Me.Sections(I1).Controls(I2)
                        csb.LineColor = LineColor
                    Case "CrossSectionLine"
                        Dim csl As DataDynamics.ActiveReports.CrossSectionLine = Me.Sections(I1).Controls(I2)
                        csl.LineColor = LineColor
                End Select
            Next
        Next

        ' The two header shapes and both current-amount labels share the header background colour.
        shpMeisaiHedBackColor.BackColor = sBackColor
        shpSeikyuHedBackColor.BackColor = sBackColor
        lblKonSeiKin.BackColor = sBackColor
        lblOnlyKonSeikin.BackColor = sBackColor

        '背景色無しの場合、ヘッダー下の線は無し 
        If aBackColor = Color.White _
            OrElse aBackColor = Color.Transparent Then
            ' When the alternate row colour is white or transparent, the line above the details is
            ' shown and the line under the header is hidden; otherwise it is the reverse, so
            ' exactly one of the two is visible.
            linDatailTop.Visible = True
            linHedBottom.Visible = False
        Else
            linDatailTop.Visible = False
            linHedBottom.Visible = True
        End If

        '控印発行設定 
        If IsHikaePrint = True Then
            ' The copy mark text and its shape are shown or hidden together, following
            ' IsHikaePrint.
            txtHikae.Visible = True
            shpHikae.Visible = True
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If

        Me.Fields("NaiyoAnnaiStr").Value = ReportSetting.NaiyoAnnaiStr

        Dim PicFileName As String = ReportSetting.ImageSealPath
        ' When the seal image file exists, the user name and registration number move left by the
        ' picture's width to leave room for it; otherwise the picture control is hidden. The image
        ' itself is loaded further down, behind the same existence check.
        If System.IO.File.Exists(PicFileName) = True Then
            '画像が有る場合は最終行の下にデータを寄せる 
            txtUsrNm.Left = txtUsrNm.Left - picUsrMark.Width
            txtUsrTorokuNo.Left = txtUsrTorokuNo.Left - picUsrMark.Width
        Else
            '画像が無ければ、画像は非表示 
            picUsrMark.Visible = False
        End If

        '2013/10/10 タスク 274  ADD -------------------------------------------------------------- START
        If Me.LayoutNaiyo.TushinRanKbn = LibCommon.Constant.TushinRanType.None Then
            ' A communication column of None hides the whole page footer; Text colours its box and
            ' fills its text field; any other value leaves the footer visible with neither set.
            Me.PageFooter.Visible = False
        ElseIf Me.LayoutNaiyo.TushinRanKbn = LibCommon.Constant.TushinRanType.Text Then
            shpTsushin.LineColor = LineColor
            Me.Fields("NaiyoTsushinStr").Value = ReportSetting.NaiyoTsushinStr
        End If
        '2013/10/10 タスク 274  ADD -------------------------------------------------------------- END

        'セクション表示制御 
        If Me.LayoutNaiyo.SeikyuRanKbn = LibCommon.Constant.SeikyuRanType.ZenSei Then
            ' The previous-balance layout shows the previous-amount group header; any other layout
            ' shows the current-amount header and hides the greeting text.
            Me.ghZenSeikin.Visible = True
            Me.ghKonSeikin.Visible = False
        Else
            Me.ghZenSeikin.Visible = False
            Me.ghKonSeikin.Visible = True
            Me.txtGoaisatsu.Visible = False
        End If


        '伝票ヘッダー情報（表示内容符号）取得 
        Dim hedRow As LibCommon.Report.DsReport.HedRow = Me.ReportData.Hed.FindByKeyNo(Me.HedKeyNo)
        '得意先情報（部課、敬称）取得 
        Dim tokRow As LibCommon.Report.DsReport.TokRow = hedRow.GetTokRows()(0)

        '請求先情報印字 
        Dim Keisho As String
        ' An empty or missing honorific still prints, using the default honorific.
        If String.IsNullOrEmpty(tokRow.TokKeisho) Then
            Keisho = "様" '敬称空白の場合、様にする（印字は有）
        Else
            Keisho = tokRow.TokKeisho '敬称空白でないなら、敬称を印字する 
        End If
        ' The two customer name lines are joined with a line break, then a space and the honorific
        ' follow.
        Me.Fields("TokNm").Value = LibReport.ReportTool.StringConnectCrLf(tokRow.TokNm1, tokRow.TokNm2) _
                                   & " " & Keisho

        '"締め分"日付文字列(請求書宛先)に対する設定 
        If hedRow.IsSeiShimeNull Then
            Me.Fields("SeiShime").Value = String.Empty  '(空白を設定する) 
        Else
            ' The year format comes from PrnYearKbn: Wareki uses the era pattern, SeirekiYear2
            ' uses a two-digit year and any other value uses a four-digit year, and each is
            ' followed by the closing-period suffix.
            Select Case Me.ReportSetting.PrnYearKbn

                Case LibCommon.Constant.PrnYearType.Wareki
                    Me.Fields("SeiShime").Value = LibCommon.Tool.Calendar.ToWareki(hedRow.SeiShime, "ggyy年MM月dd日") & "締め分"

                Case LibCommon.Constant.PrnYearType.SeirekiYear2
                    Me.Fields("SeiShime").Value = hedRow.SeiShime.ToString("yy年MM月dd日") & "締め分"

                Case Else
                    Me.Fields("SeiShime").Value = hedRow.SeiShime.ToString("yyyy年MM月dd日") & "締め分"

            End Select
        End If

        Dim FillChr As Char '桁埋め用文字
        Dim KeteSu As Integer '桁数 
        '請求No設定 
        If Me.ReportSetting.SeikyuNoAlignKbn = LibCommon.Constant.HorizontalTextAlignType.Right Then
            FillChr = Me.ReportSetting.SeikyuNoFillCharKbn.AliasName
            KeteSu = Me.ReportSetting.SeikyuNoKetaSuu
            Me.Fields("SeikyuNo").Value = "No." + hedRow.SeikyuNo.ToString.PadLeft(KeteSu, FillChr)
        Else
            Me.Fields("SeikyuNo").Value = "No." + hedRow.SeikyuNo.ToString
        End If


        '2012/8/22 追加  要望 No.80 -------------------------------------------------------START
        '前回請求額 
        If Me.ReportSetting.IsPrnTitleZenSeiKin Then
            Me.Fields("TitleZenSeiKin").Value = ReportSetting.TitleZenSeiKin
            If hedRow.IsZenSeiKinNull Then
                Me.Fields("ZenSeiKin").Value = String.Empty  '(空白を設定する) 
            Else
                Me.Fields("ZenSeiKin").Value = hedRow.ZenSeiKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleZenSeiKin").Value = String.Empty  '(空白を設定する)
            Me.Fields("ZenSeiKin").Value = String.Empty  '(空白を設定する) 
        End If

        '入金額 
        If Me.ReportSetting.IsPrnTitleNyukin Then
            Me.Fields("TitleNyukin").Value = Me.ReportSetting.TitleNyukin
            If hedRow.IsNyukinNull Then
                Me.Fields("Nyukin").Value = String.Empty  '(空白を設定する) 
            Else
                Me.Fields("Nyukin").Value = hedRow.Nyukin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleNyukin").Value = String.Empty  '(空白を設定する) 
            Me.Fields("Nyukin").Value = String.Empty  '(空白を設定する) 
        End If

        '調整額 
        If Me.ReportSetting.IsPrnTitleChoseiKin Then
            Me.Fields("TitleChoseiKin").Value = Me.ReportSetting.TitleChoseiKin
            If hedRow.IsChoseiKinNull Then
                Me.Fields("ChoseiKin").Value = String.Empty  '(空白を設定する) 
            Else
                Me.Fields("ChoseiKin").Value = hedRow.ChoseiKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleChoseiKin").Value = String.Empty  '(空白を設定する) 
            Me.Fields("ChoseiKin").Value = String.Empty  '(空白を設定する) 
        End If

        '繰越額 
        If Me.ReportSetting.IsPrnTitleKuriKin Then
            Me.Fields("TitleKuriKin").Value = Me.ReportSetting.TitleKuriKin
            If hedRow.IsKuriKinNull Then
                Me.Fields("KuriKin").Value = String.Empty  '(空白を設定する) 
            Else
                Me.Fields("KuriKin").Value = hedRow.KuriKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleKuriKin").Value = String.Empty  '(空白を設定する) 
            Me.Fields("KuriKin").Value = String.Empty  '(空白を設定する) 
        End If

        '売上額 
        If Me.ReportSetting.IsPrnTitleUriKin Then
            Me.Fields("TitleUriKin").Value = Me.ReportSetting.TitleUriKin
            If hedRow.IsUriKinNull Then
                Me.Fields("UriKin").Value = String.Empty  '(空白を設定する) 
            Else
                Me.Fields("UriKin").Value = hedRow.UriKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleUriKin").Value = String.Empty  '(空白を設定する) 
            Me.Fields("UriKin").Value = String.Empty  '(空白を設定する) 
        End If

        '消費税 
        If Me.ReportSetting.IsPrnTitleZeiKin Then
            Me.Fields("TitleZeiKin").Value = Me.ReportSetting.TitleZeiKin
            If hedRow.IsZeiKinNull Then
                Me.Fields("ZeiKin").Value = String.Empty  '(空白を設定する) 
            Else
                Me.Fields("ZeiKin").Value = hedRow.ZeiKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleZeiKin").Value = String.Empty  '(空白を設定する) 
            Me.Fields("ZeiKin").Value = String.Empty  '(空白を設定する) 
        End If

        '今回請求額 
        Me.Fields("TitleKonSeiKin").Value = Me.ReportSetting.TitleKonSeiKin
        Me.Fields("TitleOnlyKonSeiKin").Value = Me.ReportSetting.TitleOnlyKonSeiKin
        If hedRow.IsKonSeiKinNull Then
            Me.Fields("KonSeiKin").Value = String.Empty  '(空白を設定する) 
        Else
            Me.Fields("KonSeiKin").Value = hedRow.KonSeiKin.ToString("#,##0")
        End If

        '消費税内訳の生成、設定 
        Dim sUchiwake As String = LibCommon.Tool.Shohizei.CreateUchiwake(hedRow)

        If Me.LayoutNaiyo.SeikyuRanKbn = LibCommon.Constant.SeikyuRanType.ZenSei Then
            Me.txtUchiwakeZen.Text = sUchiwake
        Else
            Me.txtUchiwakeKon.Text = sUchiwake
        End If
        '2012/8/22 追加  要望 No.80 -------------------------------------------------------END

        Dim Usr1 As String = Me.ReportSetting.UsrNm1
        Dim Usr2 As String = Me.ReportSetting.UsrNm2
        LibReport.ReportTool.SpacePadding(Usr1, Usr2)
        ' The two sender name lines are joined with a line break after SpacePadding has been
        ' applied to them.
        Me.Fields("UsrNm").Value = LibReport.ReportTool.StringConnectCrLf(Usr1, Usr2)

        '貴社登録番号印字制御 
        Me.Fields("UsrTorokuNo").Value = LibReport.ReportTool.GetDspUsrTorokuNo(ReportSetting.UsrTorokuNo)

        ' Mapping: Kotei uses Zoom, Waku uses Stretch, and any other value uses Clip.
        If System.IO.File.Exists(PicFileName) = True Then
            If Me.ReportSetting.ImageSealZoomKbn = LibCommon.Constant.ImageZoomType.Kotei Then
                Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            ElseIf Me.ReportSetting.ImageSealZoomKbn = LibCommon.Constant.ImageZoomType.Waku Then
                Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
            Else
                Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
            End If
            '自社スタンプ 
            Me.picUsrMark.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(PicFileName)))
        End If

        ' Bank account text and the detail column titles come straight from the settings, with no
        ' formatting.
        Me.Fields("Ginko").Value = ReportSetting.FurikomiKozaInfo

        Me.lblNohinDate.Text = Me.ReportSetting.MeiTitleDate
        Me.lblDenpyoNo.Text = Me.ReportSetting.MeiTitleDenNo
        Me.lblShohin.Text = Me.ReportSetting.MeiTitleHinNm
        Me.lblSuryo.Text = Me.ReportSetting.MeiTitleSuu
        Me.lblTani.Text = Me.ReportSetting.MeiTitleTani
        Me.lblNohinTanka.Text = Me.ReportSetting.MeiTitleTanka
        Me.lblKonUriKin.Text = Me.ReportSetting.MeiTitleUriage

    End Sub
#End Region
#End Region


#Region "データ初期化"
    '*********************************************************************************
    'プロシージャ名  : データ初期化 
    'パラメータ      : なし 
    'ROUTINE-NAME    : DataInitialize 
    'CATEGORY        : DataInitialize 
    '機能            :  
    '備考            : Fields.Add("フィールド名") 
    '               :  
    '*********************************************************************************
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) _
                                Handles MyBase.DataInitialize
        '固定フィールド 
        Me.Fields.Add("NaiyoAnnaiStr")
        ' These names are the keys the other handlers use in Fields(...); renaming one here means
        ' renaming every place that reads or writes it.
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
        '明細 
        Me.Fields.Add("DenDate")
        Me.Fields.Add("DenNo")
        Me.Fields.Add("ShoNm")
        Me.Fields.Add("MeiSuu")
        Me.Fields.Add("MeiTani")
        Me.Fields.Add("MeiTanka")
        Me.Fields.Add("MeiKin")
        '通信欄
        Me.Fields.Add("NaiyoTsushinStr")


    End Sub
#End Region


#Region "データ取得時"
    '*********************************************************************************
    'プロシージャ名  : データ取得時 
    'パラメータ      : (I)sender     :このイベントを発生させたオブジェクト 
    '               : (I)eArgs      :イベントデータを格納しているオブジェクト
    'ROUTINE-NAME    : FetchData  
    'CATEGORY        : Fetch  
    '機能            :  
    '*********************************************************************************
    ' 可変長明細用にデータ取得を自マネジメント 
    ' EOF に True を設定することでレポート終了 
    '*********************************************************************************
    Private _iBodyIdx As Integer = 0

    ''' <summary>
    ''' Called repeatedly by the report engine, and each call emits one record. With 3 body rows,
    ''' calls at index 0, 1 and 2 fill rows, and the call at index 3 sets EOF and stops. With no
    ''' body rows, the call at index 0 emits one blank row, and the next call (1 ≥ 0) ends the
    ''' report.
    ''' </summary>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' 取得対象の伝票ヘッダー行を取得 
        Dim hedRow As LibCommon.Report.DsReport.HedRow = Me.ReportData.Hed.FindByKeyNo(Me.HedKeyNo)
        ' The header and its body rows are looked up again on every call, not cached, so _iBodyIdx
        ' is the only state carried between calls.
        Dim bodyRows As LibCommon.Report.DsReport.BodyRow() = hedRow.GetBodyRows

        '設定無しの場合、1行は空行を表示
        If (bodyRows.Length = 0 And _iBodyIdx = 0) Then
            Me.Fields("DenDate").Value = String.Empty
            Me.Fields("DenNo").Value = String.Empty
            Me.Fields("ShoNm").Value = String.Empty
            Me.Fields("MeiSuu").Value = String.Empty
            Me.Fields("MeiTani").Value = String.Empty
            Me.Fields("MeiTanka").Value = String.Empty
            Me.Fields("MeiKin").Value = String.Empty
        Else
            '表示明細箇所を超えた場合、レポートへ出力しない 
            If _iBodyIdx >= bodyRows.Length Then
                eArgs.EOF = True
                Exit Sub
            End If

            '明細 
            ' 配列インデックスに１を加えてカウントアップ 
            If bodyRows(_iBodyIdx).IsDenDateNull Then
                Me.Fields("DenDate").Value = String.Empty  '(空白を設定する) 
            Else
                ' Slip dates print with a two-digit year and slashes; a null date prints blank.
                Me.Fields("DenDate").Value = bodyRows(_iBodyIdx).DenDate.ToString("yy/MM/dd")
            End If

            If String.IsNullOrEmpty(bodyRows(_iBodyIdx).DenNo) Then
                Me.Fields("DenNo").Value = String.Empty
            Else
                ' Left alignment prints the slip number as stored. Any other alignment pads it
                ' first: "45" with 5 digits and fill '0' becomes "00045", and is then
                ' right-aligned or, for any non-Right value, centred. A blank slip number leaves
                ' the text box's alignment as the previous row set it.
                If Me.ReportSetting.DenNoAlignKbn = LibCommon.Constant.HorizontalTextAlignType.Left Then
                    Me.Fields("DenNo").Value = bodyRows(_iBodyIdx).DenNo.ToString
                    Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    Dim FillChr As Char = Me.ReportSetting.DenNoFillCharKbn.AliasName '桁埋め用文字 
                    Dim KeteSu As Integer = Me.ReportSetting.DenNoKetaSuu              '桁数 
                    Me.Fields("DenNo").Value = bodyRows(_iBodyIdx).DenNo.ToString.PadLeft(KeteSu, FillChr)
                    If Me.ReportSetting.DenNoAlignKbn = LibCommon.Constant.HorizontalTextAlignType.Right Then
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                    Else
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                    End If
                End If
            End If

            '商品アスタリスク印字 
            '内税対応　2013/09/13 ------------------------------------------------------------------START
            Dim ShoFlg As Integer = LibCommon.Constant.ShoZeiKazeiFlg.Tsujo.Cd
            If Not bodyRows(_iBodyIdx).IsShoZeiKazeiFlgNull Then
                ShoFlg = bodyRows(_iBodyIdx).ShoZeiKazeiFlg
            End If
            Dim sAstr As String = LibCommon.Constant.Shohizei.TsujoMark
            If ShoFlg = LibCommon.Constant.ShoZeiKazeiFlg.Keigen.Cd Then
                sAstr = LibCommon.Constant.Shohizei.KeigenMark
            End If
            Me.Fields("ShoNm").Value = sAstr & bodyRows(_iBodyIdx).ShoNm.ToString

            If bodyRows(_iBodyIdx).IsMeiSuuNull Then
                Me.Fields("MeiSuu").Value = String.Empty  '(空白を設定する) 
            Else
                ' Quantity and unit price go through FormatInteger, and each prints blank when
                ' null.
                Me.Fields("MeiSuu").Value = LibCommon.Tool.Number.FormatInteger(bodyRows(_iBodyIdx).MeiSuu)
            End If

            ' Unit text is copied as stored, with no null check.
            Me.Fields("MeiTani").Value = bodyRows(_iBodyIdx).MeiTani.ToString

            If bodyRows(_iBodyIdx).IsMeiTankaNull Then
                Me.Fields("MeiTanka").Value = String.Empty  '(空白を設定する) 
            Else
                Me.Fields("MeiTanka").Value = LibCommon.Tool.Number.FormatInteger(bodyRows(_iBodyIdx).MeiTanka)
            End If

            '請求書 
            If bodyRows(_iBodyIdx).IsMeiNyuKinNull Then
                If bodyRows(_iBodyIdx).IsMeiKinNull Then
                    Me.Fields("MeiKin").Value = String.Empty
                Else
                    '金額 = 数量 * 単価 
                    Me.Fields("MeiKin").Value = bodyRows(_iBodyIdx).MeiKin.ToString("#,##0")
                End If
            Else
                Me.Fields("MeiKin").Value = bodyRows(_iBodyIdx).MeiNyuKin.ToString("#,##0")
            End If
            '明細行数をカウント 
        End If

        ' Advancing also after the blank placeholder row is what makes the following call reach
        ' the EOF check.
        _iBodyIdx += 1

        '明細行を作成した後は更にレコードを要求する 
        eArgs.EOF = False

    End Sub
#End Region


    ''' <summary>
    ''' Counts Detail.Format calls across the whole report and is never reset, so the striping
    ''' follows print order rather than the data index.
    ''' </summary>
    Private I As Integer
    '*********************************************************************************
    'プロシージャ名  : 見出し行を交互に塗りつぶす設定を行う 
    'パラメータ      :  
    'ROUTINE-NAME    : Detail_Format
    'CATEGORY        : 初期化 
    '機能            : 見出し行を交互に塗りつぶす設定を行う 
    '               : 
    '備考            : 
    '*********************************************************************************
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' Even counts stay transparent and odd counts get the alternate colour: the first printed
        ' row is plain, the second shaded, the third plain.
        If I Mod 2 = 0 Then
            Me.shpDetailBackColor.BackColor = Color.Transparent
        Else
            Me.shpDetailBackColor.BackColor = System.Drawing.ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        End If
        I += 1
    End Sub

End Class
