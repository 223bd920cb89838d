<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettingImportExport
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
        Me.rdoExport = New LibControl.CsRadioButton
        Me.rdoImport = New LibControl.CsRadioButton
        Me.grpPca.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(313, 128)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(67, 30)
        Me.cmdClose.TabIndex = 3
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
        Me.cmdNext.Location = New System.Drawing.Point(237, 128)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(70, 30)
        Me.cmdNext.TabIndex = 4
        Me.cmdNext.Text = "次へ"
        Me.cmdNext.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'grpPca
        '
        Me.grpPca.BackColor = System.Drawing.Color.Transparent
        Me.grpPca.Controls.Add(Me.rdoExport)
        Me.grpPca.Controls.Add(Me.rdoImport)
        Me.grpPca.Location = New System.Drawing.Point(20, 20)
        Me.grpPca.Name = "grpPca"
        Me.grpPca.Size = New System.Drawing.Size(348, 90)
        Me.grpPca.TabIndex = 0
        Me.grpPca.TabStop = False
        Me.grpPca.Text = "処理"
        '
        'rdoExport
        '
        Me.rdoExport.AutoSize = True
        Me.rdoExport.BackColor = System.Drawing.Color.Transparent
        Me.rdoExport.Checked = True
        Me.rdoExport.ForeColor = System.Drawing.Color.Black
        Me.rdoExport.IsEnterToNextControl = True
        Me.rdoExport.Location = New System.Drawing.Point(20, 53)
        Me.rdoExport.Name = "rdoExport"
        Me.rdoExport.Size = New System.Drawing.Size(201, 19)
        Me.rdoExport.TabIndex = 2
        Me.rdoExport.TabStop = True
        Me.rdoExport.Text = "設定情報のエクスポート"
        Me.rdoExport.UseVisualStyleBackColor = False
        '
        'rdoImport
        '
        Me.rdoImport.AutoSize = True
        Me.rdoImport.BackColor = System.Drawing.Color.Transparent
        Me.rdoImport.ForeColor = System.Drawing.Color.Black
        Me.rdoImport.IsEnterToNextControl = True
        Me.rdoImport.Location = New System.Drawing.Point(20, 28)
        Me.rdoImport.Name = "rdoImport"
        Me.rdoImport.Size = New System.Drawing.Size(185, 19)
        Me.rdoImport.TabIndex = 1
        Me.rdoImport.Text = "設定情報のインポート"
        Me.rdoImport.UseVisualStyleBackColor = False
        '
        'FrmSettingImportExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackgroundImage = My.Resources.Resources.background
        Me.ClientSize = New System.Drawing.Size(392, 170)
        Me.Controls.Add(Me.grpPca)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmSettingImportExport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定情報のインポート/エクスポート"
        Me.grpPca.ResumeLayout(False)
        Me.grpPca.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdClose As LibControl.CsButton
    Friend WithEvents cmdNext As LibControl.CsButton
    Friend WithEvents grpPca As System.Windows.Forms.GroupBox
    Friend WithEvents rdoExport As LibControl.CsRadioButton
    Friend WithEvents rdoImport As LibControl.CsRadioButton

End Class
