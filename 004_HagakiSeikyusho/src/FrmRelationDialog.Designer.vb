<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelationDialog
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitle = New LibControl.CsLabel()
        Me.lblHagakiItem = New LibControl.CsLabel()
        Me.grdField = New System.Windows.Forms.DataGridView()
        Me.gcNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gcTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gcData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkFirstTitle = New LibControl.CsCheckBox()
        Me.cmdOK = New LibControl.CsButton()
        Me.cmdCancel = New LibControl.CsButton()
        CType(Me.grdField, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(20, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(119, 15)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "ハガキ請求項目："
        '
        'lblHagakiItem
        '
        Me.lblHagakiItem.AutoSize = True
        Me.lblHagakiItem.BackColor = System.Drawing.Color.Transparent
        Me.lblHagakiItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHagakiItem.Location = New System.Drawing.Point(145, 20)
        Me.lblHagakiItem.Name = "lblHagakiItem"
        Me.lblHagakiItem.Size = New System.Drawing.Size(103, 15)
        Me.lblHagakiItem.TabIndex = 1
        Me.lblHagakiItem.Text = "lblHagakiItem"
        '
        'grdField
        '
        Me.grdField.AllowUserToAddRows = False
        Me.grdField.AllowUserToDeleteRows = False
        Me.grdField.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSlateGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdField.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        ' Mono draws no cell text taller than its row; the CJK fallback font needs 28 px.
        Me.grdField.ColumnHeadersHeight = 28
        Me.grdField.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdField.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gcNo, Me.gcTitle, Me.gcData})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdField.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdField.Location = New System.Drawing.Point(20, 48)
        Me.grdField.MultiSelect = False
        Me.grdField.Name = "grdField"
        Me.grdField.ReadOnly = True
        Me.grdField.RowHeadersVisible = False
        Me.grdField.RowTemplate.Height = 28
        Me.grdField.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdField.Size = New System.Drawing.Size(452, 300)
        Me.grdField.TabIndex = 2
        '
        'gcNo
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.gcNo.DefaultCellStyle = DataGridViewCellStyle2
        Me.gcNo.HeaderText = "No"
        Me.gcNo.Name = "gcNo"
        Me.gcNo.ReadOnly = True
        Me.gcNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.gcNo.Width = 40
        '
        'gcTitle
        '
        Me.gcTitle.HeaderText = "フィールド"
        Me.gcTitle.Name = "gcTitle"
        Me.gcTitle.ReadOnly = True
        Me.gcTitle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.gcTitle.Width = 190
        '
        'gcData
        '
        Me.gcData.HeaderText = "データ"
        Me.gcData.Name = "gcData"
        Me.gcData.ReadOnly = True
        Me.gcData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.gcData.Width = 200
        '
        'chkFirstTitle
        '
        Me.chkFirstTitle.AutoSize = True
        Me.chkFirstTitle.BackColor = System.Drawing.Color.Transparent
        Me.chkFirstTitle.IsEnterToNextControl = True
        Me.chkFirstTitle.Location = New System.Drawing.Point(20, 360)
        Me.chkFirstTitle.Name = "chkFirstTitle"
        Me.chkFirstTitle.Size = New System.Drawing.Size(226, 19)
        Me.chkFirstTitle.TabIndex = 3
        Me.chkFirstTitle.Text = "最初の1件をタイトルにする"
        Me.chkFirstTitle.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.BackgroundImage = My.Resources.Resources.btn_orange
        Me.cmdOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.White
        Me.cmdOK.Location = New System.Drawing.Point(300, 392)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 30)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.BackgroundImage = My.Resources.Resources.btn_white
        Me.cmdCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(386, 392)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(86, 30)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'FrmRelationDialog
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackgroundImage = My.Resources.Resources.background
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(492, 438)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkFirstTitle)
        Me.Controls.Add(Me.grdField)
        Me.Controls.Add(Me.lblHagakiItem)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRelationDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "フィールドの選択"
        CType(Me.grdField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As LibControl.CsLabel
    Friend WithEvents lblHagakiItem As LibControl.CsLabel
    Friend WithEvents grdField As System.Windows.Forms.DataGridView
    Friend WithEvents gcNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gcTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gcData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkFirstTitle As LibControl.CsCheckBox
    Friend WithEvents cmdOK As LibControl.CsButton
    Friend WithEvents cmdCancel As LibControl.CsButton

End Class
