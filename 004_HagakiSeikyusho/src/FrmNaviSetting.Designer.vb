<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNaviSetting
    Inherits LibControl.CsForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpAtena As System.Windows.Forms.TabPage
    Friend WithEvents tpNaiyo As System.Windows.Forms.TabPage
    Friend WithEvents tpFilter As System.Windows.Forms.TabPage
    Friend WithEvents tpBasic As System.Windows.Forms.TabPage
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlZenSei As System.Windows.Forms.Panel
    Friend WithEvents pnlKonSei As System.Windows.Forms.Panel
    Friend WithEvents pnlColor As System.Windows.Forms.Panel
    Friend WithEvents cboColorPattern As LibControl.CsColorComboBox
    Friend WithEvents cmdCustom As LibControl.CsButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmdNext As LibControl.CsButton
    Friend WithEvents txtUsrNm1 As LibControl.CsTextBox
    Friend WithEvents CsLabel1 As LibControl.CsLabel
    Friend WithEvents txtUsrTel As LibControl.CsTextBox
    Friend WithEvents CsLabel6 As LibControl.CsLabel
    Friend WithEvents txtUsrAddr2 As LibControl.CsTextBox
    Friend WithEvents CsLabel5 As LibControl.CsLabel
    Friend WithEvents txtUsrAddr1 As LibControl.CsTextBox
    Friend WithEvents CsLabel4 As LibControl.CsLabel
    Friend WithEvents txtUsrYubin As LibControl.CsTextBox
    Friend WithEvents CsLabel3 As LibControl.CsLabel
    Friend WithEvents txtUsrNm2 As LibControl.CsTextBox
    Friend WithEvents CsLabel2 As LibControl.CsLabel
    Friend WithEvents txtUsrFax As LibControl.CsTextBox
    Friend WithEvents CsLabel7 As LibControl.CsLabel
    Friend WithEvents txtFurikomiKozaInfo As LibControl.CsTextBox
    Friend WithEvents CsLabel11 As LibControl.CsLabel
    Friend WithEvents cmdImageSealPath As LibControl.CsButton
    Friend WithEvents CsLabel12 As LibControl.CsLabel
    Friend WithEvents txtImageSealPath As LibControl.CsTextBox
    Friend WithEvents pnlSeiNo As System.Windows.Forms.Panel
    Friend WithEvents cboDenNoFillCharKbn As LibControl.CsComboBox
    Friend WithEvents CsLabel16 As LibControl.CsLabel
    Friend WithEvents cboDenNoAlignKbn As LibControl.CsComboBox
    Friend WithEvents CsLabel17 As LibControl.CsLabel
    Friend WithEvents nudDenNoKetaSuu As LibControl.CsNumericUpDown
    Friend WithEvents CsLabel18 As LibControl.CsLabel
    Friend WithEvents cboSeikyuNoFillCharKbn As LibControl.CsComboBox
    Friend WithEvents CsLabel15 As LibControl.CsLabel
    Friend WithEvents cboSeikyuNoAlignKbn As LibControl.CsComboBox
    Friend WithEvents CsLabel14 As LibControl.CsLabel
    Friend WithEvents nudSeikyuNoKetaSuu As LibControl.CsNumericUpDown
    Friend WithEvents CsLabel13 As LibControl.CsLabel
    Friend WithEvents cmdImageSecret As LibControl.CsButton
    Friend WithEvents cmdImageJisha As LibControl.CsButton
    Friend WithEvents txtImageSecretPath As LibControl.CsTextBox
    Friend WithEvents txtImageJishaPath As LibControl.CsTextBox
    Friend WithEvents txtAtenaAnnaiStrSei As LibControl.CsTextBox
    Friend WithEvents txtPostStr As LibControl.CsTextBox
    Friend WithEvents CsLabel22 As LibControl.CsLabel
    Friend WithEvents CsLabel21 As LibControl.CsLabel
    Friend WithEvents CsLabel20 As LibControl.CsLabel
    Friend WithEvents CsLabel19 As LibControl.CsLabel
    Friend WithEvents chkPrintTantoYaku As LibControl.CsCheckBox
    Friend WithEvents chkPrintTanto As LibControl.CsCheckBox
    Friend WithEvents chkPrintBusho2 As LibControl.CsCheckBox
    Friend WithEvents chkPrintBusho1 As LibControl.CsCheckBox
    Friend WithEvents CsLabel23 As LibControl.CsLabel
    Friend WithEvents chkPrnTitleZenSeiKin As LibControl.CsCheckBox
    Friend WithEvents chkPrnTitleNyukin As LibControl.CsCheckBox
    Friend WithEvents txtTitleKuriKin As LibControl.CsTextBox
    Friend WithEvents txtTitleChoseiKin As LibControl.CsTextBox
    Friend WithEvents txtTitleNyukin As LibControl.CsTextBox
    Friend WithEvents txtTitleZenSeiKin As LibControl.CsTextBox
    Friend WithEvents chkPrnTitleKonSeiKin As LibControl.CsCheckBox
    Friend WithEvents chkPrnTitleZeiKin As LibControl.CsCheckBox
    Friend WithEvents chkPrnTitleUriKin As LibControl.CsCheckBox
    Friend WithEvents chkPrnTitleKuriKin As LibControl.CsCheckBox
    Friend WithEvents chkPrnTitleChoseiKin As LibControl.CsCheckBox
    Friend WithEvents CsTextBox7 As LibControl.CsTextBox
    Friend WithEvents CsTextBox6 As LibControl.CsTextBox
    Friend WithEvents CsTextBox5 As LibControl.CsTextBox
    Friend WithEvents CsTextBox4 As LibControl.CsTextBox
    Friend WithEvents CsTextBox3 As LibControl.CsTextBox
    Friend WithEvents CsTextBox2 As LibControl.CsTextBox
    Friend WithEvents CsTextBox1 As LibControl.CsTextBox
    Friend WithEvents txtTitleKonSeiKin As LibControl.CsTextBox
    Friend WithEvents txtTitleZeiKin As LibControl.CsTextBox
    Friend WithEvents txtTitleUriKin As LibControl.CsTextBox
    Friend WithEvents CsTextBox8 As LibControl.CsTextBox
    Friend WithEvents txtTitleOnlyKonSeiKin As LibControl.CsTextBox
    Friend WithEvents CsLabel28 As LibControl.CsLabel
    Friend WithEvents CsLabel27 As LibControl.CsLabel
    Friend WithEvents CsLabel26 As LibControl.CsLabel
    Friend WithEvents CsLabel25 As LibControl.CsLabel
    Friend WithEvents CsLabel24 As LibControl.CsLabel
    Friend WithEvents cmdLineColor As LibControl.CsButton
    Friend WithEvents cmdAlternateBackColor As LibControl.CsButton
    Friend WithEvents cmdHeaderBackColor As LibControl.CsButton
    Friend WithEvents cmdHeaderForeColor As LibControl.CsButton
    Friend WithEvents pnlTushinStr As System.Windows.Forms.Panel
    Friend WithEvents txtTushinStr As LibControl.CsTextBox
    Friend WithEvents CsLabel29 As LibControl.CsLabel
    Friend WithEvents pnlLineColor As System.Windows.Forms.Panel
    Friend WithEvents pnlAlternateBackColor As System.Windows.Forms.Panel
    Friend WithEvents pnlHeaderBackColor As System.Windows.Forms.Panel
    Friend WithEvents pnlHeaderForeColor As System.Windows.Forms.Panel
    Friend WithEvents cmdTestPrint As LibControl.CsButton
    Friend WithEvents pnlImageTushin As System.Windows.Forms.Panel
    Friend WithEvents CsLabel30 As LibControl.CsLabel
    Friend WithEvents txtImageTushinPath As LibControl.CsTextBox
    Friend WithEvents cmdImageTushin As LibControl.CsButton
    Friend WithEvents pnlImageZentai As System.Windows.Forms.Panel
    Friend WithEvents pnlNaiyoAnnaiStr As System.Windows.Forms.Panel
    Friend WithEvents txtNaiyoAnnaiStr As LibControl.CsTextBox
    Friend WithEvents CsLabel32 As LibControl.CsLabel
    Friend WithEvents CsLabel31 As LibControl.CsLabel
    Friend WithEvents txtImageZentaiPath As LibControl.CsTextBox
    Friend WithEvents cmdImageZentai As LibControl.CsButton
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents pnlAtenaAnnaiSei As System.Windows.Forms.Panel
    Friend WithEvents pnlImageJisha As System.Windows.Forms.Panel
    Friend WithEvents CsLabel33 As LibControl.CsLabel
    Friend WithEvents cboPrnYear As LibControl.CsComboBox
    Friend WithEvents CsLabel8 As LibControl.CsLabel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlFurikomiKoza As System.Windows.Forms.Panel
    Friend WithEvents pnlUsrSeal As System.Windows.Forms.Panel
    Friend WithEvents pnlPrnYear As System.Windows.Forms.Panel
    Friend WithEvents pnlDenNo As System.Windows.Forms.Panel
    Friend WithEvents cboImageSealZoomKbn As LibControl.CsComboBox
    Friend WithEvents cboImageJishaZoomKbn As LibControl.CsComboBox
    Friend WithEvents cboImageSecretZoomKbn As LibControl.CsComboBox
    Friend WithEvents cboAtenaAnnaiStrAlignKbnSei As LibControl.CsComboBox
    Friend WithEvents CsLabel9 As LibControl.CsLabel
    Friend WithEvents cboImageTushinZoomKbn As LibControl.CsComboBox
    Friend WithEvents cboImageZentaiZoomKbn As LibControl.CsComboBox
    Friend WithEvents pnlImageSecret As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblNotPrn_Meisai As LibControl.CsLabel
    Friend WithEvents chkNotPrn_Meisai As LibControl.CsCheckBox
    Friend WithEvents chkNotPrn_AllZero As LibControl.CsCheckBox
    Friend WithEvents chkNotPrn_Zero As LibControl.CsCheckBox
    Friend WithEvents chkNotPrn_Minus As LibControl.CsCheckBox
    Friend WithEvents pnlAtenaAnnaiDM As System.Windows.Forms.Panel
    Friend WithEvents cboAtenaAnnaiStrAlignKbnDM As LibControl.CsComboBox
    Friend WithEvents txtAtenaAnnaiStrDM As LibControl.CsTextBox
    Friend WithEvents CsLabel10 As LibControl.CsLabel
    Friend WithEvents CsLabel34 As LibControl.CsLabel
    Friend WithEvents pnlMeiTitle As System.Windows.Forms.Panel
    Friend WithEvents CsLabel35 As LibControl.CsLabel
    Friend WithEvents CsTextBox9 As LibControl.CsTextBox
    Friend WithEvents CsTextBox10 As LibControl.CsTextBox
    Friend WithEvents CsTextBox11 As LibControl.CsTextBox
    Friend WithEvents CsTextBox12 As LibControl.CsTextBox
    Friend WithEvents CsTextBox13 As LibControl.CsTextBox
    Friend WithEvents CsTextBox14 As LibControl.CsTextBox
    Friend WithEvents CsTextBox15 As LibControl.CsTextBox
    Friend WithEvents txtMeiTitleUriage As LibControl.CsTextBox
    Friend WithEvents txtMeiTitleTanka As LibControl.CsTextBox
    Friend WithEvents txtMeiTitleTani As LibControl.CsTextBox
    Friend WithEvents txtMeiTitleSuu As LibControl.CsTextBox
    Friend WithEvents txtMeiTitleHinNm As LibControl.CsTextBox
    Friend WithEvents txtMeiTitleDenNo As LibControl.CsTextBox
    Friend WithEvents txtMeiTitleDate As LibControl.CsTextBox
    Friend WithEvents cmdClearZenSei As LibControl.CsButton
    Friend WithEvents cmdClearKonSei As LibControl.CsButton
    Friend WithEvents cmdClearMeiTitle As LibControl.CsButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents CsLabel36 As LibControl.CsLabel
    Friend WithEvents txtUsrTorokuNo As LibControl.CsTextBox
    Friend WithEvents CsLabel37 As LibControl.CsLabel
End Class
