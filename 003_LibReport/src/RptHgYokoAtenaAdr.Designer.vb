<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptHgYokoAtenaAdr
    Inherits HagakiReportAtenaBase

    'NOTE: 以下のプロシージャは ActiveReport デザイナで必要です。
    '変更するには、ActiveReport デザイナを使用してください。
    'コード エディタを使用しないでください。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        'MyBase.Dispose(disposing)のコールを休止しないでください。
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RptHgYokoAtenaAdr))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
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
        Me.lblPostCard = New DataDynamics.ActiveReports.Label
        Me.Shape3 = New DataDynamics.ActiveReports.Shape
        Me.shpHikae = New DataDynamics.ActiveReports.Shape
        Me.txtHikae = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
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
        CType(Me.lblPostCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape2, Me.Shape1, Me.txtTokYubin, Me.txtTokAddr, Me.TokNm, Me.lblComment, Me.txtUsrNm, Me.txtUsrYubin, Me.txtUsrAddr, Me.txtUsrTel, Me.txtUsrFax, Me.barBarcode, Me.txtTokAtena, Me.lblPostCard, Me.Shape3, Me.shpHikae, Me.txtHikae, Me.Line1})
        Me.Detail.Height = 7.874016!
        Me.Detail.Name = "Detail"
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Shape2.Height = 3.937008!
        Me.Shape2.Left = 0.0!
        Me.Shape2.LineWeight = 0.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 0.0!
        Me.Shape2.Top = 0.0!
        Me.Shape2.Visible = False
        Me.Shape2.Width = 5.433071!
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Shape1.Height = 1.496063!
        Me.Shape1.Left = 0.0!
        Me.Shape1.LineColor = System.Drawing.Color.White
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 6.377953!
        Me.Shape1.Visible = False
        Me.Shape1.Width = 5.433071!
        '
        'txtTokYubin
        '
        Me.txtTokYubin.DataField = "TokYubin"
        Me.txtTokYubin.Height = 0.1574807!
        Me.txtTokYubin.Left = 0.7086615!
        Me.txtTokYubin.Name = "txtTokYubin"
        Me.txtTokYubin.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.txtTokYubin.Text = "123-4567"
        Me.txtTokYubin.Top = 4.76378!
        Me.txtTokYubin.Width = 0.7086611!
        '
        'txtTokAddr
        '
        Me.txtTokAddr.CanGrow = False
        Me.txtTokAddr.DataField = "TokAddr"
        Me.txtTokAddr.Height = 0.314961!
        Me.txtTokAddr.Left = 0.7086614!
        Me.txtTokAddr.LineSpacing = 2.0!
        Me.txtTokAddr.Name = "txtTokAddr"
        Me.txtTokAddr.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.txtTokAddr.Text = "住所１４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "住所２４５６７８９０１２３４５６７８９０"
        Me.txtTokAddr.Top = 4.92126!
        Me.txtTokAddr.Width = 3.346457!
        '
        'TokNm
        '
        Me.TokNm.CanGrow = False
        Me.TokNm.DataField = "TokNm"
        Me.TokNm.Height = 0.3539772!
        Me.TokNm.Left = 0.7086615!
        Me.TokNm.LineSpacing = 2.0!
        Me.TokNm.Name = "TokNm"
        Me.TokNm.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.TokNm.Text = "請求先名１６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "請求先名２６７８９０１２３４５６７８９０"
        Me.TokNm.Top = 5.275591!
        Me.TokNm.Width = 3.346457!
        '
        'lblComment
        '
        Me.lblComment.DataField = "AtenaAnnaiStr"
        Me.lblComment.Height = 0.3149608!
        Me.lblComment.HyperLink = Nothing
        Me.lblComment.Left = 0.1968504!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical" & _
            "-align: middle"
        Me.lblComment.Text = "裏面のとおりご請求申し上げます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０"
        Me.lblComment.Top = 6.496063!
        Me.lblComment.Width = 5.040552!
        '
        'txtUsrNm
        '
        Me.txtUsrNm.CanGrow = False
        Me.txtUsrNm.DataField = "UsrNm"
        Me.txtUsrNm.Height = 0.3543305!
        Me.txtUsrNm.Left = 1.333858!
        Me.txtUsrNm.LineSpacing = 2.0!
        Me.txtUsrNm.Name = "txtUsrNm"
        Me.txtUsrNm.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-" & _
            "align: top"
        Me.txtUsrNm.Text = "ユーザ会社名７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ユーザ会社名７８９０１２３４５６７８９０"
        Me.txtUsrNm.Top = 6.850394!
        Me.txtUsrNm.Width = 2.913386!
        '
        'txtUsrYubin
        '
        Me.txtUsrYubin.CanGrow = False
        Me.txtUsrYubin.DataField = "UsrYubin"
        Me.txtUsrYubin.Height = 0.1574799!
        Me.txtUsrYubin.Left = 1.333858!
        Me.txtUsrYubin.Name = "txtUsrYubin"
        Me.txtUsrYubin.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-" & _
            "align: top"
        Me.txtUsrYubin.Text = "123-4567"
        Me.txtUsrYubin.Top = 7.204725!
        Me.txtUsrYubin.Width = 0.6692914!
        '
        'txtUsrAddr
        '
        Me.txtUsrAddr.CanGrow = False
        Me.txtUsrAddr.DataField = "UsrAddr"
        Me.txtUsrAddr.Height = 0.3149599!
        Me.txtUsrAddr.Left = 1.333858!
        Me.txtUsrAddr.LineSpacing = 2.0!
        Me.txtUsrAddr.Name = "txtUsrAddr"
        Me.txtUsrAddr.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-" & _
            "align: top"
        Me.txtUsrAddr.Text = "ユーザ住所６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ユーザ住所６７８９０１２３４５６７８９０"
        Me.txtUsrAddr.Top = 7.362206!
        Me.txtUsrAddr.Width = 2.677165!
        '
        'txtUsrTel
        '
        Me.txtUsrTel.CanGrow = False
        Me.txtUsrTel.DataField = "UsrTel"
        Me.txtUsrTel.Height = 0.1574793!
        Me.txtUsrTel.Left = 1.333858!
        Me.txtUsrTel.Name = "txtUsrTel"
        Me.txtUsrTel.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-" & _
            "align: top; white-space: nowrap"
        Me.txtUsrTel.Text = "TEL 1234567890123"
        Me.txtUsrTel.Top = 7.677166!
        Me.txtUsrTel.Width = 1.299212!
        '
        'txtUsrFax
        '
        Me.txtUsrFax.CanGrow = False
        Me.txtUsrFax.DataField = "UsrFax"
        Me.txtUsrFax.Height = 0.1574802!
        Me.txtUsrFax.Left = 2.672438!
        Me.txtUsrFax.Name = "txtUsrFax"
        Me.txtUsrFax.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-" & _
            "align: top; white-space: nowrap"
        Me.txtUsrFax.Text = "FAX 1234567890123"
        Me.txtUsrFax.Top = 7.677166!
        Me.txtUsrFax.Width = 1.22008!
        '
        'barBarcode
        '
        Me.barBarcode.DataField = "BarCd"
        Me.barBarcode.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barBarcode.Height = 0.128!
        Me.barBarcode.Left = 0.3149607!
        Me.barBarcode.Name = "barBarcode"
        Me.barBarcode.Style = DataDynamics.ActiveReports.BarCodeStyle.JapanesePostal
        Me.barBarcode.Text = "Barcode1"
        Me.barBarcode.Top = 6.181103!
        Me.barBarcode.Width = 2.913!
        '
        'txtTokAtena
        '
        Me.txtTokAtena.CanGrow = False
        Me.txtTokAtena.DataField = "TokAtena"
        Me.txtTokAtena.Height = 0.5511813!
        Me.txtTokAtena.Left = 0.7085908!
        Me.txtTokAtena.LineSpacing = 2.0!
        Me.txtTokAtena.Name = "txtTokAtena"
        Me.txtTokAtena.Style = "ddo-char-set: 1; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: top"
        Me.txtTokAtena.Text = "部署名１５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "部署名２５６７８９０１２３４５６７" & _
            "８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "役職名４５６７８９０＋ご担当者名６７８９０"
        Me.txtTokAtena.Top = 5.629921!
        Me.txtTokAtena.Width = 3.346457!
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
        Me.lblPostCard.Top = 4.212599!
        Me.lblPostCard.Width = 5.433071!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.9842521!
        Me.Shape3.Left = 4.645669!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        Me.Shape3.Top = 4.212599!
        Me.Shape3.Visible = False
        Me.Shape3.Width = 0.7874014!
        '
        'shpHikae
        '
        Me.shpHikae.Height = 0.472441!
        Me.shpHikae.Left = 1.929134!
        Me.shpHikae.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.shpHikae.LineWeight = 3.0!
        Me.shpHikae.Name = "shpHikae"
        Me.shpHikae.RoundingRadius = 15.0!
        Me.shpHikae.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.shpHikae.Top = 4.212599!
        Me.shpHikae.Width = 1.535433!
        '
        'txtHikae
        '
        Me.txtHikae.Height = 0.3937007!
        Me.txtHikae.Left = 1.929134!
        Me.txtHikae.Name = "txtHikae"
        Me.txtHikae.Style = "font-family: ＭＳ ゴシック; ddo-char-set: 1; font-weight: bold; font-size: 26pt; text" & _
            "-align: center; color: Gray; vertical-align: middle"
        Me.txtHikae.Text = "控　え"
        Me.txtHikae.Top = 4.251969!
        Me.txtHikae.Width = 1.535433!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineStyle = DataDynamics.ActiveReports.LineStyle.DashDotDot
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 3.976378!
        Me.Line1.Visible = False
        Me.Line1.Width = 5.433071!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 5.433071!
        Me.Line1.Y1 = 3.976378!
        Me.Line1.Y2 = 3.976378!
        '
        'RptHgYokoAtenaAdr
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.1968504!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.1968504!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 8.267716!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A5
        Me.PageSettings.PaperWidth = 5.826772!
        Me.PrintWidth = 5.433071!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt" & _
                    "; color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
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
        CType(Me.lblPostCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHikae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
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
    Friend WithEvents lblPostCard As DataDynamics.ActiveReports.Label
    Friend WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents shpHikae As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtHikae As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
End Class
