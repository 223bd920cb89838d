' Prepares the navigation settings form in three stages: binding lists, loading saved values, and
' adjusting visibility. Initialize binds every combo box to its code list, leaves each one
' unselected, and ties the browse and color buttons to their target controls through Tag.
' SetDefaultValue then copies the user's saved ReportSetting into those controls, so it must run
' after Initialize has set the data sources it selects from. SetControlCondition takes the object
' that changed, either a layout setting or an alignment combo, and hides panels or enables
' controls that depend on it.
Imports System.Data.SqlClient
Imports System.Web.HttpUtility
Imports System.Xml.Serialization

Imports LibCommon
Imports LibCommon.Enums
Imports LibCommon.Exceptions
Imports LibCommon.Structures

Imports LibControl
Imports LibControl.MessageBox

Imports LibReport.Pdf

Partial Public Class FrmNaviSetting
    Inherits CsForm

#Region " Private Method(s) "

    ''' <summary>
    ''' Sets up the combo data sources, the Tag links and the color pattern list; no saved values
    ''' are selected here, since SetDefaultValue does that.
    ''' </summary>
    Private Sub Initialize()

        ' The custom button appears only when the ini setting UseCustom is true.
        cmdCustom.Visible = Setting.Ini.Instance.UseCustom

        ' Puts the seal path text box in the button's Tag, so code that reads the button's Tag can
        ' reach the text box it belongs to.
        cmdImageSealPath.Tag = txtImageSealPath

        Dim cbo As CsComboBox

        ' Every list combo follows the same pattern: drop-down list style so no free text can be
        ' typed, Cd as value, Name as display, and SelectedIndex -1 so nothing is chosen until
        ' SetDefaultValue assigns the stored item.
        With Me.cboImageSealZoomKbn
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.ImageZoomType.Items.Copy()
            .SelectedIndex = -1
        End With

        cbo = Me.cboPrnYear
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.PrnYearType.Items.Copy()
            .SelectedIndex = -1
        End With

        ' Request numbers and slip numbers each have an alignment combo and a fill-character
        ' combo; SetControlCondition enables the fill combo according to the chosen alignment.
        cbo = Me.cboSeikyuNoAlignKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.HorizontalTextAlignType.Items.Copy()
            .SelectedIndex = -1
        End With

        cbo = Me.cboSeikyuNoFillCharKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.FillCharType.Items.Copy()
            .SelectedIndex = -1
        End With

        cbo = Me.cboDenNoAlignKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.HorizontalTextAlignType.Items.Copy()
            .SelectedIndex = -1
        End With

        cbo = Me.cboDenNoFillCharKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.FillCharType.Items.Copy()
            .SelectedIndex = -1
        End With

        cbo = Me.cboAtenaAnnaiStrAlignKbnSei
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.HorizontalTextAlignType.Items.Copy()
            .SelectedIndex = -1
        End With

        cbo = Me.cboAtenaAnnaiStrAlignKbnDM
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.HorizontalTextAlignType.Items.Copy()
            .SelectedIndex = -1
        End With

        cmdImageJisha.Tag = txtImageJishaPath

        cbo = Me.cboImageJishaZoomKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.ImageZoomType.Items.Copy()
            .SelectedIndex = -1
        End With

        cmdImageSecret.Tag = txtImageSecretPath

        cbo = Me.cboImageSecretZoomKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.ImageZoomType.Items.Copy()
            .SelectedIndex = -1
        End With

        Dim ccbo As CsColorComboBox

        ' Each color button holds in its Tag the panel whose BackColor shows that color;
        ' SetDefaultValue writes the saved colors into these same panels.
        cmdHeaderForeColor.Tag = pnlHeaderForeColor

        cmdHeaderBackColor.Tag = pnlHeaderBackColor

        cmdAlternateBackColor.Tag = pnlAlternateBackColor

        cmdLineColor.Tag = pnlLineColor

        ccbo = Me.cboColorPattern
        ' The handler is detached while DataSource and SelectedIndex change, so binding the list
        ' and clearing the selection do not run it; it is attached again after the With block, so
        ' later selections, including SetDefaultValue's, do run it.
        RemoveHandler ccbo.SelectedValueChanged, AddressOf cboColorPattern_SelectedValueChanged
        With ccbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' The color combo shows two color swatches per pattern, taken from each item's
            ' HeaderBackColor and AlternateBackColor.
            .ValueMember = "PtnCd"
            .DisplayMember = "PtnNm"
            .ColorMember1 = "HeaderBackColor"
            .ColorMember2 = "AlternateBackColor"
            Dim clrPtnList As New HagakiDesign.ColorPatternList()
            clrPtnList.Load()
            ' The previous-color entry is added only when a saved setting exists and its header
            ' fore color string is non-empty. If only other colors were saved, no entry is added.
            If Setting.User.Instance.ReportSetting IsNot Nothing _
                AndAlso Not String.IsNullOrEmpty(Setting.User.Instance.ReportSetting.HeaderForeColorStr) Then
                With Setting.User.Instance.ReportSetting
                    ' This entry goes in at index 0 with pattern code 0, so selecting index 0 in
                    ' SetDefaultValue picks the last-used colors when present, or else the first
                    ' loaded pattern.
                    clrPtnList.Insert(0, New HagakiDesign.ColorPatternItem( _
                                            0, "前回選択色", _
                                            .HeaderForeColorStr, _
                                            .HeaderBackColorStr, _
                                            .AlternateBackColorStr, _
                                            .LineColorStr _
                                            ) _
                        )
                End With
            End If
            .DataSource = clrPtnList
            .SelectedIndex = -1
        End With
        AddHandler ccbo.SelectedValueChanged, AddressOf cboColorPattern_SelectedValueChanged

        cmdImageTushin.Tag = txtImageTushinPath

        cbo = Me.cboImageTushinZoomKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.ImageZoomType.Items.Copy()
            .SelectedIndex = -1
        End With

        cmdImageZentai.Tag = txtImageZentaiPath

        cbo = Me.cboImageZentaiZoomKbn
        With cbo
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "Cd"
            .DisplayMember = "Name"
            .DataSource = Constant.ImageZoomType.Items.Copy()
            .SelectedIndex = -1
        End With

    End Sub

    ''' <summary>
    ''' Fills every control from Setting.User.Instance.ReportSetting and ends on the basic tab.
    ''' </summary>
    Private Sub SetDefaultValue()

        ' Creates an empty ReportSetting when none is stored, so the With block below never reads
        ' members of Nothing, and the new object remains in the user setting.
        If Setting.User.Instance.ReportSetting Is Nothing Then Setting.User.Instance.ReportSetting = New ReportSetting()

        With Setting.User.Instance.ReportSetting

            Me.txtUsrNm1.Text = .UsrNm1
            Me.txtUsrNm2.Text = .UsrNm2
            Me.txtUsrYubin.Text = .UsrYubin
            Me.txtUsrAddr1.Text = .UsrAddr1
            Me.txtUsrAddr2.Text = .UsrAddr2
            Me.txtUsrTel.Text = .UsrTel
            Me.txtUsrFax.Text = .UsrFax

            ' Selects the combo item equal to the stored code value; the items bound in Initialize
            ' are the candidates, and SetControlCondition later casts SelectedItem back to the
            ' enum type.
            Me.cboPrnYear.SelectedItem = .PrnYearKbn

            Me.txtImageSealPath.Text = .ImageSealPath
            Me.cboImageSealZoomKbn.SelectedItem = .ImageSealZoomKbn
            Me.txtFurikomiKozaInfo.Text = .FurikomiKozaInfo
            ' The digit count is assigned only when it is at least the control's Minimum, because
            ' a lower Value would make NumericUpDown throw. For example, with Minimum 1 a stored 0
            ' is skipped and the control keeps its designer value.
            If CDec(.SeikyuNoKetaSuu) >= Me.nudSeikyuNoKetaSuu.Minimum Then Me.nudSeikyuNoKetaSuu.Value = .SeikyuNoKetaSuu
            Me.cboSeikyuNoAlignKbn.SelectedItem = .SeikyuNoAlignKbn
            Me.cboSeikyuNoFillCharKbn.SelectedItem = .SeikyuNoFillCharKbn
            If CDec(.DenNoKetaSuu) >= Me.nudDenNoKetaSuu.Minimum Then Me.nudDenNoKetaSuu.Value = .DenNoKetaSuu
            Me.cboDenNoAlignKbn.SelectedItem = .DenNoAlignKbn
            Me.cboDenNoFillCharKbn.SelectedItem = .DenNoFillCharKbn
            Me.txtUsrTorokuNo.Text = .UsrTorokuNo

            Me.chkPrintBusho1.Checked = .IsPrintBusho1
            Me.chkPrintBusho2.Checked = .IsPrintBusho2
            Me.chkPrintTanto.Checked = .IsPrintTanto
            Me.chkPrintTantoYaku.Checked = .IsPrintTantoYaku

            Me.txtPostStr.Text = .PostStr
            Me.txtAtenaAnnaiStrSei.Text = .AtenaAnnaiStr_Sei
            Me.cboAtenaAnnaiStrAlignKbnSei.SelectedItem = .AtenaAnnaiStrAlignKbn_Sei

            Me.txtAtenaAnnaiStrDM.Text = .AtenaAnnaiStr_DM
            Me.cboAtenaAnnaiStrAlignKbnDM.SelectedItem = .AtenaAnnaiStrAlignKbn_DM

            ' Index 0 is the previous-color entry when Initialize inserted one. The handler,
            ' attached again by then, runs on this change from -1, and the saved colors below are
            ' applied after it.
            Me.cboColorPattern.SelectedIndex = 0
            ' Each color string is parsed with ColorTranslator.FromHtml, for example "#FF0000"
            ' gives red. An empty string leaves the panel's current color as it is.
            If Not String.IsNullOrEmpty(.HeaderForeColorStr) Then
                Me.pnlHeaderForeColor.BackColor = System.Drawing.ColorTranslator.FromHtml(.HeaderForeColorStr)
            End If
            If Not String.IsNullOrEmpty(.HeaderBackColorStr) Then
                Me.pnlHeaderBackColor.BackColor = System.Drawing.ColorTranslator.FromHtml(.HeaderBackColorStr)
            End If
            If Not String.IsNullOrEmpty(.LineColorStr) Then
                Me.pnlLineColor.BackColor = System.Drawing.ColorTranslator.FromHtml(.LineColorStr)
            End If
            If Not String.IsNullOrEmpty(.AlternateBackColorStr) Then
                Me.pnlAlternateBackColor.BackColor = System.Drawing.ColorTranslator.FromHtml(.AlternateBackColorStr)
            End If

            Me.txtImageJishaPath.Text = .ImageJishaPath
            Me.cboImageJishaZoomKbn.SelectedItem = .ImageJishaZoomKbn

            Me.txtImageSecretPath.Text = .ImageSecretPath
            Me.cboImageSecretZoomKbn.SelectedItem = .ImageSecretZoomKbn

            Me.txtNaiyoAnnaiStr.Text = .NaiyoAnnaiStr

            Me.chkPrnTitleZenSeiKin.Checked = .IsPrnTitleZenSeiKin
            Me.chkPrnTitleNyukin.Checked = .IsPrnTitleNyukin
            Me.chkPrnTitleChoseiKin.Checked = .IsPrnTitleChoseiKin
            Me.chkPrnTitleKuriKin.Checked = .IsPrnTitleKuriKin
            Me.chkPrnTitleUriKin.Checked = .IsPrnTitleUriKin
            Me.chkPrnTitleZeiKin.Checked = .IsPrnTitleZeiKin
            Me.chkPrnTitleKonSeiKin.Checked = .IsPrnTitleKonSeiKin

            Me.txtTitleZenSeiKin.Text = .TitleZenSeiKin
            Me.txtTitleNyukin.Text = .TitleNyukin
            Me.txtTitleChoseiKin.Text = .TitleChoseiKin
            Me.txtTitleKuriKin.Text = .TitleKuriKin
            Me.txtTitleUriKin.Text = .TitleUriKin
            Me.txtTitleZeiKin.Text = .TitleZeiKin
            Me.txtTitleKonSeiKin.Text = .TitleKonSeiKin
            Me.txtTitleOnlyKonSeiKin.Text = .TitleOnlyKonSeiKin

            Me.txtMeiTitleDate.Text = .MeiTitleDate
            Me.txtMeiTitleDenNo.Text = .MeiTitleDenNo
            Me.txtMeiTitleHinNm.Text = .MeiTitleHinNm
            Me.txtMeiTitleSuu.Text = .MeiTitleSuu
            Me.txtMeiTitleTani.Text = .MeiTitleTani
            Me.txtMeiTitleTanka.Text = .MeiTitleTanka
            Me.txtMeiTitleUriage.Text = .MeiTitleUriage

            Me.cboColorPattern.SelectedIndex = 0

            Me.txtTushinStr.Text = .NaiyoTsushinStr

            Me.txtImageTushinPath.Text = .ImageTushinPath
            Me.cboImageTushinZoomKbn.SelectedItem = .ImageTushinZoomKbn

            Me.txtImageZentaiPath.Text = .ImageZentaiPath
            Me.cboImageZentaiZoomKbn.SelectedItem = .ImageZentaiZoomKbn

            Me.chkNotPrn_AllZero.Checked = .IsNotPrn_AllZero
            Me.chkNotPrn_Zero.Checked = .IsNotPrn_Zero
            Me.chkNotPrn_Minus.Checked = .IsNotPrn_Minus
            Me.chkNotPrn_Meisai.Checked = .IsNotPrn_Meisai

        End With

        ' Whatever tab was last shown, the form opens on the basic tab.
        Me.TabControl1.SelectedTab = Me.tpBasic

    End Sub

    ''' <summary>
    ''' Runs the rule groups whose object matches sender, compared with Equals. Sender must not be
    ''' Nothing, since Equals is called on it. The layout rules only ever set Visible to False or
    ''' remove a tab and never restore them, so they assume a freshly initialized form.
    ''' </summary>
    Private Sub SetControlCondition(ByVal sender As Object)

        ' For a DM layout, all five billing-only panels are hidden, while a total invoice hides
        ' only the slip number.
        If sender.Equals(Setting.User.Instance.LayoutNaiyo) Then
            Select Case Setting.User.Instance.LayoutNaiyo.RptBunruiKbn
                Case Constant.RptBunruiType.DM
                    '全部消す
                    Me.pnlFurikomiKoza.Visible = False
                    Me.pnlUsrSeal.Visible = False
                    Me.pnlPrnYear.Visible = False
                    Me.pnlSeiNo.Visible = False
                    Me.pnlDenNo.Visible = False
                Case Constant.RptBunruiType.GokeiSeikyusho
                    '伝票番号は請求書枚毎に１つなので消す。
                    Me.pnlDenNo.Visible = False

            End Select

        End If

        ' Exactly one of the guidance text panel and the own-address image panel is hidden,
        ' depending on IsImageJisha. The secret image panel is hidden unless IsImageSecret is set.
        If sender.Equals(Setting.User.Instance.LayoutAtena) Then

            If Setting.User.Instance.LayoutAtena.IsImageJisha Then
                '手差し宛先
                Me.pnlAtenaAnnaiSei.Visible = False
            Else
                '宛先画像
                Me.pnlImageJisha.Visible = False
            End If

            '機密宛先

            If Not Setting.User.Instance.LayoutAtena.IsImageSecret Then
                Me.pnlImageSecret.Visible = False
            End If

        End If

        ' Shows only the guidance text panel for the current report type: DM hides the invoice
        ' version and every other type hides the DM version. This can hide pnlAtenaAnnaiSei a
        ' second time after the address rules, which has no further effect.
        If sender.Equals(Setting.User.Instance.LayoutNaiyo) Then

            Select Case Setting.User.Instance.LayoutNaiyo.RptBunruiKbn
                Case Constant.RptBunruiType.DM
                    Me.pnlAtenaAnnaiSei.Visible = False

                Case Else
                    Me.pnlAtenaAnnaiDM.Visible = False
            End Select

        End If

        If sender.Equals(Setting.User.Instance.LayoutNaiyo) Then

            Select Case Setting.User.Instance.LayoutNaiyo.RptBunruiKbn
                ' DM layouts have no content, balance, detail title, color or message sections, so
                ' all of those panels are hidden.
                Case Constant.RptBunruiType.DM
                    Me.pnlNaiyoAnnaiStr.Visible = False
                    Me.pnlZenSei.Visible = False
                    Me.pnlKonSei.Visible = False
                    Me.pnlMeiTitle.Visible = False
                    Me.pnlColor.Visible = False

                    Me.pnlTushinStr.Visible = False
                    Me.pnlImageTushin.Visible = False

                Case Else
                    ' The whole-image panel is hidden for any type other than DM. SeikyuRanKbn
                    ' KonSei hides the previous-balance panel and ZenSei hides the current-balance
                    ' panel; any other value keeps both.
                    Me.pnlImageZentai.Visible = False
                    Select Case Setting.User.Instance.LayoutNaiyo.SeikyuRanKbn
                        Case Constant.SeikyuRanType.KonSei
                            Me.pnlZenSei.Visible = False
                        Case Constant.SeikyuRanType.ZenSei
                            Me.pnlKonSei.Visible = False
                    End Select

                    ' The message setting picks which message panel remains: None hides both, Text
                    ' keeps only the text, and Image keeps only the image.
                    Select Case Setting.User.Instance.LayoutNaiyo.TushinRanKbn
                        Case Constant.TushinRanType.None
                            '通信なし
                            Me.pnlTushinStr.Visible = False
                            Me.pnlImageTushin.Visible = False
                        Case Constant.TushinRanType.Text
                            '通信文
                            Me.pnlImageTushin.Visible = False
                        Case Constant.TushinRanType.Image
                            '通信画像
                            Me.pnlTushinStr.Visible = False
                    End Select


                    ' Detail titles are hidden for total invoices and for horizontal two-row
                    ' details. For example, Yoko with MeiGyo Two hides them, while a vertical
                    ' layout with two rows keeps them.
                    If Setting.User.Instance.LayoutNaiyo.RptBunruiKbn = Constant.RptBunruiType.GokeiSeikyusho _
                        OrElse (Setting.User.Instance.LayoutNaiyo.DirectionKbn = Constant.DirectionType.Yoko _
                        AndAlso Setting.User.Instance.LayoutNaiyo.MeiGyoKbn = Constant.MeiGyoType.Two) Then
                        '合計請求書 又は 横 ２行のとき
                        Me.pnlMeiTitle.Visible = False
                    End If

            End Select

        End If

        If sender.Equals(Setting.User.Instance.LayoutNaiyo) Then

            Select Case Setting.User.Instance.LayoutNaiyo.RptBunruiKbn
                Case Constant.RptBunruiType.DM
                    ' DM removes the filter tab entirely rather than hiding controls on it, while
                    ' total invoices keep the tab and hide only the detail-suppression checkbox
                    ' and its label.
                    Me.TabControl1.TabPages.Remove(Me.tpFilter)
                Case Constant.RptBunruiType.GokeiSeikyusho
                    Me.chkNotPrn_Meisai.Visible = False
                    Me.lblNotPrn_Meisai.Visible = False
            End Select

        End If


        If sender.Equals(Me.cboSeikyuNoAlignKbn) Then

            ' The fill-character combo is enabled only for Right or Center alignment; any other
            ' alignment disables it. For example, choosing Right enables it so that a padding
            ' character can be picked.
            Select Case DirectCast(Me.cboSeikyuNoAlignKbn.SelectedItem, Constant.HorizontalTextAlignType)
                Case Constant.HorizontalTextAlignType.Right, Constant.HorizontalTextAlignType.Center
                    Me.cboSeikyuNoFillCharKbn.Enabled = True
                Case Else
                    Me.cboSeikyuNoFillCharKbn.Enabled = False
            End Select

        End If

        If sender.Equals(Me.cboDenNoAlignKbn) Then

            ' Applies the same Right or Center rule to the slip number's fill-character combo.
            Select Case DirectCast(Me.cboDenNoAlignKbn.SelectedItem, Constant.HorizontalTextAlignType)
                Case Constant.HorizontalTextAlignType.Right, Constant.HorizontalTextAlignType.Center
                    Me.cboDenNoFillCharKbn.Enabled = True
                Case Else
                    Me.cboDenNoFillCharKbn.Enabled = False
            End Select

        End If


    End Sub

#End Region

End Class
