<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettingForPcaDialog
    Inherits LibControl.CsForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdClose = New LibControl.CsButton()
        Me.cmdNext = New LibControl.CsButton()
        Me.grpPca = New System.Windows.Forms.GroupBox()
        Me.dtpPcaSeiShimeDate = New LibControl.CsDateTimePicker()
        Me.CsLabel1 = New LibControl.CsLabel()
        Me.grpPca.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.BackgroundImage = Global.HagakiSeikyusho.My.Resources.Resources.btn_white
        Me.cmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(313, 232)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(67, 30)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.BackgroundImage = Global.HagakiSeikyusho.My.Resources.Resources.btn_orange
        Me.cmdNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.White
        Me.cmdNext.Image = Global.HagakiSeikyusho.My.Resources.Resources.tonext
        Me.cmdNext.Location = New System.Drawing.Point(237, 232)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(70, 30)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "次へ"
        Me.cmdNext.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'grpPca
        '
        Me.grpPca.BackColor = System.Drawing.Color.Transparent
        Me.grpPca.Controls.Add(Me.dtpPcaSeiShimeDate)
        Me.grpPca.Controls.Add(Me.CsLabel1)
        Me.grpPca.Location = New System.Drawing.Point(20, 20)
        Me.grpPca.Name = "grpPca"
        Me.grpPca.Size = New System.Drawing.Size(348, 63)
        Me.grpPca.TabIndex = 0
        Me.grpPca.TabStop = False
        Me.grpPca.Text = "請求締日の印刷"
        '
        'dtpPcaSeiShimeDate
        '
        Me.dtpPcaSeiShimeDate.CustomFormat = "yyyy年MM月dd日"
        Me.dtpPcaSeiShimeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpPcaSeiShimeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPcaSeiShimeDate.IsEnterToNextControl = True
        Me.dtpPcaSeiShimeDate.Location = New System.Drawing.Point(113, 24)
        Me.dtpPcaSeiShimeDate.Name = "dtpPcaSeiShimeDate"
        Me.dtpPcaSeiShimeDate.Size = New System.Drawing.Size(156, 22)
        Me.dtpPcaSeiShimeDate.TabIndex = 1
        '
        'CsLabel1
        '
        Me.CsLabel1.AutoSize = True
        Me.CsLabel1.BackColor = System.Drawing.Color.Transparent
        Me.CsLabel1.ForeColor = System.Drawing.Color.Black
        Me.CsLabel1.Location = New System.Drawing.Point(20, 28)
        Me.CsLabel1.Name = "CsLabel1"
        Me.CsLabel1.Size = New System.Drawing.Size(87, 15)
        Me.CsLabel1.TabIndex = 2
        Me.CsLabel1.Text = "請求締日："
        '
        'FrmSettingForPcaDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackgroundImage = Global.HagakiSeikyusho.My.Resources.Resources.background
        Me.ClientSize = New System.Drawing.Size(392, 274)
        Me.Controls.Add(Me.grpPca)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmSettingForPcaDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCA商魂"
        Me.grpPca.ResumeLayout(False)
        Me.grpPca.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdClose As LibControl.CsButton
    Friend WithEvents cmdNext As LibControl.CsButton
    Friend WithEvents grpPca As System.Windows.Forms.GroupBox
    Friend WithEvents dtpPcaSeiShimeDate As LibControl.CsDateTimePicker
    Friend WithEvents CsLabel1 As LibControl.CsLabel
End Class
