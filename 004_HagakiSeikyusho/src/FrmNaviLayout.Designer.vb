<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNaviLayout
    Inherits LibControl.CsForm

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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ilAtena = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpAtena = New System.Windows.Forms.TabPage
        Me.lblAtenaComment = New System.Windows.Forms.Label
        Me.pbAtena = New System.Windows.Forms.PictureBox
        Me.lvAtena = New System.Windows.Forms.ListView
        Me.tpNaiyo = New System.Windows.Forms.TabPage
        Me.lblNaiyoComment = New System.Windows.Forms.Label
        Me.pbNaiyo = New System.Windows.Forms.PictureBox
        Me.lvNaiyo = New System.Windows.Forms.ListView
        Me.ilNaiyo = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdNext = New LibControl.CsButton
        Me.Label34 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tpAtena.SuspendLayout()
        CType(Me.pbAtena, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpNaiyo.SuspendLayout()
        CType(Me.pbNaiyo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ilAtena
        '
        Me.ilAtena.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilAtena.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilAtena.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpAtena)
        Me.TabControl1.Controls.Add(Me.tpNaiyo)
        Me.TabControl1.Location = New System.Drawing.Point(20, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 1
        Me.TabControl1.Size = New System.Drawing.Size(947, 534)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'tpAtena
        '
        Me.tpAtena.BackColor = System.Drawing.Color.Azure
        Me.tpAtena.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpAtena.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpAtena.Controls.Add(Me.lblAtenaComment)
        Me.tpAtena.Controls.Add(Me.pbAtena)
        Me.tpAtena.Controls.Add(Me.lvAtena)
        Me.tpAtena.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpAtena.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tpAtena.Location = New System.Drawing.Point(4, 25)
        Me.tpAtena.Name = "tpAtena"
        Me.tpAtena.Size = New System.Drawing.Size(939, 505)
        Me.tpAtena.TabIndex = 0
        Me.tpAtena.Text = "宛名面"
        '
        'lblAtenaComment
        '
        Me.lblAtenaComment.AutoSize = True
        Me.lblAtenaComment.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaComment.Location = New System.Drawing.Point(772, 14)
        Me.lblAtenaComment.Name = "lblAtenaComment"
        Me.lblAtenaComment.Size = New System.Drawing.Size(63, 13)
        Me.lblAtenaComment.TabIndex = 1
        Me.lblAtenaComment.Text = "コメント"
        '
        'pbAtena
        '
        Me.pbAtena.BackColor = System.Drawing.Color.Azure
        Me.pbAtena.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbAtena.Location = New System.Drawing.Point(224, 14)
        Me.pbAtena.Name = "pbAtena"
        Me.pbAtena.Size = New System.Drawing.Size(542, 480)
        Me.pbAtena.TabIndex = 38
        Me.pbAtena.TabStop = False
        '
        'lvAtena
        '
        Me.lvAtena.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvAtena.Location = New System.Drawing.Point(14, 14)
        Me.lvAtena.MultiSelect = False
        Me.lvAtena.Name = "lvAtena"
        Me.lvAtena.Size = New System.Drawing.Size(200, 480)
        Me.lvAtena.TabIndex = 0
        Me.lvAtena.UseCompatibleStateImageBehavior = False
        '
        'tpNaiyo
        '
        Me.tpNaiyo.BackColor = System.Drawing.Color.Azure
        Me.tpNaiyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpNaiyo.Controls.Add(Me.lblNaiyoComment)
        Me.tpNaiyo.Controls.Add(Me.pbNaiyo)
        Me.tpNaiyo.Controls.Add(Me.lvNaiyo)
        Me.tpNaiyo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpNaiyo.Location = New System.Drawing.Point(4, 25)
        Me.tpNaiyo.Name = "tpNaiyo"
        Me.tpNaiyo.Size = New System.Drawing.Size(939, 505)
        Me.tpNaiyo.TabIndex = 2
        Me.tpNaiyo.Text = "内容面"
        '
        'lblNaiyoComment
        '
        Me.lblNaiyoComment.AutoSize = True
        Me.lblNaiyoComment.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNaiyoComment.Location = New System.Drawing.Point(772, 14)
        Me.lblNaiyoComment.Name = "lblNaiyoComment"
        Me.lblNaiyoComment.Size = New System.Drawing.Size(63, 13)
        Me.lblNaiyoComment.TabIndex = 1
        Me.lblNaiyoComment.Text = "コメント"
        '
        'pbNaiyo
        '
        Me.pbNaiyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbNaiyo.Location = New System.Drawing.Point(224, 14)
        Me.pbNaiyo.Name = "pbNaiyo"
        Me.pbNaiyo.Size = New System.Drawing.Size(542, 480)
        Me.pbNaiyo.TabIndex = 41
        Me.pbNaiyo.TabStop = False
        '
        'lvNaiyo
        '
        Me.lvNaiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvNaiyo.Location = New System.Drawing.Point(14, 14)
        Me.lvNaiyo.MultiSelect = False
        Me.lvNaiyo.Name = "lvNaiyo"
        Me.lvNaiyo.Size = New System.Drawing.Size(200, 480)
        Me.lvNaiyo.TabIndex = 0
        Me.lvNaiyo.UseCompatibleStateImageBehavior = False
        '
        'ilNaiyo
        '
        Me.ilNaiyo.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilNaiyo.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilNaiyo.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = Global.HagakiSeikyusho.My.Resources.Resources.blocktitle
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.cmdNext)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Location = New System.Drawing.Point(9, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(971, 46)
        Me.Panel2.TabIndex = 99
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
        Me.cmdNext.Location = New System.Drawing.Point(889, 5)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(70, 30)
        Me.cmdNext.TabIndex = 1
        Me.cmdNext.Text = "次へ"
        Me.cmdNext.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(23, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(127, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "レイアウト選択"
        '
        'FrmNaviLayout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(996, 606)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmNaviLayout"
        Me.TabControl1.ResumeLayout(False)
        Me.tpAtena.ResumeLayout(False)
        Me.tpAtena.PerformLayout()
        CType(Me.pbAtena, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpNaiyo.ResumeLayout(False)
        Me.tpNaiyo.PerformLayout()
        CType(Me.pbNaiyo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ilAtena As System.Windows.Forms.ImageList
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpAtena As System.Windows.Forms.TabPage
    Friend WithEvents tpNaiyo As System.Windows.Forms.TabPage
    Friend WithEvents pbAtena As System.Windows.Forms.PictureBox
    Friend WithEvents lvAtena As System.Windows.Forms.ListView
    Friend WithEvents lblAtenaComment As System.Windows.Forms.Label
    Friend WithEvents ilNaiyo As System.Windows.Forms.ImageList
    Friend WithEvents lblNaiyoComment As System.Windows.Forms.Label
    Friend WithEvents pbNaiyo As System.Windows.Forms.PictureBox
    Friend WithEvents lvNaiyo As System.Windows.Forms.ListView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdNext As LibControl.CsButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
