<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettingForYayoiDialog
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
        Me.cmdClose = New LibControl.CsButton
        Me.cmdNext = New LibControl.CsButton
        Me.grpPca = New System.Windows.Forms.GroupBox
        Me.rdoZeinuki = New LibControl.CsRadioButton
        Me.rdoZeikomi = New LibControl.CsRadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkPrnTitleNyukin = New LibControl.CsCheckBox
        Me.grpPca.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(313, 232)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(67, 30)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = False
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
        Me.cmdNext.Location = New System.Drawing.Point(237, 232)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(70, 30)
        Me.cmdNext.TabIndex = 6
        Me.cmdNext.Text = "次へ"
        Me.cmdNext.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'grpPca
        '
        Me.grpPca.BackColor = System.Drawing.Color.Transparent
        Me.grpPca.Controls.Add(Me.rdoZeinuki)
        Me.grpPca.Controls.Add(Me.rdoZeikomi)
        Me.grpPca.Location = New System.Drawing.Point(20, 20)
        Me.grpPca.Name = "grpPca"
        Me.grpPca.Size = New System.Drawing.Size(348, 90)
        Me.grpPca.TabIndex = 0
        Me.grpPca.TabStop = False
        Me.grpPca.Text = "御買上額の印刷"
        '
        'rdoZeinuki
        '
        Me.rdoZeinuki.AutoSize = True
        Me.rdoZeinuki.BackColor = System.Drawing.Color.Transparent
        Me.rdoZeinuki.ForeColor = System.Drawing.Color.Black
        Me.rdoZeinuki.IsEnterToNextControl = True
        Me.rdoZeinuki.Location = New System.Drawing.Point(20, 53)
        Me.rdoZeinuki.Name = "rdoZeinuki"
        Me.rdoZeinuki.Size = New System.Drawing.Size(233, 19)
        Me.rdoZeinuki.TabIndex = 2
        Me.rdoZeinuki.TabStop = True
        Me.rdoZeinuki.Text = "御買上額は、税抜で印刷する"
        Me.rdoZeinuki.UseVisualStyleBackColor = False
        '
        'rdoZeikomi
        '
        Me.rdoZeikomi.AutoSize = True
        Me.rdoZeikomi.BackColor = System.Drawing.Color.Transparent
        Me.rdoZeikomi.ForeColor = System.Drawing.Color.Black
        Me.rdoZeikomi.IsEnterToNextControl = True
        Me.rdoZeikomi.Location = New System.Drawing.Point(20, 28)
        Me.rdoZeikomi.Name = "rdoZeikomi"
        Me.rdoZeikomi.Size = New System.Drawing.Size(233, 19)
        Me.rdoZeikomi.TabIndex = 1
        Me.rdoZeikomi.TabStop = True
        Me.rdoZeikomi.Text = "御買上額は、税込で印刷する"
        Me.rdoZeikomi.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkPrnTitleNyukin)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 122)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(348, 90)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "今回御請求額の印刷"
        Me.GroupBox1.Visible = False
        '
        'chkPrnTitleNyukin
        '
        Me.chkPrnTitleNyukin.AutoSize = True
        Me.chkPrnTitleNyukin.IsEnterToNextControl = True
        Me.chkPrnTitleNyukin.Location = New System.Drawing.Point(20, 28)
        Me.chkPrnTitleNyukin.Name = "chkPrnTitleNyukin"
        Me.chkPrnTitleNyukin.Size = New System.Drawing.Size(298, 19)
        Me.chkPrnTitleNyukin.TabIndex = 4
        Me.chkPrnTitleNyukin.Text = "御買上額(税込)を今回ご請求額にする"
        Me.chkPrnTitleNyukin.UseVisualStyleBackColor = True
        '
        'FrmSettingForYayoiDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackgroundImage = My.Resources.Resources.background
        Me.ClientSize = New System.Drawing.Size(392, 274)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpPca)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmSettingForYayoiDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "弥生販売"
        Me.grpPca.ResumeLayout(False)
        Me.grpPca.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdClose As LibControl.CsButton
    Friend WithEvents cmdNext As LibControl.CsButton
    Friend WithEvents grpPca As System.Windows.Forms.GroupBox
    Friend WithEvents rdoZeinuki As LibControl.CsRadioButton
    Friend WithEvents rdoZeikomi As LibControl.CsRadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrnTitleNyukin As LibControl.CsCheckBox

End Class
