<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintDialog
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
        Me.grpPrinter = New System.Windows.Forms.GroupBox
        Me.cboPrinter = New LibControl.CsComboBox
        Me.grpPaper = New System.Windows.Forms.GroupBox
        Me.cboPaper = New LibControl.CsComboBox
        Me.grpRange = New System.Windows.Forms.GroupBox
        Me.rdoAll = New LibControl.CsRadioButton
        Me.rdoCurrent = New LibControl.CsRadioButton
        Me.rdoRange = New LibControl.CsRadioButton
        Me.nudFrom = New LibControl.CsNumericUpDown
        Me.lblKara = New LibControl.CsLabel
        Me.nudTo = New LibControl.CsNumericUpDown
        Me.lblCount = New LibControl.CsLabel
        Me.grpKind = New System.Windows.Forms.GroupBox
        Me.rdoBoth = New LibControl.CsRadioButton
        Me.rdoAtena = New LibControl.CsRadioButton
        Me.rdoNaiyo = New LibControl.CsRadioButton
        Me.grpOffset = New System.Windows.Forms.GroupBox
        Me.lblOffsetX = New LibControl.CsLabel
        Me.nudOffsetX = New LibControl.CsNumericUpDown
        Me.lblOffsetY = New LibControl.CsLabel
        Me.nudOffsetY = New LibControl.CsNumericUpDown
        Me.pnlButton = New System.Windows.Forms.FlowLayoutPanel
        Me.cmdCancel = New LibControl.CsButton
        Me.cmdFile = New LibControl.CsButton
        Me.cmdPreview = New LibControl.CsButton
        Me.cmdPrint = New LibControl.CsButton
        Me.grpPrinter.SuspendLayout()
        Me.grpPaper.SuspendLayout()
        Me.grpRange.SuspendLayout()
        CType(Me.nudFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKind.SuspendLayout()
        Me.grpOffset.SuspendLayout()
        CType(Me.nudOffsetX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOffsetY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPrinter
        '
        Me.grpPrinter.BackColor = System.Drawing.Color.Transparent
        Me.grpPrinter.Controls.Add(Me.cboPrinter)
        Me.grpPrinter.Location = New System.Drawing.Point(20, 12)
        Me.grpPrinter.Name = "grpPrinter"
        Me.grpPrinter.Size = New System.Drawing.Size(420, 60)
        Me.grpPrinter.TabIndex = 0
        Me.grpPrinter.TabStop = False
        Me.grpPrinter.Text = "プリンタ"
        '
        'cboPrinter
        '
        Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.IsEnterToNextControl = True
        Me.cboPrinter.Location = New System.Drawing.Point(15, 24)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(390, 23)
        Me.cboPrinter.TabIndex = 0
        '
        'grpPaper
        '
        Me.grpPaper.BackColor = System.Drawing.Color.Transparent
        Me.grpPaper.Controls.Add(Me.cboPaper)
        Me.grpPaper.Location = New System.Drawing.Point(20, 78)
        Me.grpPaper.Name = "grpPaper"
        Me.grpPaper.Size = New System.Drawing.Size(420, 60)
        Me.grpPaper.TabIndex = 1
        Me.grpPaper.TabStop = False
        Me.grpPaper.Text = "用紙"
        '
        'cboPaper
        '
        Me.cboPaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaper.FormattingEnabled = True
        Me.cboPaper.IsEnterToNextControl = True
        Me.cboPaper.Location = New System.Drawing.Point(15, 24)
        Me.cboPaper.Name = "cboPaper"
        Me.cboPaper.Size = New System.Drawing.Size(200, 23)
        Me.cboPaper.TabIndex = 0
        '
        'grpRange
        '
        Me.grpRange.BackColor = System.Drawing.Color.Transparent
        Me.grpRange.Controls.Add(Me.rdoAll)
        Me.grpRange.Controls.Add(Me.rdoCurrent)
        Me.grpRange.Controls.Add(Me.rdoRange)
        Me.grpRange.Controls.Add(Me.nudFrom)
        Me.grpRange.Controls.Add(Me.lblKara)
        Me.grpRange.Controls.Add(Me.nudTo)
        Me.grpRange.Controls.Add(Me.lblCount)
        Me.grpRange.Location = New System.Drawing.Point(20, 144)
        Me.grpRange.Name = "grpRange"
        Me.grpRange.Size = New System.Drawing.Size(420, 86)
        Me.grpRange.TabIndex = 2
        Me.grpRange.TabStop = False
        Me.grpRange.Text = "印刷範囲"
        '
        'rdoAll
        '
        Me.rdoAll.AutoSize = True
        Me.rdoAll.BackColor = System.Drawing.Color.Transparent
        Me.rdoAll.Checked = True
        Me.rdoAll.ForeColor = System.Drawing.Color.Black
        Me.rdoAll.IsEnterToNextControl = True
        Me.rdoAll.Location = New System.Drawing.Point(15, 24)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(73, 19)
        Me.rdoAll.TabIndex = 0
        Me.rdoAll.TabStop = True
        Me.rdoAll.Text = "すべて"
        Me.rdoAll.UseVisualStyleBackColor = False
        '
        'rdoCurrent
        '
        Me.rdoCurrent.AutoSize = True
        Me.rdoCurrent.BackColor = System.Drawing.Color.Transparent
        Me.rdoCurrent.ForeColor = System.Drawing.Color.Black
        Me.rdoCurrent.IsEnterToNextControl = True
        Me.rdoCurrent.Location = New System.Drawing.Point(130, 24)
        Me.rdoCurrent.Name = "rdoCurrent"
        Me.rdoCurrent.Size = New System.Drawing.Size(121, 19)
        Me.rdoCurrent.TabIndex = 1
        Me.rdoCurrent.Text = "現在のページ"
        Me.rdoCurrent.UseVisualStyleBackColor = False
        '
        'rdoRange
        '
        Me.rdoRange.AutoSize = True
        Me.rdoRange.BackColor = System.Drawing.Color.Transparent
        Me.rdoRange.ForeColor = System.Drawing.Color.Black
        Me.rdoRange.IsEnterToNextControl = True
        Me.rdoRange.Location = New System.Drawing.Point(15, 54)
        Me.rdoRange.Name = "rdoRange"
        Me.rdoRange.Size = New System.Drawing.Size(105, 19)
        Me.rdoRange.TabIndex = 2
        Me.rdoRange.Text = "ページ指定"
        Me.rdoRange.UseVisualStyleBackColor = False
        '
        'nudFrom
        '
        Me.nudFrom.IsEnterToNextControl = True
        Me.nudFrom.Location = New System.Drawing.Point(130, 52)
        Me.nudFrom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFrom.Name = "nudFrom"
        Me.nudFrom.Size = New System.Drawing.Size(80, 22)
        Me.nudFrom.TabIndex = 3
        Me.nudFrom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblKara
        '
        Me.lblKara.AutoSize = True
        Me.lblKara.Location = New System.Drawing.Point(215, 55)
        Me.lblKara.Name = "lblKara"
        Me.lblKara.Size = New System.Drawing.Size(23, 15)
        Me.lblKara.TabIndex = 4
        Me.lblKara.Text = "～"
        '
        'nudTo
        '
        Me.nudTo.IsEnterToNextControl = True
        Me.nudTo.Location = New System.Drawing.Point(243, 52)
        Me.nudTo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTo.Name = "nudTo"
        Me.nudTo.Size = New System.Drawing.Size(80, 22)
        Me.nudTo.TabIndex = 5
        Me.nudTo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(330, 55)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(39, 15)
        Me.lblCount.TabIndex = 6
        Me.lblCount.Text = "/ 1"
        '
        'grpKind
        '
        Me.grpKind.BackColor = System.Drawing.Color.Transparent
        Me.grpKind.Controls.Add(Me.rdoBoth)
        Me.grpKind.Controls.Add(Me.rdoAtena)
        Me.grpKind.Controls.Add(Me.rdoNaiyo)
        Me.grpKind.Location = New System.Drawing.Point(20, 236)
        Me.grpKind.Name = "grpKind"
        Me.grpKind.Size = New System.Drawing.Size(420, 56)
        Me.grpKind.TabIndex = 3
        Me.grpKind.TabStop = False
        Me.grpKind.Text = "印刷面"
        '
        'rdoBoth
        '
        Me.rdoBoth.AutoSize = True
        Me.rdoBoth.BackColor = System.Drawing.Color.Transparent
        Me.rdoBoth.Checked = True
        Me.rdoBoth.ForeColor = System.Drawing.Color.Black
        Me.rdoBoth.IsEnterToNextControl = True
        Me.rdoBoth.Location = New System.Drawing.Point(15, 24)
        Me.rdoBoth.Name = "rdoBoth"
        Me.rdoBoth.Size = New System.Drawing.Size(57, 19)
        Me.rdoBoth.TabIndex = 0
        Me.rdoBoth.TabStop = True
        Me.rdoBoth.Text = "両面"
        Me.rdoBoth.UseVisualStyleBackColor = False
        '
        'rdoAtena
        '
        Me.rdoAtena.AutoSize = True
        Me.rdoAtena.BackColor = System.Drawing.Color.Transparent
        Me.rdoAtena.ForeColor = System.Drawing.Color.Black
        Me.rdoAtena.IsEnterToNextControl = True
        Me.rdoAtena.Location = New System.Drawing.Point(130, 24)
        Me.rdoAtena.Name = "rdoAtena"
        Me.rdoAtena.Size = New System.Drawing.Size(73, 19)
        Me.rdoAtena.TabIndex = 1
        Me.rdoAtena.Text = "宛名面"
        Me.rdoAtena.UseVisualStyleBackColor = False
        '
        'rdoNaiyo
        '
        Me.rdoNaiyo.AutoSize = True
        Me.rdoNaiyo.BackColor = System.Drawing.Color.Transparent
        Me.rdoNaiyo.ForeColor = System.Drawing.Color.Black
        Me.rdoNaiyo.IsEnterToNextControl = True
        Me.rdoNaiyo.Location = New System.Drawing.Point(245, 24)
        Me.rdoNaiyo.Name = "rdoNaiyo"
        Me.rdoNaiyo.Size = New System.Drawing.Size(73, 19)
        Me.rdoNaiyo.TabIndex = 2
        Me.rdoNaiyo.Text = "内容面"
        Me.rdoNaiyo.UseVisualStyleBackColor = False
        '
        'grpOffset
        '
        Me.grpOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpOffset.BackColor = System.Drawing.Color.Transparent
        Me.grpOffset.Controls.Add(Me.lblOffsetX)
        Me.grpOffset.Controls.Add(Me.nudOffsetX)
        Me.grpOffset.Controls.Add(Me.lblOffsetY)
        Me.grpOffset.Controls.Add(Me.nudOffsetY)
        Me.grpOffset.Location = New System.Drawing.Point(20, 298)
        Me.grpOffset.Name = "grpOffset"
        Me.grpOffset.Size = New System.Drawing.Size(420, 56)
        Me.grpOffset.TabIndex = 4
        Me.grpOffset.TabStop = False
        Me.grpOffset.Text = "印刷位置の調整（mm）"
        '
        'lblOffsetX
        '
        Me.lblOffsetX.AutoSize = True
        Me.lblOffsetX.Location = New System.Drawing.Point(15, 25)
        Me.lblOffsetX.Name = "lblOffsetX"
        Me.lblOffsetX.Size = New System.Drawing.Size(55, 15)
        Me.lblOffsetX.TabIndex = 0
        Me.lblOffsetX.Text = "左右："
        '
        'nudOffsetX
        '
        Me.nudOffsetX.IsEnterToNextControl = True
        Me.nudOffsetX.Location = New System.Drawing.Point(75, 22)
        Me.nudOffsetX.Minimum = New Decimal(New Integer() {99, 0, 0, -2147483648})
        Me.nudOffsetX.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudOffsetX.Name = "nudOffsetX"
        Me.nudOffsetX.Size = New System.Drawing.Size(67, 22)
        Me.nudOffsetX.TabIndex = 1
        '
        'lblOffsetY
        '
        Me.lblOffsetY.AutoSize = True
        Me.lblOffsetY.Location = New System.Drawing.Point(170, 25)
        Me.lblOffsetY.Name = "lblOffsetY"
        Me.lblOffsetY.Size = New System.Drawing.Size(55, 15)
        Me.lblOffsetY.TabIndex = 2
        Me.lblOffsetY.Text = "上下："
        '
        'nudOffsetY
        '
        Me.nudOffsetY.IsEnterToNextControl = True
        Me.nudOffsetY.Location = New System.Drawing.Point(230, 22)
        Me.nudOffsetY.Minimum = New Decimal(New Integer() {99, 0, 0, -2147483648})
        Me.nudOffsetY.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudOffsetY.Name = "nudOffsetY"
        Me.nudOffsetY.Size = New System.Drawing.Size(67, 22)
        Me.nudOffsetY.TabIndex = 3
        '
        'pnlButton
        '
        Me.pnlButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlButton.BackColor = System.Drawing.Color.Transparent
        Me.pnlButton.Controls.Add(Me.cmdCancel)
        Me.pnlButton.Controls.Add(Me.cmdFile)
        Me.pnlButton.Controls.Add(Me.cmdPreview)
        Me.pnlButton.Controls.Add(Me.cmdPrint)
        Me.pnlButton.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlButton.Location = New System.Drawing.Point(20, 364)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(420, 38)
        Me.pnlButton.TabIndex = 5
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(95, 30)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdFile
        '
        Me.cmdFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFile.BackgroundImage = My.Resources.Resources.btn_blue
        Me.cmdFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdFile.ForeColor = System.Drawing.Color.White
        Me.cmdFile.Image = My.Resources.Resources.btn_file
        Me.cmdFile.Name = "cmdFile"
        Me.cmdFile.Size = New System.Drawing.Size(95, 30)
        Me.cmdFile.TabIndex = 2
        Me.cmdFile.Text = "ファイル"
        Me.cmdFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdFile.UseVisualStyleBackColor = False
        '
        'cmdPreview
        '
        Me.cmdPreview.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreview.BackgroundImage = My.Resources.Resources.btn_blue
        Me.cmdPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPreview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPreview.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPreview.ForeColor = System.Drawing.Color.White
        Me.cmdPreview.Image = My.Resources.Resources.btn_preview
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(115, 30)
        Me.cmdPreview.TabIndex = 1
        Me.cmdPreview.Text = "プレビュー"
        Me.cmdPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPreview.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.BackgroundImage = My.Resources.Resources.btn_orange
        Me.cmdPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPrint.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.White
        Me.cmdPrint.Image = My.Resources.Resources.btn_print
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(80, 30)
        Me.cmdPrint.TabIndex = 0
        Me.cmdPrint.Text = "印刷"
        Me.cmdPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'FrmPrintDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackgroundImage = My.Resources.Resources.background
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 412)
        Me.Controls.Add(Me.grpPrinter)
        Me.Controls.Add(Me.grpPaper)
        Me.Controls.Add(Me.grpRange)
        Me.Controls.Add(Me.grpKind)
        Me.Controls.Add(Me.grpOffset)
        Me.Controls.Add(Me.pnlButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPrintDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "印刷"
        Me.grpPrinter.ResumeLayout(False)
        Me.grpPaper.ResumeLayout(False)
        Me.grpRange.ResumeLayout(False)
        Me.grpRange.PerformLayout()
        CType(Me.nudFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpKind.ResumeLayout(False)
        Me.grpKind.PerformLayout()
        Me.grpOffset.ResumeLayout(False)
        Me.grpOffset.PerformLayout()
        CType(Me.nudOffsetX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOffsetY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPrinter As System.Windows.Forms.GroupBox
    Friend WithEvents cboPrinter As LibControl.CsComboBox
    Friend WithEvents grpPaper As System.Windows.Forms.GroupBox
    Friend WithEvents cboPaper As LibControl.CsComboBox
    Friend WithEvents grpRange As System.Windows.Forms.GroupBox
    Friend WithEvents rdoAll As LibControl.CsRadioButton
    Friend WithEvents rdoCurrent As LibControl.CsRadioButton
    Friend WithEvents rdoRange As LibControl.CsRadioButton
    Friend WithEvents nudFrom As LibControl.CsNumericUpDown
    Friend WithEvents lblKara As LibControl.CsLabel
    Friend WithEvents nudTo As LibControl.CsNumericUpDown
    Friend WithEvents lblCount As LibControl.CsLabel
    Friend WithEvents grpKind As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBoth As LibControl.CsRadioButton
    Friend WithEvents rdoAtena As LibControl.CsRadioButton
    Friend WithEvents rdoNaiyo As LibControl.CsRadioButton
    Friend WithEvents grpOffset As System.Windows.Forms.GroupBox
    Friend WithEvents lblOffsetX As LibControl.CsLabel
    Friend WithEvents nudOffsetX As LibControl.CsNumericUpDown
    Friend WithEvents lblOffsetY As LibControl.CsLabel
    Friend WithEvents nudOffsetY As LibControl.CsNumericUpDown
    Friend WithEvents pnlButton As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmdCancel As LibControl.CsButton
    Friend WithEvents cmdFile As LibControl.CsButton
    Friend WithEvents cmdPreview As LibControl.CsButton
    Friend WithEvents cmdPrint As LibControl.CsButton

End Class
