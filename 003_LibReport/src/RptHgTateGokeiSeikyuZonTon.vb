' Lays out a vertical-format invoice total page in ActiveReports, driven by one header row looked
' up by HedKeyNo and its first Tok row. The DataInitialize handler registers named calculated
' fields, and the ReportStart handler recolors the section controls and fills those fields by name
' from the row and from ReportSetting and LayoutNaiyo. It also toggles the copy stamp, seal image
' and message box. A field name set in ReportStart has to match a name added in DataInitialize.
Imports LibCommon
Imports LibControl
Public Class RptHgTateGokeiSeikyuZonTon

    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Dim row As Report.DsReport.HedRow
        row = ReportData.Hed.FindByKeyNo(HedKeyNo)
        ' Expects FindByKeyNo to return a row and that row to have at least one Tok row; the (0)
        ' index throws when the child collection is empty. Only the first Tok row supplies the
        ' customer name and honorific.
        Dim tokrow As Report.DsReport.TokRow = row.GetTokRows()(0)

        '->色
        Dim headerBackColor As Color = ColorTranslator.FromHtml(ReportSetting.HeaderBackColorStr)
        ' FromHtml accepts "#RRGGBB" strings as well as named colors, so each setting string must
        ' be in one of those forms or parsing throws.
        Dim headerForeColor As Color = ColorTranslator.FromHtml(ReportSetting.HeaderForeColorStr)
        Dim alternateBackColor As Color = ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        Dim lineColor As Color = ColorTranslator.FromHtml(ReportSetting.LineColorStr)

        '->色適用
        For isec As Integer = 0 To Sections.Count - 1
            For ictl As Integer = 0 To Sections(isec).Controls.Count - 1
                ' Matches on the exact runtime type name. Only Label, Line, CrossSectionBox and
                ' CrossSectionLine are recolored; text boxes, shapes and pictures keep their
                ' designer colors unless they are set explicitly below.
                Select Case Sections(isec).Controls(ictl).GetType.Name

                    Case "Label"
                        DirectCast(Sections(isec).Controls(ictl), DataDynamics.ActiveReports.Label).ForeColor = headerForeColor

                    Case "Line"
                        Dim name As String = DirectCast(Sections(isec).Controls(ictl), DataDynamics.ActiveReports.Line).Name
                        Dim targetName As String = "linMidashiTate"
                        ' Compares only the shorter of the two lengths, so Substring never runs
                        ' past a short name. For example, "lin1" is compared to "linMidashiTate"
                        ' as a whole and fails, while "linMidashiTate2" is cut to 14 characters
                        ' and matches.
                        Dim length As Integer
                        If name.Length < targetName.Length Then
                            length = name.Length
                        Else
                            length = targetName.Length
                        End If
                        ' Heading rule lines turn white only when the header text is white. With
                        ' any other header fore color they get the general line color, as ordinary
                        ' rules do.
                        If name.Substring(0, length) = targetName _
                            AndAlso headerForeColor = Color.White Then
                            '見出し罫線
                            DirectCast(Sections(isec).Controls(ictl), DataDynamics.ActiveReports.Line).LineColor = Color.White
                        Else
                            '罫線
                            DirectCast(Sections(isec).Controls(ictl), DataDynamics.ActiveReports.Line).LineColor = lineColor
                        End If

                    Case "CrossSectionBox"
                        DirectCast(Sections(isec).Controls(ictl), DataDynamics.ActiveReports.CrossSectionBox).LineColor = lineColor

                    Case "CrossSectionLine"
                        DirectCast(Sections(isec).Controls(ictl), DataDynamics.ActiveReports.CrossSectionLine).LineColor = lineColor

                End Select
            Next
        Next
        ' These controls are set by name after the loop, so they override whatever the type-based
        ' pass did.
        shpSeikyuHedBackColor.BackColor = headerBackColor
        lblKonSeiKin.BackColor = headerBackColor
        shpTsushin.LineColor = lineColor

        '控え印
        If IsHikaePrint Then
            txtHikae.Visible = True
            shpHikae.Visible = True
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If

        Me.Fields("NaiyoAnnaiStr").Value = ReportSetting.NaiyoAnnaiStr

        '敬称
        Dim annai As String
        ' A null or empty honorific falls back to "様", and the honorific is appended after a
        ' single space.
        If String.IsNullOrEmpty(tokrow.TokKeisho) = True Then
            annai = "様"
        Else
            annai = tokrow.TokKeisho
        End If
        '請求先名・敬称
        Me.Fields("TokNm").Value = ReportTool.StringConnectCrLf(tokrow.TokNm1, tokrow.TokNm2) _
                                    & " " & annai

        '請求締日
        If row.IsSeiShimeNull = True Then
            Me.Fields("SeiShime").Value = String.Empty
        Else
            '請求締日年月日　yyyy年MM月dd日 （和暦）
            Select Case ReportSetting.PrnYearKbn
                ' PrnYearKbn selects an era-based date, a two-digit year or, for any other value,
                ' a four-digit year. Each form ends in "締め分", and a null closing date leaves the
                ' field blank.
                Case Constant.PrnYearType.Wareki
                    '和暦
                    Me.Fields("SeiShime").Value = Tool.Calendar.ToWareki(row.SeiShime, _
                        "ggyy年MM月dd日") & "締め分"

                Case Constant.PrnYearType.SeirekiYear2
                    '西暦2桁
                    Me.Fields("SeiShime").Value = row.SeiShime.ToString("yy年MM月dd日") & "締め分"

                Case Else
                    '西暦4桁
                    Me.Fields("SeiShime").Value = row.SeiShime.ToString("yyyy年MM月dd日") & "締め分"

            End Select
        End If

        '請求番号
        If ReportSetting.SeikyuNoAlignKbn = Constant.HorizontalTextAlignType.Right Then
            '右詰
            Dim c As Char = CChar(ReportSetting.SeikyuNoFillCharKbn.AliasName)
            Dim keta As Integer = ReportSetting.SeikyuNoKetaSuu
            Me.Fields("SeikyuNo").Value = "No." & row.SeikyuNo.ToString.PadLeft(keta, c)
        Else
            '左詰
            Me.Fields("SeikyuNo").Value = "No." & row.SeikyuNo.ToString
        End If

        '前回請求額
        If ReportSetting.IsPrnTitleZenSeiKin Then
            ' The same pattern applies to each amount below: when its title flag is off, both the
            ' title and the value are blank. Otherwise a null value prints blank and a non-null
            ' one uses "#,##0", so 1234567 becomes "1,234,567" and -500 becomes "-500".
            Me.Fields("TitleZenSeiKin").Value = ReportSetting.TitleZenSeiKin
            If row.IsZenSeiKinNull Then
                Me.Fields("ZenSeiKin").Value = String.Empty
            Else
                Me.Fields("ZenSeiKin").Value = row.ZenSeiKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleZenSeiKin").Value = String.Empty
            Me.Fields("ZenSeiKin").Value = String.Empty
        End If
        '今回御入金額
        If ReportSetting.IsPrnTitleNyukin Then
            Me.Fields("TitleNyukin").Value = ReportSetting.TitleNyukin
            If row.IsNyukinNull Then
                Me.Fields("Nyukin").Value = String.Empty
            Else
                Me.Fields("Nyukin").Value = row.Nyukin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleNyukin").Value = String.Empty
            Me.Fields("Nyukin").Value = String.Empty
        End If
        '調整額
        If ReportSetting.IsPrnTitleChoseiKin Then
            Me.Fields("TitleChoseiKin").Value = ReportSetting.TitleChoseiKin
            If row.IsChoseiKinNull Then
                Me.Fields("ChoseiKin").Value = String.Empty
            Else
                Me.Fields("ChoseiKin").Value = row.ChoseiKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleChoseiKin").Value = String.Empty
            Me.Fields("ChoseiKin").Value = String.Empty
        End If
        '繰越金額
        If ReportSetting.IsPrnTitleKuriKin Then
            Me.Fields("TitleKuriKin").Value = ReportSetting.TitleKuriKin
            If row.IsKuriKinNull Then
                Me.Fields("KuriKin").Value = String.Empty
            Else
                Me.Fields("KuriKin").Value = row.KuriKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleKuriKin").Value = String.Empty
            Me.Fields("KuriKin").Value = String.Empty
        End If
        '売上額
        If ReportSetting.IsPrnTitleUriKin Then
            Me.Fields("TitleUriKin").Value = ReportSetting.TitleUriKin
            If row.IsUriKinNull Then
                Me.Fields("UriKin").Value = String.Empty
            Else
                Me.Fields("UriKin").Value = row.UriKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleUriKin").Value = String.Empty
            Me.Fields("UriKin").Value = String.Empty
        End If
        '消費税額
        If ReportSetting.IsPrnTitleZeiKin Then
            Me.Fields("TitleZeiKin").Value = ReportSetting.TitleZeiKin
            If row.IsZeiKinNull Then
                Me.Fields("ZeiKin").Value = String.Empty
            Else
                Me.Fields("ZeiKin").Value = row.ZeiKin.ToString("#,##0")
            End If
        Else
            Me.Fields("TitleZeiKin").Value = String.Empty
            Me.Fields("ZeiKin").Value = String.Empty
        End If

        '合計請求額
        Me.Fields("TitleKonSeiKin").Value = ReportSetting.TitleKonSeiKin
        ' Unlike the other amounts, the total's title is always filled, with no print flag.
        If row.IsKonSeiKinNull Then
            Me.Fields("KonSeiKin").Value = String.Empty
        Else
            Me.Fields("KonSeiKin").Value = row.KonSeiKin.ToString("#,##0")
        End If

        'ユーザー会社名
        Dim usrnm1 As String = ReportSetting.UsrNm1
        Dim usrnm2 As String = ReportSetting.UsrNm2
        ReportTool.SpacePadding(usrnm1, usrnm2)
        Me.Fields("UsrNm").Value = ReportTool.StringConnectCrLf(usrnm1, usrnm2)

        'ユーザー登録番号
        Me.Fields("UsrTorokuNo").Value = ReportTool.GetDspUsrTorokuNo(ReportSetting.UsrTorokuNo)

        Dim imgFilePath As String = ReportSetting.ImageSealPath

        ' When the seal file is missing, the picture is hidden and the name and
        ' registration-number boxes stay at their designer positions.
        If IO.File.Exists(imgFilePath) = True Then
            '印鑑イメージ画像
            If ReportSetting.ImageSealZoomKbn = Constant.ImageZoomType.Kotei Then
                '固定倍率（標準）
                picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom

            ElseIf ReportSetting.ImageSealZoomKbn = Constant.ImageZoomType.Waku Then
                '枠に合わせる
                picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch

            Else
                '枠にあわせて変更
                picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip

            End If
            ' Loads the file into memory and decodes the image from a MemoryStream. Image.FromFile
            ' would keep the file locked, and the stream is left open because the image needs it.
            picUsrMark.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(imgFilePath)))

            'ユーザー会社名を印影分左に移動
            'ユーザー登録番号を印影分左に移動
            Me.txtUsrNm.Left = Me.txtUsrNm.Left - Me.picUsrMark.Width
            ' Both text boxes move left by the full picture width so they do not overlap the seal.
            ' Each ReportStart run subtracts the width again from the current Left.
            Me.txtUsrTorokuNo.Left = Me.txtUsrTorokuNo.Left - Me.picUsrMark.Width

        Else
            picUsrMark.Visible = False
        End If


        '振込先
        Me.Fields("Ginko").Value = ReportSetting.FurikomiKozaInfo

        '通信欄
        If LayoutNaiyo.TushinRanKbn = Constant.TushinRanType.None Then
            ' None hides the message box. Text fills it from settings. Any other kind leaves the
            ' box visible without setting NaiyoTsushinStr here.
            txtTsushin.Visible = False
        ElseIf LayoutNaiyo.TushinRanKbn = Constant.TushinRanType.Text Then
            Me.Fields("NaiyoTsushinStr").Value = ReportSetting.NaiyoTsushinStr
        End If

    End Sub

    ''' <summary>
    ''' Registers the unbound fields that ReportStart looks up by name. Adding a field in
    ''' ReportStart requires a matching Add here, with the same spelling.
    ''' </summary>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

        '案内文
        Me.Fields.Add("NaiyoAnnaiStr")
        '請求先名・敬称
        Me.Fields.Add("TokNm")
        '請求締日
        Me.Fields.Add("SeiShime")
        '請求No
        Me.Fields.Add("SeikyuNo")
        'ユーザー会社名
        Me.Fields.Add("UsrNm")
        'ユーザー登録番号
        Me.Fields.Add("UsrTorokuNo")
        '振込先
        Me.Fields.Add("Ginko")
        '前回請求額
        Me.Fields.Add("TitleZenSeiKin")
        '今回御入金額
        Me.Fields.Add("TitleNyukin")
        '調整額
        Me.Fields.Add("TitleChoseiKin")
        '繰越金額
        Me.Fields.Add("TitleKuriKin")
        '売上額
        Me.Fields.Add("TitleUriKin")
        '消費税額
        Me.Fields.Add("TitleZeiKin")
        '今回御請求額
        Me.Fields.Add("TitleKonSeiKin")
        ' Numeric amount fields receive formatted strings or String.Empty, not numbers.
        Me.Fields.Add("ZenSeiKin")
        Me.Fields.Add("Nyukin")
        Me.Fields.Add("ChoseiKin")
        Me.Fields.Add("KuriKin")
        Me.Fields.Add("UriKin")
        Me.Fields.Add("ZeiKin")
        Me.Fields.Add("KonSeikin")
        '通信欄テキスト
        Me.Fields.Add("NaiyoTsushinStr")

    End Sub

End Class
