Partial Class FrmNaviSetting
    Inherits LibControl.CsForm

    'メモ: プロシージャ 'InitializeComponent' は、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNaviSetting))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpBasic = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtUsrTel = New LibControl.CsTextBox
        Me.CsLabel6 = New LibControl.CsLabel
        Me.txtUsrAddr2 = New LibControl.CsTextBox
        Me.CsLabel5 = New LibControl.CsLabel
        Me.CsLabel7 = New LibControl.CsLabel
        Me.txtUsrAddr1 = New LibControl.CsTextBox
        Me.txtUsrFax = New LibControl.CsTextBox
        Me.CsLabel4 = New LibControl.CsLabel
        Me.txtUsrYubin = New LibControl.CsTextBox
        Me.CsLabel3 = New LibControl.CsLabel
        Me.txtUsrNm2 = New LibControl.CsTextBox
        Me.CsLabel2 = New LibControl.CsLabel
        Me.txtUsrNm1 = New LibControl.CsTextBox
        Me.CsLabel1 = New LibControl.CsLabel
        Me.pnlFurikomiKoza = New System.Windows.Forms.Panel
        Me.txtFurikomiKozaInfo = New LibControl.CsTextBox
        Me.CsLabel11 = New LibControl.CsLabel
        Me.pnlUsrSeal = New System.Windows.Forms.Panel
        Me.cboImageSealZoomKbn = New LibControl.CsComboBox
        Me.txtImageSealPath = New LibControl.CsTextBox
        Me.cmdImageSealPath = New LibControl.CsButton
        Me.CsLabel12 = New LibControl.CsLabel
        Me.pnlPrnYear = New System.Windows.Forms.Panel
        Me.cboPrnYear = New LibControl.CsComboBox
        Me.CsLabel8 = New LibControl.CsLabel
        Me.pnlSeiNo = New System.Windows.Forms.Panel
        Me.cboSeikyuNoFillCharKbn = New LibControl.CsComboBox
        Me.CsLabel15 = New LibControl.CsLabel
        Me.cboSeikyuNoAlignKbn = New LibControl.CsComboBox
        Me.CsLabel14 = New LibControl.CsLabel
        Me.nudSeikyuNoKetaSuu = New LibControl.CsNumericUpDown
        Me.CsLabel13 = New LibControl.CsLabel
        Me.pnlDenNo = New System.Windows.Forms.Panel
        Me.cboDenNoFillCharKbn = New LibControl.CsComboBox
        Me.CsLabel17 = New LibControl.CsLabel
        Me.CsLabel16 = New LibControl.CsLabel
        Me.CsLabel18 = New LibControl.CsLabel
        Me.cboDenNoAlignKbn = New LibControl.CsComboBox
        Me.nudDenNoKetaSuu = New LibControl.CsNumericUpDown
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtUsrTorokuNo = New LibControl.CsTextBox
        Me.CsLabel36 = New LibControl.CsLabel
        Me.tpAtena = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkPrintTantoYaku = New LibControl.CsCheckBox
        Me.chkPrintBusho1 = New LibControl.CsCheckBox
        Me.chkPrintBusho2 = New LibControl.CsCheckBox
        Me.chkPrintTanto = New LibControl.CsCheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CsLabel19 = New LibControl.CsLabel
        Me.txtPostStr = New LibControl.CsTextBox
        Me.pnlAtenaAnnaiSei = New System.Windows.Forms.Panel
        Me.cboAtenaAnnaiStrAlignKbnSei = New LibControl.CsComboBox
        Me.txtAtenaAnnaiStrSei = New LibControl.CsTextBox
        Me.CsLabel9 = New LibControl.CsLabel
        Me.CsLabel20 = New LibControl.CsLabel
        Me.pnlAtenaAnnaiDM = New System.Windows.Forms.Panel
        Me.cboAtenaAnnaiStrAlignKbnDM = New LibControl.CsComboBox
        Me.txtAtenaAnnaiStrDM = New LibControl.CsTextBox
        Me.CsLabel10 = New LibControl.CsLabel
        Me.CsLabel34 = New LibControl.CsLabel
        Me.pnlImageJisha = New System.Windows.Forms.Panel
        Me.cboImageJishaZoomKbn = New LibControl.CsComboBox
        Me.txtImageJishaPath = New LibControl.CsTextBox
        Me.CsLabel21 = New LibControl.CsLabel
        Me.cmdImageJisha = New LibControl.CsButton
        Me.pnlImageSecret = New System.Windows.Forms.Panel
        Me.cmdImageSecret = New LibControl.CsButton
        Me.txtImageSecretPath = New LibControl.CsTextBox
        Me.cboImageSecretZoomKbn = New LibControl.CsComboBox
        Me.CsLabel22 = New LibControl.CsLabel
        Me.tpNaiyo = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlNaiyoAnnaiStr = New System.Windows.Forms.Panel
        Me.txtNaiyoAnnaiStr = New LibControl.CsTextBox
        Me.CsLabel32 = New LibControl.CsLabel
        Me.pnlZenSei = New System.Windows.Forms.Panel
        Me.cmdClearZenSei = New LibControl.CsButton
        Me.CsLabel23 = New LibControl.CsLabel
        Me.CsTextBox7 = New LibControl.CsTextBox
        Me.CsTextBox6 = New LibControl.CsTextBox
        Me.CsTextBox5 = New LibControl.CsTextBox
        Me.CsTextBox4 = New LibControl.CsTextBox
        Me.CsTextBox3 = New LibControl.CsTextBox
        Me.CsTextBox2 = New LibControl.CsTextBox
        Me.CsTextBox1 = New LibControl.CsTextBox
        Me.txtTitleKonSeiKin = New LibControl.CsTextBox
        Me.txtTitleZeiKin = New LibControl.CsTextBox
        Me.txtTitleUriKin = New LibControl.CsTextBox
        Me.txtTitleKuriKin = New LibControl.CsTextBox
        Me.txtTitleChoseiKin = New LibControl.CsTextBox
        Me.txtTitleNyukin = New LibControl.CsTextBox
        Me.txtTitleZenSeiKin = New LibControl.CsTextBox
        Me.chkPrnTitleKonSeiKin = New LibControl.CsCheckBox
        Me.chkPrnTitleZeiKin = New LibControl.CsCheckBox
        Me.chkPrnTitleUriKin = New LibControl.CsCheckBox
        Me.chkPrnTitleKuriKin = New LibControl.CsCheckBox
        Me.chkPrnTitleChoseiKin = New LibControl.CsCheckBox
        Me.chkPrnTitleNyukin = New LibControl.CsCheckBox
        Me.chkPrnTitleZenSeiKin = New LibControl.CsCheckBox
        Me.pnlKonSei = New System.Windows.Forms.Panel
        Me.cmdClearKonSei = New LibControl.CsButton
        Me.CsLabel33 = New LibControl.CsLabel
        Me.CsTextBox8 = New LibControl.CsTextBox
        Me.txtTitleOnlyKonSeiKin = New LibControl.CsTextBox
        Me.pnlMeiTitle = New System.Windows.Forms.Panel
        Me.CsLabel37 = New LibControl.CsLabel
        Me.cmdClearMeiTitle = New LibControl.CsButton
        Me.CsLabel35 = New LibControl.CsLabel
        Me.CsTextBox9 = New LibControl.CsTextBox
        Me.CsTextBox10 = New LibControl.CsTextBox
        Me.CsTextBox11 = New LibControl.CsTextBox
        Me.CsTextBox12 = New LibControl.CsTextBox
        Me.CsTextBox13 = New LibControl.CsTextBox
        Me.CsTextBox14 = New LibControl.CsTextBox
        Me.CsTextBox15 = New LibControl.CsTextBox
        Me.txtMeiTitleUriage = New LibControl.CsTextBox
        Me.txtMeiTitleTanka = New LibControl.CsTextBox
        Me.txtMeiTitleTani = New LibControl.CsTextBox
        Me.txtMeiTitleSuu = New LibControl.CsTextBox
        Me.txtMeiTitleHinNm = New LibControl.CsTextBox
        Me.txtMeiTitleDenNo = New LibControl.CsTextBox
        Me.txtMeiTitleDate = New LibControl.CsTextBox
        Me.pnlColor = New System.Windows.Forms.Panel
        Me.pnlLineColor = New System.Windows.Forms.Panel
        Me.pnlAlternateBackColor = New System.Windows.Forms.Panel
        Me.pnlHeaderBackColor = New System.Windows.Forms.Panel
        Me.pnlHeaderForeColor = New System.Windows.Forms.Panel
        Me.cmdLineColor = New LibControl.CsButton
        Me.cmdAlternateBackColor = New LibControl.CsButton
        Me.cmdHeaderBackColor = New LibControl.CsButton
        Me.cmdHeaderForeColor = New LibControl.CsButton
        Me.CsLabel28 = New LibControl.CsLabel
        Me.CsLabel27 = New LibControl.CsLabel
        Me.CsLabel26 = New LibControl.CsLabel
        Me.CsLabel25 = New LibControl.CsLabel
        Me.CsLabel24 = New LibControl.CsLabel
        Me.cboColorPattern = New LibControl.CsColorComboBox
        Me.pnlTushinStr = New System.Windows.Forms.Panel
        Me.CsLabel29 = New LibControl.CsLabel
        Me.txtTushinStr = New LibControl.CsTextBox
        Me.pnlImageTushin = New System.Windows.Forms.Panel
        Me.cboImageTushinZoomKbn = New LibControl.CsComboBox
        Me.CsLabel30 = New LibControl.CsLabel
        Me.txtImageTushinPath = New LibControl.CsTextBox
        Me.cmdImageTushin = New LibControl.CsButton
        Me.pnlImageZentai = New System.Windows.Forms.Panel
        Me.cboImageZentaiZoomKbn = New LibControl.CsComboBox
        Me.CsLabel31 = New LibControl.CsLabel
        Me.txtImageZentaiPath = New LibControl.CsTextBox
        Me.cmdImageZentai = New LibControl.CsButton
        Me.tpFilter = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblNotPrn_Meisai = New LibControl.CsLabel
        Me.chkNotPrn_Meisai = New LibControl.CsCheckBox
        Me.chkNotPrn_AllZero = New LibControl.CsCheckBox
        Me.chkNotPrn_Zero = New LibControl.CsCheckBox
        Me.chkNotPrn_Minus = New LibControl.CsCheckBox
        Me.cmdCustom = New LibControl.CsButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdNext = New LibControl.CsButton
        Me.cmdTestPrint = New LibControl.CsButton
        Me.Label34 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tpBasic.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlFurikomiKoza.SuspendLayout()
        Me.pnlUsrSeal.SuspendLayout()
        Me.pnlPrnYear.SuspendLayout()
        Me.pnlSeiNo.SuspendLayout()
        CType(Me.nudSeikyuNoKetaSuu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDenNo.SuspendLayout()
        CType(Me.nudDenNoKetaSuu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.tpAtena.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlAtenaAnnaiSei.SuspendLayout()
        Me.pnlAtenaAnnaiDM.SuspendLayout()
        Me.pnlImageJisha.SuspendLayout()
        Me.pnlImageSecret.SuspendLayout()
        Me.tpNaiyo.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pnlNaiyoAnnaiStr.SuspendLayout()
        Me.pnlZenSei.SuspendLayout()
        Me.pnlKonSei.SuspendLayout()
        Me.pnlMeiTitle.SuspendLayout()
        Me.pnlColor.SuspendLayout()
        Me.pnlTushinStr.SuspendLayout()
        Me.pnlImageTushin.SuspendLayout()
        Me.pnlImageZentai.SuspendLayout()
        Me.tpFilter.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpBasic)
        Me.TabControl1.Controls.Add(Me.tpAtena)
        Me.TabControl1.Controls.Add(Me.tpNaiyo)
        Me.TabControl1.Controls.Add(Me.tpFilter)
        Me.TabControl1.Location = New System.Drawing.Point(20, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 2
        Me.TabControl1.Size = New System.Drawing.Size(947, 534)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.Text = "TabControl3"
        '
        'tpBasic
        '
        Me.tpBasic.BackColor = System.Drawing.Color.Azure
        Me.tpBasic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpBasic.Controls.Add(Me.FlowLayoutPanel3)
        Me.tpBasic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpBasic.Location = New System.Drawing.Point(4, 25)
        Me.tpBasic.Name = "tpBasic"
        Me.tpBasic.Size = New System.Drawing.Size(939, 505)
        Me.tpBasic.TabIndex = 0
        Me.tpBasic.Text = "基本情報"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel3.Controls.Add(Me.pnlFurikomiKoza)
        Me.FlowLayoutPanel3.Controls.Add(Me.pnlUsrSeal)
        Me.FlowLayoutPanel3.Controls.Add(Me.pnlPrnYear)
        Me.FlowLayoutPanel3.Controls.Add(Me.pnlSeiNo)
        Me.FlowLayoutPanel3.Controls.Add(Me.pnlDenNo)
        Me.FlowLayoutPanel3.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 12)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(939, 492)
        Me.FlowLayoutPanel3.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtUsrTel)
        Me.Panel5.Controls.Add(Me.CsLabel6)
        Me.Panel5.Controls.Add(Me.txtUsrAddr2)
        Me.Panel5.Controls.Add(Me.CsLabel5)
        Me.Panel5.Controls.Add(Me.CsLabel7)
        Me.Panel5.Controls.Add(Me.txtUsrAddr1)
        Me.Panel5.Controls.Add(Me.txtUsrFax)
        Me.Panel5.Controls.Add(Me.CsLabel4)
        Me.Panel5.Controls.Add(Me.txtUsrYubin)
        Me.Panel5.Controls.Add(Me.CsLabel3)
        Me.Panel5.Controls.Add(Me.txtUsrNm2)
        Me.Panel5.Controls.Add(Me.CsLabel2)
        Me.Panel5.Controls.Add(Me.txtUsrNm1)
        Me.Panel5.Controls.Add(Me.CsLabel1)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(927, 168)
        Me.Panel5.TabIndex = 1
        '
        'txtUsrTel
        '
        Me.txtUsrTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUsrTel.IsEnterToNextControl = True
        Me.txtUsrTel.Location = New System.Drawing.Point(103, 143)
        Me.txtUsrTel.MaxByteLength = 15
        Me.txtUsrTel.Name = "txtUsrTel"
        Me.txtUsrTel.Size = New System.Drawing.Size(142, 22)
        Me.txtUsrTel.TabIndex = 11
        '
        'CsLabel6
        '
        Me.CsLabel6.AutoSize = True
        Me.CsLabel6.Location = New System.Drawing.Point(10, 146)
        Me.CsLabel6.Name = "CsLabel6"
        Me.CsLabel6.Size = New System.Drawing.Size(47, 15)
        Me.CsLabel6.TabIndex = 10
        Me.CsLabel6.Text = "TEL："
        '
        'txtUsrAddr2
        '
        Me.txtUsrAddr2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUsrAddr2.IsEnterToNextControl = True
        Me.txtUsrAddr2.Location = New System.Drawing.Point(103, 115)
        Me.txtUsrAddr2.MaxByteLength = 40
        Me.txtUsrAddr2.Name = "txtUsrAddr2"
        Me.txtUsrAddr2.Size = New System.Drawing.Size(342, 22)
        Me.txtUsrAddr2.TabIndex = 9
        '
        'CsLabel5
        '
        Me.CsLabel5.AutoSize = True
        Me.CsLabel5.Location = New System.Drawing.Point(10, 118)
        Me.CsLabel5.Name = "CsLabel5"
        Me.CsLabel5.Size = New System.Drawing.Size(63, 15)
        Me.CsLabel5.TabIndex = 8
        Me.CsLabel5.Text = "住所２:"
        '
        'CsLabel7
        '
        Me.CsLabel7.AutoSize = True
        Me.CsLabel7.Location = New System.Drawing.Point(269, 146)
        Me.CsLabel7.Name = "CsLabel7"
        Me.CsLabel7.Size = New System.Drawing.Size(47, 15)
        Me.CsLabel7.TabIndex = 12
        Me.CsLabel7.Text = "FAX："
        '
        'txtUsrAddr1
        '
        Me.txtUsrAddr1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUsrAddr1.IsEnterToNextControl = True
        Me.txtUsrAddr1.Location = New System.Drawing.Point(103, 87)
        Me.txtUsrAddr1.MaxByteLength = 40
        Me.txtUsrAddr1.Name = "txtUsrAddr1"
        Me.txtUsrAddr1.Size = New System.Drawing.Size(342, 22)
        Me.txtUsrAddr1.TabIndex = 7
        '
        'txtUsrFax
        '
        Me.txtUsrFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUsrFax.IsEnterToNextControl = True
        Me.txtUsrFax.Location = New System.Drawing.Point(322, 143)
        Me.txtUsrFax.MaxByteLength = 15
        Me.txtUsrFax.Name = "txtUsrFax"
        Me.txtUsrFax.Size = New System.Drawing.Size(142, 22)
        Me.txtUsrFax.TabIndex = 13
        '
        'CsLabel4
        '
        Me.CsLabel4.AutoSize = True
        Me.CsLabel4.Location = New System.Drawing.Point(10, 90)
        Me.CsLabel4.Name = "CsLabel4"
        Me.CsLabel4.Size = New System.Drawing.Size(63, 15)
        Me.CsLabel4.TabIndex = 6
        Me.CsLabel4.Text = "住所１:"
        '
        'txtUsrYubin
        '
        Me.txtUsrYubin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUsrYubin.IsEnterToNextControl = True
        Me.txtUsrYubin.Location = New System.Drawing.Point(103, 59)
        Me.txtUsrYubin.MaxByteLength = 8
        Me.txtUsrYubin.Name = "txtUsrYubin"
        Me.txtUsrYubin.Size = New System.Drawing.Size(88, 22)
        Me.txtUsrYubin.TabIndex = 5
        '
        'CsLabel3
        '
        Me.CsLabel3.AutoSize = True
        Me.CsLabel3.Location = New System.Drawing.Point(10, 62)
        Me.CsLabel3.Name = "CsLabel3"
        Me.CsLabel3.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel3.TabIndex = 4
        Me.CsLabel3.Text = "郵便番号："
        '
        'txtUsrNm2
        '
        Me.txtUsrNm2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUsrNm2.IsEnterToNextControl = True
        Me.txtUsrNm2.Location = New System.Drawing.Point(103, 31)
        Me.txtUsrNm2.MaxByteLength = 40
        Me.txtUsrNm2.Name = "txtUsrNm2"
        Me.txtUsrNm2.Size = New System.Drawing.Size(342, 22)
        Me.txtUsrNm2.TabIndex = 3
        '
        'CsLabel2
        '
        Me.CsLabel2.AutoSize = True
        Me.CsLabel2.Location = New System.Drawing.Point(10, 34)
        Me.CsLabel2.Name = "CsLabel2"
        Me.CsLabel2.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel2.TabIndex = 2
        Me.CsLabel2.Text = "自社名２："
        '
        'txtUsrNm1
        '
        Me.txtUsrNm1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUsrNm1.IsEnterToNextControl = True
        Me.txtUsrNm1.Location = New System.Drawing.Point(103, 3)
        Me.txtUsrNm1.MaxByteLength = 40
        Me.txtUsrNm1.Name = "txtUsrNm1"
        Me.txtUsrNm1.Size = New System.Drawing.Size(342, 22)
        Me.txtUsrNm1.TabIndex = 1
        Me.txtUsrNm1.Text = "見本商事株式会社２３４５６７８９０あ"
        '
        'CsLabel1
        '
        Me.CsLabel1.AutoSize = True
        Me.CsLabel1.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel1.Name = "CsLabel1"
        Me.CsLabel1.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel1.TabIndex = 0
        Me.CsLabel1.Text = "自社名１："
        '
        'pnlFurikomiKoza
        '
        Me.pnlFurikomiKoza.Controls.Add(Me.txtFurikomiKozaInfo)
        Me.pnlFurikomiKoza.Controls.Add(Me.CsLabel11)
        Me.pnlFurikomiKoza.Location = New System.Drawing.Point(0, 168)
        Me.pnlFurikomiKoza.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlFurikomiKoza.Name = "pnlFurikomiKoza"
        Me.pnlFurikomiKoza.Size = New System.Drawing.Size(927, 28)
        Me.pnlFurikomiKoza.TabIndex = 2
        '
        'txtFurikomiKozaInfo
        '
        Me.txtFurikomiKozaInfo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFurikomiKozaInfo.IsEnterToNextControl = True
        Me.txtFurikomiKozaInfo.Location = New System.Drawing.Point(135, 3)
        Me.txtFurikomiKozaInfo.MaxByteLength = 50
        Me.txtFurikomiKozaInfo.Name = "txtFurikomiKozaInfo"
        Me.txtFurikomiKozaInfo.Size = New System.Drawing.Size(422, 22)
        Me.txtFurikomiKozaInfo.TabIndex = 1
        Me.txtFurikomiKozaInfo.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５あ"
        '
        'CsLabel11
        '
        Me.CsLabel11.AutoSize = True
        Me.CsLabel11.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel11.Name = "CsLabel11"
        Me.CsLabel11.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel11.TabIndex = 0
        Me.CsLabel11.Text = "振込口座情報："
        '
        'pnlUsrSeal
        '
        Me.pnlUsrSeal.Controls.Add(Me.cboImageSealZoomKbn)
        Me.pnlUsrSeal.Controls.Add(Me.txtImageSealPath)
        Me.pnlUsrSeal.Controls.Add(Me.cmdImageSealPath)
        Me.pnlUsrSeal.Controls.Add(Me.CsLabel12)
        Me.pnlUsrSeal.Location = New System.Drawing.Point(0, 196)
        Me.pnlUsrSeal.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlUsrSeal.Name = "pnlUsrSeal"
        Me.pnlUsrSeal.Size = New System.Drawing.Size(930, 28)
        Me.pnlUsrSeal.TabIndex = 3
        '
        'cboImageSealZoomKbn
        '
        Me.cboImageSealZoomKbn.FormattingEnabled = True
        Me.cboImageSealZoomKbn.IsEnterToNextControl = True
        Me.cboImageSealZoomKbn.Location = New System.Drawing.Point(673, 3)
        Me.cboImageSealZoomKbn.Name = "cboImageSealZoomKbn"
        Me.cboImageSealZoomKbn.Size = New System.Drawing.Size(254, 23)
        Me.cboImageSealZoomKbn.TabIndex = 3
        Me.cboImageSealZoomKbn.Text = "拡大・縮小あり(枠に合わせる)**"
        '
        'txtImageSealPath
        '
        Me.txtImageSealPath.IsEnterToNextControl = True
        Me.txtImageSealPath.Location = New System.Drawing.Point(135, 3)
        Me.txtImageSealPath.Name = "txtImageSealPath"
        Me.txtImageSealPath.Size = New System.Drawing.Size(532, 22)
        Me.txtImageSealPath.TabIndex = 2
        '
        'cmdImageSealPath
        '
        Me.cmdImageSealPath.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdImageSealPath.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdImageSealPath.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdImageSealPath.Image = CType(resources.GetObject("cmdImageSealPath.Image"), System.Drawing.Image)
        Me.cmdImageSealPath.Location = New System.Drawing.Point(107, 3)
        Me.cmdImageSealPath.Name = "cmdImageSealPath"
        Me.cmdImageSealPath.Size = New System.Drawing.Size(22, 22)
        Me.cmdImageSealPath.TabIndex = 1
        Me.cmdImageSealPath.UseVisualStyleBackColor = True
        '
        'CsLabel12
        '
        Me.CsLabel12.AutoSize = True
        Me.CsLabel12.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel12.Name = "CsLabel12"
        Me.CsLabel12.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel12.TabIndex = 0
        Me.CsLabel12.Text = "社印画像："
        '
        'pnlPrnYear
        '
        Me.pnlPrnYear.Controls.Add(Me.cboPrnYear)
        Me.pnlPrnYear.Controls.Add(Me.CsLabel8)
        Me.pnlPrnYear.Location = New System.Drawing.Point(0, 224)
        Me.pnlPrnYear.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlPrnYear.Name = "pnlPrnYear"
        Me.pnlPrnYear.Size = New System.Drawing.Size(927, 28)
        Me.pnlPrnYear.TabIndex = 4
        '
        'cboPrnYear
        '
        Me.cboPrnYear.FormattingEnabled = True
        Me.cboPrnYear.IsEnterToNextControl = True
        Me.cboPrnYear.Location = New System.Drawing.Point(135, 3)
        Me.cboPrnYear.Name = "cboPrnYear"
        Me.cboPrnYear.Size = New System.Drawing.Size(128, 23)
        Me.cboPrnYear.TabIndex = 1
        Me.cboPrnYear.Text = "西暦(年4桁)あ*"
        '
        'CsLabel8
        '
        Me.CsLabel8.AutoSize = True
        Me.CsLabel8.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel8.Name = "CsLabel8"
        Me.CsLabel8.Size = New System.Drawing.Size(103, 15)
        Me.CsLabel8.TabIndex = 0
        Me.CsLabel8.Text = "日付の印刷："
        '
        'pnlSeiNo
        '
        Me.pnlSeiNo.Controls.Add(Me.cboSeikyuNoFillCharKbn)
        Me.pnlSeiNo.Controls.Add(Me.CsLabel15)
        Me.pnlSeiNo.Controls.Add(Me.cboSeikyuNoAlignKbn)
        Me.pnlSeiNo.Controls.Add(Me.CsLabel14)
        Me.pnlSeiNo.Controls.Add(Me.nudSeikyuNoKetaSuu)
        Me.pnlSeiNo.Controls.Add(Me.CsLabel13)
        Me.pnlSeiNo.Location = New System.Drawing.Point(0, 252)
        Me.pnlSeiNo.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSeiNo.Name = "pnlSeiNo"
        Me.pnlSeiNo.Size = New System.Drawing.Size(927, 28)
        Me.pnlSeiNo.TabIndex = 5
        '
        'cboSeikyuNoFillCharKbn
        '
        Me.cboSeikyuNoFillCharKbn.FormattingEnabled = True
        Me.cboSeikyuNoFillCharKbn.IsEnterToNextControl = True
        Me.cboSeikyuNoFillCharKbn.Location = New System.Drawing.Point(700, 3)
        Me.cboSeikyuNoFillCharKbn.Name = "cboSeikyuNoFillCharKbn"
        Me.cboSeikyuNoFillCharKbn.Size = New System.Drawing.Size(150, 23)
        Me.cboSeikyuNoFillCharKbn.TabIndex = 5
        '
        'CsLabel15
        '
        Me.CsLabel15.AutoSize = True
        Me.CsLabel15.Location = New System.Drawing.Point(511, 6)
        Me.CsLabel15.Name = "CsLabel15"
        Me.CsLabel15.Size = New System.Drawing.Size(183, 15)
        Me.CsLabel15.TabIndex = 4
        Me.CsLabel15.Text = "請求書No文字埋め区分："
        '
        'cboSeikyuNoAlignKbn
        '
        Me.cboSeikyuNoAlignKbn.Enabled = False
        Me.cboSeikyuNoAlignKbn.FormattingEnabled = True
        Me.cboSeikyuNoAlignKbn.IsEnterToNextControl = True
        Me.cboSeikyuNoAlignKbn.Location = New System.Drawing.Point(383, 3)
        Me.cboSeikyuNoAlignKbn.Name = "cboSeikyuNoAlignKbn"
        Me.cboSeikyuNoAlignKbn.Size = New System.Drawing.Size(104, 23)
        Me.cboSeikyuNoAlignKbn.TabIndex = 3
        '
        'CsLabel14
        '
        Me.CsLabel14.AutoSize = True
        Me.CsLabel14.Location = New System.Drawing.Point(226, 6)
        Me.CsLabel14.Name = "CsLabel14"
        Me.CsLabel14.Size = New System.Drawing.Size(151, 15)
        Me.CsLabel14.TabIndex = 2
        Me.CsLabel14.Text = "請求書No配置区分："
        '
        'nudSeikyuNoKetaSuu
        '
        Me.nudSeikyuNoKetaSuu.IsEnterToNextControl = True
        Me.nudSeikyuNoKetaSuu.Location = New System.Drawing.Point(135, 3)
        Me.nudSeikyuNoKetaSuu.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudSeikyuNoKetaSuu.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudSeikyuNoKetaSuu.Name = "nudSeikyuNoKetaSuu"
        Me.nudSeikyuNoKetaSuu.Size = New System.Drawing.Size(67, 22)
        Me.nudSeikyuNoKetaSuu.TabIndex = 1
        Me.nudSeikyuNoKetaSuu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSeikyuNoKetaSuu.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'CsLabel13
        '
        Me.CsLabel13.AutoSize = True
        Me.CsLabel13.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel13.Name = "CsLabel13"
        Me.CsLabel13.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel13.TabIndex = 0
        Me.CsLabel13.Text = "請求書No桁数："
        '
        'pnlDenNo
        '
        Me.pnlDenNo.Controls.Add(Me.cboDenNoFillCharKbn)
        Me.pnlDenNo.Controls.Add(Me.CsLabel17)
        Me.pnlDenNo.Controls.Add(Me.CsLabel16)
        Me.pnlDenNo.Controls.Add(Me.CsLabel18)
        Me.pnlDenNo.Controls.Add(Me.cboDenNoAlignKbn)
        Me.pnlDenNo.Controls.Add(Me.nudDenNoKetaSuu)
        Me.pnlDenNo.Location = New System.Drawing.Point(0, 280)
        Me.pnlDenNo.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDenNo.Name = "pnlDenNo"
        Me.pnlDenNo.Size = New System.Drawing.Size(927, 28)
        Me.pnlDenNo.TabIndex = 6
        '
        'cboDenNoFillCharKbn
        '
        Me.cboDenNoFillCharKbn.FormattingEnabled = True
        Me.cboDenNoFillCharKbn.IsEnterToNextControl = True
        Me.cboDenNoFillCharKbn.Location = New System.Drawing.Point(700, 3)
        Me.cboDenNoFillCharKbn.Name = "cboDenNoFillCharKbn"
        Me.cboDenNoFillCharKbn.Size = New System.Drawing.Size(150, 23)
        Me.cboDenNoFillCharKbn.TabIndex = 5
        Me.cboDenNoFillCharKbn.Text = "前スペース埋めあ*"
        '
        'CsLabel17
        '
        Me.CsLabel17.AutoSize = True
        Me.CsLabel17.Location = New System.Drawing.Point(226, 6)
        Me.CsLabel17.Name = "CsLabel17"
        Me.CsLabel17.Size = New System.Drawing.Size(135, 15)
        Me.CsLabel17.TabIndex = 2
        Me.CsLabel17.Text = "伝票No配置区分："
        '
        'CsLabel16
        '
        Me.CsLabel16.AutoSize = True
        Me.CsLabel16.Location = New System.Drawing.Point(511, 6)
        Me.CsLabel16.Name = "CsLabel16"
        Me.CsLabel16.Size = New System.Drawing.Size(167, 15)
        Me.CsLabel16.TabIndex = 4
        Me.CsLabel16.Text = "伝票No文字埋め区分："
        '
        'CsLabel18
        '
        Me.CsLabel18.AutoSize = True
        Me.CsLabel18.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel18.Name = "CsLabel18"
        Me.CsLabel18.Size = New System.Drawing.Size(103, 15)
        Me.CsLabel18.TabIndex = 0
        Me.CsLabel18.Text = "伝票No桁数："
        '
        'cboDenNoAlignKbn
        '
        Me.cboDenNoAlignKbn.FormattingEnabled = True
        Me.cboDenNoAlignKbn.IsEnterToNextControl = True
        Me.cboDenNoAlignKbn.Location = New System.Drawing.Point(383, 3)
        Me.cboDenNoAlignKbn.Name = "cboDenNoAlignKbn"
        Me.cboDenNoAlignKbn.Size = New System.Drawing.Size(104, 23)
        Me.cboDenNoAlignKbn.TabIndex = 3
        Me.cboDenNoAlignKbn.Text = "中央寄せあ*"
        '
        'nudDenNoKetaSuu
        '
        Me.nudDenNoKetaSuu.IsEnterToNextControl = True
        Me.nudDenNoKetaSuu.Location = New System.Drawing.Point(135, 3)
        Me.nudDenNoKetaSuu.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudDenNoKetaSuu.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudDenNoKetaSuu.Name = "nudDenNoKetaSuu"
        Me.nudDenNoKetaSuu.Size = New System.Drawing.Size(67, 22)
        Me.nudDenNoKetaSuu.TabIndex = 1
        Me.nudDenNoKetaSuu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDenNoKetaSuu.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtUsrTorokuNo)
        Me.Panel6.Controls.Add(Me.CsLabel36)
        Me.Panel6.Location = New System.Drawing.Point(0, 308)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(927, 28)
        Me.Panel6.TabIndex = 7
        '
        'txtUsrTorokuNo
        '
        Me.txtUsrTorokuNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUsrTorokuNo.IsEnterToNextControl = True
        Me.txtUsrTorokuNo.Location = New System.Drawing.Point(135, 3)
        Me.txtUsrTorokuNo.MaxByteLength = 20
        Me.txtUsrTorokuNo.Name = "txtUsrTorokuNo"
        Me.txtUsrTorokuNo.Size = New System.Drawing.Size(182, 22)
        Me.txtUsrTorokuNo.TabIndex = 1
        '
        'CsLabel36
        '
        Me.CsLabel36.AutoSize = True
        Me.CsLabel36.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel36.Name = "CsLabel36"
        Me.CsLabel36.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel36.TabIndex = 0
        Me.CsLabel36.Text = "登録番号："
        '
        'tpAtena
        '
        Me.tpAtena.BackColor = System.Drawing.Color.Azure
        Me.tpAtena.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpAtena.Controls.Add(Me.FlowLayoutPanel2)
        Me.tpAtena.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpAtena.Location = New System.Drawing.Point(4, 25)
        Me.tpAtena.Name = "tpAtena"
        Me.tpAtena.Size = New System.Drawing.Size(939, 505)
        Me.tpAtena.TabIndex = 2
        Me.tpAtena.Text = "宛名面"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlAtenaAnnaiSei)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlAtenaAnnaiDM)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlImageJisha)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlImageSecret)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 12)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(939, 484)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkPrintTantoYaku)
        Me.Panel1.Controls.Add(Me.chkPrintBusho1)
        Me.Panel1.Controls.Add(Me.chkPrintBusho2)
        Me.Panel1.Controls.Add(Me.chkPrintTanto)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(927, 100)
        Me.Panel1.TabIndex = 1
        '
        'chkPrintTantoYaku
        '
        Me.chkPrintTantoYaku.AutoSize = True
        Me.chkPrintTantoYaku.IsEnterToNextControl = True
        Me.chkPrintTantoYaku.Location = New System.Drawing.Point(12, 78)
        Me.chkPrintTantoYaku.Name = "chkPrintTantoYaku"
        Me.chkPrintTantoYaku.Size = New System.Drawing.Size(394, 19)
        Me.chkPrintTantoYaku.TabIndex = 3
        Me.chkPrintTantoYaku.Text = "得意先の担当者の役職が入力されていれば印刷する"
        Me.chkPrintTantoYaku.UseVisualStyleBackColor = True
        '
        'chkPrintBusho1
        '
        Me.chkPrintBusho1.AutoSize = True
        Me.chkPrintBusho1.IsEnterToNextControl = True
        Me.chkPrintBusho1.Location = New System.Drawing.Point(12, 3)
        Me.chkPrintBusho1.Name = "chkPrintBusho1"
        Me.chkPrintBusho1.Size = New System.Drawing.Size(338, 19)
        Me.chkPrintBusho1.TabIndex = 0
        Me.chkPrintBusho1.Text = "得意先の部署1が入力されていれば印刷する"
        Me.chkPrintBusho1.UseVisualStyleBackColor = True
        '
        'chkPrintBusho2
        '
        Me.chkPrintBusho2.AutoSize = True
        Me.chkPrintBusho2.IsEnterToNextControl = True
        Me.chkPrintBusho2.Location = New System.Drawing.Point(12, 28)
        Me.chkPrintBusho2.Name = "chkPrintBusho2"
        Me.chkPrintBusho2.Size = New System.Drawing.Size(338, 19)
        Me.chkPrintBusho2.TabIndex = 1
        Me.chkPrintBusho2.Text = "得意先の部署2が入力されていれば印刷する"
        Me.chkPrintBusho2.UseVisualStyleBackColor = True
        '
        'chkPrintTanto
        '
        Me.chkPrintTanto.AutoSize = True
        Me.chkPrintTanto.IsEnterToNextControl = True
        Me.chkPrintTanto.Location = New System.Drawing.Point(12, 53)
        Me.chkPrintTanto.Name = "chkPrintTanto"
        Me.chkPrintTanto.Size = New System.Drawing.Size(346, 19)
        Me.chkPrintTanto.TabIndex = 2
        Me.chkPrintTanto.Text = "得意先の担当者が入力されていれば印刷する"
        Me.chkPrintTanto.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.CsLabel19)
        Me.Panel4.Controls.Add(Me.txtPostStr)
        Me.Panel4.Location = New System.Drawing.Point(0, 100)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(927, 28)
        Me.Panel4.TabIndex = 2
        '
        'CsLabel19
        '
        Me.CsLabel19.AutoSize = True
        Me.CsLabel19.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel19.Name = "CsLabel19"
        Me.CsLabel19.Size = New System.Drawing.Size(199, 15)
        Me.CsLabel19.TabIndex = 0
        Me.CsLabel19.Text = "郵便はがきを表わす文字："
        '
        'txtPostStr
        '
        Me.txtPostStr.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPostStr.IsEnterToNextControl = True
        Me.txtPostStr.Location = New System.Drawing.Point(215, 3)
        Me.txtPostStr.MaxByteLength = 20
        Me.txtPostStr.Name = "txtPostStr"
        Me.txtPostStr.Size = New System.Drawing.Size(182, 22)
        Me.txtPostStr.TabIndex = 1
        '
        'pnlAtenaAnnaiSei
        '
        Me.pnlAtenaAnnaiSei.Controls.Add(Me.cboAtenaAnnaiStrAlignKbnSei)
        Me.pnlAtenaAnnaiSei.Controls.Add(Me.txtAtenaAnnaiStrSei)
        Me.pnlAtenaAnnaiSei.Controls.Add(Me.CsLabel9)
        Me.pnlAtenaAnnaiSei.Controls.Add(Me.CsLabel20)
        Me.pnlAtenaAnnaiSei.Location = New System.Drawing.Point(0, 128)
        Me.pnlAtenaAnnaiSei.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlAtenaAnnaiSei.Name = "pnlAtenaAnnaiSei"
        Me.pnlAtenaAnnaiSei.Size = New System.Drawing.Size(927, 73)
        Me.pnlAtenaAnnaiSei.TabIndex = 3
        '
        'cboAtenaAnnaiStrAlignKbnSei
        '
        Me.cboAtenaAnnaiStrAlignKbnSei.FormattingEnabled = True
        Me.cboAtenaAnnaiStrAlignKbnSei.IsEnterToNextControl = True
        Me.cboAtenaAnnaiStrAlignKbnSei.Location = New System.Drawing.Point(215, 47)
        Me.cboAtenaAnnaiStrAlignKbnSei.Name = "cboAtenaAnnaiStrAlignKbnSei"
        Me.cboAtenaAnnaiStrAlignKbnSei.Size = New System.Drawing.Size(104, 23)
        Me.cboAtenaAnnaiStrAlignKbnSei.TabIndex = 3
        '
        'txtAtenaAnnaiStrSei
        '
        Me.txtAtenaAnnaiStrSei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAtenaAnnaiStrSei.Location = New System.Drawing.Point(215, 3)
        Me.txtAtenaAnnaiStrSei.MaxByteLength = 60
        Me.txtAtenaAnnaiStrSei.Multiline = True
        Me.txtAtenaAnnaiStrSei.Name = "txtAtenaAnnaiStrSei"
        Me.txtAtenaAnnaiStrSei.Size = New System.Drawing.Size(488, 38)
        Me.txtAtenaAnnaiStrSei.TabIndex = 1
        '
        'CsLabel9
        '
        Me.CsLabel9.AutoSize = True
        Me.CsLabel9.Location = New System.Drawing.Point(10, 51)
        Me.CsLabel9.Name = "CsLabel9"
        Me.CsLabel9.Size = New System.Drawing.Size(183, 15)
        Me.CsLabel9.TabIndex = 2
        Me.CsLabel9.Text = "宛名面案内文印刷位置："
        '
        'CsLabel20
        '
        Me.CsLabel20.AutoSize = True
        Me.CsLabel20.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel20.Name = "CsLabel20"
        Me.CsLabel20.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel20.TabIndex = 0
        Me.CsLabel20.Text = "宛名面案内文："
        '
        'pnlAtenaAnnaiDM
        '
        Me.pnlAtenaAnnaiDM.Controls.Add(Me.cboAtenaAnnaiStrAlignKbnDM)
        Me.pnlAtenaAnnaiDM.Controls.Add(Me.txtAtenaAnnaiStrDM)
        Me.pnlAtenaAnnaiDM.Controls.Add(Me.CsLabel10)
        Me.pnlAtenaAnnaiDM.Controls.Add(Me.CsLabel34)
        Me.pnlAtenaAnnaiDM.Location = New System.Drawing.Point(0, 201)
        Me.pnlAtenaAnnaiDM.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlAtenaAnnaiDM.Name = "pnlAtenaAnnaiDM"
        Me.pnlAtenaAnnaiDM.Size = New System.Drawing.Size(927, 73)
        Me.pnlAtenaAnnaiDM.TabIndex = 4
        '
        'cboAtenaAnnaiStrAlignKbnDM
        '
        Me.cboAtenaAnnaiStrAlignKbnDM.FormattingEnabled = True
        Me.cboAtenaAnnaiStrAlignKbnDM.IsEnterToNextControl = True
        Me.cboAtenaAnnaiStrAlignKbnDM.Location = New System.Drawing.Point(215, 47)
        Me.cboAtenaAnnaiStrAlignKbnDM.Name = "cboAtenaAnnaiStrAlignKbnDM"
        Me.cboAtenaAnnaiStrAlignKbnDM.Size = New System.Drawing.Size(104, 23)
        Me.cboAtenaAnnaiStrAlignKbnDM.TabIndex = 2
        '
        'txtAtenaAnnaiStrDM
        '
        Me.txtAtenaAnnaiStrDM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAtenaAnnaiStrDM.Location = New System.Drawing.Point(215, 3)
        Me.txtAtenaAnnaiStrDM.MaxByteLength = 60
        Me.txtAtenaAnnaiStrDM.Multiline = True
        Me.txtAtenaAnnaiStrDM.Name = "txtAtenaAnnaiStrDM"
        Me.txtAtenaAnnaiStrDM.Size = New System.Drawing.Size(488, 38)
        Me.txtAtenaAnnaiStrDM.TabIndex = 1
        '
        'CsLabel10
        '
        Me.CsLabel10.AutoSize = True
        Me.CsLabel10.Location = New System.Drawing.Point(10, 51)
        Me.CsLabel10.Name = "CsLabel10"
        Me.CsLabel10.Size = New System.Drawing.Size(183, 15)
        Me.CsLabel10.TabIndex = 2
        Me.CsLabel10.Text = "宛名面案内文印刷位置："
        '
        'CsLabel34
        '
        Me.CsLabel34.AutoSize = True
        Me.CsLabel34.Location = New System.Drawing.Point(10, 9)
        Me.CsLabel34.Name = "CsLabel34"
        Me.CsLabel34.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel34.TabIndex = 0
        Me.CsLabel34.Text = "宛名面案内文："
        '
        'pnlImageJisha
        '
        Me.pnlImageJisha.Controls.Add(Me.cboImageJishaZoomKbn)
        Me.pnlImageJisha.Controls.Add(Me.txtImageJishaPath)
        Me.pnlImageJisha.Controls.Add(Me.CsLabel21)
        Me.pnlImageJisha.Controls.Add(Me.cmdImageJisha)
        Me.pnlImageJisha.Location = New System.Drawing.Point(0, 274)
        Me.pnlImageJisha.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlImageJisha.Name = "pnlImageJisha"
        Me.pnlImageJisha.Size = New System.Drawing.Size(930, 28)
        Me.pnlImageJisha.TabIndex = 5
        '
        'cboImageJishaZoomKbn
        '
        Me.cboImageJishaZoomKbn.FormattingEnabled = True
        Me.cboImageJishaZoomKbn.IsEnterToNextControl = True
        Me.cboImageJishaZoomKbn.Location = New System.Drawing.Point(673, 3)
        Me.cboImageJishaZoomKbn.Name = "cboImageJishaZoomKbn"
        Me.cboImageJishaZoomKbn.Size = New System.Drawing.Size(254, 23)
        Me.cboImageJishaZoomKbn.TabIndex = 3
        '
        'txtImageJishaPath
        '
        Me.txtImageJishaPath.IsEnterToNextControl = True
        Me.txtImageJishaPath.Location = New System.Drawing.Point(195, 3)
        Me.txtImageJishaPath.Name = "txtImageJishaPath"
        Me.txtImageJishaPath.Size = New System.Drawing.Size(472, 22)
        Me.txtImageJishaPath.TabIndex = 2
        '
        'CsLabel21
        '
        Me.CsLabel21.AutoSize = True
        Me.CsLabel21.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel21.Name = "CsLabel21"
        Me.CsLabel21.Size = New System.Drawing.Size(103, 15)
        Me.CsLabel21.TabIndex = 0
        Me.CsLabel21.Text = "自社欄画像："
        '
        'cmdImageJisha
        '
        Me.cmdImageJisha.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdImageJisha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdImageJisha.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdImageJisha.Image = CType(resources.GetObject("cmdImageJisha.Image"), System.Drawing.Image)
        Me.cmdImageJisha.Location = New System.Drawing.Point(167, 3)
        Me.cmdImageJisha.Name = "cmdImageJisha"
        Me.cmdImageJisha.Size = New System.Drawing.Size(22, 22)
        Me.cmdImageJisha.TabIndex = 1
        Me.cmdImageJisha.UseVisualStyleBackColor = True
        '
        'pnlImageSecret
        '
        Me.pnlImageSecret.Controls.Add(Me.cmdImageSecret)
        Me.pnlImageSecret.Controls.Add(Me.txtImageSecretPath)
        Me.pnlImageSecret.Controls.Add(Me.cboImageSecretZoomKbn)
        Me.pnlImageSecret.Controls.Add(Me.CsLabel22)
        Me.pnlImageSecret.Location = New System.Drawing.Point(0, 302)
        Me.pnlImageSecret.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlImageSecret.Name = "pnlImageSecret"
        Me.pnlImageSecret.Size = New System.Drawing.Size(930, 28)
        Me.pnlImageSecret.TabIndex = 6
        '
        'cmdImageSecret
        '
        Me.cmdImageSecret.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdImageSecret.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdImageSecret.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdImageSecret.Image = CType(resources.GetObject("cmdImageSecret.Image"), System.Drawing.Image)
        Me.cmdImageSecret.Location = New System.Drawing.Point(167, 3)
        Me.cmdImageSecret.Name = "cmdImageSecret"
        Me.cmdImageSecret.Size = New System.Drawing.Size(22, 22)
        Me.cmdImageSecret.TabIndex = 1
        Me.cmdImageSecret.UseVisualStyleBackColor = True
        '
        'txtImageSecretPath
        '
        Me.txtImageSecretPath.IsEnterToNextControl = True
        Me.txtImageSecretPath.Location = New System.Drawing.Point(195, 3)
        Me.txtImageSecretPath.Name = "txtImageSecretPath"
        Me.txtImageSecretPath.Size = New System.Drawing.Size(472, 22)
        Me.txtImageSecretPath.TabIndex = 2
        '
        'cboImageSecretZoomKbn
        '
        Me.cboImageSecretZoomKbn.FormattingEnabled = True
        Me.cboImageSecretZoomKbn.IsEnterToNextControl = True
        Me.cboImageSecretZoomKbn.Location = New System.Drawing.Point(673, 3)
        Me.cboImageSecretZoomKbn.Name = "cboImageSecretZoomKbn"
        Me.cboImageSecretZoomKbn.Size = New System.Drawing.Size(254, 23)
        Me.cboImageSecretZoomKbn.TabIndex = 3
        '
        'CsLabel22
        '
        Me.CsLabel22.AutoSize = True
        Me.CsLabel22.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel22.Name = "CsLabel22"
        Me.CsLabel22.Size = New System.Drawing.Size(151, 15)
        Me.CsLabel22.TabIndex = 0
        Me.CsLabel22.Text = "シークレット画像："
        '
        'tpNaiyo
        '
        Me.tpNaiyo.BackColor = System.Drawing.Color.Azure
        Me.tpNaiyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpNaiyo.Controls.Add(Me.FlowLayoutPanel1)
        Me.tpNaiyo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpNaiyo.Location = New System.Drawing.Point(4, 25)
        Me.tpNaiyo.Name = "tpNaiyo"
        Me.tpNaiyo.Size = New System.Drawing.Size(939, 505)
        Me.tpNaiyo.TabIndex = 3
        Me.tpNaiyo.Text = "内容面"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlNaiyoAnnaiStr)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlZenSei)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlKonSei)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlMeiTitle)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlColor)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlTushinStr)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlImageTushin)
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlImageZentai)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 12)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(939, 496)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'pnlNaiyoAnnaiStr
        '
        Me.pnlNaiyoAnnaiStr.Controls.Add(Me.txtNaiyoAnnaiStr)
        Me.pnlNaiyoAnnaiStr.Controls.Add(Me.CsLabel32)
        Me.pnlNaiyoAnnaiStr.Location = New System.Drawing.Point(0, 0)
        Me.pnlNaiyoAnnaiStr.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlNaiyoAnnaiStr.Name = "pnlNaiyoAnnaiStr"
        Me.pnlNaiyoAnnaiStr.Size = New System.Drawing.Size(927, 34)
        Me.pnlNaiyoAnnaiStr.TabIndex = 1
        '
        'txtNaiyoAnnaiStr
        '
        Me.txtNaiyoAnnaiStr.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNaiyoAnnaiStr.IsEnterToNextControl = True
        Me.txtNaiyoAnnaiStr.Location = New System.Drawing.Point(135, 3)
        Me.txtNaiyoAnnaiStr.MaxByteLength = 20
        Me.txtNaiyoAnnaiStr.Name = "txtNaiyoAnnaiStr"
        Me.txtNaiyoAnnaiStr.Size = New System.Drawing.Size(345, 22)
        Me.txtNaiyoAnnaiStr.TabIndex = 1
        '
        'CsLabel32
        '
        Me.CsLabel32.AutoSize = True
        Me.CsLabel32.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel32.Name = "CsLabel32"
        Me.CsLabel32.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel32.TabIndex = 0
        Me.CsLabel32.Text = "内容面案内文："
        '
        'pnlZenSei
        '
        Me.pnlZenSei.Controls.Add(Me.cmdClearZenSei)
        Me.pnlZenSei.Controls.Add(Me.CsLabel23)
        Me.pnlZenSei.Controls.Add(Me.CsTextBox7)
        Me.pnlZenSei.Controls.Add(Me.CsTextBox6)
        Me.pnlZenSei.Controls.Add(Me.CsTextBox5)
        Me.pnlZenSei.Controls.Add(Me.CsTextBox4)
        Me.pnlZenSei.Controls.Add(Me.CsTextBox3)
        Me.pnlZenSei.Controls.Add(Me.CsTextBox2)
        Me.pnlZenSei.Controls.Add(Me.CsTextBox1)
        Me.pnlZenSei.Controls.Add(Me.txtTitleKonSeiKin)
        Me.pnlZenSei.Controls.Add(Me.txtTitleZeiKin)
        Me.pnlZenSei.Controls.Add(Me.txtTitleUriKin)
        Me.pnlZenSei.Controls.Add(Me.txtTitleKuriKin)
        Me.pnlZenSei.Controls.Add(Me.txtTitleChoseiKin)
        Me.pnlZenSei.Controls.Add(Me.txtTitleNyukin)
        Me.pnlZenSei.Controls.Add(Me.txtTitleZenSeiKin)
        Me.pnlZenSei.Controls.Add(Me.chkPrnTitleKonSeiKin)
        Me.pnlZenSei.Controls.Add(Me.chkPrnTitleZeiKin)
        Me.pnlZenSei.Controls.Add(Me.chkPrnTitleUriKin)
        Me.pnlZenSei.Controls.Add(Me.chkPrnTitleKuriKin)
        Me.pnlZenSei.Controls.Add(Me.chkPrnTitleChoseiKin)
        Me.pnlZenSei.Controls.Add(Me.chkPrnTitleNyukin)
        Me.pnlZenSei.Controls.Add(Me.chkPrnTitleZenSeiKin)
        Me.pnlZenSei.Location = New System.Drawing.Point(0, 34)
        Me.pnlZenSei.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlZenSei.Name = "pnlZenSei"
        Me.pnlZenSei.Size = New System.Drawing.Size(927, 104)
        Me.pnlZenSei.TabIndex = 2
        '
        'cmdClearZenSei
        '
        Me.cmdClearZenSei.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearZenSei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClearZenSei.Location = New System.Drawing.Point(327, 2)
        Me.cmdClearZenSei.Name = "cmdClearZenSei"
        Me.cmdClearZenSei.Size = New System.Drawing.Size(168, 23)
        Me.cmdClearZenSei.TabIndex = 22
        Me.cmdClearZenSei.TabStop = False
        Me.cmdClearZenSei.Text = "見出しを初期値に戻す"
        Me.cmdClearZenSei.UseVisualStyleBackColor = False
        '
        'CsLabel23
        '
        Me.CsLabel23.AutoSize = True
        Me.CsLabel23.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel23.Name = "CsLabel23"
        Me.CsLabel23.Size = New System.Drawing.Size(311, 15)
        Me.CsLabel23.TabIndex = 0
        Me.CsLabel23.Text = "請求金額情報の見出しを編集して下さい。"
        '
        'CsTextBox7
        '
        Me.CsTextBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox7.Enabled = False
        Me.CsTextBox7.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox7.Location = New System.Drawing.Point(774, 73)
        Me.CsTextBox7.Name = "CsTextBox7"
        Me.CsTextBox7.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox7.TabIndex = 21
        Me.CsTextBox7.Text = "10,000"
        Me.CsTextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox6
        '
        Me.CsTextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox6.Enabled = False
        Me.CsTextBox6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox6.Location = New System.Drawing.Point(647, 73)
        Me.CsTextBox6.Name = "CsTextBox6"
        Me.CsTextBox6.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox6.TabIndex = 20
        Me.CsTextBox6.Text = "500"
        Me.CsTextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox5
        '
        Me.CsTextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox5.Enabled = False
        Me.CsTextBox5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox5.Location = New System.Drawing.Point(520, 73)
        Me.CsTextBox5.Name = "CsTextBox5"
        Me.CsTextBox5.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox5.TabIndex = 19
        Me.CsTextBox5.Text = "10,000"
        Me.CsTextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox4
        '
        Me.CsTextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox4.Enabled = False
        Me.CsTextBox4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox4.Location = New System.Drawing.Point(393, 73)
        Me.CsTextBox4.Name = "CsTextBox4"
        Me.CsTextBox4.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox4.TabIndex = 18
        Me.CsTextBox4.Text = "0"
        Me.CsTextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox3
        '
        Me.CsTextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox3.Enabled = False
        Me.CsTextBox3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox3.Location = New System.Drawing.Point(266, 73)
        Me.CsTextBox3.Name = "CsTextBox3"
        Me.CsTextBox3.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox3.TabIndex = 17
        Me.CsTextBox3.Text = "630"
        Me.CsTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox2
        '
        Me.CsTextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox2.Enabled = False
        Me.CsTextBox2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox2.Location = New System.Drawing.Point(139, 73)
        Me.CsTextBox2.Name = "CsTextBox2"
        Me.CsTextBox2.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox2.TabIndex = 16
        Me.CsTextBox2.Text = "9,370"
        Me.CsTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox1
        '
        Me.CsTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox1.Enabled = False
        Me.CsTextBox1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox1.Location = New System.Drawing.Point(12, 73)
        Me.CsTextBox1.Name = "CsTextBox1"
        Me.CsTextBox1.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox1.TabIndex = 15
        Me.CsTextBox1.Text = "10,000"
        Me.CsTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTitleKonSeiKin
        '
        Me.txtTitleKonSeiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleKonSeiKin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleKonSeiKin.IsEnterToNextControl = True
        Me.txtTitleKonSeiKin.Location = New System.Drawing.Point(774, 52)
        Me.txtTitleKonSeiKin.MaxByteLength = 12
        Me.txtTitleKonSeiKin.Name = "txtTitleKonSeiKin"
        Me.txtTitleKonSeiKin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleKonSeiKin.TabIndex = 14
        Me.txtTitleKonSeiKin.Text = "今回御請求額"
        Me.txtTitleKonSeiKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitleZeiKin
        '
        Me.txtTitleZeiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleZeiKin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleZeiKin.IsEnterToNextControl = True
        Me.txtTitleZeiKin.Location = New System.Drawing.Point(647, 52)
        Me.txtTitleZeiKin.MaxByteLength = 12
        Me.txtTitleZeiKin.Name = "txtTitleZeiKin"
        Me.txtTitleZeiKin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleZeiKin.TabIndex = 12
        Me.txtTitleZeiKin.Text = "内消費税額"
        Me.txtTitleZeiKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitleUriKin
        '
        Me.txtTitleUriKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleUriKin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleUriKin.IsEnterToNextControl = True
        Me.txtTitleUriKin.Location = New System.Drawing.Point(520, 52)
        Me.txtTitleUriKin.MaxByteLength = 12
        Me.txtTitleUriKin.Name = "txtTitleUriKin"
        Me.txtTitleUriKin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleUriKin.TabIndex = 10
        Me.txtTitleUriKin.Text = "御買上額"
        Me.txtTitleUriKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitleKuriKin
        '
        Me.txtTitleKuriKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleKuriKin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleKuriKin.IsEnterToNextControl = True
        Me.txtTitleKuriKin.Location = New System.Drawing.Point(393, 52)
        Me.txtTitleKuriKin.MaxByteLength = 12
        Me.txtTitleKuriKin.Name = "txtTitleKuriKin"
        Me.txtTitleKuriKin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleKuriKin.TabIndex = 8
        Me.txtTitleKuriKin.Text = "繰越金額"
        Me.txtTitleKuriKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitleChoseiKin
        '
        Me.txtTitleChoseiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleChoseiKin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleChoseiKin.IsEnterToNextControl = True
        Me.txtTitleChoseiKin.Location = New System.Drawing.Point(266, 52)
        Me.txtTitleChoseiKin.MaxByteLength = 12
        Me.txtTitleChoseiKin.Name = "txtTitleChoseiKin"
        Me.txtTitleChoseiKin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleChoseiKin.TabIndex = 6
        Me.txtTitleChoseiKin.Text = "調整額"
        Me.txtTitleChoseiKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitleNyukin
        '
        Me.txtTitleNyukin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleNyukin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleNyukin.IsEnterToNextControl = True
        Me.txtTitleNyukin.Location = New System.Drawing.Point(139, 52)
        Me.txtTitleNyukin.MaxByteLength = 12
        Me.txtTitleNyukin.Name = "txtTitleNyukin"
        Me.txtTitleNyukin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleNyukin.TabIndex = 4
        Me.txtTitleNyukin.Text = "御入金額"
        Me.txtTitleNyukin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitleZenSeiKin
        '
        Me.txtTitleZenSeiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleZenSeiKin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleZenSeiKin.IsEnterToNextControl = True
        Me.txtTitleZenSeiKin.Location = New System.Drawing.Point(12, 52)
        Me.txtTitleZenSeiKin.MaxByteLength = 12
        Me.txtTitleZenSeiKin.Name = "txtTitleZenSeiKin"
        Me.txtTitleZenSeiKin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleZenSeiKin.TabIndex = 2
        Me.txtTitleZenSeiKin.Text = "前回請求額"
        Me.txtTitleZenSeiKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkPrnTitleKonSeiKin
        '
        Me.chkPrnTitleKonSeiKin.AutoSize = True
        Me.chkPrnTitleKonSeiKin.Enabled = False
        Me.chkPrnTitleKonSeiKin.IsEnterToNextControl = True
        Me.chkPrnTitleKonSeiKin.Location = New System.Drawing.Point(807, 31)
        Me.chkPrnTitleKonSeiKin.Name = "chkPrnTitleKonSeiKin"
        Me.chkPrnTitleKonSeiKin.Size = New System.Drawing.Size(58, 19)
        Me.chkPrnTitleKonSeiKin.TabIndex = 13
        Me.chkPrnTitleKonSeiKin.Text = "印刷"
        Me.chkPrnTitleKonSeiKin.UseVisualStyleBackColor = True
        '
        'chkPrnTitleZeiKin
        '
        Me.chkPrnTitleZeiKin.AutoSize = True
        Me.chkPrnTitleZeiKin.IsEnterToNextControl = True
        Me.chkPrnTitleZeiKin.Location = New System.Drawing.Point(680, 31)
        Me.chkPrnTitleZeiKin.Name = "chkPrnTitleZeiKin"
        Me.chkPrnTitleZeiKin.Size = New System.Drawing.Size(58, 19)
        Me.chkPrnTitleZeiKin.TabIndex = 11
        Me.chkPrnTitleZeiKin.Text = "印刷"
        Me.chkPrnTitleZeiKin.UseVisualStyleBackColor = True
        '
        'chkPrnTitleUriKin
        '
        Me.chkPrnTitleUriKin.AutoSize = True
        Me.chkPrnTitleUriKin.IsEnterToNextControl = True
        Me.chkPrnTitleUriKin.Location = New System.Drawing.Point(553, 31)
        Me.chkPrnTitleUriKin.Name = "chkPrnTitleUriKin"
        Me.chkPrnTitleUriKin.Size = New System.Drawing.Size(58, 19)
        Me.chkPrnTitleUriKin.TabIndex = 9
        Me.chkPrnTitleUriKin.Text = "印刷"
        Me.chkPrnTitleUriKin.UseVisualStyleBackColor = True
        '
        'chkPrnTitleKuriKin
        '
        Me.chkPrnTitleKuriKin.AutoSize = True
        Me.chkPrnTitleKuriKin.IsEnterToNextControl = True
        Me.chkPrnTitleKuriKin.Location = New System.Drawing.Point(426, 31)
        Me.chkPrnTitleKuriKin.Name = "chkPrnTitleKuriKin"
        Me.chkPrnTitleKuriKin.Size = New System.Drawing.Size(58, 19)
        Me.chkPrnTitleKuriKin.TabIndex = 7
        Me.chkPrnTitleKuriKin.Text = "印刷"
        Me.chkPrnTitleKuriKin.UseVisualStyleBackColor = True
        '
        'chkPrnTitleChoseiKin
        '
        Me.chkPrnTitleChoseiKin.AutoSize = True
        Me.chkPrnTitleChoseiKin.IsEnterToNextControl = True
        Me.chkPrnTitleChoseiKin.Location = New System.Drawing.Point(299, 31)
        Me.chkPrnTitleChoseiKin.Name = "chkPrnTitleChoseiKin"
        Me.chkPrnTitleChoseiKin.Size = New System.Drawing.Size(58, 19)
        Me.chkPrnTitleChoseiKin.TabIndex = 5
        Me.chkPrnTitleChoseiKin.Text = "印刷"
        Me.chkPrnTitleChoseiKin.UseVisualStyleBackColor = True
        '
        'chkPrnTitleNyukin
        '
        Me.chkPrnTitleNyukin.AutoSize = True
        Me.chkPrnTitleNyukin.IsEnterToNextControl = True
        Me.chkPrnTitleNyukin.Location = New System.Drawing.Point(172, 31)
        Me.chkPrnTitleNyukin.Name = "chkPrnTitleNyukin"
        Me.chkPrnTitleNyukin.Size = New System.Drawing.Size(58, 19)
        Me.chkPrnTitleNyukin.TabIndex = 3
        Me.chkPrnTitleNyukin.Text = "印刷"
        Me.chkPrnTitleNyukin.UseVisualStyleBackColor = True
        '
        'chkPrnTitleZenSeiKin
        '
        Me.chkPrnTitleZenSeiKin.AutoSize = True
        Me.chkPrnTitleZenSeiKin.IsEnterToNextControl = True
        Me.chkPrnTitleZenSeiKin.Location = New System.Drawing.Point(45, 31)
        Me.chkPrnTitleZenSeiKin.Name = "chkPrnTitleZenSeiKin"
        Me.chkPrnTitleZenSeiKin.Size = New System.Drawing.Size(58, 19)
        Me.chkPrnTitleZenSeiKin.TabIndex = 1
        Me.chkPrnTitleZenSeiKin.Text = "印刷"
        Me.chkPrnTitleZenSeiKin.UseVisualStyleBackColor = True
        '
        'pnlKonSei
        '
        Me.pnlKonSei.Controls.Add(Me.cmdClearKonSei)
        Me.pnlKonSei.Controls.Add(Me.CsLabel33)
        Me.pnlKonSei.Controls.Add(Me.CsTextBox8)
        Me.pnlKonSei.Controls.Add(Me.txtTitleOnlyKonSeiKin)
        Me.pnlKonSei.Location = New System.Drawing.Point(0, 138)
        Me.pnlKonSei.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlKonSei.Name = "pnlKonSei"
        Me.pnlKonSei.Size = New System.Drawing.Size(927, 83)
        Me.pnlKonSei.TabIndex = 3
        '
        'cmdClearKonSei
        '
        Me.cmdClearKonSei.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearKonSei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClearKonSei.Location = New System.Drawing.Point(327, 2)
        Me.cmdClearKonSei.Name = "cmdClearKonSei"
        Me.cmdClearKonSei.Size = New System.Drawing.Size(168, 23)
        Me.cmdClearKonSei.TabIndex = 3
        Me.cmdClearKonSei.TabStop = False
        Me.cmdClearKonSei.Text = "見出しを初期値に戻す"
        Me.cmdClearKonSei.UseVisualStyleBackColor = False
        '
        'CsLabel33
        '
        Me.CsLabel33.AutoSize = True
        Me.CsLabel33.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel33.Name = "CsLabel33"
        Me.CsLabel33.Size = New System.Drawing.Size(311, 15)
        Me.CsLabel33.TabIndex = 0
        Me.CsLabel33.Text = "請求金額情報の見出しを編集して下さい。"
        '
        'CsTextBox8
        '
        Me.CsTextBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox8.Enabled = False
        Me.CsTextBox8.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox8.Location = New System.Drawing.Point(12, 52)
        Me.CsTextBox8.Name = "CsTextBox8"
        Me.CsTextBox8.Size = New System.Drawing.Size(128, 22)
        Me.CsTextBox8.TabIndex = 2
        Me.CsTextBox8.Text = "10,000"
        Me.CsTextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTitleOnlyKonSeiKin
        '
        Me.txtTitleOnlyKonSeiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitleOnlyKonSeiKin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitleOnlyKonSeiKin.IsEnterToNextControl = True
        Me.txtTitleOnlyKonSeiKin.Location = New System.Drawing.Point(12, 31)
        Me.txtTitleOnlyKonSeiKin.MaxByteLength = 20
        Me.txtTitleOnlyKonSeiKin.Name = "txtTitleOnlyKonSeiKin"
        Me.txtTitleOnlyKonSeiKin.Size = New System.Drawing.Size(128, 22)
        Me.txtTitleOnlyKonSeiKin.TabIndex = 1
        Me.txtTitleOnlyKonSeiKin.Text = "今回御請求額"
        Me.txtTitleOnlyKonSeiKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlMeiTitle
        '
        Me.pnlMeiTitle.Controls.Add(Me.CsLabel37)
        Me.pnlMeiTitle.Controls.Add(Me.cmdClearMeiTitle)
        Me.pnlMeiTitle.Controls.Add(Me.CsLabel35)
        Me.pnlMeiTitle.Controls.Add(Me.CsTextBox9)
        Me.pnlMeiTitle.Controls.Add(Me.CsTextBox10)
        Me.pnlMeiTitle.Controls.Add(Me.CsTextBox11)
        Me.pnlMeiTitle.Controls.Add(Me.CsTextBox12)
        Me.pnlMeiTitle.Controls.Add(Me.CsTextBox13)
        Me.pnlMeiTitle.Controls.Add(Me.CsTextBox14)
        Me.pnlMeiTitle.Controls.Add(Me.CsTextBox15)
        Me.pnlMeiTitle.Controls.Add(Me.txtMeiTitleUriage)
        Me.pnlMeiTitle.Controls.Add(Me.txtMeiTitleTanka)
        Me.pnlMeiTitle.Controls.Add(Me.txtMeiTitleTani)
        Me.pnlMeiTitle.Controls.Add(Me.txtMeiTitleSuu)
        Me.pnlMeiTitle.Controls.Add(Me.txtMeiTitleHinNm)
        Me.pnlMeiTitle.Controls.Add(Me.txtMeiTitleDenNo)
        Me.pnlMeiTitle.Controls.Add(Me.txtMeiTitleDate)
        Me.pnlMeiTitle.Location = New System.Drawing.Point(0, 221)
        Me.pnlMeiTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMeiTitle.Name = "pnlMeiTitle"
        Me.pnlMeiTitle.Size = New System.Drawing.Size(927, 102)
        Me.pnlMeiTitle.TabIndex = 4
        '
        'CsLabel37
        '
        Me.CsLabel37.AutoSize = True
        Me.CsLabel37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CsLabel37.Location = New System.Drawing.Point(12, 80)
        Me.CsLabel37.Name = "CsLabel37"
        Me.CsLabel37.Size = New System.Drawing.Size(406, 13)
        Me.CsLabel37.TabIndex = 16
        Me.CsLabel37.Text = "軽減税率の商品の場合、商品名の先頭に[*]マークが付きます。"
        '
        'cmdClearMeiTitle
        '
        Me.cmdClearMeiTitle.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearMeiTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClearMeiTitle.Location = New System.Drawing.Point(327, 2)
        Me.cmdClearMeiTitle.Name = "cmdClearMeiTitle"
        Me.cmdClearMeiTitle.Size = New System.Drawing.Size(168, 23)
        Me.cmdClearMeiTitle.TabIndex = 15
        Me.cmdClearMeiTitle.TabStop = False
        Me.cmdClearMeiTitle.Text = "見出しを初期値に戻す"
        Me.cmdClearMeiTitle.UseVisualStyleBackColor = False
        '
        'CsLabel35
        '
        Me.CsLabel35.AutoSize = True
        Me.CsLabel35.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel35.Name = "CsLabel35"
        Me.CsLabel35.Size = New System.Drawing.Size(279, 15)
        Me.CsLabel35.TabIndex = 0
        Me.CsLabel35.Text = "請求明細の見出しを編集して下さい。"
        '
        'CsTextBox9
        '
        Me.CsTextBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox9.Enabled = False
        Me.CsTextBox9.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox9.Location = New System.Drawing.Point(807, 52)
        Me.CsTextBox9.Name = "CsTextBox9"
        Me.CsTextBox9.Size = New System.Drawing.Size(95, 22)
        Me.CsTextBox9.TabIndex = 14
        Me.CsTextBox9.Text = "2,100"
        Me.CsTextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox10
        '
        Me.CsTextBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox10.Enabled = False
        Me.CsTextBox10.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox10.Location = New System.Drawing.Point(713, 52)
        Me.CsTextBox10.Name = "CsTextBox10"
        Me.CsTextBox10.Size = New System.Drawing.Size(95, 22)
        Me.CsTextBox10.TabIndex = 13
        Me.CsTextBox10.Text = "2,100"
        Me.CsTextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox11
        '
        Me.CsTextBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox11.Enabled = False
        Me.CsTextBox11.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox11.Location = New System.Drawing.Point(661, 52)
        Me.CsTextBox11.Name = "CsTextBox11"
        Me.CsTextBox11.Size = New System.Drawing.Size(53, 22)
        Me.CsTextBox11.TabIndex = 12
        Me.CsTextBox11.Text = "ｾｯﾄ"
        '
        'CsTextBox12
        '
        Me.CsTextBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox12.Enabled = False
        Me.CsTextBox12.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox12.Location = New System.Drawing.Point(567, 52)
        Me.CsTextBox12.Name = "CsTextBox12"
        Me.CsTextBox12.Size = New System.Drawing.Size(95, 22)
        Me.CsTextBox12.TabIndex = 11
        Me.CsTextBox12.Text = "1"
        Me.CsTextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CsTextBox13
        '
        Me.CsTextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox13.Enabled = False
        Me.CsTextBox13.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox13.Location = New System.Drawing.Point(154, 52)
        Me.CsTextBox13.Name = "CsTextBox13"
        Me.CsTextBox13.Size = New System.Drawing.Size(414, 22)
        Me.CsTextBox13.TabIndex = 10
        Me.CsTextBox13.Text = " 圧着ハガキキット 100通分"
        '
        'CsTextBox14
        '
        Me.CsTextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox14.Enabled = False
        Me.CsTextBox14.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox14.Location = New System.Drawing.Point(83, 52)
        Me.CsTextBox14.Name = "CsTextBox14"
        Me.CsTextBox14.Size = New System.Drawing.Size(72, 22)
        Me.CsTextBox14.TabIndex = 9
        Me.CsTextBox14.Text = "12345678"
        '
        'CsTextBox15
        '
        Me.CsTextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CsTextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CsTextBox15.Enabled = False
        Me.CsTextBox15.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CsTextBox15.Location = New System.Drawing.Point(12, 52)
        Me.CsTextBox15.Name = "CsTextBox15"
        Me.CsTextBox15.Size = New System.Drawing.Size(72, 22)
        Me.CsTextBox15.TabIndex = 8
        Me.CsTextBox15.Text = "10/11/12"
        '
        'txtMeiTitleUriage
        '
        Me.txtMeiTitleUriage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeiTitleUriage.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeiTitleUriage.IsEnterToNextControl = True
        Me.txtMeiTitleUriage.Location = New System.Drawing.Point(807, 31)
        Me.txtMeiTitleUriage.MaxByteLength = 10
        Me.txtMeiTitleUriage.Name = "txtMeiTitleUriage"
        Me.txtMeiTitleUriage.Size = New System.Drawing.Size(95, 22)
        Me.txtMeiTitleUriage.TabIndex = 7
        Me.txtMeiTitleUriage.Text = "売上額"
        Me.txtMeiTitleUriage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMeiTitleTanka
        '
        Me.txtMeiTitleTanka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeiTitleTanka.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeiTitleTanka.IsEnterToNextControl = True
        Me.txtMeiTitleTanka.Location = New System.Drawing.Point(713, 31)
        Me.txtMeiTitleTanka.MaxByteLength = 10
        Me.txtMeiTitleTanka.Name = "txtMeiTitleTanka"
        Me.txtMeiTitleTanka.Size = New System.Drawing.Size(95, 22)
        Me.txtMeiTitleTanka.TabIndex = 6
        Me.txtMeiTitleTanka.Text = "単価"
        Me.txtMeiTitleTanka.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMeiTitleTani
        '
        Me.txtMeiTitleTani.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeiTitleTani.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeiTitleTani.IsEnterToNextControl = True
        Me.txtMeiTitleTani.Location = New System.Drawing.Point(661, 31)
        Me.txtMeiTitleTani.MaxByteLength = 4
        Me.txtMeiTitleTani.Name = "txtMeiTitleTani"
        Me.txtMeiTitleTani.Size = New System.Drawing.Size(53, 22)
        Me.txtMeiTitleTani.TabIndex = 5
        Me.txtMeiTitleTani.Text = "単位"
        Me.txtMeiTitleTani.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMeiTitleSuu
        '
        Me.txtMeiTitleSuu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeiTitleSuu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeiTitleSuu.IsEnterToNextControl = True
        Me.txtMeiTitleSuu.Location = New System.Drawing.Point(567, 31)
        Me.txtMeiTitleSuu.MaxByteLength = 10
        Me.txtMeiTitleSuu.Name = "txtMeiTitleSuu"
        Me.txtMeiTitleSuu.Size = New System.Drawing.Size(95, 22)
        Me.txtMeiTitleSuu.TabIndex = 4
        Me.txtMeiTitleSuu.Text = "数量"
        Me.txtMeiTitleSuu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMeiTitleHinNm
        '
        Me.txtMeiTitleHinNm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeiTitleHinNm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeiTitleHinNm.IsEnterToNextControl = True
        Me.txtMeiTitleHinNm.Location = New System.Drawing.Point(154, 31)
        Me.txtMeiTitleHinNm.MaxByteLength = 28
        Me.txtMeiTitleHinNm.Name = "txtMeiTitleHinNm"
        Me.txtMeiTitleHinNm.Size = New System.Drawing.Size(414, 22)
        Me.txtMeiTitleHinNm.TabIndex = 3
        Me.txtMeiTitleHinNm.Text = "商品"
        Me.txtMeiTitleHinNm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMeiTitleDenNo
        '
        Me.txtMeiTitleDenNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeiTitleDenNo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeiTitleDenNo.IsEnterToNextControl = True
        Me.txtMeiTitleDenNo.Location = New System.Drawing.Point(83, 31)
        Me.txtMeiTitleDenNo.MaxByteLength = 6
        Me.txtMeiTitleDenNo.Name = "txtMeiTitleDenNo"
        Me.txtMeiTitleDenNo.Size = New System.Drawing.Size(72, 22)
        Me.txtMeiTitleDenNo.TabIndex = 2
        Me.txtMeiTitleDenNo.Text = "伝票No"
        Me.txtMeiTitleDenNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMeiTitleDate
        '
        Me.txtMeiTitleDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeiTitleDate.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeiTitleDate.IsEnterToNextControl = True
        Me.txtMeiTitleDate.Location = New System.Drawing.Point(12, 31)
        Me.txtMeiTitleDate.MaxByteLength = 6
        Me.txtMeiTitleDate.Name = "txtMeiTitleDate"
        Me.txtMeiTitleDate.Size = New System.Drawing.Size(72, 22)
        Me.txtMeiTitleDate.TabIndex = 1
        Me.txtMeiTitleDate.Text = "日付"
        Me.txtMeiTitleDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlColor
        '
        Me.pnlColor.Controls.Add(Me.pnlLineColor)
        Me.pnlColor.Controls.Add(Me.pnlAlternateBackColor)
        Me.pnlColor.Controls.Add(Me.pnlHeaderBackColor)
        Me.pnlColor.Controls.Add(Me.pnlHeaderForeColor)
        Me.pnlColor.Controls.Add(Me.cmdLineColor)
        Me.pnlColor.Controls.Add(Me.cmdAlternateBackColor)
        Me.pnlColor.Controls.Add(Me.cmdHeaderBackColor)
        Me.pnlColor.Controls.Add(Me.cmdHeaderForeColor)
        Me.pnlColor.Controls.Add(Me.CsLabel28)
        Me.pnlColor.Controls.Add(Me.CsLabel27)
        Me.pnlColor.Controls.Add(Me.CsLabel26)
        Me.pnlColor.Controls.Add(Me.CsLabel25)
        Me.pnlColor.Controls.Add(Me.CsLabel24)
        Me.pnlColor.Controls.Add(Me.cboColorPattern)
        Me.pnlColor.Location = New System.Drawing.Point(0, 323)
        Me.pnlColor.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlColor.Name = "pnlColor"
        Me.pnlColor.Size = New System.Drawing.Size(927, 62)
        Me.pnlColor.TabIndex = 5
        '
        'pnlLineColor
        '
        Me.pnlLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLineColor.Location = New System.Drawing.Point(703, 31)
        Me.pnlLineColor.Name = "pnlLineColor"
        Me.pnlLineColor.Size = New System.Drawing.Size(39, 22)
        Me.pnlLineColor.TabIndex = 12
        '
        'pnlAlternateBackColor
        '
        Me.pnlAlternateBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAlternateBackColor.Location = New System.Drawing.Point(529, 31)
        Me.pnlAlternateBackColor.Name = "pnlAlternateBackColor"
        Me.pnlAlternateBackColor.Size = New System.Drawing.Size(39, 22)
        Me.pnlAlternateBackColor.TabIndex = 9
        '
        'pnlHeaderBackColor
        '
        Me.pnlHeaderBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeaderBackColor.Location = New System.Drawing.Point(340, 31)
        Me.pnlHeaderBackColor.Name = "pnlHeaderBackColor"
        Me.pnlHeaderBackColor.Size = New System.Drawing.Size(39, 22)
        Me.pnlHeaderBackColor.TabIndex = 6
        '
        'pnlHeaderForeColor
        '
        Me.pnlHeaderForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeaderForeColor.Location = New System.Drawing.Point(135, 31)
        Me.pnlHeaderForeColor.Name = "pnlHeaderForeColor"
        Me.pnlHeaderForeColor.Size = New System.Drawing.Size(39, 22)
        Me.pnlHeaderForeColor.TabIndex = 3
        '
        'cmdLineColor
        '
        Me.cmdLineColor.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdLineColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdLineColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdLineColor.Image = My.Resources.Resources.allow_small_bottom
        Me.cmdLineColor.Location = New System.Drawing.Point(741, 31)
        Me.cmdLineColor.Name = "cmdLineColor"
        Me.cmdLineColor.Size = New System.Drawing.Size(18, 22)
        Me.cmdLineColor.TabIndex = 13
        Me.cmdLineColor.UseVisualStyleBackColor = True
        '
        'cmdAlternateBackColor
        '
        Me.cmdAlternateBackColor.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdAlternateBackColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAlternateBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAlternateBackColor.Image = My.Resources.Resources.allow_small_bottom
        Me.cmdAlternateBackColor.Location = New System.Drawing.Point(567, 31)
        Me.cmdAlternateBackColor.Name = "cmdAlternateBackColor"
        Me.cmdAlternateBackColor.Size = New System.Drawing.Size(18, 22)
        Me.cmdAlternateBackColor.TabIndex = 10
        Me.cmdAlternateBackColor.UseVisualStyleBackColor = True
        '
        'cmdHeaderBackColor
        '
        Me.cmdHeaderBackColor.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdHeaderBackColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdHeaderBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdHeaderBackColor.Image = My.Resources.Resources.allow_small_bottom
        Me.cmdHeaderBackColor.Location = New System.Drawing.Point(378, 31)
        Me.cmdHeaderBackColor.Name = "cmdHeaderBackColor"
        Me.cmdHeaderBackColor.Size = New System.Drawing.Size(18, 22)
        Me.cmdHeaderBackColor.TabIndex = 7
        Me.cmdHeaderBackColor.UseVisualStyleBackColor = True
        '
        'cmdHeaderForeColor
        '
        Me.cmdHeaderForeColor.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdHeaderForeColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdHeaderForeColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdHeaderForeColor.Image = My.Resources.Resources.allow_small_bottom
        Me.cmdHeaderForeColor.Location = New System.Drawing.Point(173, 31)
        Me.cmdHeaderForeColor.Name = "cmdHeaderForeColor"
        Me.cmdHeaderForeColor.Size = New System.Drawing.Size(18, 22)
        Me.cmdHeaderForeColor.TabIndex = 4
        Me.cmdHeaderForeColor.UseVisualStyleBackColor = True
        '
        'CsLabel28
        '
        Me.CsLabel28.AutoSize = True
        Me.CsLabel28.Location = New System.Drawing.Point(609, 35)
        Me.CsLabel28.Name = "CsLabel28"
        Me.CsLabel28.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel28.TabIndex = 11
        Me.CsLabel28.Text = "ライン色："
        '
        'CsLabel27
        '
        Me.CsLabel27.AutoSize = True
        Me.CsLabel27.Location = New System.Drawing.Point(420, 35)
        Me.CsLabel27.Name = "CsLabel27"
        Me.CsLabel27.Size = New System.Drawing.Size(103, 15)
        Me.CsLabel27.TabIndex = 8
        Me.CsLabel27.Text = "明細交互色："
        '
        'CsLabel26
        '
        Me.CsLabel26.AutoSize = True
        Me.CsLabel26.Location = New System.Drawing.Point(215, 35)
        Me.CsLabel26.Name = "CsLabel26"
        Me.CsLabel26.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel26.TabIndex = 5
        Me.CsLabel26.Text = "見出し背景色："
        '
        'CsLabel25
        '
        Me.CsLabel25.AutoSize = True
        Me.CsLabel25.Location = New System.Drawing.Point(10, 34)
        Me.CsLabel25.Name = "CsLabel25"
        Me.CsLabel25.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel25.TabIndex = 2
        Me.CsLabel25.Text = "見出し前景色："
        '
        'CsLabel24
        '
        Me.CsLabel24.AutoSize = True
        Me.CsLabel24.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel24.Name = "CsLabel24"
        Me.CsLabel24.Size = New System.Drawing.Size(119, 15)
        Me.CsLabel24.TabIndex = 0
        Me.CsLabel24.Text = "配色パターン："
        '
        'cboColorPattern
        '
        Me.cboColorPattern.ColorMember1 = Nothing
        Me.cboColorPattern.ColorMember2 = Nothing
        Me.cboColorPattern.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboColorPattern.FormattingEnabled = True
        Me.cboColorPattern.IsEnterToNextControl = True
        Me.cboColorPattern.Location = New System.Drawing.Point(135, 3)
        Me.cboColorPattern.Name = "cboColorPattern"
        Me.cboColorPattern.Size = New System.Drawing.Size(233, 23)
        Me.cboColorPattern.TabIndex = 1
        '
        'pnlTushinStr
        '
        Me.pnlTushinStr.Controls.Add(Me.CsLabel29)
        Me.pnlTushinStr.Controls.Add(Me.txtTushinStr)
        Me.pnlTushinStr.Location = New System.Drawing.Point(0, 385)
        Me.pnlTushinStr.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTushinStr.Name = "pnlTushinStr"
        Me.pnlTushinStr.Size = New System.Drawing.Size(927, 88)
        Me.pnlTushinStr.TabIndex = 6
        '
        'CsLabel29
        '
        Me.CsLabel29.AutoSize = True
        Me.CsLabel29.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel29.Name = "CsLabel29"
        Me.CsLabel29.Size = New System.Drawing.Size(103, 15)
        Me.CsLabel29.TabIndex = 0
        Me.CsLabel29.Text = "通信欄文章："
        '
        'txtTushinStr
        '
        Me.txtTushinStr.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTushinStr.Location = New System.Drawing.Point(135, 3)
        Me.txtTushinStr.MaxByteLength = 1200
        Me.txtTushinStr.Multiline = True
        Me.txtTushinStr.Name = "txtTushinStr"
        Me.txtTushinStr.Size = New System.Drawing.Size(646, 82)
        Me.txtTushinStr.TabIndex = 1
        '
        'pnlImageTushin
        '
        Me.pnlImageTushin.Controls.Add(Me.cboImageTushinZoomKbn)
        Me.pnlImageTushin.Controls.Add(Me.CsLabel30)
        Me.pnlImageTushin.Controls.Add(Me.txtImageTushinPath)
        Me.pnlImageTushin.Controls.Add(Me.cmdImageTushin)
        Me.pnlImageTushin.Location = New System.Drawing.Point(0, 473)
        Me.pnlImageTushin.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlImageTushin.Name = "pnlImageTushin"
        Me.pnlImageTushin.Size = New System.Drawing.Size(927, 28)
        Me.pnlImageTushin.TabIndex = 7
        '
        'cboImageTushinZoomKbn
        '
        Me.cboImageTushinZoomKbn.FormattingEnabled = True
        Me.cboImageTushinZoomKbn.IsEnterToNextControl = True
        Me.cboImageTushinZoomKbn.Location = New System.Drawing.Point(673, 3)
        Me.cboImageTushinZoomKbn.Name = "cboImageTushinZoomKbn"
        Me.cboImageTushinZoomKbn.Size = New System.Drawing.Size(254, 23)
        Me.cboImageTushinZoomKbn.TabIndex = 3
        '
        'CsLabel30
        '
        Me.CsLabel30.AutoSize = True
        Me.CsLabel30.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel30.Name = "CsLabel30"
        Me.CsLabel30.Size = New System.Drawing.Size(103, 15)
        Me.CsLabel30.TabIndex = 0
        Me.CsLabel30.Text = "通信欄画像："
        '
        'txtImageTushinPath
        '
        Me.txtImageTushinPath.IsEnterToNextControl = True
        Me.txtImageTushinPath.Location = New System.Drawing.Point(163, 3)
        Me.txtImageTushinPath.Name = "txtImageTushinPath"
        Me.txtImageTushinPath.Size = New System.Drawing.Size(504, 22)
        Me.txtImageTushinPath.TabIndex = 2
        '
        'cmdImageTushin
        '
        Me.cmdImageTushin.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdImageTushin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdImageTushin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdImageTushin.Image = CType(resources.GetObject("cmdImageTushin.Image"), System.Drawing.Image)
        Me.cmdImageTushin.Location = New System.Drawing.Point(135, 3)
        Me.cmdImageTushin.Name = "cmdImageTushin"
        Me.cmdImageTushin.Size = New System.Drawing.Size(22, 22)
        Me.cmdImageTushin.TabIndex = 1
        Me.cmdImageTushin.UseVisualStyleBackColor = True
        '
        'pnlImageZentai
        '
        Me.pnlImageZentai.Controls.Add(Me.cboImageZentaiZoomKbn)
        Me.pnlImageZentai.Controls.Add(Me.CsLabel31)
        Me.pnlImageZentai.Controls.Add(Me.txtImageZentaiPath)
        Me.pnlImageZentai.Controls.Add(Me.cmdImageZentai)
        Me.pnlImageZentai.Location = New System.Drawing.Point(0, 501)
        Me.pnlImageZentai.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlImageZentai.Name = "pnlImageZentai"
        Me.pnlImageZentai.Size = New System.Drawing.Size(927, 28)
        Me.pnlImageZentai.TabIndex = 8
        '
        'cboImageZentaiZoomKbn
        '
        Me.cboImageZentaiZoomKbn.FormattingEnabled = True
        Me.cboImageZentaiZoomKbn.IsEnterToNextControl = True
        Me.cboImageZentaiZoomKbn.Location = New System.Drawing.Point(673, 3)
        Me.cboImageZentaiZoomKbn.Name = "cboImageZentaiZoomKbn"
        Me.cboImageZentaiZoomKbn.Size = New System.Drawing.Size(254, 23)
        Me.cboImageZentaiZoomKbn.TabIndex = 3
        '
        'CsLabel31
        '
        Me.CsLabel31.AutoSize = True
        Me.CsLabel31.Location = New System.Drawing.Point(10, 6)
        Me.CsLabel31.Name = "CsLabel31"
        Me.CsLabel31.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel31.TabIndex = 0
        Me.CsLabel31.Text = "全体画像："
        '
        'txtImageZentaiPath
        '
        Me.txtImageZentaiPath.IsEnterToNextControl = True
        Me.txtImageZentaiPath.Location = New System.Drawing.Point(131, 3)
        Me.txtImageZentaiPath.Name = "txtImageZentaiPath"
        Me.txtImageZentaiPath.Size = New System.Drawing.Size(536, 22)
        Me.txtImageZentaiPath.TabIndex = 2
        '
        'cmdImageZentai
        '
        Me.cmdImageZentai.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdImageZentai.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdImageZentai.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdImageZentai.Image = CType(resources.GetObject("cmdImageZentai.Image"), System.Drawing.Image)
        Me.cmdImageZentai.Location = New System.Drawing.Point(103, 3)
        Me.cmdImageZentai.Name = "cmdImageZentai"
        Me.cmdImageZentai.Size = New System.Drawing.Size(22, 22)
        Me.cmdImageZentai.TabIndex = 1
        Me.cmdImageZentai.UseVisualStyleBackColor = True
        '
        'tpFilter
        '
        Me.tpFilter.BackColor = System.Drawing.Color.Azure
        Me.tpFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpFilter.Controls.Add(Me.Panel3)
        Me.tpFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpFilter.Location = New System.Drawing.Point(4, 25)
        Me.tpFilter.Name = "tpFilter"
        Me.tpFilter.Size = New System.Drawing.Size(939, 505)
        Me.tpFilter.TabIndex = 4
        Me.tpFilter.Text = "抽出条件"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblNotPrn_Meisai)
        Me.Panel3.Controls.Add(Me.chkNotPrn_Meisai)
        Me.Panel3.Controls.Add(Me.chkNotPrn_AllZero)
        Me.Panel3.Controls.Add(Me.chkNotPrn_Zero)
        Me.Panel3.Controls.Add(Me.chkNotPrn_Minus)
        Me.Panel3.Location = New System.Drawing.Point(3, 12)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(927, 126)
        Me.Panel3.TabIndex = 0
        '
        'lblNotPrn_Meisai
        '
        Me.lblNotPrn_Meisai.AutoSize = True
        Me.lblNotPrn_Meisai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNotPrn_Meisai.Location = New System.Drawing.Point(31, 100)
        Me.lblNotPrn_Meisai.Name = "lblNotPrn_Meisai"
        Me.lblNotPrn_Meisai.Size = New System.Drawing.Size(805, 13)
        Me.lblNotPrn_Meisai.TabIndex = 4
        Me.lblNotPrn_Meisai.Text = "※本システムでは、入金額が０でないデータは入金情報と判断され、その行に売上情報が入力されていても、出力されません。"
        '
        'chkNotPrn_Meisai
        '
        Me.chkNotPrn_Meisai.AutoSize = True
        Me.chkNotPrn_Meisai.IsEnterToNextControl = True
        Me.chkNotPrn_Meisai.Location = New System.Drawing.Point(12, 78)
        Me.chkNotPrn_Meisai.Name = "chkNotPrn_Meisai"
        Me.chkNotPrn_Meisai.Size = New System.Drawing.Size(314, 19)
        Me.chkNotPrn_Meisai.TabIndex = 3
        Me.chkNotPrn_Meisai.Text = "請求明細データの入金行を印刷しない。" & ChrW(13) & ChrW(10)
        Me.chkNotPrn_Meisai.UseVisualStyleBackColor = True
        '
        'chkNotPrn_AllZero
        '
        Me.chkNotPrn_AllZero.AutoSize = True
        Me.chkNotPrn_AllZero.IsEnterToNextControl = True
        Me.chkNotPrn_AllZero.Location = New System.Drawing.Point(12, 3)
        Me.chkNotPrn_AllZero.Name = "chkNotPrn_AllZero"
        Me.chkNotPrn_AllZero.Size = New System.Drawing.Size(474, 19)
        Me.chkNotPrn_AllZero.TabIndex = 0
        Me.chkNotPrn_AllZero.Text = "前回御請求額～今回御請求額の全てが０の場合、印刷しない。"
        Me.chkNotPrn_AllZero.UseVisualStyleBackColor = True
        '
        'chkNotPrn_Zero
        '
        Me.chkNotPrn_Zero.AutoSize = True
        Me.chkNotPrn_Zero.IsEnterToNextControl = True
        Me.chkNotPrn_Zero.Location = New System.Drawing.Point(12, 28)
        Me.chkNotPrn_Zero.Name = "chkNotPrn_Zero"
        Me.chkNotPrn_Zero.Size = New System.Drawing.Size(314, 19)
        Me.chkNotPrn_Zero.TabIndex = 1
        Me.chkNotPrn_Zero.Text = "今回御請求額が０の場合、印刷しない。"
        Me.chkNotPrn_Zero.UseVisualStyleBackColor = True
        '
        'chkNotPrn_Minus
        '
        Me.chkNotPrn_Minus.AutoSize = True
        Me.chkNotPrn_Minus.IsEnterToNextControl = True
        Me.chkNotPrn_Minus.Location = New System.Drawing.Point(12, 53)
        Me.chkNotPrn_Minus.Name = "chkNotPrn_Minus"
        Me.chkNotPrn_Minus.Size = New System.Drawing.Size(362, 19)
        Me.chkNotPrn_Minus.TabIndex = 2
        Me.chkNotPrn_Minus.Text = "今回御請求額がマイナスの場合、印刷しない。"
        Me.chkNotPrn_Minus.UseVisualStyleBackColor = True
        '
        'cmdCustom
        '
        Me.cmdCustom.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCustom.BackgroundImage = My.Resources.Resources.btn_green
        Me.cmdCustom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCustom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCustom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCustom.ForeColor = System.Drawing.Color.White
        Me.cmdCustom.Location = New System.Drawing.Point(649, 5)
        Me.cmdCustom.Name = "cmdCustom"
        Me.cmdCustom.Size = New System.Drawing.Size(122, 30)
        Me.cmdCustom.TabIndex = 1
        Me.cmdCustom.Text = "カスタマイズ"
        Me.cmdCustom.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.blocktitle
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.cmdNext)
        Me.Panel2.Controls.Add(Me.cmdTestPrint)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.cmdCustom)
        Me.Panel2.Location = New System.Drawing.Point(9, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(971, 46)
        Me.Panel2.TabIndex = 99
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.BackgroundImage = My.Resources.Resources.btn_orange
        Me.cmdNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.White
        Me.cmdNext.Image = My.Resources.Resources.tonext
        Me.cmdNext.Location = New System.Drawing.Point(889, 5)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(70, 30)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "次へ"
        Me.cmdNext.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdTestPrint
        '
        Me.cmdTestPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTestPrint.BackgroundImage = My.Resources.Resources.btn_green
        Me.cmdTestPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTestPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTestPrint.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdTestPrint.ForeColor = System.Drawing.Color.White
        Me.cmdTestPrint.Location = New System.Drawing.Point(777, 5)
        Me.cmdTestPrint.Name = "cmdTestPrint"
        Me.cmdTestPrint.Size = New System.Drawing.Size(106, 30)
        Me.cmdTestPrint.TabIndex = 2
        Me.cmdTestPrint.Text = "テスト印刷"
        Me.cmdTestPrint.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(23, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(76, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "各種設定"
        '
        'FrmNaviSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(996, 606)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmNaviSetting"
        Me.TabControl1.ResumeLayout(False)
        Me.tpBasic.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pnlFurikomiKoza.ResumeLayout(False)
        Me.pnlFurikomiKoza.PerformLayout()
        Me.pnlUsrSeal.ResumeLayout(False)
        Me.pnlUsrSeal.PerformLayout()
        Me.pnlPrnYear.ResumeLayout(False)
        Me.pnlPrnYear.PerformLayout()
        Me.pnlSeiNo.ResumeLayout(False)
        Me.pnlSeiNo.PerformLayout()
        CType(Me.nudSeikyuNoKetaSuu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDenNo.ResumeLayout(False)
        Me.pnlDenNo.PerformLayout()
        CType(Me.nudDenNoKetaSuu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.tpAtena.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlAtenaAnnaiSei.ResumeLayout(False)
        Me.pnlAtenaAnnaiSei.PerformLayout()
        Me.pnlAtenaAnnaiDM.ResumeLayout(False)
        Me.pnlAtenaAnnaiDM.PerformLayout()
        Me.pnlImageJisha.ResumeLayout(False)
        Me.pnlImageJisha.PerformLayout()
        Me.pnlImageSecret.ResumeLayout(False)
        Me.pnlImageSecret.PerformLayout()
        Me.tpNaiyo.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.pnlNaiyoAnnaiStr.ResumeLayout(False)
        Me.pnlNaiyoAnnaiStr.PerformLayout()
        Me.pnlZenSei.ResumeLayout(False)
        Me.pnlZenSei.PerformLayout()
        Me.pnlKonSei.ResumeLayout(False)
        Me.pnlKonSei.PerformLayout()
        Me.pnlMeiTitle.ResumeLayout(False)
        Me.pnlMeiTitle.PerformLayout()
        Me.pnlColor.ResumeLayout(False)
        Me.pnlColor.PerformLayout()
        Me.pnlTushinStr.ResumeLayout(False)
        Me.pnlTushinStr.PerformLayout()
        Me.pnlImageTushin.ResumeLayout(False)
        Me.pnlImageTushin.PerformLayout()
        Me.pnlImageZentai.ResumeLayout(False)
        Me.pnlImageZentai.PerformLayout()
        Me.tpFilter.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
