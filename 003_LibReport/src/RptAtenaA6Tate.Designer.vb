<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptAtenaA6Tate
    Inherits HagakiReportAtenaBase

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RptAtenaA6Tate))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.lblPostCard = New DataDynamics.ActiveReports.Label
        Me.Shape3 = New DataDynamics.ActiveReports.Shape
        Me.txtTokYubin = New DataDynamics.ActiveReports.TextBox
        Me.txtTokAddr = New DataDynamics.ActiveReports.TextBox
        Me.TokNm = New DataDynamics.ActiveReports.TextBox
        Me.lblComment = New DataDynamics.ActiveReports.Label
        Me.txtUsrNm = New DataDynamics.ActiveReports.TextBox
        Me.txtUsrYubin = New DataDynamics.ActiveReports.TextBox
        Me.txtUsrAddr = New DataDynamics.ActiveReports.TextBox
        Me.txtUsrTel = New DataDynamics.ActiveReports.TextBox
        Me.txtUsrFax = New DataDynamics.ActiveReports.TextBox
        Me.barBarcode = New DataDynamics.ActiveReports.Barcode
        Me.txtTokAtena = New DataDynamics.ActiveReports.TextBox
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.shpHikae = New DataDynamics.ActiveReports.Shape
        Me.txtHikae = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        CType(Me.lblPostCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokYubin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TokNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrYubin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsrFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTokAtena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.lblPostCard, Me.Shape3, Me.txtTokYubin, Me.txtTokAddr, Me.TokNm, Me.lblComment, Me.txtUsrNm, Me.txtUsrYubin, Me.txtUsrAddr, Me.txtUsrTel, Me.txtUsrFax, Me.barBarcode, Me.txtTokAtena, Me.Shape2, Me.shpHikae, Me.txtHikae, Me.Line1})
        Me.Detail.Height = 5.433071!
        Me.Detail.Name = "Detail"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Shape1.Height = 2.204724!
        Me.Shape1.Left = 0.0!
        Me.Shape1.LineColor = System.Drawing.Color.LightSteelBlue
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 3.228347!
        Me.Shape1.Visible = False
        Me.Shape1.Width = 3.779528!
        '
        'lblPostCard
        '
        Me.lblPostCard.Height = 0.1968504!
        Me.lblPostCard.HyperLink = Nothing
        Me.lblPostCard.Left = 0.0!
        Me.lblPostCard.Name = "lblPostCard"
        Me.lblPostCard.Style = "ddo-char-set: 1; text-align: center; font-size: 10pt; font-family: ＭＳ 明朝; verti" & _
            "cal-align: top; color: Gray"
        Me.lblPostCard.Text = "POST CARD"
        Me.lblPostCard.Top = 0.03937008!
        Me.lblPostCard.Width = 3.661417!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.984252!
        Me.Shape3.Left = 7.450581E-08!
        Me.Shape3.LineColor = System.Drawing.Color.SteelBlue
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        Me.Shape3.Top = 0.0!
        Me.Shape3.Visible = False
        Me.Shape3.Width = 0.7874016!
        '
        'txtTokYubin
        '
        Me.txtTokYubin.DataField = "TokYubin"
        Me.txtTokYubin.Height = 0.1574807!
        Me.txtTokYubin.Left = 0.8661418!
        Me.txtTokYubin.Name = "txtTokYubin"
        Me.txtTokYubin.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.txtTokYubin.Text = "123-4567"
        Me.txtTokYubin.Top = 1.377953!
        Me.txtTokYubin.Width = 0.7787399!
        '
        'txtTokAddr
        '
        Me.txtTokAddr.CanGrow = False
        Me.txtTokAddr.DataField = "TokAddr"
        Me.txtTokAddr.Height = 0.314961!
        Me.txtTokAddr.Left = 0.8661411!
        Me.txtTokAddr.LineSpacing = 2.0!
        Me.txtTokAddr.Name = "txtTokAddr"
        Me.txtTokAddr.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.txtTokAddr.Text = "住所１４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "住所２４５６７８９０１２３４５６７８９０"
        Me.txtTokAddr.Top = 1.535433!
        Me.txtTokAddr.Width = 2.938584!
        '
        'TokNm
        '
        Me.TokNm.CanGrow = False
        Me.TokNm.DataField = "TokNm"
        Me.TokNm.Height = 0.3539772!
        Me.TokNm.Left = 0.8661418!
        Me.TokNm.LineSpacing = 2.0!
        Me.TokNm.Name = "TokNm"
        Me.TokNm.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.TokNm.Text = "請求先名１６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "請求先名２６７８９０１２３４５６７８９０"
        Me.TokNm.Top = 1.889764!
        Me.TokNm.Width = 2.938584!
        '
        'lblComment
        '
        Me.lblComment.DataField = "AtenaAnnaiStr"
        Me.lblComment.Height = 0.3149607!
        Me.lblComment.HyperLink = Nothing
        Me.lblComment.Left = 0.1574803!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-a" & _
            "lign: top"
        Me.lblComment.Text = "裏面のとおりご請求申し上げます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０"
        Me.lblComment.Top = 3.464567!
        Me.lblComment.Width = 3.307087!
        '
        'txtUsrNm
        '
        Me.txtUsrNm.CanGrow = False
        Me.txtUsrNm.DataField = "UsrNm"
        Me.txtUsrNm.Height = 0.3543305!
        Me.txtUsrNm.Left = 0.5905512!
        Me.txtUsrNm.LineSpacing = 2.0!
        Me.txtUsrNm.Name = "txtUsrNm"
        Me.txtUsrNm.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-al" & _
            "ign: top"
        Me.txtUsrNm.Text = "ユーザ会社名７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ユーザ会社名７８９０１２３４５６７８９０"
        Me.txtUsrNm.Top = 4.094489!
        Me.txtUsrNm.Width = 2.637795!
        '
        'txtUsrYubin
        '
        Me.txtUsrYubin.CanGrow = False
        Me.txtUsrYubin.DataField = "UsrYubin"
        Me.txtUsrYubin.Height = 0.1574799!
        Me.txtUsrYubin.Left = 0.5905512!
        Me.txtUsrYubin.Name = "txtUsrYubin"
        Me.txtUsrYubin.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-al" & _
            "ign: top"
        Me.txtUsrYubin.Text = "123-4567"
        Me.txtUsrYubin.Top = 4.448819!
        Me.txtUsrYubin.Width = 0.6692914!
        '
        'txtUsrAddr
        '
        Me.txtUsrAddr.CanGrow = False
        Me.txtUsrAddr.DataField = "UsrAddr"
        Me.txtUsrAddr.Height = 0.3149599!
        Me.txtUsrAddr.Left = 0.5905512!
        Me.txtUsrAddr.LineSpacing = 2.0!
        Me.txtUsrAddr.Name = "txtUsrAddr"
        Me.txtUsrAddr.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-al" & _
            "ign: top"
        Me.txtUsrAddr.Text = "ユーザ住所６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ユーザ住所６７８９０１２３４５６７８９０"
        Me.txtUsrAddr.Top = 4.606299!
        Me.txtUsrAddr.Width = 2.637795!
        '
        'txtUsrTel
        '
        Me.txtUsrTel.CanGrow = False
        Me.txtUsrTel.DataField = "UsrTel"
        Me.txtUsrTel.Height = 0.1574793!
        Me.txtUsrTel.Left = 0.5905512!
        Me.txtUsrTel.Name = "txtUsrTel"
        Me.txtUsrTel.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-al" & _
            "ign: top; white-space: nowrap"
        Me.txtUsrTel.Text = "TEL 1234567890123"
        Me.txtUsrTel.Top = 4.92126!
        Me.txtUsrTel.Width = 1.299212!
        '
        'txtUsrFax
        '
        Me.txtUsrFax.CanGrow = False
        Me.txtUsrFax.DataField = "UsrFax"
        Me.txtUsrFax.Height = 0.1574802!
        Me.txtUsrFax.Left = 1.929134!
        Me.txtUsrFax.Name = "txtUsrFax"
        Me.txtUsrFax.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-al" & _
            "ign: top; white-space: nowrap"
        Me.txtUsrFax.Text = "FAX 1234567890123"
        Me.txtUsrFax.Top = 4.92126!
        Me.txtUsrFax.Width = 1.22008!
        '
        'barBarcode
        '
        Me.barBarcode.DataField = "BarCd"
        Me.barBarcode.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barBarcode.Height = 0.128!
        Me.barBarcode.Left = 0.2755906!
        Me.barBarcode.Name = "barBarcode"
        Me.barBarcode.Style = CType(26, DataDynamics.ActiveReports.BarCodeStyle)
        Me.barBarcode.Text = "Barcode1"
        Me.barBarcode.Top = 2.913386!
        Me.barBarcode.Width = 2.913!
        '
        'txtTokAtena
        '
        Me.txtTokAtena.CanGrow = False
        Me.txtTokAtena.DataField = "TokAtena"
        Me.txtTokAtena.Height = 0.5511813!
        Me.txtTokAtena.Left = 0.8660709!
        Me.txtTokAtena.LineSpacing = 2.0!
        Me.txtTokAtena.Name = "txtTokAtena"
        Me.txtTokAtena.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.txtTokAtena.Text = "部署名１５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "部署名２５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "役職名" & _
            "４５６７８９０＋ご担当者名６７８９０　様"
        Me.txtTokAtena.Top = 2.244094!
        Me.txtTokAtena.Width = 2.938654!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Shape2.Height = 5.433071!
        Me.Shape2.Left = 3.937008!
        Me.Shape2.LineWeight = 0.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 0.0!
        Me.Shape2.Top = 0.0!
        Me.Shape2.Visible = False
        Me.Shape2.Width = 3.858268!
        '
        'shpHikae
        '
        Me.shpHikae.Height = 0.472441!
        Me.shpHikae.Left = 1.062992!
        Me.shpHikae.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.shpHikae.LineWeight = 3.0!
        Me.shpHikae.Name = "shpHikae"
        Me.shpHikae.RoundingRadius = 15.0!
        Me.shpHikae.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.shpHikae.Top = 0.03937008!
        Me.shpHikae.Width = 1.535433!
        '
        'txtHikae
        '
        Me.txtHikae.Height = 0.3937007!
        Me.txtHikae.Left = 1.062992!
        Me.txtHikae.Name = "txtHikae"
        Me.txtHikae.Style = "font-family: ＭＳ ゴシック; ddo-char-set: 1; font-weight: bold; font-size: 26pt; text-ali" & _
            "gn: center; color: Gray; vertical-align: middle"
        Me.txtHikae.Text = "控　え"
        Me.txtHikae.Top = 0.07874014!
        Me.txtHikae.Width = 1.535433!
        '
        'Line1
        '
        Me.Line1.Height = 5.433071!
        Me.Line1.Left = 3.858268!
        Me.Line1.LineStyle = DataDynamics.ActiveReports.LineStyle.DashDotDot
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Visible = False
        Me.Line1.Width = 0.0!
        Me.Line1.X1 = 3.858268!
        Me.Line1.X2 = 3.858268!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 5.433071!
        '
        'RptAtenaA6Tate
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
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color" & _
                    ": Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblPostCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokYubin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TokNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrYubin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrTel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsrFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTokAtena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblPostCard As DataDynamics.ActiveReports.Label
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtTokYubin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTokAddr As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TokNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblComment As DataDynamics.ActiveReports.Label
    Friend WithEvents txtUsrNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUsrYubin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUsrAddr As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUsrTel As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUsrFax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents barBarcode As DataDynamics.ActiveReports.Barcode
    Friend WithEvents txtTokAtena As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Friend WithEvents shpHikae As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtHikae As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
End Class
