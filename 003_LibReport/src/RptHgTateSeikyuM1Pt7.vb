Imports System.Drawing
Imports LibCommon
Imports LibCommon.Report
Imports LibCommon.Report.DsReport
Imports LibCommon.Constant
Imports LibCommon.Tool
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class RptHgTateSeikyuM1Pt7
    Inherits HagakiReportNaiyoBase

    Private Const CON_SeikyushoCanNotCalc As String = ""

    ''' <summary>
    ''' Index of the next body row to fetch.
    ''' </summary>
    Private _iBodyIdx As Integer = 0

    ''' <summary>
    ''' Counts formatted detail rows for the alternating shading in Detail_Format.
    ''' </summary>
    Private I As Integer

    ''' <summary>
    ''' The page geometry comes from InitializeComponent: A5 landscape is 8.267716 wide with
    ''' 0.1968504 margins on each side, and 8.267716 − 2 × 0.1968504 = 7.874016, which is the
    ''' PrintWidth. Every full-width rule and frame is 7.834646 wide, so it fits inside that width.
    ''' </summary>
    Public Sub New()
        ' The base constructor runs before InitializeComponent, so base members exist before the
        ' sections and controls are built.
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "ActiveReports デザイナで生成されたコード "

    'レポートは Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    'ActiveReports デザイナで必要です。
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptHgTateSeikyuM1Pt7))
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.shpDetailBackColor = New DataDynamics.ActiveReports.Shape()
        Me.txtMeiTani = New DataDynamics.ActiveReports.TextBox()
        Me.txtBiko = New DataDynamics.ActiveReports.TextBox()
        Me.txtMeiKin = New DataDynamics.ActiveReports.TextBox()
        Me.txtShoNm = New DataDynamics.ActiveReports.TextBox()
        Me.txtMeiTanka = New DataDynamics.ActiveReports.TextBox()
        Me.txtMeiSuu = New DataDynamics.ActiveReports.TextBox()
        Me.txtDenDate = New DataDynamics.ActiveReports.TextBox()
        Me.txtDenNo = New DataDynamics.ActiveReports.TextBox()
        Me.linDatailTop = New DataDynamics.ActiveReports.Line()
        Me.ghDummy = New DataDynamics.ActiveReports.GroupHeader()
        Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox()
        Me.gfDummy = New DataDynamics.ActiveReports.GroupFooter()
        Me.lblDummy = New DataDynamics.ActiveReports.Label()
        Me.ghMeisai = New DataDynamics.ActiveReports.GroupHeader()
        Me.shpMeisaiHedBackColor = New DataDynamics.ActiveReports.Shape()
        Me.lblBiko = New DataDynamics.ActiveReports.Label()
        Me.lblDenpyoNo = New DataDynamics.ActiveReports.Label()
        Me.lblNohinDate = New DataDynamics.ActiveReports.Label()
        Me.lblShohin = New DataDynamics.ActiveReports.Label()
        Me.lblSuryo = New DataDynamics.ActiveReports.Label()
        Me.lblNohinTanka = New DataDynamics.ActiveReports.Label()
        Me.lblKonUriKin = New DataDynamics.ActiveReports.Label()
        Me.lblTani = New DataDynamics.ActiveReports.Label()
        Me.linMidashiTate11 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate12 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate13 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate14 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate15 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate16 = New DataDynamics.ActiveReports.Line()
        Me.linHedBottom = New DataDynamics.ActiveReports.Line()
        Me.CrossSectionLine1 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine2 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine3 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine4 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine5 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine6 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine7 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.linMidashiTate17 = New DataDynamics.ActiveReports.Line()
        Me.gfMeisai = New DataDynamics.ActiveReports.GroupFooter()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.txtHikae = New DataDynamics.ActiveReports.TextBox()
        Me.shpHikae = New DataDynamics.ActiveReports.Shape()
        Me.txtGinko = New DataDynamics.ActiveReports.TextBox()
        Me.txtSeiNo = New DataDynamics.ActiveReports.TextBox()
        Me.txtSeiShimeDate = New DataDynamics.ActiveReports.TextBox()
        Me.picUsrMark = New DataDynamics.ActiveReports.Picture()
        Me.txtUsrNm = New DataDynamics.ActiveReports.TextBox()
        Me.txtTitle = New DataDynamics.ActiveReports.TextBox()
        Me.txtTokNm = New DataDynamics.ActiveReports.TextBox()
        Me.txtGoaisatsu = New DataDynamics.ActiveReports.TextBox()
        Me.txtUsrTorokuNo = New DataDynamics.ActiveReports.TextBox()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.shpTsushin = New DataDynamics.ActiveReports.Shape()
        Me.txtTsushin = New DataDynamics.ActiveReports.TextBox()
        Me.ghZenSeikin = New DataDynamics.ActiveReports.GroupHeader()
        Me.shpSeikyuHedBackColor = New DataDynamics.ActiveReports.Shape()
        Me.lblSeikyuTitle6 = New DataDynamics.ActiveReports.Label()
        Me.lblSeikyuTitle5 = New DataDynamics.ActiveReports.Label()
        Me.lblSeikyuTitle4 = New DataDynamics.ActiveReports.Label()
        Me.lblSeikyuTitle3 = New DataDynamics.ActiveReports.Label()
        Me.lblSeikyuTitle2 = New DataDynamics.ActiveReports.Label()
        Me.lblSeikyuTitle1 = New DataDynamics.ActiveReports.Label()
        Me.txtKuriKin = New DataDynamics.ActiveReports.TextBox()
        Me.txtNyukin = New DataDynamics.ActiveReports.TextBox()
        Me.linMidashiYoko01 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate04 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate05 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate03 = New DataDynamics.ActiveReports.Line()
        Me.txtKonSeikin = New DataDynamics.ActiveReports.TextBox()
        Me.lblKonSeiKin = New DataDynamics.ActiveReports.Label()
        Me.Line34 = New DataDynamics.ActiveReports.Line()
        Me.Line36 = New DataDynamics.ActiveReports.Line()
        Me.Line32 = New DataDynamics.ActiveReports.Line()
        Me.txtZenSeiKin = New DataDynamics.ActiveReports.TextBox()
        Me.Line8 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiYoko02 = New DataDynamics.ActiveReports.Line()
        Me.Line6 = New DataDynamics.ActiveReports.Line()
        Me.Line7 = New DataDynamics.ActiveReports.Line()
        Me.Line4 = New DataDynamics.ActiveReports.Line()
        Me.Line5 = New DataDynamics.ActiveReports.Line()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        Me.Line3 = New DataDynamics.ActiveReports.Line()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.txtOkaiageKin = New DataDynamics.ActiveReports.TextBox()
        Me.Line35 = New DataDynamics.ActiveReports.Line()
        Me.linMidashiTate02 = New DataDynamics.ActiveReports.Line()
        Me.Line13 = New DataDynamics.ActiveReports.Line()
        Me.txtChousei = New DataDynamics.ActiveReports.TextBox()
        Me.txtZei = New DataDynamics.ActiveReports.TextBox()
        Me.linMidashiTate01 = New DataDynamics.ActiveReports.Line()
        Me.txtMarkDescriptionZen = New DataDynamics.ActiveReports.TextBox()
        Me.txtUchiwakeZen = New DataDynamics.ActiveReports.TextBox()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        Me.ghKonSeikin = New DataDynamics.ActiveReports.GroupHeader()
        Me.lblOnlyKonSeikin = New DataDynamics.ActiveReports.Label()
        Me.txtOnlyKonSeikin = New DataDynamics.ActiveReports.TextBox()
        Me.Line9 = New DataDynamics.ActiveReports.Line()
        Me.Line10 = New DataDynamics.ActiveReports.Line()
        Me.Line11 = New DataDynamics.ActiveReports.Line()
        Me.Line14 = New DataDynamics.ActiveReports.Line()
        Me.Line15 = New DataDynamics.ActiveReports.Line()
        Me.txtGoaisatsuKonSeikin = New DataDynamics.ActiveReports.TextBox()
        Me.txtMarkDescriptionKon = New DataDynamics.ActiveReports.TextBox()
        Me.txtUchiwakeKon = New DataDynamics.ActiveReports.TextBox()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter()
        CType(Me.txtMeiTani, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBiko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeiKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShoNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeiTanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeiSuu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDenDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDenNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDummy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBiko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDenpyoNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNohinDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShohin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNohinTanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKonUriKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTani, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGinko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeiNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeiShimeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsrMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGoaisatsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTsushin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeikyuTitle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKuriKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNyukin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonSeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKonSeiKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZenSeiKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOkaiageKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChousei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMarkDescriptionZen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUchiwakeZen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOnlyKonSeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOnlyKonSeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGoaisatsuKonSeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMarkDescriptionKon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUchiwakeKon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.shpDetailBackColor, Me.txtMeiTani, Me.txtBiko, Me.txtMeiKin, Me.txtShoNm, Me.txtMeiTanka, Me.txtMeiSuu, Me.txtDenDate, Me.txtDenNo, Me.linDatailTop})
        Me.Detail.Height = 0.1574803!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.RepeatToFill = True
        '
        'shpDetailBackColor
        '
        Me.shpDetailBackColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.shpDetailBackColor.Height = 0.1968504!
        Me.shpDetailBackColor.Left = 0!
        Me.shpDetailBackColor.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpDetailBackColor.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.shpDetailBackColor.LineWeight = 0!
        Me.shpDetailBackColor.Name = "shpDetailBackColor"
        Me.shpDetailBackColor.RoundingRadius = 9.999999!
        Me.shpDetailBackColor.Top = 0!
        Me.shpDetailBackColor.Width = 7.834646!
        '
        'txtMeiTani
        '
        Me.txtMeiTani.CanGrow = False
        Me.txtMeiTani.DataField = "MeiTani"
        Me.txtMeiTani.Height = 0.1535433!
        Me.txtMeiTani.Left = 3.976378!
        Me.txtMeiTani.MultiLine = False
        Me.txtMeiTani.Name = "txtMeiTani"
        Me.txtMeiTani.Style = "font-family: ＭＳ 明朝; font-size: 7pt; vertical-align: bottom; ddo-char-set: 1"
        Me.txtMeiTani.Text = "XXXX"
        Me.txtMeiTani.Top = 0!
        Me.txtMeiTani.Width = 0.2755905!
        '
        'txtBiko
        '
        Me.txtBiko.CanGrow = False
        Me.txtBiko.DataField = "Biko"
        Me.txtBiko.Height = 0.1535433!
        Me.txtBiko.Left = 5.551181!
        Me.txtBiko.MultiLine = False
        Me.txtBiko.Name = "txtBiko"
        Me.txtBiko.Style = "font-family: ＭＳ 明朝; font-size: 7pt; vertical-align: bottom; ddo-char-set: 1"
        Me.txtBiko.Text = "備考３４５６７８９０１２３４５６７８９０"
        Me.txtBiko.Top = 0!
        Me.txtBiko.Width = 2.283465!
        '
        'txtMeiKin
        '
        Me.txtMeiKin.CanGrow = False
        Me.txtMeiKin.DataField = "MeiKin"
        Me.txtMeiKin.Height = 0.1535433!
        Me.txtMeiKin.Left = 4.88189!
        Me.txtMeiKin.MultiLine = False
        Me.txtMeiKin.Name = "txtMeiKin"
        Me.txtMeiKin.OutputFormat = resources.GetString("txtMeiKin.OutputFormat")
        Me.txtMeiKin.Style = "font-family: Century; font-size: 7pt; text-align: right; vertical-align: bottom;" & _
            " ddo-char-set: 1"
        Me.txtMeiKin.Text = "99,999,999"
        Me.txtMeiKin.Top = 0!
        Me.txtMeiKin.Width = 0.5905512!
        '
        'txtShoNm
        '
        Me.txtShoNm.CanGrow = False
        Me.txtShoNm.DataField = "ShoNm"
        Me.txtShoNm.Height = 0.1535433!
        Me.txtShoNm.Left = 0.984252!
        Me.txtShoNm.MultiLine = False
        Me.txtShoNm.Name = "txtShoNm"
        Me.txtShoNm.Style = "font-family: ＭＳ 明朝; font-size: 7pt; vertical-align: bottom; ddo-char-set: 1"
        Me.txtShoNm.Text = "*品名３４５６７８９０１２３４５６７８９０"
        Me.txtShoNm.Top = 0!
        Me.txtShoNm.Width = 2.362205!
        '
        'txtMeiTanka
        '
        Me.txtMeiTanka.CanGrow = False
        Me.txtMeiTanka.DataField = "MeiTanka"
        Me.txtMeiTanka.Height = 0.1535433!
        Me.txtMeiTanka.Left = 4.251969!
        Me.txtMeiTanka.MultiLine = False
        Me.txtMeiTanka.Name = "txtMeiTanka"
        Me.txtMeiTanka.OutputFormat = resources.GetString("txtMeiTanka.OutputFormat")
        Me.txtMeiTanka.Style = "font-family: Century; font-size: 7pt; text-align: right; vertical-align: bottom;" & _
            " ddo-char-set: 1"
        Me.txtMeiTanka.Text = "999,999.99"
        Me.txtMeiTanka.Top = 0!
        Me.txtMeiTanka.Width = 0.5905512!
        '
        'txtMeiSuu
        '
        Me.txtMeiSuu.CanGrow = False
        Me.txtMeiSuu.DataField = "MeiSuu"
        Me.txtMeiSuu.Height = 0.1535433!
        Me.txtMeiSuu.Left = 3.346457!
        Me.txtMeiSuu.MultiLine = False
        Me.txtMeiSuu.Name = "txtMeiSuu"
        Me.txtMeiSuu.OutputFormat = resources.GetString("txtMeiSuu.OutputFormat")
        Me.txtMeiSuu.Style = "font-family: Century; font-size: 7pt; text-align: right; vertical-align: bottom;" & _
            " ddo-char-set: 1"
        Me.txtMeiSuu.Text = "9,999,999"
        Me.txtMeiSuu.Top = 0!
        Me.txtMeiSuu.Width = 0.5511811!
        '
        'txtDenDate
        '
        Me.txtDenDate.CanGrow = False
        Me.txtDenDate.DataField = "DenDate"
        Me.txtDenDate.Height = 0.1535433!
        Me.txtDenDate.Left = 0!
        Me.txtDenDate.MultiLine = False
        Me.txtDenDate.Name = "txtDenDate"
        Me.txtDenDate.OutputFormat = resources.GetString("txtDenDate.OutputFormat")
        Me.txtDenDate.Style = "font-family: ＭＳ 明朝; font-size: 7pt; text-align: center; vertical-align: bottom;" & _
            " ddo-char-set: 1"
        Me.txtDenDate.Text = "yy/mm/dd"
        Me.txtDenDate.Top = 0!
        Me.txtDenDate.Width = 0.472441!
        '
        'txtDenNo
        '
        Me.txtDenNo.CanGrow = False
        Me.txtDenNo.DataField = "DenNo"
        Me.txtDenNo.Height = 0.1535433!
        Me.txtDenNo.Left = 0.5118111!
        Me.txtDenNo.MultiLine = False
        Me.txtDenNo.Name = "txtDenNo"
        Me.txtDenNo.OutputFormat = resources.GetString("txtDenNo.OutputFormat")
        Me.txtDenNo.Style = "font-family: ＭＳ 明朝; font-size: 7pt; vertical-align: bottom; ddo-char-set: 1"
        Me.txtDenNo.Text = "12345678"
        Me.txtDenNo.Top = 0!
        Me.txtDenNo.Width = 0.4330708!
        '
        'linDatailTop
        '
        Me.linDatailTop.Height = 0!
        Me.linDatailTop.Left = 0!
        Me.linDatailTop.LineWeight = 1.0!
        Me.linDatailTop.Name = "linDatailTop"
        Me.linDatailTop.Top = 0.003937008!
        Me.linDatailTop.Width = 7.834646!
        Me.linDatailTop.X1 = 0!
        Me.linDatailTop.X2 = 7.834646!
        Me.linDatailTop.Y1 = 0.003937008!
        Me.linDatailTop.Y2 = 0.003937008!
        '
        'ghDummy
        '
        Me.ghDummy.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.CrossSectionBox1})
        Me.ghDummy.Height = 0.007874016!
        Me.ghDummy.Name = "ghDummy"
        Me.ghDummy.NewPage = DataDynamics.ActiveReports.NewPage.Before
        Me.ghDummy.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        '
        'CrossSectionBox1
        '
        Me.CrossSectionBox1.Bottom = 0!
        Me.CrossSectionBox1.Left = 0!
        Me.CrossSectionBox1.LineWeight = 2.0!
        Me.CrossSectionBox1.Name = "CrossSectionBox1"
        Me.CrossSectionBox1.Right = 7.834646!
        Me.CrossSectionBox1.Top = 0!
        '
        'gfDummy
        '
        Me.gfDummy.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblDummy})
        Me.gfDummy.Height = 0.007874016!
        Me.gfDummy.KeepTogether = True
        Me.gfDummy.Name = "gfDummy"
        '
        'lblDummy
        '
        Me.lblDummy.Height = 0.003937008!
        Me.lblDummy.HyperLink = Nothing
        Me.lblDummy.Left = 0!
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Style = "font-family: ＭＳ ゴシック; font-size: 8.25pt; text-align: center; vertical-align: mi" & _
            "ddle; ddo-char-set: 128"
        Me.lblDummy.Text = ""
        Me.lblDummy.Top = 0!
        Me.lblDummy.Width = 0.472441!
        '
        'ghMeisai
        '
        Me.ghMeisai.CanShrink = True
        Me.ghMeisai.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.shpMeisaiHedBackColor, Me.lblBiko, Me.lblDenpyoNo, Me.lblNohinDate, Me.lblShohin, Me.lblSuryo, Me.lblNohinTanka, Me.lblKonUriKin, Me.lblTani, Me.linMidashiTate11, Me.linMidashiTate12, Me.linMidashiTate13, Me.linMidashiTate14, Me.linMidashiTate15, Me.linMidashiTate16, Me.linHedBottom, Me.CrossSectionLine1, Me.CrossSectionLine2, Me.CrossSectionLine3, Me.CrossSectionLine4, Me.CrossSectionLine5, Me.CrossSectionLine6, Me.CrossSectionLine7, Me.linMidashiTate17})
        Me.ghMeisai.Height = 0.1535433!
        Me.ghMeisai.Name = "ghMeisai"
        Me.ghMeisai.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        '
        'shpMeisaiHedBackColor
        '
        Me.shpMeisaiHedBackColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.shpMeisaiHedBackColor.Height = 0.1535433!
        Me.shpMeisaiHedBackColor.Left = 0!
        Me.shpMeisaiHedBackColor.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpMeisaiHedBackColor.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.shpMeisaiHedBackColor.LineWeight = 0!
        Me.shpMeisaiHedBackColor.Name = "shpMeisaiHedBackColor"
        Me.shpMeisaiHedBackColor.RoundingRadius = 9.999999!
        Me.shpMeisaiHedBackColor.Top = 1.92225E-06!
        Me.shpMeisaiHedBackColor.Width = 7.834646!
        '
        'lblBiko
        '
        Me.lblBiko.Height = 0.1496063!
        Me.lblBiko.HyperLink = Nothing
        Me.lblBiko.Left = 5.511811!
        Me.lblBiko.Name = "lblBiko"
        Me.lblBiko.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblBiko.Text = "備考"
        Me.lblBiko.Top = 0!
        Me.lblBiko.Width = 2.322835!
        '
        'lblDenpyoNo
        '
        Me.lblDenpyoNo.Height = 0.1496063!
        Me.lblDenpyoNo.HyperLink = Nothing
        Me.lblDenpyoNo.Left = 0.472441!
        Me.lblDenpyoNo.Name = "lblDenpyoNo"
        Me.lblDenpyoNo.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblDenpyoNo.Text = "伝票No"
        Me.lblDenpyoNo.Top = 0!
        Me.lblDenpyoNo.Width = 0.472441!
        '
        'lblNohinDate
        '
        Me.lblNohinDate.Height = 0.1496063!
        Me.lblNohinDate.HyperLink = Nothing
        Me.lblNohinDate.Left = 1.043081E-07!
        Me.lblNohinDate.Name = "lblNohinDate"
        Me.lblNohinDate.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblNohinDate.Text = "日付"
        Me.lblNohinDate.Top = 0!
        Me.lblNohinDate.Width = 0.472441!
        '
        'lblShohin
        '
        Me.lblShohin.Height = 0.1496063!
        Me.lblShohin.HyperLink = Nothing
        Me.lblShohin.Left = 0.944882!
        Me.lblShohin.Name = "lblShohin"
        Me.lblShohin.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblShohin.Text = "商品"
        Me.lblShohin.Top = 0!
        Me.lblShohin.Width = 2.401575!
        '
        'lblSuryo
        '
        Me.lblSuryo.Height = 0.1496063!
        Me.lblSuryo.HyperLink = Nothing
        Me.lblSuryo.Left = 3.346457!
        Me.lblSuryo.Name = "lblSuryo"
        Me.lblSuryo.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblSuryo.Text = "数量"
        Me.lblSuryo.Top = 0!
        Me.lblSuryo.Width = 0.5905512!
        '
        'lblNohinTanka
        '
        Me.lblNohinTanka.Height = 0.1496063!
        Me.lblNohinTanka.HyperLink = Nothing
        Me.lblNohinTanka.Left = 4.251969!
        Me.lblNohinTanka.Name = "lblNohinTanka"
        Me.lblNohinTanka.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblNohinTanka.Text = "単価"
        Me.lblNohinTanka.Top = 0!
        Me.lblNohinTanka.Width = 0.6299213!
        '
        'lblKonUriKin
        '
        Me.lblKonUriKin.Height = 0.1496063!
        Me.lblKonUriKin.HyperLink = Nothing
        Me.lblKonUriKin.Left = 4.88189!
        Me.lblKonUriKin.Name = "lblKonUriKin"
        Me.lblKonUriKin.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblKonUriKin.Text = "金額"
        Me.lblKonUriKin.Top = 0!
        Me.lblKonUriKin.Width = 0.6299213!
        '
        'lblTani
        '
        Me.lblTani.Height = 0.1496063!
        Me.lblTani.HyperLink = Nothing
        Me.lblTani.Left = 3.937008!
        Me.lblTani.Name = "lblTani"
        Me.lblTani.Style = "font-family: ＭＳ ゴシック; font-size: 7pt; text-align: center; vertical-align: bo" & _
            "ttom; ddo-char-set: 1"
        Me.lblTani.Text = "単位"
        Me.lblTani.Top = 0!
        Me.lblTani.Width = 0.3149606!
        '
        'linMidashiTate11
        '
        Me.linMidashiTate11.Height = 0.1574803!
        Me.linMidashiTate11.Left = 0.4724413!
        Me.linMidashiTate11.LineWeight = 1.0!
        Me.linMidashiTate11.Name = "linMidashiTate11"
        Me.linMidashiTate11.Top = 0!
        Me.linMidashiTate11.Width = 0!
        Me.linMidashiTate11.X1 = 0.4724413!
        Me.linMidashiTate11.X2 = 0.4724413!
        Me.linMidashiTate11.Y1 = 0!
        Me.linMidashiTate11.Y2 = 0.1574803!
        '
        'linMidashiTate12
        '
        Me.linMidashiTate12.Height = 0.1574803!
        Me.linMidashiTate12.Left = 0.944882!
        Me.linMidashiTate12.LineWeight = 1.0!
        Me.linMidashiTate12.Name = "linMidashiTate12"
        Me.linMidashiTate12.Top = 0!
        Me.linMidashiTate12.Width = 0!
        Me.linMidashiTate12.X1 = 0.944882!
        Me.linMidashiTate12.X2 = 0.944882!
        Me.linMidashiTate12.Y1 = 0!
        Me.linMidashiTate12.Y2 = 0.1574803!
        '
        'linMidashiTate13
        '
        Me.linMidashiTate13.Height = 0.1574803!
        Me.linMidashiTate13.Left = 3.346457!
        Me.linMidashiTate13.LineWeight = 1.0!
        Me.linMidashiTate13.Name = "linMidashiTate13"
        Me.linMidashiTate13.Top = 0!
        Me.linMidashiTate13.Width = 0!
        Me.linMidashiTate13.X1 = 3.346457!
        Me.linMidashiTate13.X2 = 3.346457!
        Me.linMidashiTate13.Y1 = 0!
        Me.linMidashiTate13.Y2 = 0.1574803!
        '
        'linMidashiTate14
        '
        Me.linMidashiTate14.Height = 0.1574803!
        Me.linMidashiTate14.Left = 3.937008!
        Me.linMidashiTate14.LineWeight = 1.0!
        Me.linMidashiTate14.Name = "linMidashiTate14"
        Me.linMidashiTate14.Top = 0!
        Me.linMidashiTate14.Width = 0!
        Me.linMidashiTate14.X1 = 3.937008!
        Me.linMidashiTate14.X2 = 3.937008!
        Me.linMidashiTate14.Y1 = 0!
        Me.linMidashiTate14.Y2 = 0.1574803!
        '
        'linMidashiTate15
        '
        Me.linMidashiTate15.Height = 0.1574803!
        Me.linMidashiTate15.Left = 4.251969!
        Me.linMidashiTate15.LineWeight = 1.0!
        Me.linMidashiTate15.Name = "linMidashiTate15"
        Me.linMidashiTate15.Top = 0!
        Me.linMidashiTate15.Width = 0!
        Me.linMidashiTate15.X1 = 4.251969!
        Me.linMidashiTate15.X2 = 4.251969!
        Me.linMidashiTate15.Y1 = 0!
        Me.linMidashiTate15.Y2 = 0.1574803!
        '
        'linMidashiTate16
        '
        Me.linMidashiTate16.Height = 0.1574802!
        Me.linMidashiTate16.Left = 4.88189!
        Me.linMidashiTate16.LineWeight = 1.0!
        Me.linMidashiTate16.Name = "linMidashiTate16"
        Me.linMidashiTate16.Top = 0!
        Me.linMidashiTate16.Width = 0!
        Me.linMidashiTate16.X1 = 4.88189!
        Me.linMidashiTate16.X2 = 4.88189!
        Me.linMidashiTate16.Y1 = 0!
        Me.linMidashiTate16.Y2 = 0.1574802!
        '
        'linHedBottom
        '
        Me.linHedBottom.Height = 0!
        Me.linHedBottom.Left = 0!
        Me.linHedBottom.LineWeight = 1.0!
        Me.linHedBottom.Name = "linHedBottom"
        Me.linHedBottom.Top = 0.1496063!
        Me.linHedBottom.Width = 7.834646!
        Me.linHedBottom.X1 = 0!
        Me.linHedBottom.X2 = 7.834646!
        Me.linHedBottom.Y1 = 0.1496063!
        Me.linHedBottom.Y2 = 0.1496063!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 2.242625E-06!
        Me.CrossSectionLine1.Left = 4.88189!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 0.1574824!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 2.041459E-06!
        Me.CrossSectionLine2.Left = 4.251969!
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 0.1574805!
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = 2.041459E-06!
        Me.CrossSectionLine3.Left = 3.937008!
        Me.CrossSectionLine3.LineWeight = 1.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Top = 0.1574805!
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 2.041459E-06!
        Me.CrossSectionLine4.Left = 3.346457!
        Me.CrossSectionLine4.LineWeight = 1.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 0.1574805!
        '
        'CrossSectionLine5
        '
        Me.CrossSectionLine5.Bottom = 0!
        Me.CrossSectionLine5.Left = 0.944882!
        Me.CrossSectionLine5.LineWeight = 1.0!
        Me.CrossSectionLine5.Name = "CrossSectionLine5"
        Me.CrossSectionLine5.Top = 0.1574784!
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.Bottom = 0!
        Me.CrossSectionLine6.Left = 0.472441!
        Me.CrossSectionLine6.LineWeight = 1.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Top = 0.1574786!
        '
        'CrossSectionLine7
        '
        Me.CrossSectionLine7.Bottom = 3.054738E-07!
        Me.CrossSectionLine7.Left = 5.511812!
        Me.CrossSectionLine7.LineWeight = 1.0!
        Me.CrossSectionLine7.Name = "CrossSectionLine7"
        Me.CrossSectionLine7.Top = 0.1574804!
        '
        'linMidashiTate17
        '
        Me.linMidashiTate17.Height = 0.1574802!
        Me.linMidashiTate17.Left = 5.511811!
        Me.linMidashiTate17.LineWeight = 1.0!
        Me.linMidashiTate17.Name = "linMidashiTate17"
        Me.linMidashiTate17.Top = 0!
        Me.linMidashiTate17.Width = 0!
        Me.linMidashiTate17.X1 = 5.511811!
        Me.linMidashiTate17.X2 = 5.511811!
        Me.linMidashiTate17.Y1 = 0!
        Me.linMidashiTate17.Y2 = 0.1574802!
        '
        'gfMeisai
        '
        Me.gfMeisai.Height = 0.007874016!
        Me.gfMeisai.Name = "gfMeisai"
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtHikae, Me.shpHikae, Me.txtGinko, Me.txtSeiNo, Me.txtSeiShimeDate, Me.picUsrMark, Me.txtUsrNm, Me.txtTitle, Me.txtTokNm, Me.txtGoaisatsu, Me.txtUsrTorokuNo})
        Me.PageHeader.Height = 0.7283465!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtHikae
        '
        Me.txtHikae.Height = 0.3937007!
        Me.txtHikae.Left = 3.110236!
        Me.txtHikae.Name = "txtHikae"
        Me.txtHikae.Style = "color: Gray; font-family: ＭＳ ゴシック; font-size: 26pt; font-weight: bold; text-" & _
            "align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txtHikae.Text = "控　え"
        Me.txtHikae.Top = 0.03937008!
        Me.txtHikae.Width = 1.535433!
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
        Me.shpHikae.Top = 0!
        Me.shpHikae.Width = 1.535433!
        '
        'txtGinko
        '
        Me.txtGinko.CanGrow = False
        Me.txtGinko.DataField = "Ginko"
        Me.txtGinko.Height = 0.1574803!
        Me.txtGinko.Left = 5.0!
        Me.txtGinko.MultiLine = False
        Me.txtGinko.Name = "txtGinko"
        Me.txtGinko.Style = "font-family: ＭＳ 明朝; font-size: 8pt; text-align: right; vertical-align: top; whi" & _
            "te-space: nowrap; ddo-char-set: 1"
        Me.txtGinko.Text = "銀行名４５６７８９０１２３４５６７８９０１２３４５"
        Me.txtGinko.Top = 0.5905512!
        Me.txtGinko.Width = 2.834646!
        '
        'txtSeiNo
        '
        Me.txtSeiNo.DataField = "SeikyuNo"
        Me.txtSeiNo.Height = 0.1574803!
        Me.txtSeiNo.Left = 6.850396!
        Me.txtSeiNo.Name = "txtSeiNo"
        Me.txtSeiNo.OutputFormat = resources.GetString("txtSeiNo.OutputFormat")
        Me.txtSeiNo.Style = "font-family: ＭＳ 明朝; font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.txtSeiNo.Text = "No. 123456789012"
        Me.txtSeiNo.Top = 5.960464E-08!
        Me.txtSeiNo.Width = 0.9842521!
        '
        'txtSeiShimeDate
        '
        Me.txtSeiShimeDate.CanGrow = False
        Me.txtSeiShimeDate.DataField = "SeiShime"
        Me.txtSeiShimeDate.Height = 0.1574803!
        Me.txtSeiShimeDate.Left = 5.157481!
        Me.txtSeiShimeDate.Name = "txtSeiShimeDate"
        Me.txtSeiShimeDate.OutputFormat = resources.GetString("txtSeiShimeDate.OutputFormat")
        Me.txtSeiShimeDate.Style = "font-family: ＭＳ 明朝; font-size: 8pt; text-align: right; vertical-align: top; dd" & _
            "o-char-set: 1"
        Me.txtSeiShimeDate.Text = "平成99年99月99日締め分"
        Me.txtSeiShimeDate.Top = 0!
        Me.txtSeiShimeDate.Width = 1.377953!
        '
        'picUsrMark
        '
        Me.picUsrMark.Height = 0.3149606!
        Me.picUsrMark.ImageData = CType(resources.GetObject("picUsrMark.ImageData"), System.IO.Stream)
        Me.picUsrMark.Left = 7.519688!
        Me.picUsrMark.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picUsrMark.Name = "picUsrMark"
        Me.picUsrMark.PictureAlignment = DataDynamics.ActiveReports.PictureAlignment.BottomRight
        Me.picUsrMark.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.picUsrMark.Top = 0.1574803!
        Me.picUsrMark.Width = 0.3149605!
        '
        'txtUsrNm
        '
        Me.txtUsrNm.CanGrow = False
        Me.txtUsrNm.DataField = "UsrNm"
        Me.txtUsrNm.Height = 0.2952756!
        Me.txtUsrNm.Left = 5.157483!
        Me.txtUsrNm.LineSpacing = 1.0!
        Me.txtUsrNm.Name = "txtUsrNm"
        Me.txtUsrNm.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.txtUsrNm.Style = "font-family: ＭＳ 明朝; font-size: 8pt; text-align: right; vertical-align: middle; w" & _
            "hite-space: nowrap; ddo-char-set: 1"
        Me.txtUsrNm.Text = "ユーザ名５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ユーザ名２６７８９０　　　　　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtUsrNm.Top = 0.1968504!
        Me.txtUsrNm.Width = 2.677166!
        '
        'txtTitle
        '
        Me.txtTitle.DataField = "NaiyoAnnaiStr"
        Me.txtTitle.Height = 0.1574803!
        Me.txtTitle.Left = 0!
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Style = "font-family: ＭＳ 明朝; font-size: 9pt; text-align: left; vertical-align: top; ddo-" & _
            "char-set: 1"
        Me.txtTitle.Text = "ご請求のご案内"
        Me.txtTitle.Top = 0!
        Me.txtTitle.Width = 2.677165!
        '
        'txtTokNm
        '
        Me.txtTokNm.CanGrow = False
        Me.txtTokNm.DataField = "TokNm"
        Me.txtTokNm.Height = 0.3149607!
        Me.txtTokNm.Left = 0.1181102!
        Me.txtTokNm.LineSpacing = 1.0!
        Me.txtTokNm.Name = "txtTokNm"
        Me.txtTokNm.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.txtTokNm.Style = "font-family: ＭＳ 明朝; font-size: 8pt; vertical-align: top; white-space: nowrap; d" & _
            "do-char-set: 1"
        Me.txtTokNm.Text = "請求先名１６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "請求先名２６７８９０１２３４５６７８９０ 様"
        Me.txtTokNm.Top = 0.1574803!
        Me.txtTokNm.Width = 3.031496!
        '
        'txtGoaisatsu
        '
        Me.txtGoaisatsu.CanGrow = False
        Me.txtGoaisatsu.Height = 0.1574803!
        Me.txtGoaisatsu.Left = 0!
        Me.txtGoaisatsu.Name = "txtGoaisatsu"
        Me.txtGoaisatsu.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.txtGoaisatsu.Style = "font-family: ＭＳ 明朝; font-size: 6pt; vertical-align: top; white-space: nowrap; d" & _
            "do-char-set: 1"
        Me.txtGoaisatsu.Text = "毎度ありがとうございます。下記の通り、ご請求申し上げます。"
        Me.txtGoaisatsu.Top = 0.5905512!
        Me.txtGoaisatsu.Width = 2.992126!
        '
        'txtUsrTorokuNo
        '
        Me.txtUsrTorokuNo.CanGrow = False
        Me.txtUsrTorokuNo.DataField = "UsrTorokuNo"
        Me.txtUsrTorokuNo.Height = 0.1181102!
        Me.txtUsrTorokuNo.Left = 6.259843!
        Me.txtUsrTorokuNo.Name = "txtUsrTorokuNo"
        Me.txtUsrTorokuNo.Style = "font-family: ＭＳ 明朝; font-size: 7pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 1"
        Me.txtUsrTorokuNo.Text = "登録番号　T*************"
        Me.txtUsrTorokuNo.Top = 0.472441!
        Me.txtUsrTorokuNo.Width = 1.574802!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.shpTsushin, Me.txtTsushin})
        Me.PageFooter.Height = 0.984252!
        Me.PageFooter.Name = "PageFooter"
        '
        'shpTsushin
        '
        Me.shpTsushin.Height = 0.984252!
        Me.shpTsushin.Left = 0!
        Me.shpTsushin.LineWeight = 2.0!
        Me.shpTsushin.Name = "shpTsushin"
        Me.shpTsushin.RoundingRadius = 0!
        Me.shpTsushin.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.shpTsushin.Top = 0!
        Me.shpTsushin.Width = 7.834646!
        '
        'txtTsushin
        '
        Me.txtTsushin.CanGrow = False
        Me.txtTsushin.DataField = "NaiyoTsushinStr"
        Me.txtTsushin.Height = 0.8661417!
        Me.txtTsushin.Left = 0.03937008!
        Me.txtTsushin.LineSpacing = 5.0!
        Me.txtTsushin.Name = "txtTsushin"
        Me.txtTsushin.OutputFormat = resources.GetString("txtTsushin.OutputFormat")
        Me.txtTsushin.Style = "font-family: ＭＳ 明朝; font-size: 8pt; text-align: left; vertical-align: top; ddo" & _
            "-char-set: 1"
        Me.txtTsushin.Text = resources.GetString("txtTsushin.Text")
        Me.txtTsushin.Top = 0.07874016!
        Me.txtTsushin.Width = 7.834646!
        '
        'ghZenSeikin
        '
        Me.ghZenSeikin.CanGrow = False
        Me.ghZenSeikin.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.shpSeikyuHedBackColor, Me.lblSeikyuTitle6, Me.lblSeikyuTitle5, Me.lblSeikyuTitle4, Me.lblSeikyuTitle3, Me.lblSeikyuTitle2, Me.lblSeikyuTitle1, Me.txtKuriKin, Me.txtNyukin, Me.linMidashiYoko01, Me.linMidashiTate04, Me.linMidashiTate05, Me.linMidashiTate03, Me.txtKonSeikin, Me.lblKonSeiKin, Me.Line34, Me.Line36, Me.Line32, Me.txtZenSeiKin, Me.Line8, Me.linMidashiYoko02, Me.Line6, Me.Line7, Me.Line4, Me.Line5, Me.Line2, Me.Line3, Me.Line1, Me.txtOkaiageKin, Me.Line35, Me.linMidashiTate02, Me.Line13, Me.txtChousei, Me.txtZei, Me.linMidashiTate01, Me.txtMarkDescriptionZen, Me.txtUchiwakeZen, Me.Label1})
        Me.ghZenSeikin.Height = 0.5826772!
        Me.ghZenSeikin.Name = "ghZenSeikin"
        Me.ghZenSeikin.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        '
        'shpSeikyuHedBackColor
        '
        Me.shpSeikyuHedBackColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.shpSeikyuHedBackColor.Height = 0.1968504!
        Me.shpSeikyuHedBackColor.Left = 0!
        Me.shpSeikyuHedBackColor.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.shpSeikyuHedBackColor.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.shpSeikyuHedBackColor.LineWeight = 0!
        Me.shpSeikyuHedBackColor.Name = "shpSeikyuHedBackColor"
        Me.shpSeikyuHedBackColor.RoundingRadius = 9.999999!
        Me.shpSeikyuHedBackColor.Top = 0!
        Me.shpSeikyuHedBackColor.Width = 6.377953!
        '
        'lblSeikyuTitle6
        '
        Me.lblSeikyuTitle6.DataField = "TitleZeiKin"
        Me.lblSeikyuTitle6.Height = 0.1968504!
        Me.lblSeikyuTitle6.HyperLink = Nothing
        Me.lblSeikyuTitle6.Left = 5.314961!
        Me.lblSeikyuTitle6.Name = "lblSeikyuTitle6"
        Me.lblSeikyuTitle6.Style = "font-family: ＭＳ ゴシック; font-size: 8pt; text-align: center; vertical-align: mi" & _
            "ddle; ddo-char-set: 1"
        Me.lblSeikyuTitle6.Text = "内消費税額"
        Me.lblSeikyuTitle6.Top = 0!
        Me.lblSeikyuTitle6.Width = 1.062992!
        '
        'lblSeikyuTitle5
        '
        Me.lblSeikyuTitle5.DataField = "TitleUriKin"
        Me.lblSeikyuTitle5.Height = 0.1968504!
        Me.lblSeikyuTitle5.HyperLink = Nothing
        Me.lblSeikyuTitle5.Left = 4.251969!
        Me.lblSeikyuTitle5.Name = "lblSeikyuTitle5"
        Me.lblSeikyuTitle5.Style = "font-family: ＭＳ ゴシック; font-size: 8pt; text-align: center; vertical-align: mi" & _
            "ddle; ddo-char-set: 1"
        Me.lblSeikyuTitle5.Text = "御買上額"
        Me.lblSeikyuTitle5.Top = 0!
        Me.lblSeikyuTitle5.Width = 1.062992!
        '
        'lblSeikyuTitle4
        '
        Me.lblSeikyuTitle4.DataField = "TitleKuriKin"
        Me.lblSeikyuTitle4.Height = 0.1968504!
        Me.lblSeikyuTitle4.HyperLink = Nothing
        Me.lblSeikyuTitle4.Left = 3.188977!
        Me.lblSeikyuTitle4.Name = "lblSeikyuTitle4"
        Me.lblSeikyuTitle4.Style = "font-family: ＭＳ ゴシック; font-size: 8pt; text-align: center; vertical-align: mi" & _
            "ddle; ddo-char-set: 1"
        Me.lblSeikyuTitle4.Text = "繰越金額"
        Me.lblSeikyuTitle4.Top = 0!
        Me.lblSeikyuTitle4.Width = 1.062992!
        '
        'lblSeikyuTitle3
        '
        Me.lblSeikyuTitle3.DataField = "TitleChoseiKin"
        Me.lblSeikyuTitle3.Height = 0.1968504!
        Me.lblSeikyuTitle3.HyperLink = Nothing
        Me.lblSeikyuTitle3.Left = 2.125984!
        Me.lblSeikyuTitle3.Name = "lblSeikyuTitle3"
        Me.lblSeikyuTitle3.Style = "font-family: ＭＳ ゴシック; font-size: 8pt; text-align: center; vertical-align: mi" & _
            "ddle; ddo-char-set: 1"
        Me.lblSeikyuTitle3.Text = "調整額"
        Me.lblSeikyuTitle3.Top = 0!
        Me.lblSeikyuTitle3.Width = 1.062991!
        '
        'lblSeikyuTitle2
        '
        Me.lblSeikyuTitle2.DataField = "TitleNyukin"
        Me.lblSeikyuTitle2.Height = 0.1968504!
        Me.lblSeikyuTitle2.HyperLink = Nothing
        Me.lblSeikyuTitle2.Left = 1.062992!
        Me.lblSeikyuTitle2.Name = "lblSeikyuTitle2"
        Me.lblSeikyuTitle2.Style = "font-family: ＭＳ ゴシック; font-size: 8pt; text-align: center; text-justify: auto" & _
            "; vertical-align: middle; ddo-char-set: 1"
        Me.lblSeikyuTitle2.Text = "御入金額"
        Me.lblSeikyuTitle2.Top = 0!
        Me.lblSeikyuTitle2.Width = 1.062992!
        '
        'lblSeikyuTitle1
        '
        Me.lblSeikyuTitle1.DataField = "TitleZenSeiKin"
        Me.lblSeikyuTitle1.Height = 0.1968504!
        Me.lblSeikyuTitle1.HyperLink = Nothing
        Me.lblSeikyuTitle1.Left = 0!
        Me.lblSeikyuTitle1.Name = "lblSeikyuTitle1"
        Me.lblSeikyuTitle1.Style = "font-family: ＭＳ ゴシック; font-size: 8pt; text-align: center; vertical-align: mi" & _
            "ddle; ddo-char-set: 1"
        Me.lblSeikyuTitle1.Text = "前回御請求額"
        Me.lblSeikyuTitle1.Top = 0!
        Me.lblSeikyuTitle1.Width = 1.062992!
        '
        'txtKuriKin
        '
        Me.txtKuriKin.CanGrow = False
        Me.txtKuriKin.DataField = "KuriKin"
        Me.txtKuriKin.Height = 0.1968504!
        Me.txtKuriKin.Left = 3.188977!
        Me.txtKuriKin.MultiLine = False
        Me.txtKuriKin.Name = "txtKuriKin"
        Me.txtKuriKin.Style = "font-family: Century; font-size: 8pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.txtKuriKin.Text = "999,999,999"
        Me.txtKuriKin.Top = 0.1968504!
        Me.txtKuriKin.Width = 1.023622!
        '
        'txtNyukin
        '
        Me.txtNyukin.CanGrow = False
        Me.txtNyukin.DataField = "Nyukin"
        Me.txtNyukin.Height = 0.1968504!
        Me.txtNyukin.Left = 1.062992!
        Me.txtNyukin.MultiLine = False
        Me.txtNyukin.Name = "txtNyukin"
        Me.txtNyukin.Style = "font-family: Century; font-size: 8pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.txtNyukin.Text = "999,999,999"
        Me.txtNyukin.Top = 0.1968504!
        Me.txtNyukin.Width = 1.023623!
        '
        'linMidashiYoko01
        '
        Me.linMidashiYoko01.Height = 0!
        Me.linMidashiYoko01.Left = 1.043081E-07!
        Me.linMidashiYoko01.LineWeight = 1.0!
        Me.linMidashiYoko01.Name = "linMidashiYoko01"
        Me.linMidashiYoko01.Top = 0.1968504!
        Me.linMidashiYoko01.Width = 6.377953!
        Me.linMidashiYoko01.X1 = 1.043081E-07!
        Me.linMidashiYoko01.X2 = 6.377953!
        Me.linMidashiYoko01.Y1 = 0.1968504!
        Me.linMidashiYoko01.Y2 = 0.1968504!
        '
        'linMidashiTate04
        '
        Me.linMidashiTate04.Height = 0.1968504!
        Me.linMidashiTate04.Left = 4.251969!
        Me.linMidashiTate04.LineWeight = 1.0!
        Me.linMidashiTate04.Name = "linMidashiTate04"
        Me.linMidashiTate04.Top = 0!
        Me.linMidashiTate04.Width = 0!
        Me.linMidashiTate04.X1 = 4.251969!
        Me.linMidashiTate04.X2 = 4.251969!
        Me.linMidashiTate04.Y1 = 0!
        Me.linMidashiTate04.Y2 = 0.1968504!
        '
        'linMidashiTate05
        '
        Me.linMidashiTate05.Height = 0.1968504!
        Me.linMidashiTate05.Left = 5.314961!
        Me.linMidashiTate05.LineWeight = 1.0!
        Me.linMidashiTate05.Name = "linMidashiTate05"
        Me.linMidashiTate05.Top = 0!
        Me.linMidashiTate05.Width = 0!
        Me.linMidashiTate05.X1 = 5.314961!
        Me.linMidashiTate05.X2 = 5.314961!
        Me.linMidashiTate05.Y1 = 0!
        Me.linMidashiTate05.Y2 = 0.1968504!
        '
        'linMidashiTate03
        '
        Me.linMidashiTate03.Height = 0.1968504!
        Me.linMidashiTate03.Left = 3.188977!
        Me.linMidashiTate03.LineWeight = 1.0!
        Me.linMidashiTate03.Name = "linMidashiTate03"
        Me.linMidashiTate03.Top = 0!
        Me.linMidashiTate03.Width = 0!
        Me.linMidashiTate03.X1 = 3.188977!
        Me.linMidashiTate03.X2 = 3.188977!
        Me.linMidashiTate03.Y1 = 0!
        Me.linMidashiTate03.Y2 = 0.1968504!
        '
        'txtKonSeikin
        '
        Me.txtKonSeikin.CanGrow = False
        Me.txtKonSeikin.DataField = "KonSeiKin"
        Me.txtKonSeikin.Height = 0.1968504!
        Me.txtKonSeikin.Left = 6.771654!
        Me.txtKonSeikin.MultiLine = False
        Me.txtKonSeikin.Name = "txtKonSeikin"
        Me.txtKonSeikin.Style = "font-family: Century; font-size: 8pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.txtKonSeikin.Text = "999,999,999"
        Me.txtKonSeikin.Top = 0.1968504!
        Me.txtKonSeikin.Width = 1.023622!
        '
        'lblKonSeiKin
        '
        Me.lblKonSeiKin.DataField = "TitleKonSeiKin"
        Me.lblKonSeiKin.Height = 0.1968504!
        Me.lblKonSeiKin.HyperLink = Nothing
        Me.lblKonSeiKin.Left = 6.771654!
        Me.lblKonSeiKin.Name = "lblKonSeiKin"
        Me.lblKonSeiKin.Style = "background-color: #EAEAEA; color: Black; font-family: ＭＳ ゴシック; font-size: 8pt" & _
            "; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblKonSeiKin.Text = "今回御請求額"
        Me.lblKonSeiKin.Top = 0!
        Me.lblKonSeiKin.Width = 1.062992!
        '
        'Line34
        '
        Me.Line34.Height = 0.1968503!
        Me.Line34.Left = 2.125984!
        Me.Line34.LineWeight = 1.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 0.1968504!
        Me.Line34.Width = 0!
        Me.Line34.X1 = 2.125984!
        Me.Line34.X2 = 2.125984!
        Me.Line34.Y1 = 0.1968504!
        Me.Line34.Y2 = 0.3937007!
        '
        'Line36
        '
        Me.Line36.Height = 0.1968503!
        Me.Line36.Left = 4.251969!
        Me.Line36.LineWeight = 1.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 0.1968504!
        Me.Line36.Width = 0!
        Me.Line36.X1 = 4.251969!
        Me.Line36.X2 = 4.251969!
        Me.Line36.Y1 = 0.1968504!
        Me.Line36.Y2 = 0.3937007!
        '
        'Line32
        '
        Me.Line32.Height = 0.1968503!
        Me.Line32.Left = 1.062992!
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0.1968504!
        Me.Line32.Width = 0!
        Me.Line32.X1 = 1.062992!
        Me.Line32.X2 = 1.062992!
        Me.Line32.Y1 = 0.1968504!
        Me.Line32.Y2 = 0.3937007!
        '
        'txtZenSeiKin
        '
        Me.txtZenSeiKin.CanGrow = False
        Me.txtZenSeiKin.DataField = "ZenSeiKin"
        Me.txtZenSeiKin.Height = 0.1968504!
        Me.txtZenSeiKin.Left = 0!
        Me.txtZenSeiKin.MultiLine = False
        Me.txtZenSeiKin.Name = "txtZenSeiKin"
        Me.txtZenSeiKin.Style = "font-family: Century; font-size: 8pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.txtZenSeiKin.Text = "999,999,999"
        Me.txtZenSeiKin.Top = 0.1968504!
        Me.txtZenSeiKin.Width = 1.023623!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 1.043081E-07!
        Me.Line8.LineWeight = 2.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0!
        Me.Line8.Width = 6.377953!
        Me.Line8.X1 = 1.043081E-07!
        Me.Line8.X2 = 6.377953!
        Me.Line8.Y1 = 0!
        Me.Line8.Y2 = 0!
        '
        'linMidashiYoko02
        '
        Me.linMidashiYoko02.Height = 0!
        Me.linMidashiYoko02.Left = 6.771654!
        Me.linMidashiYoko02.LineWeight = 1.0!
        Me.linMidashiYoko02.Name = "linMidashiYoko02"
        Me.linMidashiYoko02.Top = 0.197!
        Me.linMidashiYoko02.Width = 1.062992!
        Me.linMidashiYoko02.X1 = 6.771654!
        Me.linMidashiYoko02.X2 = 7.834646!
        Me.linMidashiYoko02.Y1 = 0.197!
        Me.linMidashiYoko02.Y2 = 0.197!
        '
        'Line6
        '
        Me.Line6.Height = 0.3937007!
        Me.Line6.Left = 1.043081E-07!
        Me.Line6.LineWeight = 2.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0!
        Me.Line6.Width = 0!
        Me.Line6.X1 = 1.043081E-07!
        Me.Line6.X2 = 1.043081E-07!
        Me.Line6.Y1 = 0.3937007!
        Me.Line6.Y2 = 0!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 1.043081E-07!
        Me.Line7.LineWeight = 2.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.3937007!
        Me.Line7.Width = 6.377953!
        Me.Line7.X1 = 1.043081E-07!
        Me.Line7.X2 = 6.377953!
        Me.Line7.Y1 = 0.3937007!
        Me.Line7.Y2 = 0.3937007!
        '
        'Line4
        '
        Me.Line4.Height = 0.3937007!
        Me.Line4.Left = 6.771654!
        Me.Line4.LineWeight = 2.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 2.980232E-08!
        Me.Line4.Width = 0!
        Me.Line4.X1 = 6.771654!
        Me.Line4.X2 = 6.771654!
        Me.Line4.Y1 = 0.3937007!
        Me.Line4.Y2 = 2.980232E-08!
        '
        'Line5
        '
        Me.Line5.Height = 0.3937005!
        Me.Line5.Left = 6.377953!
        Me.Line5.LineWeight = 2.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 2.086162E-07!
        Me.Line5.Width = 0!
        Me.Line5.X1 = 6.377953!
        Me.Line5.X2 = 6.377953!
        Me.Line5.Y1 = 0.3937007!
        Me.Line5.Y2 = 2.086162E-07!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 6.771654!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0!
        Me.Line2.Width = 1.062992!
        Me.Line2.X1 = 6.771654!
        Me.Line2.X2 = 7.834646!
        Me.Line2.Y1 = 0!
        Me.Line2.Y2 = 0!
        '
        'Line3
        '
        Me.Line3.Height = 0.3937007!
        Me.Line3.Left = 7.83493!
        Me.Line3.LineWeight = 2.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 0!
        Me.Line3.X1 = 7.83493!
        Me.Line3.X2 = 7.83493!
        Me.Line3.Y1 = 0.3937007!
        Me.Line3.Y2 = 0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 6.771654!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.3937007!
        Me.Line1.Width = 1.062992!
        Me.Line1.X1 = 6.771654!
        Me.Line1.X2 = 7.834646!
        Me.Line1.Y1 = 0.3937007!
        Me.Line1.Y2 = 0.3937007!
        '
        'txtOkaiageKin
        '
        Me.txtOkaiageKin.CanGrow = False
        Me.txtOkaiageKin.DataField = "UriKin"
        Me.txtOkaiageKin.Height = 0.1968504!
        Me.txtOkaiageKin.Left = 4.251969!
        Me.txtOkaiageKin.MultiLine = False
        Me.txtOkaiageKin.Name = "txtOkaiageKin"
        Me.txtOkaiageKin.Style = "font-family: Century; font-size: 8pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.txtOkaiageKin.Text = "999,999,999"
        Me.txtOkaiageKin.Top = 0.1968504!
        Me.txtOkaiageKin.Width = 1.023622!
        '
        'Line35
        '
        Me.Line35.Height = 0.1968503!
        Me.Line35.Left = 3.188977!
        Me.Line35.LineWeight = 1.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 0.1968504!
        Me.Line35.Width = 0!
        Me.Line35.X1 = 3.188977!
        Me.Line35.X2 = 3.188977!
        Me.Line35.Y1 = 0.1968504!
        Me.Line35.Y2 = 0.3937007!
        '
        'linMidashiTate02
        '
        Me.linMidashiTate02.Height = 0.1968504!
        Me.linMidashiTate02.Left = 2.125984!
        Me.linMidashiTate02.LineWeight = 1.0!
        Me.linMidashiTate02.Name = "linMidashiTate02"
        Me.linMidashiTate02.Top = 0!
        Me.linMidashiTate02.Width = 0!
        Me.linMidashiTate02.X1 = 2.125984!
        Me.linMidashiTate02.X2 = 2.125984!
        Me.linMidashiTate02.Y1 = 0!
        Me.linMidashiTate02.Y2 = 0.1968504!
        '
        'Line13
        '
        Me.Line13.Height = 0.1968503!
        Me.Line13.Left = 5.314961!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.1968504!
        Me.Line13.Width = 0!
        Me.Line13.X1 = 5.314961!
        Me.Line13.X2 = 5.314961!
        Me.Line13.Y1 = 0.1968504!
        Me.Line13.Y2 = 0.3937007!
        '
        'txtChousei
        '
        Me.txtChousei.CanGrow = False
        Me.txtChousei.DataField = "ChoseiKin"
        Me.txtChousei.Height = 0.1968504!
        Me.txtChousei.Left = 2.125984!
        Me.txtChousei.MultiLine = False
        Me.txtChousei.Name = "txtChousei"
        Me.txtChousei.Style = "font-family: Century; font-size: 8pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.txtChousei.Text = "999,999,999"
        Me.txtChousei.Top = 0.1968504!
        Me.txtChousei.Width = 1.023623!
        '
        'txtZei
        '
        Me.txtZei.CanGrow = False
        Me.txtZei.DataField = "ZeiKin"
        Me.txtZei.Height = 0.1968504!
        Me.txtZei.Left = 5.314961!
        Me.txtZei.MultiLine = False
        Me.txtZei.Name = "txtZei"
        Me.txtZei.Style = "font-family: Century; font-size: 8pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.txtZei.Text = "999,999,999"
        Me.txtZei.Top = 0.1968504!
        Me.txtZei.Width = 1.023622!
        '
        'linMidashiTate01
        '
        Me.linMidashiTate01.Height = 0.1968504!
        Me.linMidashiTate01.Left = 1.062992!
        Me.linMidashiTate01.LineWeight = 1.0!
        Me.linMidashiTate01.Name = "linMidashiTate01"
        Me.linMidashiTate01.Top = 0!
        Me.linMidashiTate01.Width = 0!
        Me.linMidashiTate01.X1 = 1.062992!
        Me.linMidashiTate01.X2 = 1.062992!
        Me.linMidashiTate01.Y1 = 0!
        Me.linMidashiTate01.Y2 = 0.1968504!
        '
        'txtMarkDescriptionZen
        '
        Me.txtMarkDescriptionZen.Height = 0.1181102!
        Me.txtMarkDescriptionZen.Left = 0!
        Me.txtMarkDescriptionZen.Name = "txtMarkDescriptionZen"
        Me.txtMarkDescriptionZen.Style = "font-family: ＭＳ 明朝; font-size: 6pt; vertical-align: middle"
        Me.txtMarkDescriptionZen.Text = "[*]マークは軽減税率です。"
        Me.txtMarkDescriptionZen.Top = 0.4527559!
        Me.txtMarkDescriptionZen.Width = 1.102362!
        '
        'txtUchiwakeZen
        '
        Me.txtUchiwakeZen.Height = 0.1181102!
        Me.txtUchiwakeZen.Left = 1.023622!
        Me.txtUchiwakeZen.Name = "txtUchiwakeZen"
        Me.txtUchiwakeZen.Style = "font-family: ＭＳ 明朝; font-size: 6pt"
        Me.txtUchiwakeZen.Text = "(税率8%対象 1,234  税 123 / 税率10%対象 999  税 99)"
        Me.txtUchiwakeZen.Top = 0.4527559!
        Me.txtUchiwakeZen.Width = 6.811023!
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.590551!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Red; font-size: 12pt; font-weight: bold"
        Me.Label1.Text = "Height OK：1.48 NG：1.5"
        Me.Label1.Top = 0.3543307!
        Me.Label1.Visible = False
        Me.Label1.Width = 1.968504!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ghKonSeikin
        '
        Me.ghKonSeikin.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblOnlyKonSeikin, Me.txtOnlyKonSeikin, Me.Line9, Me.Line10, Me.Line11, Me.Line14, Me.Line15, Me.txtGoaisatsuKonSeikin, Me.txtMarkDescriptionKon, Me.txtUchiwakeKon, Me.Label2})
        Me.ghKonSeikin.Height = 0.5826772!
        Me.ghKonSeikin.Name = "ghKonSeikin"
        Me.ghKonSeikin.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        '
        'lblOnlyKonSeikin
        '
        Me.lblOnlyKonSeikin.DataField = "TitleOnlyKonSeiKin"
        Me.lblOnlyKonSeikin.Height = 0.3149606!
        Me.lblOnlyKonSeikin.HyperLink = Nothing
        Me.lblOnlyKonSeikin.Left = 3.937008!
        Me.lblOnlyKonSeikin.Name = "lblOnlyKonSeikin"
        Me.lblOnlyKonSeikin.Style = "background-color: #EAEAEA; color: Black; font-family: ＭＳ ゴシック; font-size: 12p" & _
            "t; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblOnlyKonSeikin.Text = "今回御請求額７８９０"
        Me.lblOnlyKonSeikin.Top = 0.07874016!
        Me.lblOnlyKonSeikin.Width = 1.929134!
        '
        'txtOnlyKonSeikin
        '
        Me.txtOnlyKonSeikin.CanGrow = False
        Me.txtOnlyKonSeikin.DataField = "KonSeiKin"
        Me.txtOnlyKonSeikin.Height = 0.3149607!
        Me.txtOnlyKonSeikin.Left = 6.102363!
        Me.txtOnlyKonSeikin.MultiLine = False
        Me.txtOnlyKonSeikin.Name = "txtOnlyKonSeikin"
        Me.txtOnlyKonSeikin.Style = "font-family: Century; font-size: 12pt; text-align: right; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.txtOnlyKonSeikin.Text = "999,999,999"
        Me.txtOnlyKonSeikin.Top = 0.07874016!
        Me.txtOnlyKonSeikin.Width = 1.574802!
        '
        'Line9
        '
        Me.Line9.Height = 0.3149607!
        Me.Line9.Left = 5.866142!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.07874016!
        Me.Line9.Width = 3.33786E-06!
        Me.Line9.X1 = 5.866142!
        Me.Line9.X2 = 5.866145!
        Me.Line9.Y1 = 0.07874016!
        Me.Line9.Y2 = 0.3937008!
        '
        'Line10
        '
        Me.Line10.Height = 0!
        Me.Line10.Left = 3.937008!
        Me.Line10.LineWeight = 2.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0.07874016!
        Me.Line10.Width = 3.897639!
        Me.Line10.X1 = 3.937008!
        Me.Line10.X2 = 7.834647!
        Me.Line10.Y1 = 0.07874016!
        Me.Line10.Y2 = 0.07874016!
        '
        'Line11
        '
        Me.Line11.Height = 0.3149607!
        Me.Line11.Left = 7.834648!
        Me.Line11.LineWeight = 2.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0.07874016!
        Me.Line11.Width = 0!
        Me.Line11.X1 = 7.834648!
        Me.Line11.X2 = 7.834648!
        Me.Line11.Y1 = 0.07874016!
        Me.Line11.Y2 = 0.3937008!
        '
        'Line14
        '
        Me.Line14.Height = 0!
        Me.Line14.Left = 3.937008!
        Me.Line14.LineWeight = 2.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0.3937008!
        Me.Line14.Width = 3.897636!
        Me.Line14.X1 = 3.937008!
        Me.Line14.X2 = 7.834644!
        Me.Line14.Y1 = 0.3937008!
        Me.Line14.Y2 = 0.3937008!
        '
        'Line15
        '
        Me.Line15.Height = 0.3149607!
        Me.Line15.Left = 3.937008!
        Me.Line15.LineWeight = 2.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0.07874016!
        Me.Line15.Width = 1.192093E-06!
        Me.Line15.X1 = 3.937008!
        Me.Line15.X2 = 3.937009!
        Me.Line15.Y1 = 0.07874016!
        Me.Line15.Y2 = 0.3937008!
        '
        'txtGoaisatsuKonSeikin
        '
        Me.txtGoaisatsuKonSeikin.CanGrow = False
        Me.txtGoaisatsuKonSeikin.Height = 0.1574803!
        Me.txtGoaisatsuKonSeikin.Left = 0!
        Me.txtGoaisatsuKonSeikin.Name = "txtGoaisatsuKonSeikin"
        Me.txtGoaisatsuKonSeikin.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.txtGoaisatsuKonSeikin.Style = "font-family: ＭＳ 明朝; font-size: 6pt; vertical-align: middle; white-space: nowra" & _
            "p; ddo-char-set: 1"
        Me.txtGoaisatsuKonSeikin.Text = "毎度ありがとうございます。下記の通り、ご請求申し上げます。"
        Me.txtGoaisatsuKonSeikin.Top = 0.2755906!
        Me.txtGoaisatsuKonSeikin.Width = 2.992126!
        '
        'txtMarkDescriptionKon
        '
        Me.txtMarkDescriptionKon.Height = 0.1181102!
        Me.txtMarkDescriptionKon.Left = 0!
        Me.txtMarkDescriptionKon.Name = "txtMarkDescriptionKon"
        Me.txtMarkDescriptionKon.Style = "font-family: ＭＳ 明朝; font-size: 6pt"
        Me.txtMarkDescriptionKon.Text = "[*]マークは軽減税率です。"
        Me.txtMarkDescriptionKon.Top = 0.4527559!
        Me.txtMarkDescriptionKon.Width = 1.102362!
        '
        'txtUchiwakeKon
        '
        Me.txtUchiwakeKon.Height = 0.1181102!
        Me.txtUchiwakeKon.Left = 1.023622!
        Me.txtUchiwakeKon.Name = "txtUchiwakeKon"
        Me.txtUchiwakeKon.Style = "font-family: ＭＳ 明朝; font-size: 6pt"
        Me.txtUchiwakeKon.Text = "(税率8%対象 1,234  税 123 / 税率10%対象 999  税 99)"
        Me.txtUchiwakeKon.Top = 0.4527559!
        Me.txtUchiwakeKon.Width = 6.811023!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Red; font-size: 12pt; font-weight: bold"
        Me.Label2.Text = "Height OK：1.48 NG：1.5"
        Me.Label2.Top = 0!
        Me.Label2.Visible = False
        Me.Label2.Width = 1.968504!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'RptHgTateSeikyuM1Pt7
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
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ghZenSeikin)
        Me.Sections.Add(Me.ghKonSeikin)
        Me.Sections.Add(Me.ghDummy)
        Me.Sections.Add(Me.ghMeisai)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.gfMeisai)
        Me.Sections.Add(Me.gfDummy)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; colo" & _
                    "r: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtMeiTani, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBiko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeiKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShoNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeiTanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeiSuu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDenDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDenNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDummy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBiko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDenpyoNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNohinDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShohin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSuryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNohinTanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKonUriKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTani, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGinko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeiNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeiShimeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsrMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGoaisatsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTsushin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeikyuTitle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKuriKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNyukin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonSeikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKonSeiKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZenSeiKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOkaiageKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChousei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMarkDescriptionZen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUchiwakeZen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOnlyKonSeikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnlyKonSeikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGoaisatsuKonSeikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMarkDescriptionKon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUchiwakeKon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    ''' <summary>
    ''' This header starts a new page before it and repeats on every page. Its CrossSectionBox1
    ''' draws a frame from here down to gfDummy, around the caption row and all detail rows.
    ''' </summary>
    Private WithEvents ghDummy As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents gfDummy As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents lblDummy As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' This header holds the column captions and repeats on every page. CrossSectionLine1–7 start
    ''' here and run down to gfMeisai as column dividers, at the same Left positions as the detail
    ''' text boxes.
    ''' </summary>
    Private WithEvents ghMeisai As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents gfMeisai As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' The copy stamp and its rounded frame stay hidden unless IsHikaePrint is set in ReportStart.
    ''' </summary>
    Friend WithEvents shpHikae As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtGinko As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Bound to the SeikyuNo field, which ReportStart fills as "No." plus the optionally padded
    ''' number.
    ''' </summary>
    Friend WithEvents txtSeiNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeiShimeDate As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The designer image stays only when the seal file is missing, and in that case the picture is
    ''' hidden. When the file exists, ReportStart replaces the image with the file's contents.
    ''' </summary>
    Friend WithEvents picUsrMark As DataDynamics.ActiveReports.Picture
    Friend WithEvents txtHikae As DataDynamics.ActiveReports.TextBox
    Friend WithEvents shpMeisaiHedBackColor As DataDynamics.ActiveReports.Shape
    Friend WithEvents lblDenpyoNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNohinDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShohin As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSuryo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNohinTanka As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKonUriKin As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTani As DataDynamics.ActiveReports.Label
    Friend WithEvents linMidashiTate11 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate12 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate13 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate14 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate15 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate16 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Exactly one of linHedBottom and linDatailTop is visible per run. ReportStart chooses which
    ''' one from the alternate row color.
    ''' </summary>
    Friend WithEvents linHedBottom As DataDynamics.ActiveReports.Line
    Friend WithEvents CrossSectionLine1 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine2 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine3 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine4 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine5 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine6 As DataDynamics.ActiveReports.CrossSectionLine
    ''' <summary>
    ''' This shape is recolored for each detail row by Detail_Format, and it is the only thing that
    ''' produces the row shading.
    ''' </summary>
    Friend WithEvents shpDetailBackColor As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtMeiKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShoNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMeiTanka As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMeiSuu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDenDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDenNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents linDatailTop As DataDynamics.ActiveReports.Line
    Friend WithEvents txtMeiTani As DataDynamics.ActiveReports.TextBox
    Friend WithEvents CrossSectionLine7 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents lblBiko As DataDynamics.ActiveReports.Label
    Friend WithEvents linMidashiTate17 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtBiko As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUsrNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTokNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGoaisatsu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents shpTsushin As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtTsushin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents CrossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
    ''' <summary>
    ''' ghZenSeikin and ghKonSeikin have the same height. ReportStart shows exactly one of them,
    ''' chosen by SeikyuRanKbn.
    ''' </summary>
    Private WithEvents ghZenSeikin As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents txtKuriKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNyukin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents linMidashiYoko01 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate04 As DataDynamics.ActiveReports.Line
    Friend WithEvents shpSeikyuHedBackColor As DataDynamics.ActiveReports.Shape
    Friend WithEvents linMidashiTate05 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiTate03 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtKonSeikin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblKonSeiKin As DataDynamics.ActiveReports.Label
    Friend WithEvents Line34 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblSeikyuTitle4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line36 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line32 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtZenSeiKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents linMidashiYoko02 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtOkaiageKin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblSeikyuTitle6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSeikyuTitle3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line35 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblSeikyuTitle5 As DataDynamics.ActiveReports.Label
    Friend WithEvents linMidashiTate02 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblSeikyuTitle2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtChousei As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZei As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblSeikyuTitle1 As DataDynamics.ActiveReports.Label
    Friend WithEvents linMidashiTate01 As DataDynamics.ActiveReports.Line
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents ghKonSeikin As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents lblOnlyKonSeikin As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOnlyKonSeikin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line9 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line10 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line15 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtGoaisatsuKonSeikin As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The tax breakdown boxes keep their designer sample text until ReportStart overwrites the one
    ''' in the visible summary header.
    ''' </summary>
    Private WithEvents txtMarkDescriptionZen As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtUchiwakeZen As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMarkDescriptionKon As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtUchiwakeKon As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' These red labels are never made visible by this class. ReportStart only gives them the
    ''' header foreground color, like every other Label.
    ''' </summary>
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents txtUsrTorokuNo As DataDynamics.ActiveReports.TextBox

    ''' <summary>
    ''' Applies colors, visibility and header values from the settings once per run. The page header
    ''' and the summary header read values from the Fields set here.
    ''' </summary>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' All four colors are parsed from HTML-style strings once per run. Detail_Format parses
        ' the alternate color again for each shaded row.
        Dim HeaderBackColor As Color = ColorTranslator.FromHtml(ReportSetting.HeaderBackColorStr)
        Dim HeaderForeColor As Color = ColorTranslator.FromHtml(ReportSetting.HeaderForeColorStr)
        Dim AlternateBackColor As Color = ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        Dim LineColor As Color = ColorTranslator.FromHtml(ReportSetting.LineColorStr)
        ' idx walks the report sections in the order they were added, and j walks each section's
        ' controls.
        Dim idx, j As Integer

        '罫線と見出しの前景色
        For idx = 0 To Me.Sections.Count - 1
            ' Controls are matched by exact runtime type name. A subclass or another control type
            ' keeps its designer color.
            For j = 0 To Me.Sections(idx).Controls.Count - 1

                ' Shapes, text boxes and pictures match no case, so they keep their designer or
                ' later-assigned colors.
                Select Case Me.Sections(idx).Controls(j).GetType.Name
                    ' Every label takes the header foreground color, including the hidden
                    ' Label1/Label2 and the current-amount titles.
                    Case "Label"
                        DirectCast(Me.Sections(idx).Controls(j), DataDynamics.ActiveReports.Label).ForeColor = HeaderForeColor
                    Case "Line"
                        Dim LineName As String = DirectCast(Me.Sections(idx).Controls(j), DataDynamics.ActiveReports.Line).Name
                        ' The color rule depends on the name prefix. Renaming a header divider
                        ' away from "linMidashiTate" makes it use LineColor even on a white-text
                        ' header.
                        If LineName.StartsWith("linMidashiTate", StringComparison.Ordinal) AndAlso HeaderForeColor = Color.White Then
                            DirectCast(Me.Sections(idx).Controls(j), DataDynamics.ActiveReports.Line).LineColor = Color.White
                        Else
                            DirectCast(Me.Sections(idx).Controls(j), DataDynamics.ActiveReports.Line).LineColor = LineColor
                        End If
                    Case "CrossSectionBox"
                        DirectCast(Me.Sections(idx).Controls(j), DataDynamics.ActiveReports.CrossSectionBox).LineColor = LineColor
                    Case "CrossSectionLine"
                        DirectCast(Me.Sections(idx).Controls(j), DataDynamics.ActiveReports.CrossSectionLine).LineColor = LineColor
                End Select
            Next
        Next

        ' The shapes and the two current-amount labels paint the header background, while the text
        ' on them takes HeaderForeColor from the loop above.
        shpMeisaiHedBackColor.BackColor = HeaderBackColor

        '見出し背景色 請求情報
        shpSeikyuHedBackColor.BackColor = HeaderBackColor

        '見出し背景色 今回請求額
        lblKonSeiKin.BackColor = HeaderBackColor
        '見出し背景色 今回請求額のみ
        lblOnlyKonSeikin.BackColor = HeaderBackColor

        ' With no visible alternate shading, each detail row gets its own top rule and the
        ' header's bottom rule is hidden. With shading, the shading separates rows and only the
        ' header's bottom rule is drawn.
        If AlternateBackColor = Color.White OrElse AlternateBackColor = Color.Transparent Then
            linDatailTop.Visible = True
            linHedBottom.Visible = False
        Else
            linDatailTop.Visible = False
            linHedBottom.Visible = True
        End If

        '控え表示
        If IsHikaePrint Then
            txtHikae.Visible = True
            shpHikae.Visible = True
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If

        ' Feeds txtTitle through its DataField.
        Fields("NaiyoAnnaiStr").Value = ReportSetting.NaiyoAnnaiStr

        '社判
        Dim sealPath As String = ReportSetting.ImageSealPath

        ' When a seal image exists, the issuer name and registration number shift left by the
        ' seal's width so the seal has room at the right edge. The same File.Exists test at the
        ' image load must agree with this one.
        If IO.File.Exists(sealPath) Then
            ' For example, with the designer layout txtUsrNm moves from 5.157483 to 5.157483 −
            ' 0.3149605 ≈ 4.842523, and txtUsrTorokuNo moves from 6.259843 to about 5.944883. The
            ' widths stay the same.
            txtUsrNm.Left = txtUsrNm.Left - picUsrMark.Width
            txtUsrTorokuNo.Left = txtUsrTorokuNo.Left - picUsrMark.Width
        Else
            ' A missing or empty path gives False, so the designer image is hidden rather than
            ' shown.
            picUsrMark.Visible = False
        End If

        ' None hides the whole message box. Text fills it from the settings. Any other value
        ' leaves the box visible with its designer text.
        If LayoutNaiyo.TushinRanKbn = TushinRanType.None Then
            ' Hiding the page footer removes the whole 0.984252-inch message box, frame included.
            PageFooter.Visible = False
        ElseIf LayoutNaiyo.TushinRanKbn = TushinRanType.Text Then
            ' Only the Text mode recolors the frame. Other visible modes keep the frame's designer
            ' line color.
            shpTsushin.LineColor = LineColor
            ' Feeds txtTsushin. In other visible modes the field is left unset.
            Fields("NaiyoTsushinStr").Value = ReportSetting.NaiyoTsushinStr
        End If

        ' The full summary shows all amounts. Otherwise only the current-amount header shows, and
        ' the page-header greeting is hidden because ghKonSeikin carries its own greeting.
        If LayoutNaiyo.SeikyuRanKbn = SeikyuRanType.ZenSei Then
            ' Under ZenSei, the page-header greeting stays visible and the greeting inside
            ' ghKonSeikin is never shown.
            ghZenSeikin.Visible = True
            ghKonSeikin.Visible = False
        Else
            ghZenSeikin.Visible = False
            ghKonSeikin.Visible = True
            ' The greeting in the page header is hidden only on this branch. No other branch sets
            ' it back, so it relies on its designer default of visible.
            txtGoaisatsu.Visible = False
        End If

        '帳票下部の宛先・差出人情報
        Dim rowHed As DsReport.HedRow = ReportData.Hed.FindByKeyNo(HedKeyNo)
        ' Assumes the header row exists and has at least one addressee row. An empty result fails
        ' here with an index error.
        Dim rowTok As DsReport.TokRow = rowHed.GetTokRows()(0)

        '請求先敬称が無ければ敬称「様」を表示
        Dim TokKeisho As String

        ' An empty honorific falls back to "様".
        If System.String.IsNullOrEmpty(rowTok.TokKeisho) Then
            TokKeisho = "様"
        Else
            TokKeisho = rowTok.TokKeisho
        End If

        ' The honorific follows the joined addressee names after a single space.
        Fields("TokNm").Value = ReportTool.StringConnectCrLf(rowTok.TokNm1, rowTok.TokNm2) & " " & TokKeisho

        ' A null closing date leaves the date line blank, with no "締め分" suffix.
        If rowHed.IsSeiShimeNull Then
            Fields("SeiShime").Value = String.Empty
        Else
            ' Wareki prints the era year, SeirekiYear2 a two-digit year, and any other value a
            ' four-digit year. Each is followed by "締め分".
            Select Case ReportSetting.PrnYearKbn
                Case PrnYearType.Wareki
                    ' The era conversion is delegated to the shared calendar helper, and this
                    ' pattern decides the layout of era, year, month and day.
                    Fields("SeiShime").Value = LibCommon.Tool.Calendar.ToWareki(rowHed.SeiShime, "ggyy年MM月dd日") & "締め分"
                Case PrnYearType.SeirekiYear2
                    Fields("SeiShime").Value = rowHed.SeiShime.ToString("yy年MM月dd日") & "締め分"
                Case Else
                    Fields("SeiShime").Value = rowHed.SeiShime.ToString("yyyy年MM月dd日") & "締め分"
            End Select
        End If

        ' Only right alignment pads the invoice number. For example, 123 with width 6 and fill '0'
        ' prints "No.000123". Other alignments print "No." followed by the number as is.
        If ReportSetting.SeikyuNoAlignKbn = HorizontalTextAlignType.Right Then
            ' Only the first character of the fill setting's alias is used, because CChar takes
            ' the leading character.
            Dim FillChar As Char = CChar(ReportSetting.SeikyuNoFillCharKbn.AliasName)
            Dim KetaSuu As Integer = ReportSetting.SeikyuNoKetaSuu
            ' PadLeft never truncates. With width 6, 1234567 stays "No.1234567".
            Fields("SeikyuNo").Value = "No." & rowHed.SeikyuNo.ToString.PadLeft(KetaSuu, FillChar)
        Else
            Fields("SeikyuNo").Value = "No." & rowHed.SeikyuNo.ToString
        End If

        '帳票下部の請求情報
        '前請求額
        If ReportSetting.IsPrnTitleZenSeiKin Then
            ' Each summary pair follows the same rule: with its print flag off, both the title and
            ' the amount are blank even when the amount is present. With the flag on, a null
            ' amount is blank and any other amount is grouped, for example 1234567 → "1,234,567"
            ' and −500 → "-500".
            Fields("TitleZenSeiKin").Value = ReportSetting.TitleZenSeiKin
            If rowHed.IsZenSeiKinNull Then
                Fields("ZenSeiKin").Value = String.Empty
            Else
                Fields("ZenSeiKin").Value = rowHed.ZenSeiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleZenSeiKin").Value = String.Empty
            Fields("ZenSeiKin").Value = String.Empty
        End If

        '入金額
        If ReportSetting.IsPrnTitleNyukin Then
            Fields("TitleNyukin").Value = ReportSetting.TitleNyukin
            If rowHed.IsNyukinNull Then
                Fields("Nyukin").Value = String.Empty
            Else
                Fields("Nyukin").Value = rowHed.Nyukin.ToString("#,##0")
            End If
        Else
            Fields("TitleNyukin").Value = String.Empty
            Fields("Nyukin").Value = String.Empty
        End If

        '調整額
        If ReportSetting.IsPrnTitleChoseiKin Then
            Fields("TitleChoseiKin").Value = ReportSetting.TitleChoseiKin
            If rowHed.IsChoseiKinNull Then
                Fields("ChoseiKin").Value = String.Empty
            Else
                Fields("ChoseiKin").Value = rowHed.ChoseiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleChoseiKin").Value = String.Empty
            Fields("ChoseiKin").Value = String.Empty
        End If

        '繰越額
        If ReportSetting.IsPrnTitleKuriKin Then
            Fields("TitleKuriKin").Value = ReportSetting.TitleKuriKin
            If rowHed.IsKuriKinNull Then
                Fields("KuriKin").Value = String.Empty
            Else
                Fields("KuriKin").Value = rowHed.KuriKin.ToString("#,##0")
            End If
        Else
            Fields("TitleKuriKin").Value = String.Empty
            Fields("KuriKin").Value = String.Empty
        End If

        'お買上額
        If ReportSetting.IsPrnTitleUriKin Then
            Fields("TitleUriKin").Value = ReportSetting.TitleUriKin
            If rowHed.IsUriKinNull Then
                Fields("UriKin").Value = String.Empty
            Else
                Fields("UriKin").Value = rowHed.UriKin.ToString("#,##0")
            End If
        Else
            Fields("TitleUriKin").Value = String.Empty
            Fields("UriKin").Value = String.Empty
        End If

        '内消費税額
        If ReportSetting.IsPrnTitleZeiKin Then
            Fields("TitleZeiKin").Value = ReportSetting.TitleZeiKin
            If rowHed.IsZeiKinNull Then
                Fields("ZeiKin").Value = String.Empty
            Else
                Fields("ZeiKin").Value = rowHed.ZeiKin.ToString("#,##0")
            End If
        Else
            Fields("TitleZeiKin").Value = String.Empty
            Fields("ZeiKin").Value = String.Empty
        End If

        '今回御請求額
        Fields("TitleKonSeiKin").Value = ReportSetting.TitleKonSeiKin
        ' The two current-amount titles are set with no print flag, so they always come from the
        ' settings.
        Fields("TitleOnlyKonSeiKin").Value = ReportSetting.TitleOnlyKonSeiKin
        ' One field feeds both txtKonSeikin and txtOnlyKonSeikin, whichever summary header is
        ' visible.
        If rowHed.IsKonSeiKinNull Then
            Fields("KonSeiKin").Value = String.Empty
        Else
            Fields("KonSeiKin").Value = rowHed.KonSeiKin.ToString("#,##0")
        End If

        '消費税の内訳
        Dim Uchiwake As String = Tool.Shohizei.CreateUchiwake(rowHed)
        ' The tax breakdown goes only to the summary header chosen by SeikyuRanKbn, which is the
        ' visible one.
        If LayoutNaiyo.SeikyuRanKbn = SeikyuRanType.ZenSei Then
            txtUchiwakeZen.Text = Uchiwake
        Else
            txtUchiwakeKon.Text = Uchiwake
        End If

        '会社情報
        Dim UsrNm1 As String = ReportSetting.UsrNm1
        Dim UsrNm2 As String = ReportSetting.UsrNm2

        ' UsrNm1 and UsrNm2 are local copies, so anything the padding helper does to them never
        ' reaches ReportSetting. It runs before the join so that its result is what gets joined.
        ReportTool.SpacePadding(UsrNm1, UsrNm2)
        Fields("UsrNm").Value = ReportTool.StringConnectCrLf(UsrNm1, UsrNm2)
        ' Feeds txtUsrTorokuNo, which was shifted left earlier when a seal exists.
        Fields("UsrTorokuNo").Value = ReportTool.GetDspUsrTorokuNo(ReportSetting.UsrTorokuNo)

        ' Kotei zooms the seal keeping its proportions, Waku stretches it to the frame, and any other
        ' value clips it.
        If IO.File.Exists(sealPath) Then
            ' This repeats the earlier existence test. The image is loaded only when the picture
            ' was kept visible above.
            If ReportSetting.ImageSealZoomKbn = ImageZoomType.Kotei Then
                picUsrMark.SizeMode = SizeModes.Zoom
            ElseIf ReportSetting.ImageSealZoomKbn = ImageZoomType.Waku Then
                picUsrMark.SizeMode = SizeModes.Stretch
            Else
                picUsrMark.SizeMode = SizeModes.Clip
            End If
            ' ReadAllBytes reads and closes the file before the image is built. The MemoryStream
            ' is handed to the image and is not disposed here.
            picUsrMark.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sealPath)))
        End If

        '振込口座
        Fields("Ginko").Value = ReportSetting.FurikomiKozaInfo

        '明細タイトル
        lblNohinDate.Text = ReportSetting.MeiTitleDate
        ' The captions are assigned directly to the labels rather than through Fields, so they are
        ' the same on every page.
        lblDenpyoNo.Text = ReportSetting.MeiTitleDenNo
        lblShohin.Text = ReportSetting.MeiTitleHinNm
        lblSuryo.Text = ReportSetting.MeiTitleSuu
        lblTani.Text = ReportSetting.MeiTitleTani
        lblNohinTanka.Text = ReportSetting.MeiTitleTanka
        lblKonUriKin.Text = ReportSetting.MeiTitleUriage
    End Sub

    ''' <summary>
    ''' Registers the unbound field names that ReportStart and FetchData assign and that the text
    ''' boxes bind to through DataField.
    ''' </summary>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' Each name here must match both a DataField in InitializeComponent and the key used in
        ' Fields(...) by ReportStart or FetchData. A value assigned under a name that is not
        ' registered has no box to feed.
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

    ''' <summary>
    ''' Each call either fills one detail record and sets EOF to False, or sets EOF to True to end
    ''' the data. The report keeps calling until EOF is True.
    ''' </summary>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        ' The header row and its body rows are looked up again on every fetch. The index is the
        ' only state kept between calls.
        Dim rowHed As DsReport.HedRow = ReportData.Hed.FindByKeyNo(HedKeyNo)
        ' Rows are used in the order GetBodyRows returns them, and _iBodyIdx indexes into that
        ' array.
        Dim AryRowBody() As DsReport.BodyRow = rowHed.GetBodyRows()

        '対象データが存在しなかった場合に１件目を空で表示する
        If ((AryRowBody.Length = 0) And (_iBodyIdx = 0)) Then
            ' With no body rows, one blank record is still produced so the caption row and frame
            ' print. For example, 0 rows gives a blank record on the first call; _iBodyIdx is then
            ' 1, and the second call reaches the else branch, where 1 ≥ 0 sets EOF.
            Fields("DenDate").Value = String.Empty
            Fields("DenNo").Value = String.Empty
            Fields("ShoNm").Value = String.Empty
            Fields("MeiSuu").Value = String.Empty
            Fields("MeiTani").Value = String.Empty
            Fields("MeiTanka").Value = String.Empty
            Fields("MeiKin").Value = String.Empty
            Fields("Biko").Value = String.Empty
        Else
            ' This index check is the only end-of-data test for non-empty data. Setting EOF and
            ' leaving before the increment stops the run.
            If _iBodyIdx >= AryRowBody.Length Then
                ' For example, with 3 body rows, calls 1–3 return rows 0–2 and call 4 sees
                ' _iBodyIdx = 3 and ends the data.
                eArgs.EOF = True
                Exit Sub
            End If

            '伝票日付
            If AryRowBody(_iBodyIdx).IsDenDateNull Then
                Fields("DenDate").Value = String.Empty
            Else
                ' The two-digit year format is fixed here and does not follow PrnYearKbn.
                Fields("DenDate").Value = AryRowBody(_iBodyIdx).DenDate.ToString("yy/MM/dd")
            End If

            '特定の文字でパディングされた伝票Noを取得
            If String.IsNullOrEmpty(AryRowBody(_iBodyIdx).DenNo) Then
                ' An empty or null number prints blank, and the text box alignment is not changed
                ' on this branch.
                Fields("DenNo").Value = String.Empty
            ElseIf ReportSetting.DenNoAlignKbn = HorizontalTextAlignType.Left Then
                Fields("DenNo").Value = AryRowBody(_iBodyIdx).DenNo.ToString()
                ' txtDenNo is one control shared by every row, so the alignment set here stays
                ' until another row sets it. A row with an empty number keeps the previous row's
                ' alignment.
                txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
            Else
                Dim FillChar As Char = CChar(ReportSetting.DenNoFillCharKbn.AliasName)
                Dim KetaSuu As Integer = ReportSetting.DenNoKetaSuu
                ' Both Center and Right pad. For example, "45" with width 6 and fill '0' prints
                ' "000045". A number longer than the width prints unchanged.
                Fields("DenNo").Value = AryRowBody(_iBodyIdx).DenNo.ToString.PadLeft(KetaSuu, FillChar)

                If ReportSetting.DenNoAlignKbn = HorizontalTextAlignType.Right Then
                    txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                Else
                    txtDenNo.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                End If
            End If

            '商品名
            Dim KazeiFlg As Integer = ShoZeiKazeiFlg.Tsujo.Cd
            ' A null tax flag counts as the normal rate, so such a row gets the normal mark.
            If Not AryRowBody(_iBodyIdx).IsShoZeiKazeiFlgNull Then
                KazeiFlg = AryRowBody(_iBodyIdx).ShoZeiKazeiFlg
            End If

            ' Only the reduced-rate flag switches the mark. Any other flag value, including an
            ' unknown one, keeps the normal mark.
            Dim Mark As String = Constant.Shohizei.TsujoMark
            If KazeiFlg = ShoZeiKazeiFlg.Keigen.Cd Then
                Mark = Constant.Shohizei.KeigenMark
            End If

            ' The mark is put directly in front of the product name, with no separator.
            Fields("ShoNm").Value = Mark & AryRowBody(_iBodyIdx).ShoNm.ToString

            '明細数
            If AryRowBody(_iBodyIdx).IsMeiSuuNull Then
                Fields("MeiSuu").Value = String.Empty
            Else
                Fields("MeiSuu").Value = Number.FormatInteger(AryRowBody(_iBodyIdx).MeiSuu)
            End If

            '明細単位
            Fields("MeiTani").Value = AryRowBody(_iBodyIdx).MeiTani.ToString

            '明細単価
            If AryRowBody(_iBodyIdx).IsMeiTankaNull Then
                Fields("MeiTanka").Value = String.Empty
            Else
                Fields("MeiTanka").Value = Number.FormatInteger(AryRowBody(_iBodyIdx).MeiTanka)
            End If

            '明細金額
            If AryRowBody(_iBodyIdx).IsMeiNyuKinNull Then
                ' The entry amount takes precedence over the line amount. For example, MeiNyuKin
                ' 3000 with MeiKin 5000 prints "3,000", and the line amount is used only when the
                ' entry amount is null.
                If AryRowBody(_iBodyIdx).IsMeiKinNull Then
                    Fields("MeiKin").Value = String.Empty
                Else
                    Fields("MeiKin").Value = AryRowBody(_iBodyIdx).MeiKin.ToString("#,##0")
                End If
            Else
                Fields("MeiKin").Value = AryRowBody(_iBodyIdx).MeiNyuKin.ToString("#,##0")
            End If

            '明細備考
            Fields("Biko").Value = AryRowBody(_iBodyIdx).MeiBiko.ToString
        End If

        ' The position advances once per fetched record, including the blank placeholder. Nothing
        ' in this class resets it, so the count carries across all FetchData calls of one run.
        _iBodyIdx += 1
        ' Reached after both the blank placeholder and a real row, so each of them counts as one
        ' record.
        eArgs.EOF = False
    End Sub

    ''' <summary>
    ''' Row shading alternates on the count of formatted detail rows, not on the data index. Rows 0,
    ''' 2, 4 stay transparent and rows 1, 3, 5 take the alternate color.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If I Mod 2 = 0 Then
            shpDetailBackColor.BackColor = Color.Transparent
        Else
            ' The color is parsed again for every odd row. With a White or Transparent setting,
            ' the shading is invisible and the per-row top rule chosen in ReportStart separates
            ' the rows.
            shpDetailBackColor.BackColor = ColorTranslator.FromHtml(ReportSetting.AlternateBackColorStr)
        End If
        ' The counter advances for every formatted detail, so shading follows print order even
        ' when a row is a blank placeholder.
        I += 1
    End Sub

End Class
