'''<summary>
'''RptJogaiList の概要の説明です。
'''</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptJogaiList
    Inherits DataDynamics.ActiveReports.ActiveReport

    'Component は、コンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'セクション レポート デザイナで必要です。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptJogaiList))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.txtTitle = New DataDynamics.ActiveReports.TextBox
        Me.txtSeiShimeDate = New DataDynamics.ActiveReports.TextBox
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblPage = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtTokNm = New DataDynamics.ActiveReports.TextBox
        Me.txtTokNm2 = New DataDynamics.ActiveReports.TextBox
        Me.txtSeiNo = New DataDynamics.ActiveReports.TextBox
        Me.txtKonSeikin = New DataDynamics.ActiveReports.TextBox
        Me.txtNo = New DataDynamics.ActiveReports.TextBox
        Me.txtMeiSuu = New DataDynamics.ActiveReports.TextBox
        Me.txtErr = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.lblNo = New DataDynamics.ActiveReports.Label
        Me.lblTokNm1 = New DataDynamics.ActiveReports.Label
        Me.lblSeiNo = New DataDynamics.ActiveReports.Label
        Me.lblKonseiKin = New DataDynamics.ActiveReports.Label
        Me.lblMeiSuu = New DataDynamics.ActiveReports.Label
        Me.CrossSectionLine1 = New DataDynamics.ActiveReports.CrossSectionLine
        Me.lblTokCd = New DataDynamics.ActiveReports.Label
        Me.lblErr = New DataDynamics.ActiveReports.Label
        Me.CrossSectionLine2 = New DataDynamics.ActiveReports.CrossSectionLine
        Me.CrossSectionLine3 = New DataDynamics.ActiveReports.CrossSectionLine
        Me.CrossSectionLine4 = New DataDynamics.ActiveReports.CrossSectionLine
        Me.CrossSectionLine5 = New DataDynamics.ActiveReports.CrossSectionLine
        Me.CrossSectionLine6 = New DataDynamics.ActiveReports.CrossSectionLine
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.CrossSectionBox = New DataDynamics.ActiveReports.CrossSectionBox
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeiShimeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokNm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeiNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonSeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeiSuu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtErr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokNm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeiNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKonseiKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMeiSuu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblErr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtTitle, Me.txtSeiShimeDate, Me.lblDate, Me.lblPage, Me.CrossSectionBox})
        Me.PageHeader.Height = 0.3937008!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtTitle
        '
        Me.txtTitle.DataField = "NaiyoAnnaiStr"
        Me.txtTitle.Height = 0.1968504!
        Me.txtTitle.Left = 0.0!
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Style = "ddo-char-set: 1; text-align: center; font-size: 10pt; font-family: ＭＳ ゴシック; vertical-align: middle"
        Me.txtTitle.Text = "【除外リスト】"
        Me.txtTitle.Top = 0.1968504!
        Me.txtTitle.Width = 11.25984!
        '
        'txtSeiShimeDate
        '
        Me.txtSeiShimeDate.CanGrow = False
        Me.txtSeiShimeDate.DataField = "SeiShime"
        Me.txtSeiShimeDate.Height = 0.1968504!
        Me.txtSeiShimeDate.Left = 0.0!
        Me.txtSeiShimeDate.Name = "txtSeiShimeDate"
        Me.txtSeiShimeDate.OutputFormat = resources.GetString("txtSeiShimeDate.OutputFormat")
        Me.txtSeiShimeDate.Style = "ddo-char-set: 1; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; text-align: left"
        Me.txtSeiShimeDate.Text = "9999年99月99日締め分"
        Me.txtSeiShimeDate.Top = 0.1968504!
        Me.txtSeiShimeDate.Width = 1.377953!
        '
        'lblDate
        '
        Me.lblDate.DataField = "PrintDate"
        Me.lblDate.Height = 0.1968504!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 9.055119!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle"
        Me.lblDate.Text = "yyyy年mm月dd日　hh:mm"
        Me.lblDate.Top = 0.1968504!
        Me.lblDate.Width = 1.377948!
        '
        'lblPage
        '
        Me.lblPage.DataField = "PageNo"
        Me.lblPage.Height = 0.1968504!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 10.43307!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; font-family: Century; vertical-align: middle"
        Me.lblPage.Text = "Page,9999"
        Me.lblPage.Top = 0.1968504!
        Me.lblPage.Width = 0.787418!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtTokNm, Me.txtTokNm2, Me.txtSeiNo, Me.txtKonSeikin, Me.txtNo, Me.txtMeiSuu, Me.txtErr, Me.Line1, Me.TextBox1})
        Me.Detail.Height = 0.3937008!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.RepeatToFill = True
        '
        'txtTokNm
        '
        Me.txtTokNm.CanGrow = False
        Me.txtTokNm.DataField = "TokNm1"
        Me.txtTokNm.Height = 0.1968504!
        Me.txtTokNm.Left = 1.456693!
        Me.txtTokNm.LineSpacing = 1.0!
        Me.txtTokNm.MultiLine = False
        Me.txtTokNm.Name = "txtTokNm"
        Me.txtTokNm.Style = "ddo-char-set: 1; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; white-space: nowrap"
        Me.txtTokNm.Text = "請求先名１６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtTokNm.Top = 0.0!
        Me.txtTokNm.Width = 2.283465!
        '
        'txtTokNm2
        '
        Me.txtTokNm2.CanGrow = False
        Me.txtTokNm2.DataField = "TokNm2"
        Me.txtTokNm2.Height = 0.1968504!
        Me.txtTokNm2.Left = 1.456693!
        Me.txtTokNm2.LineSpacing = 1.0!
        Me.txtTokNm2.MultiLine = False
        Me.txtTokNm2.Name = "txtTokNm2"
        Me.txtTokNm2.Style = "ddo-char-set: 1; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; white-space: nowrap"
        Me.txtTokNm2.Text = "請求先名２６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtTokNm2.Top = 0.1968504!
        Me.txtTokNm2.Width = 2.283465!
        '
        'txtSeiNo
        '
        Me.txtSeiNo.DataField = "SeikyuNo"
        Me.txtSeiNo.Height = 0.1968504!
        Me.txtSeiNo.Left = 3.779528!
        Me.txtSeiNo.Name = "txtSeiNo"
        Me.txtSeiNo.OutputFormat = resources.GetString("txtSeiNo.OutputFormat")
        Me.txtSeiNo.Style = "ddo-char-set: 1; font-size: 8pt; font-family: Century; text-align: right; vertical-align: middle"
        Me.txtSeiNo.Text = "123456789012"
        Me.txtSeiNo.Top = 0.0!
        Me.txtSeiNo.Width = 0.905512!
        '
        'txtKonSeikin
        '
        Me.txtKonSeikin.CanGrow = False
        Me.txtKonSeikin.DataField = "KonSeiKin"
        Me.txtKonSeikin.Height = 0.1968504!
        Me.txtKonSeikin.Left = 5.275591!
        Me.txtKonSeikin.MultiLine = False
        Me.txtKonSeikin.Name = "txtKonSeikin"
        Me.txtKonSeikin.OutputFormat = resources.GetString("txtKonSeikin.OutputFormat")
        Me.txtKonSeikin.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; font-family: Century; vertical-align: middle; white-space: nowrap"
        Me.txtKonSeikin.Text = "999,999,999,999"
        Me.txtKonSeikin.Top = 0.0!
        Me.txtKonSeikin.Width = 0.8661416!
        '
        'txtNo
        '
        Me.txtNo.DataField = "No"
        Me.txtNo.Height = 0.1968504!
        Me.txtNo.Left = 0.0!
        Me.txtNo.Name = "txtNo"
        Me.txtNo.OutputFormat = resources.GetString("txtNo.OutputFormat")
        Me.txtNo.Style = "ddo-char-set: 1; font-size: 8pt; font-family: Century; text-align: right; vertical-align: middle"
        Me.txtNo.Text = "12345"
        Me.txtNo.Top = 0.0!
        Me.txtNo.Width = 0.3543307!
        '
        'txtMeiSuu
        '
        Me.txtMeiSuu.DataField = "MeiSuu"
        Me.txtMeiSuu.Height = 0.1968504!
        Me.txtMeiSuu.Left = 4.76378!
        Me.txtMeiSuu.Name = "txtMeiSuu"
        Me.txtMeiSuu.OutputFormat = resources.GetString("txtMeiSuu.OutputFormat")
        Me.txtMeiSuu.Style = "ddo-char-set: 1; font-size: 8pt; font-family: Century; text-align: right; white-space: nowrap; vertical-align: middle"
        Me.txtMeiSuu.Text = "123"
        Me.txtMeiSuu.Top = 0.0!
        Me.txtMeiSuu.Width = 0.3937011!
        '
        'txtErr
        '
        Me.txtErr.CanGrow = False
        Me.txtErr.DataField = "Err"
        Me.txtErr.Height = 0.1968504!
        Me.txtErr.Left = 6.220473!
        Me.txtErr.LineSpacing = 1.0!
        Me.txtErr.MultiLine = False
        Me.txtErr.Name = "txtErr"
        Me.txtErr.Style = "ddo-char-set: 1; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; white-space: nowrap"
        Me.txtErr.Text = "エラー内容６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４"
        Me.txtErr.Top = 0.0!
        Me.txtErr.Width = 4.68504!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 11.25984!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 11.25984!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "TokCd"
        Me.TextBox1.Height = 0.1968504!
        Me.TextBox1.Left = 0.4330709!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "ddo-char-set: 1; font-size: 8pt; font-family: Century; text-align: right; vertical-align: middle"
        Me.TextBox1.Text = "12345679801134"
        Me.TextBox1.Top = 0.0!
        Me.TextBox1.Width = 0.9448819!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblNo, Me.lblTokNm1, Me.lblSeiNo, Me.lblKonseiKin, Me.lblMeiSuu, Me.CrossSectionLine1, Me.lblTokCd, Me.lblErr, Me.CrossSectionLine2, Me.CrossSectionLine3, Me.CrossSectionLine4, Me.CrossSectionLine5, Me.CrossSectionLine6})
        Me.GroupHeader1.Height = 0.1968504!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPageIncludeNoDetail
        '
        'lblNo
        '
        Me.lblNo.Height = 0.1968504!
        Me.lblNo.HyperLink = Nothing
        Me.lblNo.Left = 0.03937008!
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; ddo-char-set: 1"
        Me.lblNo.Text = "No"
        Me.lblNo.Top = 0.0!
        Me.lblNo.Width = 0.3149607!
        '
        'lblTokNm1
        '
        Me.lblTokNm1.Height = 0.1968504!
        Me.lblTokNm1.HyperLink = Nothing
        Me.lblTokNm1.Left = 1.456693!
        Me.lblTokNm1.Name = "lblTokNm1"
        Me.lblTokNm1.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; ddo-char-set: 1; text-justify: auto"
        Me.lblTokNm1.Text = "得意先名"
        Me.lblTokNm1.Top = 0.0!
        Me.lblTokNm1.Width = 2.244095!
        '
        'lblSeiNo
        '
        Me.lblSeiNo.Height = 0.1968504!
        Me.lblSeiNo.HyperLink = Nothing
        Me.lblSeiNo.Left = 3.779528!
        Me.lblSeiNo.Name = "lblSeiNo"
        Me.lblSeiNo.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; ddo-char-set: 1; text-justify: auto"
        Me.lblSeiNo.Text = "請求書No"
        Me.lblSeiNo.Top = 0.0!
        Me.lblSeiNo.Width = 0.9055119!
        '
        'lblKonseiKin
        '
        Me.lblKonseiKin.Height = 0.1968504!
        Me.lblKonseiKin.HyperLink = Nothing
        Me.lblKonseiKin.Left = 5.236221!
        Me.lblKonseiKin.Name = "lblKonseiKin"
        Me.lblKonseiKin.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; ddo-char-set: 1; text-justify: auto"
        Me.lblKonseiKin.Text = "今回御請求額"
        Me.lblKonseiKin.Top = 0.0!
        Me.lblKonseiKin.Width = 0.9055114!
        '
        'lblMeiSuu
        '
        Me.lblMeiSuu.Height = 0.1968504!
        Me.lblMeiSuu.HyperLink = Nothing
        Me.lblMeiSuu.Left = 4.76378!
        Me.lblMeiSuu.Name = "lblMeiSuu"
        Me.lblMeiSuu.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; ddo-char-set: 1"
        Me.lblMeiSuu.Text = "明細数"
        Me.lblMeiSuu.Top = 0.0!
        Me.lblMeiSuu.Width = 0.3937006!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.End = CType(resources.GetObject("CrossSectionLine1.End"), System.Drawing.PointF)
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Start = CType(resources.GetObject("CrossSectionLine1.Start"), System.Drawing.PointF)
        Me.CrossSectionLine1.Top = 0.0!
        '
        'lblTokCd
        '
        Me.lblTokCd.Height = 0.1968504!
        Me.lblTokCd.HyperLink = Nothing
        Me.lblTokCd.Left = 0.4330709!
        Me.lblTokCd.Name = "lblTokCd"
        Me.lblTokCd.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; ddo-char-set: 1"
        Me.lblTokCd.Text = "得意先コード"
        Me.lblTokCd.Top = 0.0!
        Me.lblTokCd.Width = 0.9448819!
        '
        'lblErr
        '
        Me.lblErr.Height = 0.1968504!
        Me.lblErr.HyperLink = Nothing
        Me.lblErr.Left = 6.220473!
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle; ddo-char-set: 1; text-justify: auto"
        Me.lblErr.Text = "エラー内容"
        Me.lblErr.Top = 0.0!
        Me.lblErr.Width = 5.039371!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.End = CType(resources.GetObject("CrossSectionLine2.End"), System.Drawing.PointF)
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Start = CType(resources.GetObject("CrossSectionLine2.Start"), System.Drawing.PointF)
        Me.CrossSectionLine2.Top = 0.0!
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.End = CType(resources.GetObject("CrossSectionLine3.End"), System.Drawing.PointF)
        Me.CrossSectionLine3.LineWeight = 1.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Start = CType(resources.GetObject("CrossSectionLine3.Start"), System.Drawing.PointF)
        Me.CrossSectionLine3.Top = 0.0!
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.End = CType(resources.GetObject("CrossSectionLine4.End"), System.Drawing.PointF)
        Me.CrossSectionLine4.LineWeight = 1.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Start = CType(resources.GetObject("CrossSectionLine4.Start"), System.Drawing.PointF)
        Me.CrossSectionLine4.Top = 0.0!
        '
        'CrossSectionLine5
        '
        Me.CrossSectionLine5.End = CType(resources.GetObject("CrossSectionLine5.End"), System.Drawing.PointF)
        Me.CrossSectionLine5.LineWeight = 1.0!
        Me.CrossSectionLine5.Name = "CrossSectionLine5"
        Me.CrossSectionLine5.Start = CType(resources.GetObject("CrossSectionLine5.Start"), System.Drawing.PointF)
        Me.CrossSectionLine5.Top = 0.0!
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.End = CType(resources.GetObject("CrossSectionLine6.End"), System.Drawing.PointF)
        Me.CrossSectionLine6.LineWeight = 1.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Start = CType(resources.GetObject("CrossSectionLine6.Start"), System.Drawing.PointF)
        Me.CrossSectionLine6.Top = 0.0!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'CrossSectionBox
        '
        Me.CrossSectionBox.End = CType(resources.GetObject("CrossSectionBox.End"), System.Drawing.PointF)
        Me.CrossSectionBox.LineWeight = 2.0!
        Me.CrossSectionBox.Name = "CrossSectionBox"
        Me.CrossSectionBox.Start = CType(resources.GetObject("CrossSectionBox.Start"), System.Drawing.PointF)
        Me.CrossSectionBox.Top = 0.3937008!
        '
        'RptJogaiList
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.1968504!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.1968504!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 11.25984!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeiShimeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokNm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeiNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonSeikin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeiSuu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtErr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokNm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeiNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKonseiKin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMeiSuu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTokCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblErr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents txtTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeiShimeDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPage As DataDynamics.ActiveReports.Label
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents lblNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokNm1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSeiNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKonseiKin As DataDynamics.ActiveReports.Label
    Friend WithEvents lblMeiSuu As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTokNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTokNm2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeiNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKonSeikin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMeiSuu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtErr As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents CrossSectionLine1 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTokCd As DataDynamics.ActiveReports.Label
    Friend WithEvents lblErr As DataDynamics.ActiveReports.Label
    Friend WithEvents CrossSectionLine2 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine3 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine4 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine5 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents CrossSectionLine6 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents CrossSectionBox As DataDynamics.ActiveReports.CrossSectionBox
End Class
