' Builds one billing statement with ActiveReports for the header row whose key is HedKeyNo.
' ReportStart recolors the designer controls from ReportSetting, chooses layout variants from
' LayoutNaiyo, and fills the header and summary fields once. DataInitialize registers every
' unbound field name that ReportStart and FetchData later assign by string. FetchData is called
' once per detail record and walks the header's body rows through _iBodyIdx until it signals EOF.
' Detail_Format runs for each printed detail and alternates its background with the counter field
' I.
Imports LibCommon

''' <summary>
''' Both per-instance counters, _iBodyIdx and I, start at zero and only ever grow. Nothing in this
''' class resets them, so each statement has to be run on a fresh report instance.
''' </summary>
Public Class RptHgYokoSeikyuM2Pt7
#Region "定数・変数"
    ''' <summary>請求書の明細行が印字できない場合に表示するメッセージ</summary>
    Private Const CON_SeikyushoCanNotCalc As String = ""
    ''' <summary>請求書明細行インデックス</summary>
    Private _iBodyIdx As Integer = 0
    ''' <summary>色カウンタ</summary>
    Private I As Integer
#End Region

#Region "レポートイベント"
    ''' <summary>
    ''' レポート開始でレイアウト設定
    ''' </summary>
    ''' <param name="sender">このイベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータを格納しているオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' All four colors are parsed once from HTML-style color strings and then reused for every
        ' control in the loops below.
        Dim bcsHeaderBackColor As Color = ColorTranslator.FromHtml(ReportSetting.HeaderBackColorStr)
        Dim bcsHeaderForeColor As Color = ColorTranslator.FromHtml(ReportSetting.HeaderForeColorStr)
        Dim bcsAlternateBackColor As Color = ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        Dim bcsLineColor As Color = ColorTranslator.FromHtml(ReportSetting.LineColorStr)

        '部品の色を設定
        For I As Integer = 0 To Me.Sections.Count - 1
            For J As Integer = 0 To Me.Sections(I).Controls.Count - 1
                ' The match is on the runtime class's short name. Only controls whose type name is
                ' exactly one of these four are recolored, and every other control keeps its
                ' designer colors.
                Select Case Me.Sections(I).Controls(J).GetType.Name
                    Case "Label"
                        '部品がラベルの時、見出しテキスト色を設定
                        CType(Me.Sections(I).Controls(J), DataDynamics.ActiveReports.Label).ForeColor = bcsHeaderForeColor

                    ' Left(…, 14) takes exactly the length of "linMidashiTate", so this is a
                    ' prefix test on the control name. Any line whose name carries that prefix
                    ' counts as a heading rule.
                    Case "Line"
                        '部品が線の時、Name先頭が"linMidashiTate"なら見出し線の色を設定
                        If Microsoft.VisualBasic.Left(DirectCast(Me.Sections(I).Controls(J), DataDynamics.ActiveReports.ARControl).Name, 14) = "linMidashiTate" Then
                            ' Heading rules follow the heading text color only when that color is
                            ' white. Otherwise they use the normal line color like every other
                            ' line.
                            If bcsHeaderForeColor = Color.White Then
                                'ELマーク選択時の見出し収まりを調整する為
                                'ヘッダー文字色が白ならば見出し罫線色も白
                                CType(Me.Sections(I).Controls(J), DataDynamics.ActiveReports.Line).LineColor = Color.White
                            Else
                                CType(Me.Sections(I).Controls(J), DataDynamics.ActiveReports.Line).LineColor = bcsLineColor
                            End If
                        Else
                            CType(Me.Sections(I).Controls(J), DataDynamics.ActiveReports.Line).LineColor = bcsLineColor
                        End If

                        '部品がクロスセクション線の時、色を設定
                    Case "CrossSectionBox"
                        CType(Me.Sections(I).Controls(J), DataDynamics.ActiveReports.CrossSectionBox).LineColor = bcsLineColor
                    Case "CrossSectionLine"
                        CType(Me.Sections(I).Controls(J), DataDynamics.ActiveReports.CrossSectionLine).LineColor = bcsLineColor
                End Select
            Next
        Next

        '見出し色、バックカラー設定
        Me.shpMeisaiHedBackColor.BackColor = bcsHeaderBackColor
        ' Both heading background shapes and the two current-amount title labels share the single
        ' header background color.
        Me.shpSeikyuHedBackColor.BackColor = bcsHeaderBackColor
        Me.lblKonSeiKin.BackColor = bcsHeaderBackColor
        Me.lblOnlyKonSeikin.BackColor = bcsHeaderBackColor

        '明細の背景色が白か透明なら一番上に罫線を印字。見出しの下には印字しない
        '白or透明以外なら一番上の罫線は表示せず、見出しの下に罫線を表示する
        If bcsAlternateBackColor = Color.White OrElse bcsAlternateBackColor = Color.Transparent Then
            '見出し下ヨコ線なし、見出し上ヨコ線非表示なら上表示
            Me.linDatailTop.Visible = True
            ' Exactly one of the two horizontal rules is shown. A white or transparent alternate
            ' row color gets the rule above the first detail, and any other color gets the rule
            ' under the heading.
            Me.linHedBottom.Visible = False
        Else
            '見出し下ヨコ線あり、見出し上ヨコ線表示なら非表示
            Me.linDatailTop.Visible = False
            Me.linHedBottom.Visible = True
        End If

        '控印字用部品の表示・非表示設定
        If Me.IsHikaePrint = True Then
            ' The copy marker text and its frame are shown or hidden together, driven only by
            ' IsHikaePrint.
            Me.txtHikae.Visible = True
            Me.shpHikae.Visible = True
        Else
            '控印字部品を非表示に設定 
            Me.txtHikae.Visible = False
            Me.shpHikae.Visible = False
        End If

        'お知らせタイトル設定
        Me.Fields("NaiyoAnnaiStr").Value = Me.ReportSetting.NaiyoAnnaiStr()

        '角印印字あり⇒
        '印鑑が存在するなら、ユーザー名、ユーザー登録番号を印鑑より左へずらす。
        '印鑑が存在しないなら、印刷する画像を「なし」にする
        Dim strSealPath As String = Me.ReportSetting.ImageSealPath
        ' When the seal image file exists, the user name and the registration number are each
        ' shifted left by the seal picture's width so they do not run under the seal. The same
        ' file check is repeated later before the image is actually loaded.
        If (IO.File.Exists(strSealPath)) Then
            'ユーザー名の位置をシフト
            Me.txtUsrNm.Left = Me.txtUsrNm.Left - Me.picUsrMark.Width

            'ユーザー登録番号の位置をシフト
            Me.txtUsrTorokuNo.Left = Me.txtUsrTorokuNo.Left - Me.picUsrMark.Width

        Else
            '印鑑が無いので角印を印字しない
            Me.picUsrMark.Visible = False
        End If

        '通信欄なしなら
        If LayoutNaiyo.TushinRanKbn = Constant.TushinRanType.None Then
            ' With no communication field the whole page footer is hidden. With the text kind the
            ' frame is colored and its text filled. Any other kind leaves the footer as designed.
            Me.PageFooter.Visible = False
        ElseIf LayoutNaiyo.TushinRanKbn = Constant.TushinRanType.Text Then
            '文字入力なら罫線枠を印字
            Me.shpTsushin.LineColor = bcsLineColor
            Me.Fields("NaiyoTsushinStr").Value = Me.ReportSetting.NaiyoTsushinStr
        End If

        ' The two summary group headers are mutually exclusive. The greeting text box is hidden
        ' only in the current-amount-only layout.
        If LayoutNaiyo.SeikyuRanKbn = Constant.SeikyuRanType.ZenSei Then
            '前回請求額入力欄あり
            Me.ghZenSeikin.Visible = True
            Me.ghKonSeikin.Visible = False
        Else
            '前回請求額入力欄なし
            Me.ghZenSeikin.Visible = False
            Me.ghKonSeikin.Visible = True
            Me.txtGoaisatsu.Visible = False
        End If

        '明細変換
        Dim rowHed As LibCommon.Report.DsReport.HedRow = Me.ReportData.Hed.FindByKeyNo(Me.HedKeyNo)
        ' The header row is looked up by HedKeyNo and its first Tok child row supplies the
        ' customer data, so at least one Tok row is required.
        With rowHed
            '敬称
            Dim KeishoWK As String
            ' An empty or null honorific falls back to "様". Otherwise the stored honorific is used
            ' as is.
            If String.IsNullOrEmpty(.GetTokRows(0).TokKeisho) Then
                KeishoWK = "様"
            Else
                ' The printed name is name 1 and name 2 joined with a line break, then a space,
                ' then the honorific.
                KeishoWK = .GetTokRows(0).TokKeisho
            End If

            '得意先名１＋２ ＋スペース＋敬称
            Me.Fields("TokNm").Value = ReportTool.StringConnectCrLf(.GetTokRows(0).TokNm1, .GetTokRows(0).TokNm2) & " " & KeishoWK

            'お買上締日=請求締
            If .IsSeiShimeNull Then
                ' A null close date prints nothing, not even the "締め分" suffix.
                Me.Fields("SeiShime").Value = String.Empty
            Else
                '年印字タイプで設定
                Select Case ReportSetting.PrnYearKbn
                    ' The date format depends on the year style setting: era-style text via
                    ' Tool.Calendar, a two-digit year, or a four-digit year for every other
                    ' setting. The "締め分" suffix is appended in all three cases.
                    Case Constant.PrnYearType.Wareki
                        '和暦の場合
                        Me.Fields("SeiShime").Value = Tool.Calendar.ToWareki(.SeiShime, "ggyy年MM月dd日") & "締め分"
                    Case Constant.PrnYearType.SeirekiYear2
                        '西暦下二ケタの場合
                        Me.Fields("SeiShime").Value = .SeiShime.ToString("yy年MM月dd日") & "締め分"
                    Case Else
                        '上記以外は西暦４ケタ
                        Me.Fields("SeiShime").Value = .SeiShime.ToString("yyyy年MM月dd日") & "締め分"
                End Select
            End If

            If Me.ReportSetting.SeikyuNoAlignKbn = Constant.HorizontalTextAlignType.Right Then
                ' The fill character is the first character of the setting's AliasName. For
                ' example, number 123 with 6 digits and fill '0' becomes "No.000123". PadLeft
                ' never truncates, so longer numbers print in full.
                Dim cFillChar As Char = CChar(Me.ReportSetting.SeikyuNoFillCharKbn.AliasName)
                Dim iKeta As Integer = Me.ReportSetting.SeikyuNoKetaSuu
                Me.Fields("SeikyuNo").Value = "No." & .SeikyuNo.ToString().PadLeft(iKeta, cFillChar)
            Else
                '右寄せ以外はそのまま表示
                Me.Fields("SeikyuNo").Value = "No." & .SeikyuNo.ToString()
            End If

            '前回請求額
            If ReportSetting.IsPrnTitleZenSeiKin Then
                ' Each summary amount follows the same pattern. If its title is switched off, both
                ' the title and the amount are blank even when an amount exists. If the title is
                ' on and the amount is null, only the title prints.
                Me.Fields("TitleZenSeiKin").Value = Me.ReportSetting.TitleZenSeiKin()
                If .IsZenSeiKinNull Then
                    Me.Fields("ZenSeiKin").Value = String.Empty
                Else
                    ' The "#,##0" format groups thousands and drops decimals. For example, 1234567
                    ' prints as "1,234,567" and -5000 prints as "-5,000".
                    Me.Fields("ZenSeiKin").Value = .ZenSeiKin.ToString("#,##0")
                End If
            Else
                Me.Fields("TitleZenSeiKin").Value = String.Empty
                Me.Fields("ZenSeiKin").Value = String.Empty
            End If

            '入金額
            If ReportSetting.IsPrnTitleNyukin Then
                Me.Fields("TitleNyukin").Value = Me.ReportSetting.TitleNyukin()
                If .IsNyukinNull Then
                    Me.Fields("Nyukin").Value = String.Empty
                Else
                    Me.Fields("Nyukin").Value = .Nyukin.ToString("#,##0")
                End If
            Else
                Me.Fields("TitleNyukin").Value = String.Empty
                Me.Fields("Nyukin").Value = String.Empty
            End If

            '調整額
            If ReportSetting.IsPrnTitleChoseiKin Then
                Me.Fields("TitleChoseiKin").Value = Me.ReportSetting.TitleChoseiKin()
                If .IsChoseiKinNull Then
                    Me.Fields("ChoseiKin").Value = String.Empty
                Else
                    Me.Fields("ChoseiKin").Value = .ChoseiKin.ToString("#,##0")
                End If
            Else
                Me.Fields("TitleChoseiKin").Value = String.Empty
                Me.Fields("ChoseiKin").Value = String.Empty
            End If

            '繰越金額
            If ReportSetting.IsPrnTitleKuriKin Then
                Me.Fields("TitleKuriKin").Value = Me.ReportSetting.TitleKuriKin()
                If .IsKuriKinNull Then
                    Me.Fields("KuriKin").Value = String.Empty
                Else
                    Me.Fields("KuriKin").Value = .KuriKin.ToString("#,##0")
                End If
            Else
                Me.Fields("TitleKuriKin").Value = String.Empty
                Me.Fields("KuriKin").Value = String.Empty
            End If

            '売上金額
            If ReportSetting.IsPrnTitleUriKin Then
                Me.Fields("TitleUriKin").Value = Me.ReportSetting.TitleUriKin()
                If .IsUriKinNull Then
                    Me.Fields("UriKin").Value = String.Empty
                Else
                    Me.Fields("UriKin").Value = .UriKin.ToString("#,##0")
                End If
            Else
                Me.Fields("TitleUriKin").Value = String.Empty
                Me.Fields("UriKin").Value = String.Empty
            End If

            '課税消費税額
            If ReportSetting.IsPrnTitleZeiKin Then
                Me.Fields("TitleZeiKin").Value = Me.ReportSetting.TitleZeiKin()
                If .IsZeiKinNull Then
                    Me.Fields("ZeiKin").Value = String.Empty
                Else
                    Me.Fields("ZeiKin").Value = .ZeiKin.ToString("#,##0")
                End If
            Else
                Me.Fields("TitleZeiKin").Value = String.Empty
                Me.Fields("ZeiKin").Value = String.Empty
            End If

            'タイトル
            Me.Fields("TitleKonSeiKin").Value = Me.ReportSetting.TitleKonSeiKin()
            ' Both current-amount titles are always filled. Which one appears depends only on
            ' which group header was made visible above.
            Me.Fields("TitleOnlyKonSeiKin").Value = Me.ReportSetting.TitleOnlyKonSeiKin()

            '今回請求金額
            If .IsKonSeiKinNull Then
                ' The current billing amount has no title switch, so it prints whenever it is
                ' non-null.
                Me.Fields("KonSeiKin").Value = String.Empty
            Else
                Me.Fields("KonSeiKin").Value = .KonSeiKin.ToString("#,##0")
            End If

            '内訳 
            Dim sUchiwakeStr As String = LibCommon.Tool.Shohizei.CreateUchiwake(rowHed)
            ' The tax breakdown text goes into the text box inside whichever group header the same
            ' layout test made visible earlier.
            If LayoutNaiyo.SeikyuRanKbn = Constant.SeikyuRanType.ZenSei Then
                txtUchiwakeZen.Text = sUchiwakeStr
            Else
                txtUchiwakeKon.Text = sUchiwakeStr
            End If

            'ユーザー名１＋２
            Dim strUsrNm1 As String = Me.ReportSetting.UsrNm1
            Dim strUsrNm2 As String = Me.ReportSetting.UsrNm2
            ' The two name lines are copied into locals before padding, so the padding cannot
            ' alter the values held in ReportSetting.
            ReportTool.SpacePadding(strUsrNm1, strUsrNm2)
            Me.Fields("UsrNm").Value = ReportTool.StringConnectCrLf(strUsrNm1, strUsrNm2)

            'ユーザー登録番号
            Me.Fields("UsrTorokuNo").Value = ReportTool.GetDspUsrTorokuNo(ReportSetting.UsrTorokuNo)

            '角印が存在するなら
            '印鑑印字
            If (IO.File.Exists(strSealPath)) Then
                ' The seal zoom setting maps to a picture size mode: the fixed kind uses Zoom,
                ' which keeps the aspect ratio. The frame-fit kind uses Stretch, and any other
                ' value crops with Clip.
                Select Case Me.ReportSetting.ImageSealZoomKbn
                    Case Constant.ImageZoomType.Kotei
                        '固定
                        Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
                    Case Constant.ImageZoomType.Waku
                        '枠に合わせる
                        Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
                    Case Else
                        '上記以外
                        Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
                End Select

                ' The file is read completely into memory first, so the file handle is closed
                ' before the image is built from the in-memory stream.
                Me.picUsrMark.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strSealPath)))
            End If

            '振込先口座
            Me.Fields("Ginko").Value = ReportSetting.FurikomiKozaInfo

        End With
    End Sub

    ''' <summary>
    ''' データイニシャライズ＝レポートフィールドセット
    ''' </summary>
    ''' <param name="sender">このイベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータを格納しているオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        'ヘッダー部
        Me.Fields.Add("NaiyoAnnaiStr") 'お知らせタイトル(ご請求のご案内)
        ' These names must match the strings used with Fields(...) in ReportStart and FetchData
        ' character for character.
        Me.Fields.Add("TokNm") '請求先名
        Me.Fields.Add("SeiShime") '請求締
        Me.Fields.Add("SeikyuNo") '請求No
        Me.Fields.Add("UsrNm") 'ユーザー名
        Me.Fields.Add("UsrTorokuNo") 'ユーザー登録番号
        Me.Fields.Add("Ginko") '銀行情報

        '請求欄
        Me.Fields.Add("TitleZenSeiKin") '前回請求額タイトル
        Me.Fields.Add("TitleNyukin") '入金額タイトル
        Me.Fields.Add("TitleChoseiKin") '調整額タイトル
        Me.Fields.Add("TitleKuriKin") '繰越金額タイトル
        Me.Fields.Add("TitleUriKin") '売上金額タイトル
        Me.Fields.Add("TitleZeiKin") '消費税額タイトル
        Me.Fields.Add("TitleKonSeiKin") '今回請求額タイトル
        Me.Fields.Add("TitleOnlyKonSeiKin") '今回請求額のみ表示用タイトル

        Me.Fields.Add("ZenSeiKin") '前回請求額
        Me.Fields.Add("Nyukin") '入金額
        Me.Fields.Add("ChoseiKin") '調整額
        Me.Fields.Add("KuriKin") '繰越金額
        Me.Fields.Add("UriKin") '売上金額
        Me.Fields.Add("ZeiKin") '消費税額
        Me.Fields.Add("KonSeikin") '今回請求額

        '明細
        Me.Fields.Add("DenDate") '伝票日付
        Me.Fields.Add("DenNo") '伝票№
        Me.Fields.Add("ShoNm") '商品名
        Me.Fields.Add("ColorNm") '色
        Me.Fields.Add("SizeNm") 'サイズ
        Me.Fields.Add("MeiSuu") '数量
        Me.Fields.Add("MeiTani") '単位
        Me.Fields.Add("MeiTanka") '単価
        Me.Fields.Add("MeiKin") '金額
        Me.Fields.Add("Biko") '明細備考

        'その他
        Me.Fields.Add("NaiyoTsushinStr") '通信欄
    End Sub

    ''' <summary>
    ''' レポートフェッチデータ＝データセット入力時明細列挙
    ''' </summary>
    ''' <param name="sender">このイベントを発生させたオブジェクト</param>
    ''' <param name="eArgs">イベントデータを格納しているオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' The header row is looked up again on every call. Each call fills exactly one detail
        ' record, and the engine stops calling once EOF is set to True.
        With Me.ReportData.Hed.FindByKeyNo(Me.HedKeyNo)
            '請求データ１件につき明細が無い時の処理
            Dim aryBodyRow() As LibCommon.Report.DsReport.BodyRow = .GetBodyRows
            ' A header with no body rows still emits one blank detail on the first call, so the
            ' detail band and summary still print. _iBodyIdx then becomes 1, and the next call
            ' takes the Else branch, where 1 >= 0 ends the data.
            If aryBodyRow.Length = 0 And Me._iBodyIdx = 0 Then
                Me.Fields("DenDate").Value = String.Empty
                Me.Fields("DenNo").Value = String.Empty
                Me.Fields("ShoNm").Value = String.Empty
                Me.Fields("ColorNm").Value = String.Empty
                Me.Fields("SizeNm").Value = String.Empty
                Me.Fields("MeiSuu").Value = String.Empty
                Me.Fields("MeiTani").Value = String.Empty
                Me.Fields("MeiTanka").Value = String.Empty
                Me.Fields("MeiKin").Value = String.Empty
                Me.Fields("Biko").Value = String.Empty
            Else
                '明細の最後ならEOFを設定して終了
                If Me._iBodyIdx >= aryBodyRow.Length Then
                    ' Trace with three body rows: calls with index 0, 1 and 2 emit rows. The call
                    ' with index 3 sets EOF and exits before the increment at the end.
                    eArgs.EOF = True
                    Exit Sub
                End If

                '伝票日付
                If aryBodyRow(Me._iBodyIdx).IsDenDateNull Then
                    Me.Fields("DenDate").Value = String.Empty
                Else
                    ' Slip dates use a two-digit year with slash separators, independent of the
                    ' year style chosen for the close date.
                    Me.Fields("DenDate").Value = aryBodyRow(Me._iBodyIdx).DenDate.ToString("yy/MM/dd")
                End If

                '伝票№
                If String.IsNullOrEmpty(aryBodyRow(Me._iBodyIdx).DenNo) Then
                    ' When the slip number is empty, txtDenNo keeps whatever alignment the
                    ' previous detail left on it. This is because the alignment is set on the
                    ' shared control, not per record.
                    Me.Fields("DenNo").Value = String.Empty
                ElseIf Me.ReportSetting.DenNoAlignKbn = Constant.HorizontalTextAlignType.Left Then
                    'とりあえず伝票№文字列
                    Me.Fields("DenNo").Value = aryBodyRow(Me._iBodyIdx).DenNo.ToString
                    'フィールドを左寄せに設定
                    Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                Else
                    Dim cFillChar As Char = CChar(Me.ReportSetting.DenNoFillCharKbn.AliasName)
                    Dim iKeta As Integer = Me.ReportSetting.DenNoKetaSuu
                    ' Every non-left setting pads the number. For example, "45" with 5 digits and
                    ' fill '0' becomes "00045". Only the control alignment differs between right
                    ' and center.
                    Me.Fields("DenNo").Value = aryBodyRow(Me._iBodyIdx).DenNo.ToString().PadLeft(iKeta, cFillChar)

                    '右寄せならフィールドの配置を右寄せに。それ以外は中央寄せ
                    If Me.ReportSetting.DenNoAlignKbn = Constant.HorizontalTextAlignType.Right Then
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                    Else
                        Me.txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                    End If
                End If

                '商品名
                Dim intShoZeiKazeiFlg As Integer = Constant.ShoZeiKazeiFlg.Tsujo.Cd
                ' A null tax flag is treated as the normal-rate code.
                If Not aryBodyRow(Me._iBodyIdx).IsShoZeiKazeiFlgNull Then
                    intShoZeiKazeiFlg = aryBodyRow(Me._iBodyIdx).ShoZeiKazeiFlg
                End If
                Dim strShoNmHeadMark As String = Constant.Shohizei.TsujoMark
                ' Only the reduced-rate code gets the reduced-rate mark. Every other code,
                ' including unknown ones, gets the normal mark.
                If intShoZeiKazeiFlg = Constant.ShoZeiKazeiFlg.Keigen.Cd Then
                    strShoNmHeadMark = Constant.Shohizei.KeigenMark
                End If

                ' The tax-rate mark is prefixed directly to the product name with no separator.
                Me.Fields("ShoNm").Value = _
                    strShoNmHeadMark & aryBodyRow(Me._iBodyIdx).ShoNm.ToString

                '色サイズ
                Me.Fields("ColorNm").Value = aryBodyRow(Me._iBodyIdx).ColorNm.ToString
                Me.Fields("SizeNm").Value = aryBodyRow(Me._iBodyIdx).SizeNm.ToString

                '数量
                If aryBodyRow(Me._iBodyIdx).IsMeiSuuNull Then
                    Me.Fields("MeiSuu").Value = String.Empty
                Else
                    Me.Fields("MeiSuu").Value = LibCommon.Tool.Number.FormatInteger(aryBodyRow(Me._iBodyIdx).MeiSuu)
                End If

                '単位
                Me.Fields("MeiTani").Value = aryBodyRow(Me._iBodyIdx).MeiTani.ToString

                '単価
                If aryBodyRow(Me._iBodyIdx).IsMeiTankaNull Then
                    Me.Fields("MeiTanka").Value = String.Empty
                Else
                    Me.Fields("MeiTanka").Value = LibCommon.Tool.Number.FormatInteger(aryBodyRow(Me._iBodyIdx).MeiTanka)
                End If

                '金額 入金額が無いなら明細金額を表示
                If aryBodyRow(Me._iBodyIdx).IsMeiNyuKinNull Then
                    ' A non-null payment amount takes precedence and is printed in the amount
                    ' column even when a line amount also exists. Only when both are null does the
                    ' column print blank.
                    If aryBodyRow(Me._iBodyIdx).IsMeiKinNull Then
                        Me.Fields("MeiKin").Value = String.Empty
                    Else
                        Me.Fields("MeiKin").Value = aryBodyRow(Me._iBodyIdx).MeiKin.ToString("#,##0")
                    End If
                Else
                    '入金額
                    Me.Fields("MeiKin").Value = aryBodyRow(Me._iBodyIdx).MeiNyuKin.ToString("#,##0")
                End If

                '備考
                Me.Fields("Biko").Value = aryBodyRow(Me._iBodyIdx).MeiBiko.ToString

            End If
        End With

        '請求明細行のインデックスを加算
        Me._iBodyIdx += 1
        ' The increment comes after the fields are filled, so the next call reads the next body
        ' row. EOF False tells the engine that this call produced a record.
        eArgs.EOF = False

    End Sub
#End Region

    ''' <summary>
    ''' 各明細行フォーマット時に色を交互に印字
    ''' </summary>
    ''' <param name="sender">このイベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータを格納しているオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '交互に背景色を切り替え
        If Me.I Mod 2 = 0 Then
            ' The counter starts at 0, so the first detail is transparent, the second uses the
            ' alternate color, and so on. The blank record emitted for a header without body rows
            ' also counts as a detail.
            Me.shpDetailBackColor.BackColor = Color.Transparent
        Else
            ' The alternate color string is parsed again for every odd row instead of reusing the
            ' value parsed in ReportStart.
            Me.shpDetailBackColor.BackColor = ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        End If
        ' The counter advances once per formatted detail and is never reset within this report
        ' instance.
        Me.I += 1
    End Sub

End Class
