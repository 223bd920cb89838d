<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptHgTateGokeiSeikyuZonTon
    Inherits LibReport.HagakiReportNaiyoBase

    'form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail


    'NOTE: The following procedure is required by the report designer. It can be modified using the report designer.
    'Please do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptHgTateGokeiSeikyuZonTon))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.ReportHeader = New DataDynamics.ActiveReports.ReportHeader
        Me.txtHikae = New DataDynamics.ActiveReports.TextBox
        Me.shpHikae = New DataDynamics.ActiveReports.Shape
        Me.txtGinko = New DataDynamics.ActiveReports.TextBox
        Me.txtSeiNo = New DataDynamics.ActiveReports.TextBox
        Me.txtSeiShimeDate = New DataDynamics.ActiveReports.TextBox
        Me.picUsrMark = New DataDynamics.ActiveReports.Picture
        Me.txtUsrNm = New DataDynamics.ActiveReports.TextBox
        Me.txtTitle = New DataDynamics.ActiveReports.TextBox
        Me.txtTokNm = New DataDynamics.ActiveReports.TextBox
        Me.txtGoaisatsu = New DataDynamics.ActiveReports.TextBox
        Me.shpSeikyuHedBackColor = New DataDynamics.ActiveReports.Shape
        Me.txtNyukin = New DataDynamics.ActiveReports.TextBox
        Me.lblSeikyuTitle2 = New DataDynamics.ActiveReports.Label
        Me.lblSeikyuTitle3 = New DataDynamics.ActiveReports.Label
        Me.txtKuriKin = New DataDynamics.ActiveReports.TextBox
        Me.lblSeikyuTitle4 = New DataDynamics.ActiveReports.Label
        Me.lblSeikyuTitle6 = New DataDynamics.ActiveReports.Label
        Me.txtZenSeiKin = New DataDynamics.ActiveReports.TextBox
        Me.txtZei = New DataDynamics.ActiveReports.TextBox
        Me.lblKonSeiKin = New DataDynamics.ActiveReports.Label
        Me.txtKonSeikin = New DataDynamics.ActiveReports.TextBox
        Me.lblSeikyuTitle1 = New DataDynamics.ActiveReports.Label
        Me.lblSeikyuTitle5 = New DataDynamics.ActiveReports.Label
        Me.txtChousei = New DataDynamics.ActiveReports.TextBox
        Me.txtOkaiageKin = New DataDynamics.ActiveReports.TextBox
        Me.linMidashiYoko01 = New DataDynamics.ActiveReports.Line
        Me.Line32 = New DataDynamics.ActiveReports.Line
        Me.Line34 = New DataDynamics.ActiveReports.Line
        Me.Line35 = New DataDynamics.ActiveReports.Line
        Me.Line36 = New DataDynamics.ActiveReports.Line
        Me.linMidashiTate05 = New DataDynamics.ActiveReports.Line
        Me.linMidashiYoko02 = New DataDynamics.ActiveReports.Line
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.linMidashiTate01 = New DataDynamics.ActiveReports.Line
        Me.linMidashiTate02 = New DataDynamics.ActiveReports.Line
        Me.linMidashiTate03 = New DataDynamics.ActiveReports.Line
        Me.linMidashiTate04 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.shpTsushin = New DataDynamics.ActiveReports.Shape
        Me.txtTsushin = New DataDynamics.ActiveReports.TextBox
        Me.txtUsrTorokuNo = New DataDynamics.ActiveReports.TextBox
        Me.ReportFooter = New DataDynamics.ActiveReports.ReportFooter
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGinko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeiNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeiShimeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsrMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGoaisatsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNyukin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKuriKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZenSeiKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKonSeiKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonSeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChousei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOkaiageKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTsushin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Height = 0.0!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtHikae, Me.shpHikae, Me.txtGinko, Me.txtSeiNo, Me.txtSeiShimeDate, Me.picUsrMark, Me.txtUsrNm, Me.txtTitle, Me.txtTokNm, Me.txtGoaisatsu, Me.shpSeikyuHedBackColor, Me.txtNyukin, Me.lblSeikyuTitle2, Me.lblSeikyuTitle3, Me.txtKuriKin, Me.lblSeikyuTitle4, Me.lblSeikyuTitle6, Me.txtZenSeiKin, Me.txtZei, Me.lblKonSeiKin, Me.txtKonSeikin, Me.lblSeikyuTitle1, Me.lblSeikyuTitle5, Me.txtChousei, Me.txtOkaiageKin, Me.linMidashiYoko01, Me.Line32, Me.Line34, Me.Line35, Me.Line36, Me.linMidashiTate05, Me.linMidashiYoko02, Me.Line1, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.linMidashiTate01, Me.linMidashiTate02, Me.linMidashiTate03, Me.linMidashiTate04, Me.Line13, Me.shpTsushin, Me.txtTsushin, Me.txtUsrTorokuNo})
        Me.ReportHeader.Height = 5.433071!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtHikae
        '
        Me.txtHikae.Height = 0.3937007!
        Me.txtHikae.Left = 3.149606!
        Me.txtHikae.Name = "txtHikae"
        Me.txtHikae.Style = "color: Gray; font-family: ＭＳ ゴシック; font-size: 26pt; font-weight: bold; text" & _
            "-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txtHikae.Text = "控　え"
        Me.txtHikae.Top = 0.1181102!
        Me.txtHikae.Width = 1.496063!
        '
        'shpHikae
        '
        Me.shpHikae.Height = 0.472441!
        Me.shpHikae.Left = 3.110236!
        Me.shpHikae.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.shpHikae.LineWeight = 3.0!
        Me.shpHikae.Name = "shpHikae"
        Me.shpHikae.RoundingRadius = 15.0!
        Me.shpHikae.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.shpHikae.Top = 0.07874016!
        Me.shpHikae.Width = 1.535433!
        '
        'txtGinko
        '
        Me.txtGinko.CanGrow = False
        Me.txtGinko.DataField = "Ginko"
        Me.txtGinko.Height = 0.1968504!
        Me.txtGinko.Left = 4.409449!
        Me.txtGinko.MultiLine = False
        Me.txtGinko.Name = "txtGinko"
        Me.txtGinko.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.txtGinko.Style = "font-family: ＭＳ 明朝; font-size: 9pt; text-align: right; vertical-align: top; white" & _
            "-space: nowrap; ddo-char-set: 1"
        Me.txtGinko.Text = "銀行名４５６７８９０１２３４５６７８９０１２３４５"
        Me.txtGinko.Top = 1.850394!
        Me.txtGinko.Width = 3.425197!
        '
        'txtSeiNo
        '
        Me.txtSeiNo.DataField = "SeikyuNo"
        Me.txtSeiNo.Height = 0.1574803!
        Me.txtSeiNo.Left = 6.692914!
        Me.txtSeiNo.Name = "txtSeiNo"
        Me.txtSeiNo.OutputFormat = resources.GetString("txtSeiNo.OutputFormat")
        Me.txtSeiNo.Style = "font-family: ＭＳ 明朝; font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtSeiNo.Text = "No. 123456789012"
        Me.txtSeiNo.Top = 0.03937008!
        Me.txtSeiNo.Width = 1.141732!
        '
        'txtSeiShimeDate
        '
        Me.txtSeiShimeDate.CanGrow = False
        Me.txtSeiShimeDate.DataField = "SeiShime"
        Me.txtSeiShimeDate.Height = 0.1574803!
        Me.txtSeiShimeDate.Left = 4.92126!
        Me.txtSeiShimeDate.Name = "txtSeiShimeDate"
        Me.txtSeiShimeDate.OutputFormat = resources.GetString("txtSeiShimeDate.OutputFormat")
        Me.txtSeiShimeDate.Style = "font-family: ＭＳ 明朝; font-size: 10pt; text-align: right; vertical-align: top; ddo-c" & _
            "har-set: 1"
        Me.txtSeiShimeDate.Text = "平成99年99月99日締め分"
        Me.txtSeiShimeDate.Top = 0.03937008!
        Me.txtSeiShimeDate.Width = 1.614173!
        '
        'picUsrMark
        '
        Me.picUsrMark.Height = 0.3149606!
        Me.picUsrMark.ImageData = CType(resources.GetObject("picUsrMark.ImageData"), System.IO.Stream)
        Me.picUsrMark.Left = 7.519685!
        Me.picUsrMark.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picUsrMark.Name = "picUsrMark"
        Me.picUsrMark.PictureAlignment = DataDynamics.ActiveReports.PictureAlignment.BottomRight
        Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.picUsrMark.Top = 1.299213!
        Me.picUsrMark.Width = 0.3149605!
        '
        'txtUsrNm
        '
        Me.txtUsrNm.CanGrow = False
        Me.txtUsrNm.DataField = "UsrNm"
        Me.txtUsrNm.Height = 0.3543307!
        Me.txtUsrNm.Left = 4.96063!
        Me.txtUsrNm.LineSpacing = 3.0!
        Me.txtUsrNm.Name = "txtUsrNm"
        Me.txtUsrNm.Style = "font-family: ＭＳ 明朝; font-size: 10pt; text-align: right; vertical-align: middle; whi" & _
            "te-space: nowrap; ddo-char-set: 1"
        Me.txtUsrNm.Text = "ユーザ名５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ユーザ名２６７８９０　　　　　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtUsrNm.Top = 1.299213!
        Me.txtUsrNm.Width = 2.874016!
        '
        'txtTitle
        '
        Me.txtTitle.DataField = "NaiyoAnnaiStr"
        Me.txtTitle.Height = 0.1574803!
        Me.txtTitle.Left = 0.03937008!
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Style = "font-family: ＭＳ 明朝; font-size: 11pt; text-align: left; vertical-align: top; ddo-char" & _
            "-set: 1"
        Me.txtTitle.Text = "ご請求のご案内"
        Me.txtTitle.Top = 0.03937008!
        Me.txtTitle.Width = 2.677165!
        '
        'txtTokNm
        '
        Me.txtTokNm.CanGrow = False
        Me.txtTokNm.DataField = "TokNm"
        Me.txtTokNm.Height = 0.4330709!
        Me.txtTokNm.Left = 0.1574803!
        Me.txtTokNm.LineSpacing = 3.0!
        Me.txtTokNm.Name = "txtTokNm"
        Me.txtTokNm.Style = "font-family: ＭＳ 明朝; font-size: 10pt; vertical-align: top; white-space: nowrap; ddo" & _
            "-char-set: 1"
        Me.txtTokNm.Text = "請求先名１６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "請求先名２６７８９０１２３４５６７８９０ 様"
        Me.txtTokNm.Top = 0.5511811!
        Me.txtTokNm.Width = 3.188977!
        '
        'txtGoaisatsu
        '
        Me.txtGoaisatsu.CanGrow = False
        Me.txtGoaisatsu.Height = 0.1968507!
        Me.txtGoaisatsu.Left = 0.03937008!
        Me.txtGoaisatsu.LineSpacing = 1.0!
        Me.txtGoaisatsu.Name = "txtGoaisatsu"
        Me.txtGoaisatsu.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.txtGoaisatsu.Style = "font-family: ＭＳ 明朝; font-size: 9pt; vertical-align: top; white-space: nowrap; ddo-" & _
            "char-set: 1"
        Me.txtGoaisatsu.Text = "毎度ありがとうございます。下記の通り、ご請求申し上げます。"
        Me.txtGoaisatsu.Top = 1.850394!
        Me.txtGoaisatsu.Width = 3.976378!
        '
        'shpSeikyuHedBackColor
        '
        Me.shpSeikyuHedBackColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.shpSeikyuHedBackColor.Height = 0.3149606!
        Me.shpSeikyuHedBackColor.Left = 0.03937008!
        Me.shpSeikyuHedBackColor.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpSeikyuHedBackColor.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.shpSeikyuHedBackColor.LineWeight = 0.0!
        Me.shpSeikyuHedBackColor.Name = "shpSeikyuHedBackColor"
        Me.shpSeikyuHedBackColor.RoundingRadius = 9.999999!
        Me.shpSeikyuHedBackColor.Top = 2.125984!
        Me.shpSeikyuHedBackColor.Width = 6.377953!
        '
        'txtNyukin
        '
        Me.txtNyukin.CanGrow = False
        Me.txtNyukin.DataField = "Nyukin"
        Me.txtNyukin.Height = 0.31496!
        Me.txtNyukin.Left = 1.102362!
        Me.txtNyukin.MultiLine = False
        Me.txtNyukin.Name = "txtNyukin"
        Me.txtNyukin.OutputFormat = resources.GetString("txtNyukin.OutputFormat")
        Me.txtNyukin.Style = "font-family: Century; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
            "o-char-set: 1"
        Me.txtNyukin.Text = "999,999,999"
        Me.txtNyukin.Top = 2.440945!
        Me.txtNyukin.Width = 1.023623!
        '
        'lblSeikyuTitle2
        '
        Me.lblSeikyuTitle2.DataField = "TitleNyukin"
        Me.lblSeikyuTitle2.Height = 0.3149607!
        Me.lblSeikyuTitle2.HyperLink = Nothing
        Me.lblSeikyuTitle2.Left = 1.102362!
        Me.lblSeikyuTitle2.Name = "lblSeikyuTitle2"
        Me.lblSeikyuTitle2.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; text-align: center; text-justify: auto; " & _
            "vertical-align: middle; ddo-char-set: 1"
        Me.lblSeikyuTitle2.Text = "御入金額"
        Me.lblSeikyuTitle2.Top = 2.125984!
        Me.lblSeikyuTitle2.Width = 1.062992!
        '
        'lblSeikyuTitle3
        '
        Me.lblSeikyuTitle3.DataField = "TitleChoseiKin"
        Me.lblSeikyuTitle3.Height = 0.3149607!
        Me.lblSeikyuTitle3.HyperLink = Nothing
        Me.lblSeikyuTitle3.Left = 2.165354!
        Me.lblSeikyuTitle3.Name = "lblSeikyuTitle3"
        Me.lblSeikyuTitle3.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; text-align: center; vertical-align: midd" & _
            "le; ddo-char-set: 1"
        Me.lblSeikyuTitle3.Text = "調整額"
        Me.lblSeikyuTitle3.Top = 2.125984!
        Me.lblSeikyuTitle3.Width = 1.062991!
        '
        'txtKuriKin
        '
        Me.txtKuriKin.CanGrow = False
        Me.txtKuriKin.DataField = "KuriKin"
        Me.txtKuriKin.Height = 0.31496!
        Me.txtKuriKin.Left = 3.228347!
        Me.txtKuriKin.MultiLine = False
        Me.txtKuriKin.Name = "txtKuriKin"
        Me.txtKuriKin.OutputFormat = resources.GetString("txtKuriKin.OutputFormat")
        Me.txtKuriKin.Style = "font-family: Century; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
            "o-char-set: 1"
        Me.txtKuriKin.Text = "999,999,999"
        Me.txtKuriKin.Top = 2.440945!
        Me.txtKuriKin.Width = 1.023622!
        '
        'lblSeikyuTitle4
        '
        Me.lblSeikyuTitle4.DataField = "TitleKuriKin"
        Me.lblSeikyuTitle4.Height = 0.3149607!
        Me.lblSeikyuTitle4.HyperLink = Nothing
        Me.lblSeikyuTitle4.Left = 3.228347!
        Me.lblSeikyuTitle4.Name = "lblSeikyuTitle4"
        Me.lblSeikyuTitle4.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; text-align: center; vertical-align: midd" & _
            "le; ddo-char-set: 1"
        Me.lblSeikyuTitle4.Text = "繰越金額"
        Me.lblSeikyuTitle4.Top = 2.125984!
        Me.lblSeikyuTitle4.Width = 1.062991!
        '
        'lblSeikyuTitle6
        '
        Me.lblSeikyuTitle6.DataField = "TitleZeiKin"
        Me.lblSeikyuTitle6.Height = 0.3149607!
        Me.lblSeikyuTitle6.HyperLink = Nothing
        Me.lblSeikyuTitle6.Left = 5.354331!
        Me.lblSeikyuTitle6.Name = "lblSeikyuTitle6"
        Me.lblSeikyuTitle6.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; text-align: center; vertical-align: midd" & _
            "le; ddo-char-set: 1"
        Me.lblSeikyuTitle6.Text = "内消費税額"
        Me.lblSeikyuTitle6.Top = 2.125984!
        Me.lblSeikyuTitle6.Width = 1.062992!
        '
        'txtZenSeiKin
        '
        Me.txtZenSeiKin.CanGrow = False
        Me.txtZenSeiKin.DataField = "ZenSeiKin"
        Me.txtZenSeiKin.Height = 0.31496!
        Me.txtZenSeiKin.Left = 0.03937008!
        Me.txtZenSeiKin.MultiLine = False
        Me.txtZenSeiKin.Name = "txtZenSeiKin"
        Me.txtZenSeiKin.OutputFormat = resources.GetString("txtZenSeiKin.OutputFormat")
        Me.txtZenSeiKin.Style = "font-family: Century; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
            "o-char-set: 1"
        Me.txtZenSeiKin.Text = "999,999,999"
        Me.txtZenSeiKin.Top = 2.440945!
        Me.txtZenSeiKin.Width = 1.023623!
        '
        'txtZei
        '
        Me.txtZei.CanGrow = False
        Me.txtZei.DataField = "ZeiKin"
        Me.txtZei.Height = 0.31496!
        Me.txtZei.Left = 5.354331!
        Me.txtZei.MultiLine = False
        Me.txtZei.Name = "txtZei"
        Me.txtZei.OutputFormat = resources.GetString("txtZei.OutputFormat")
        Me.txtZei.Style = "font-family: Century; font-size: 10pt; text-align: right; vertical-align: middle; ddo" & _
            "-char-set: 1"
        Me.txtZei.Text = "999,999,999"
        Me.txtZei.Top = 2.440945!
        Me.txtZei.Width = 1.023622!
        '
        'lblKonSeiKin
        '
        Me.lblKonSeiKin.DataField = "TitleKonSeiKin"
        Me.lblKonSeiKin.Height = 0.3149607!
        Me.lblKonSeiKin.HyperLink = Nothing
        Me.lblKonSeiKin.Left = 6.771654!
        Me.lblKonSeiKin.Name = "lblKonSeiKin"
        Me.lblKonSeiKin.Style = "background-color: #EAEAEA; color: Black; font-family: ＭＳ ゴシック; font-size: 10pt; " & _
            "text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblKonSeiKin.Text = "今回御請求額"
        Me.lblKonSeiKin.Top = 2.125984!
        Me.lblKonSeiKin.Width = 1.062992!
        '
        'txtKonSeikin
        '
        Me.txtKonSeikin.CanGrow = False
        Me.txtKonSeikin.DataField = "KonSeiKin"
        Me.txtKonSeikin.Height = 0.31496!
        Me.txtKonSeikin.Left = 6.771654!
        Me.txtKonSeikin.MultiLine = False
        Me.txtKonSeikin.Name = "txtKonSeikin"
        Me.txtKonSeikin.OutputFormat = resources.GetString("txtKonSeikin.OutputFormat")
        Me.txtKonSeikin.Style = "font-family: Century; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
            "o-char-set: 1"
        Me.txtKonSeikin.Text = "999,999,999"
        Me.txtKonSeikin.Top = 2.440945!
        Me.txtKonSeikin.Width = 1.023623!
        '
        'lblSeikyuTitle1
        '
        Me.lblSeikyuTitle1.DataField = "TitleZenSeiKin"
        Me.lblSeikyuTitle1.Height = 0.3149607!
        Me.lblSeikyuTitle1.HyperLink = Nothing
        Me.lblSeikyuTitle1.Left = 0.03937008!
        Me.lblSeikyuTitle1.Name = "lblSeikyuTitle1"
        Me.lblSeikyuTitle1.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; text-align: center; vertical-align: midd" & _
            "le; ddo-char-set: 1"
        Me.lblSeikyuTitle1.Text = "前回御請求額"
        Me.lblSeikyuTitle1.Top = 2.125984!
        Me.lblSeikyuTitle1.Width = 1.062992!
        '
        'lblSeikyuTitle5
        '
        Me.lblSeikyuTitle5.DataField = "TitleUriKin"
        Me.lblSeikyuTitle5.Height = 0.3149607!
        Me.lblSeikyuTitle5.HyperLink = Nothing
        Me.lblSeikyuTitle5.Left = 4.291339!
        Me.lblSeikyuTitle5.Name = "lblSeikyuTitle5"
        Me.lblSeikyuTitle5.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; text-align: center; vertical-align: midd" & _
            "le; ddo-char-set: 1"
        Me.lblSeikyuTitle5.Text = "御買上額"
        Me.lblSeikyuTitle5.Top = 2.125984!
        Me.lblSeikyuTitle5.Width = 1.062992!
        '
        'txtChousei
        '
        Me.txtChousei.CanGrow = False
        Me.txtChousei.DataField = "ChoseiKin"
        Me.txtChousei.Height = 0.31496!
        Me.txtChousei.Left = 2.165354!
        Me.txtChousei.MultiLine = False
        Me.txtChousei.Name = "txtChousei"
        Me.txtChousei.OutputFormat = resources.GetString("txtChousei.OutputFormat")
        Me.txtChousei.Style = "font-family: Century; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
            "o-char-set: 1"
        Me.txtChousei.Text = "999,999,999"
        Me.txtChousei.Top = 2.440945!
        Me.txtChousei.Width = 1.023623!
        '
        'txtOkaiageKin
        '
        Me.txtOkaiageKin.CanGrow = False
        Me.txtOkaiageKin.DataField = "UriKin"
        Me.txtOkaiageKin.Height = 0.31496!
        Me.txtOkaiageKin.Left = 4.291339!
        Me.txtOkaiageKin.MultiLine = False
        Me.txtOkaiageKin.Name = "txtOkaiageKin"
        Me.txtOkaiageKin.OutputFormat = resources.GetString("txtOkaiageKin.OutputFormat")
        Me.txtOkaiageKin.Style = "font-family: Century; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
            "o-char-set: 1"
        Me.txtOkaiageKin.Text = "999,999,999"
        Me.txtOkaiageKin.Top = 2.440945!
        Me.txtOkaiageKin.Width = 1.023622!
        '
        'linMidashiYoko01
        '
        Me.linMidashiYoko01.Height = 0.0!
        Me.linMidashiYoko01.Left = 0.03937008!
        Me.linMidashiYoko01.LineWeight = 1.0!
        Me.linMidashiYoko01.Name = "linMidashiYoko01"
        Me.linMidashiYoko01.Top = 2.440945!
        Me.linMidashiYoko01.Width = 6.377954!
        Me.linMidashiYoko01.X1 = 0.03937008!
        Me.linMidashiYoko01.X2 = 6.417324!
        Me.linMidashiYoko01.Y1 = 2.440945!
        Me.linMidashiYoko01.Y2 = 2.440945!
        '
        'Line32
        '
        Me.Line32.Height = 0.314959!
        Me.Line32.Left = 1.102362!
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 2.440945!
        Me.Line32.Width = 0.0!
        Me.Line32.X1 = 1.102362!
        Me.Line32.X2 = 1.102362!
        Me.Line32.Y1 = 2.440945!
        Me.Line32.Y2 = 2.755904!
        '
        'Line34
        '
        Me.Line34.Height = 0.314959!
        Me.Line34.Left = 2.165354!
        Me.Line34.LineWeight = 1.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 2.440945!
        Me.Line34.Width = 9.536743E-7!
        Me.Line34.X1 = 2.165355!
        Me.Line34.X2 = 2.165354!
        Me.Line34.Y1 = 2.440945!
        Me.Line34.Y2 = 2.755904!
        '
        'Line35
        '
        Me.Line35.Height = 0.314959!
        Me.Line35.Left = 3.228347!
        Me.Line35.LineWeight = 1.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 2.440945!
        Me.Line35.Width = 9.536743E-7!
        Me.Line35.X1 = 3.228348!
        Me.Line35.X2 = 3.228347!
        Me.Line35.Y1 = 2.440945!
        Me.Line35.Y2 = 2.755904!
        '
        'Line36
        '
        Me.Line36.Height = 0.314959!
        Me.Line36.Left = 4.291339!
        Me.Line36.LineWeight = 1.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 2.440945!
        Me.Line36.Width = 0.0!
        Me.Line36.X1 = 4.291339!
        Me.Line36.X2 = 4.291339!
        Me.Line36.Y1 = 2.440945!
        Me.Line36.Y2 = 2.755904!
        '
        'linMidashiTate05
        '
        Me.linMidashiTate05.Height = 0.314961!
        Me.linMidashiTate05.Left = 5.354331!
        Me.linMidashiTate05.LineWeight = 1.0!
        Me.linMidashiTate05.Name = "linMidashiTate05"
        Me.linMidashiTate05.Top = 2.125984!
        Me.linMidashiTate05.Width = 0.0!
        Me.linMidashiTate05.X1 = 5.354331!
        Me.linMidashiTate05.X2 = 5.354331!
        Me.linMidashiTate05.Y1 = 2.125984!
        Me.linMidashiTate05.Y2 = 2.440945!
        '
        'linMidashiYoko02
        '
        Me.linMidashiYoko02.Height = 0.0!
        Me.linMidashiYoko02.Left = 6.771654!
        Me.linMidashiYoko02.LineWeight = 1.0!
        Me.linMidashiYoko02.Name = "linMidashiYoko02"
        Me.linMidashiYoko02.Top = 2.440945!
        Me.linMidashiYoko02.Width = 1.062992!
        Me.linMidashiYoko02.X1 = 6.771654!
        Me.linMidashiYoko02.X2 = 7.834646!
        Me.linMidashiYoko02.Y1 = 2.440945!
        Me.linMidashiYoko02.Y2 = 2.440945!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 6.771654!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 2.755906!
        Me.Line1.Width = 1.062992!
        Me.Line1.X1 = 6.771654!
        Me.Line1.X2 = 7.834646!
        Me.Line1.Y1 = 2.755906!
        Me.Line1.Y2 = 2.755906!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 6.771654!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.125984!
        Me.Line2.Width = 1.062992!
        Me.Line2.X1 = 6.771654!
        Me.Line2.X2 = 7.834646!
        Me.Line2.Y1 = 2.125984!
        Me.Line2.Y2 = 2.125984!
        '
        'Line3
        '
        Me.Line3.Height = 0.6299212!
        Me.Line3.Left = 7.834646!
        Me.Line3.LineWeight = 2.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 2.125985!
        Me.Line3.Width = 0.0003938675!
        Me.Line3.X1 = 7.834646!
        Me.Line3.X2 = 7.83504!
        Me.Line3.Y1 = 2.755906!
        Me.Line3.Y2 = 2.125985!
        '
        'Line4
        '
        Me.Line4.Height = 0.62992!
        Me.Line4.Left = 6.771654!
        Me.Line4.LineWeight = 2.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 2.125986!
        Me.Line4.Width = 0.0!
        Me.Line4.X1 = 6.771654!
        Me.Line4.X2 = 6.771654!
        Me.Line4.Y1 = 2.755906!
        Me.Line4.Y2 = 2.125986!
        '
        'Line5
        '
        Me.Line5.Height = 0.6299222!
        Me.Line5.Left = 6.417324!
        Me.Line5.LineWeight = 2.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 2.125984!
        Me.Line5.Width = 0.0!
        Me.Line5.X1 = 6.417324!
        Me.Line5.X2 = 6.417324!
        Me.Line5.Y1 = 2.755906!
        Me.Line5.Y2 = 2.125984!
        '
        'Line6
        '
        Me.Line6.Height = 0.6299222!
        Me.Line6.Left = 0.03937008!
        Me.Line6.LineWeight = 2.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 2.125984!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 0.03937008!
        Me.Line6.X2 = 0.03937008!
        Me.Line6.Y1 = 2.755906!
        Me.Line6.Y2 = 2.125984!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.03937008!
        Me.Line7.LineWeight = 2.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 2.755906!
        Me.Line7.Width = 6.377954!
        Me.Line7.X1 = 0.03937008!
        Me.Line7.X2 = 6.417324!
        Me.Line7.Y1 = 2.755906!
        Me.Line7.Y2 = 2.755906!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 0.03937008!
        Me.Line8.LineWeight = 2.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 2.125984!
        Me.Line8.Width = 6.377954!
        Me.Line8.X1 = 0.03937008!
        Me.Line8.X2 = 6.417324!
        Me.Line8.Y1 = 2.125984!
        Me.Line8.Y2 = 2.125984!
        '
        'linMidashiTate01
        '
        Me.linMidashiTate01.Height = 0.314961!
        Me.linMidashiTate01.Left = 1.102362!
        Me.linMidashiTate01.LineWeight = 1.0!
        Me.linMidashiTate01.Name = "linMidashiTate01"
        Me.linMidashiTate01.Top = 2.125984!
        Me.linMidashiTate01.Width = 0.0!
        Me.linMidashiTate01.X1 = 1.102362!
        Me.linMidashiTate01.X2 = 1.102362!
        Me.linMidashiTate01.Y1 = 2.125984!
        Me.linMidashiTate01.Y2 = 2.440945!
        '
        'linMidashiTate02
        '
        Me.linMidashiTate02.Height = 0.314961!
        Me.linMidashiTate02.Left = 2.165354!
        Me.linMidashiTate02.LineWeight = 1.0!
        Me.linMidashiTate02.Name = "linMidashiTate02"
        Me.linMidashiTate02.Top = 2.125984!
        Me.linMidashiTate02.Width = 0.0!
        Me.linMidashiTate02.X1 = 2.165354!
        Me.linMidashiTate02.X2 = 2.165354!
        Me.linMidashiTate02.Y1 = 2.125984!
        Me.linMidashiTate02.Y2 = 2.440945!
        '
        'linMidashiTate03
        '
        Me.linMidashiTate03.Height = 0.314961!
        Me.linMidashiTate03.Left = 3.228347!
        Me.linMidashiTate03.LineWeight = 1.0!
        Me.linMidashiTate03.Name = "linMidashiTate03"
        Me.linMidashiTate03.Top = 2.125984!
        Me.linMidashiTate03.Width = 0.0!
        Me.linMidashiTate03.X1 = 3.228347!
        Me.linMidashiTate03.X2 = 3.228347!
        Me.linMidashiTate03.Y1 = 2.125984!
        Me.linMidashiTate03.Y2 = 2.440945!
        '
        'linMidashiTate04
        '
        Me.linMidashiTate04.Height = 0.314961!
        Me.linMidashiTate04.Left = 4.291339!
        Me.linMidashiTate04.LineWeight = 1.0!
        Me.linMidashiTate04.Name = "linMidashiTate04"
        Me.linMidashiTate04.Top = 2.125984!
        Me.linMidashiTate04.Width = 0.0!
        Me.linMidashiTate04.X1 = 4.291339!
        Me.linMidashiTate04.X2 = 4.291339!
        Me.linMidashiTate04.Y1 = 2.125984!
        Me.linMidashiTate04.Y2 = 2.440945!
        '
        'Line13
        '
        Me.Line13.Height = 0.314959!
        Me.Line13.Left = 5.354331!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 2.440945!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 5.354331!
        Me.Line13.X2 = 5.354331!
        Me.Line13.Y1 = 2.440945!
        Me.Line13.Y2 = 2.755904!
        '
        'shpTsushin
        '
        Me.shpTsushin.Height = 1.968504!
        Me.shpTsushin.Left = 0.03937008!
        Me.shpTsushin.LineWeight = 2.0!
        Me.shpTsushin.Name = "shpTsushin"
        Me.shpTsushin.RoundingRadius = 0.0!
        Me.shpTsushin.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.shpTsushin.Top = 3.425197!
        Me.shpTsushin.Width = 7.795276!
        '
        'txtTsushin
        '
        Me.txtTsushin.CanGrow = False
        Me.txtTsushin.DataField = "NaiyoTsushinStr"
        Me.txtTsushin.Height = 1.811024!
        Me.txtTsushin.Left = 0.1968504!
        Me.txtTsushin.LineSpacing = 4.0!
        Me.txtTsushin.Name = "txtTsushin"
        Me.txtTsushin.OutputFormat = resources.GetString("txtTsushin.OutputFormat")
        Me.txtTsushin.Style = "font-family: ＭＳ 明朝; font-size: 9pt; text-align: left; vertical-align: top; ddo-char" & _
            "-set: 1"
        Me.txtTsushin.Text = resources.GetString("txtTsushin.Text")
        Me.txtTsushin.Top = 3.543307!
        Me.txtTsushin.Width = 7.559056!
        '
        'txtUsrTorokuNo
        '
        Me.txtUsrTorokuNo.DataField = "UsrTorokuNo"
        Me.txtUsrTorokuNo.Height = 0.1968504!
        Me.txtUsrTorokuNo.Left = 5.551181!
        Me.txtUsrTorokuNo.Name = "txtUsrTorokuNo"
        Me.txtUsrTorokuNo.Style = "font-family: ＭＳ 明朝; font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtUsrTorokuNo.Text = "登録番号　T*************"
        Me.txtUsrTorokuNo.Top = 1.653543!
        Me.txtUsrTorokuNo.Width = 2.283465!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'RptHgTateGokeiSeikyuZonTon
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.1968504!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.1968504!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 8.267716!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A5
        Me.PageSettings.PaperWidth = 5.826772!
        Me.PrintWidth = 7.874016!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; " & _
                    "color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGinko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeiNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeiShimeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsrMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGoaisatsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNyukin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKuriKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZenSeiKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKonSeiKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonSeikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChousei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOkaiageKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTsushin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter
    Friend WithEvents txtHikae As DataDynamics.ActiveReports.TextBox
    Friend WithEvents shpHikae As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtGinko As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeiNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeiShimeDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents picUsrMark As DataDynamics.ActiveReports.Picture
    Friend WithEvents txtUsrNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTokNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGoaisatsu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents shpSeikyuHedBackColor As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtNyukin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblSeikyuTitle2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSeikyuTitle3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKuriKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblSeikyuTitle4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSeikyuTitle6 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtZenSeiKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZei As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblKonSeiKin As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKonSeikin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblSeikyuTitle1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSeikyuTitle5 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtChousei As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOkaiageKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents linMidashiYoko01 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line32 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line34 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line35 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line36 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate05 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiYoko02 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate01 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate02 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate03 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate04 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents shpTsushin As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtTsushin As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtUsrTorokuNo As DataDynamics.ActiveReports.TextBox
End Class
