<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenu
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblPrintPoint = New LibControl.CsLabel
        Me.cmdSettingImportExport = New LibControl.CsButton
        Me.lblCreate = New LibControl.CsLabel
        Me.prgCreate = New System.Windows.Forms.ProgressBar
        Me.cmdNaviLayout = New LibControl.CsButton
        Me.cmdNaviSetting = New LibControl.CsButton
        Me.cmdNaviSelectData = New LibControl.CsButton
        Me.cmdNaviRelation = New LibControl.CsButton
        Me.cmdNaviDataList = New LibControl.CsButton
        Me.cmdNaviDisp = New LibControl.CsButton
        Me.pnlNavi = New System.Windows.Forms.Panel
        Me.pnlHeader.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackgroundImage = My.Resources.Resources.background
        Me.pnlHeader.Controls.Add(Me.picLogo)
        Me.pnlHeader.Controls.Add(Me.lblPrintPoint)
        Me.pnlHeader.Controls.Add(Me.cmdSettingImportExport)
        Me.pnlHeader.Controls.Add(Me.lblCreate)
        Me.pnlHeader.Controls.Add(Me.prgCreate)
        Me.pnlHeader.Controls.Add(Me.cmdNaviLayout)
        Me.pnlHeader.Controls.Add(Me.cmdNaviSetting)
        Me.pnlHeader.Controls.Add(Me.cmdNaviSelectData)
        Me.pnlHeader.Controls.Add(Me.cmdNaviRelation)
        Me.pnlHeader.Controls.Add(Me.cmdNaviDataList)
        Me.pnlHeader.Controls.Add(Me.cmdNaviDisp)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(996, 90)
        Me.pnlHeader.TabIndex = 0
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Image = My.Resources.Resources.logo
        Me.picLogo.Location = New System.Drawing.Point(8, 6)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(240, 38)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 10
        Me.picLogo.TabStop = False
        '
        'lblPrintPoint
        '
        Me.lblPrintPoint.BackColor = System.Drawing.Color.Transparent
        Me.lblPrintPoint.Location = New System.Drawing.Point(440, 11)
        Me.lblPrintPoint.Name = "lblPrintPoint"
        Me.lblPrintPoint.Size = New System.Drawing.Size(290, 26)
        Me.lblPrintPoint.TabIndex = 11
        Me.lblPrintPoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSettingImportExport
        '
        Me.cmdSettingImportExport.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdSettingImportExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSettingImportExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSettingImportExport.Location = New System.Drawing.Point(740, 6)
        Me.cmdSettingImportExport.Name = "cmdSettingImportExport"
        Me.cmdSettingImportExport.Size = New System.Drawing.Size(248, 34)
        Me.cmdSettingImportExport.TabIndex = 12
        Me.cmdSettingImportExport.TabStop = False
        Me.cmdSettingImportExport.Text = "設定のインポート/エクスポート"
        Me.cmdSettingImportExport.UseVisualStyleBackColor = False
        '
        'lblCreate
        '
        Me.lblCreate.AutoSize = True
        Me.lblCreate.BackColor = System.Drawing.Color.Transparent
        Me.lblCreate.Location = New System.Drawing.Point(260, 16)
        Me.lblCreate.Name = "lblCreate"
        Me.lblCreate.TabIndex = 13
        Me.lblCreate.Text = "データ作成中"
        Me.lblCreate.Visible = False
        '
        'prgCreate
        '
        Me.prgCreate.Location = New System.Drawing.Point(370, 14)
        Me.prgCreate.Name = "prgCreate"
        Me.prgCreate.Size = New System.Drawing.Size(200, 20)
        Me.prgCreate.TabIndex = 14
        Me.prgCreate.Visible = False
        '
        'cmdNaviLayout
        '
        Me.cmdNaviLayout.BackgroundImage = My.Resources.Resources.tab_def
        Me.cmdNaviLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNaviLayout.Enabled = False
        Me.cmdNaviLayout.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNaviLayout.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNaviLayout.Location = New System.Drawing.Point(8, 50)
        Me.cmdNaviLayout.Name = "cmdNaviLayout"
        Me.cmdNaviLayout.Size = New System.Drawing.Size(136, 34)
        Me.cmdNaviLayout.TabIndex = 0
        Me.cmdNaviLayout.TabStop = False
        Me.cmdNaviLayout.Text = "1.レイアウト"
        Me.cmdNaviLayout.UseVisualStyleBackColor = False
        '
        'cmdNaviSetting
        '
        Me.cmdNaviSetting.BackgroundImage = My.Resources.Resources.tab_def
        Me.cmdNaviSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNaviSetting.Enabled = False
        Me.cmdNaviSetting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNaviSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNaviSetting.Location = New System.Drawing.Point(148, 50)
        Me.cmdNaviSetting.Name = "cmdNaviSetting"
        Me.cmdNaviSetting.Size = New System.Drawing.Size(136, 34)
        Me.cmdNaviSetting.TabIndex = 1
        Me.cmdNaviSetting.TabStop = False
        Me.cmdNaviSetting.Text = "2.印刷設定"
        Me.cmdNaviSetting.UseVisualStyleBackColor = False
        '
        'cmdNaviSelectData
        '
        Me.cmdNaviSelectData.BackgroundImage = My.Resources.Resources.tab_def
        Me.cmdNaviSelectData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNaviSelectData.Enabled = False
        Me.cmdNaviSelectData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNaviSelectData.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNaviSelectData.Location = New System.Drawing.Point(288, 50)
        Me.cmdNaviSelectData.Name = "cmdNaviSelectData"
        Me.cmdNaviSelectData.Size = New System.Drawing.Size(136, 34)
        Me.cmdNaviSelectData.TabIndex = 2
        Me.cmdNaviSelectData.TabStop = False
        Me.cmdNaviSelectData.Text = "3.データ選択"
        Me.cmdNaviSelectData.UseVisualStyleBackColor = False
        '
        'cmdNaviRelation
        '
        Me.cmdNaviRelation.BackgroundImage = My.Resources.Resources.tab_def
        Me.cmdNaviRelation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNaviRelation.Enabled = False
        Me.cmdNaviRelation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNaviRelation.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNaviRelation.Location = New System.Drawing.Point(428, 50)
        Me.cmdNaviRelation.Name = "cmdNaviRelation"
        Me.cmdNaviRelation.Size = New System.Drawing.Size(136, 34)
        Me.cmdNaviRelation.TabIndex = 3
        Me.cmdNaviRelation.TabStop = False
        Me.cmdNaviRelation.Text = "4.項目割付"
        Me.cmdNaviRelation.UseVisualStyleBackColor = False
        '
        'cmdNaviDataList
        '
        Me.cmdNaviDataList.BackgroundImage = My.Resources.Resources.tab_def
        Me.cmdNaviDataList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNaviDataList.Enabled = False
        Me.cmdNaviDataList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNaviDataList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNaviDataList.Location = New System.Drawing.Point(568, 50)
        Me.cmdNaviDataList.Name = "cmdNaviDataList"
        Me.cmdNaviDataList.Size = New System.Drawing.Size(136, 34)
        Me.cmdNaviDataList.TabIndex = 4
        Me.cmdNaviDataList.TabStop = False
        Me.cmdNaviDataList.Text = "5.データ一覧"
        Me.cmdNaviDataList.UseVisualStyleBackColor = False
        '
        'cmdNaviDisp
        '
        Me.cmdNaviDisp.BackgroundImage = My.Resources.Resources.tab_def
        Me.cmdNaviDisp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNaviDisp.Enabled = False
        Me.cmdNaviDisp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNaviDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNaviDisp.Location = New System.Drawing.Point(708, 50)
        Me.cmdNaviDisp.Name = "cmdNaviDisp"
        Me.cmdNaviDisp.Size = New System.Drawing.Size(136, 34)
        Me.cmdNaviDisp.TabIndex = 5
        Me.cmdNaviDisp.TabStop = False
        Me.cmdNaviDisp.Text = "6.ハガキ表示"
        Me.cmdNaviDisp.UseVisualStyleBackColor = False
        '
        'pnlNavi
        '
        Me.pnlNavi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNavi.Location = New System.Drawing.Point(0, 90)
        Me.pnlNavi.Name = "pnlNavi"
        Me.pnlNavi.Size = New System.Drawing.Size(996, 606)
        Me.pnlNavi.TabIndex = 1
        '
        'FrmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.ClientSize = New System.Drawing.Size(996, 696)
        Me.Controls.Add(Me.pnlNavi)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.Resources.hagaki1
        Me.MaximizeBox = False
        Me.Name = "FrmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ハガキ請求書"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblPrintPoint As LibControl.CsLabel
    Friend WithEvents cmdSettingImportExport As LibControl.CsButton
    Friend WithEvents lblCreate As LibControl.CsLabel
    Friend WithEvents prgCreate As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdNaviLayout As LibControl.CsButton
    Friend WithEvents cmdNaviSetting As LibControl.CsButton
    Friend WithEvents cmdNaviSelectData As LibControl.CsButton
    Friend WithEvents cmdNaviRelation As LibControl.CsButton
    Friend WithEvents cmdNaviDataList As LibControl.CsButton
    Friend WithEvents cmdNaviDisp As LibControl.CsButton
    Friend WithEvents pnlNavi As System.Windows.Forms.Panel

End Class
