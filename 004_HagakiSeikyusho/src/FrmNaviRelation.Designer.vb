<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNaviRelation
    Inherits LibControl.CsForm
#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNaviRelation))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpTok = New System.Windows.Forms.TabPage()
        Me.cmdTok_NextData = New LibControl.CsButton()
        Me.lblTok_Page = New LibControl.CsLabel()
        Me.cmdTok_PrevData = New LibControl.CsButton()
        Me.chkTok_FirstTile = New LibControl.CsCheckBox()
        Me.lblTokFile = New LibControl.CsLabel()
        Me.grdTok = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewLinkColumn3 = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpHed = New System.Windows.Forms.TabPage()
        Me.cmdHed_NextData = New LibControl.CsButton()
        Me.lblHed_Page = New LibControl.CsLabel()
        Me.cmdHed_PrevData = New LibControl.CsButton()
        Me.chkHed_FirstTile = New LibControl.CsCheckBox()
        Me.lblHedFile = New LibControl.CsLabel()
        Me.grdHed = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewLinkColumn1 = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpBody = New System.Windows.Forms.TabPage()
        Me.cmdBody_NextData = New LibControl.CsButton()
        Me.lblBody_Page = New LibControl.CsLabel()
        Me.cmdBody_PrevData = New LibControl.CsButton()
        Me.chkBody_FirstTile = New LibControl.CsCheckBox()
        Me.lblBodyFile = New LibControl.CsLabel()
        Me.grdBody = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewLinkColumn2 = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CsLabel2 = New LibControl.CsLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdNext = New LibControl.CsButton()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CsLabel4 = New LibControl.CsLabel()
        Me.TabControl1.SuspendLayout()
        Me.tpTok.SuspendLayout()
        CType(Me.grdTok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpHed.SuspendLayout()
        CType(Me.grdHed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBody.SuspendLayout()
        CType(Me.grdBody, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpTok)
        Me.TabControl1.Controls.Add(Me.tpHed)
        Me.TabControl1.Controls.Add(Me.tpBody)
        Me.TabControl1.Location = New System.Drawing.Point(20, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 1
        Me.TabControl1.Size = New System.Drawing.Size(947, 534)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.Text = "TabControl3"
        '
        'tpTok
        '
        Me.tpTok.BackColor = System.Drawing.Color.Azure
        Me.tpTok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tpTok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpTok.Controls.Add(Me.cmdTok_NextData)
        Me.tpTok.Controls.Add(Me.lblTok_Page)
        Me.tpTok.Controls.Add(Me.cmdTok_PrevData)
        Me.tpTok.Controls.Add(Me.chkTok_FirstTile)
        Me.tpTok.Controls.Add(Me.lblTokFile)
        Me.tpTok.Controls.Add(Me.grdTok)
        Me.tpTok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpTok.Location = New System.Drawing.Point(4, 25)
        Me.tpTok.Name = "tpTok"
        Me.tpTok.Size = New System.Drawing.Size(939, 505)
        Me.tpTok.TabIndex = 1
        Me.tpTok.Text = "得意先"
        '
        'cmdTok_NextData
        '
        Me.cmdTok_NextData.BackgroundImage = CType(resources.GetObject("cmdTok_NextData.BackgroundImage"), System.Drawing.Image)
        Me.cmdTok_NextData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTok_NextData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTok_NextData.Image = My.Resources.allow_small_right
        Me.cmdTok_NextData.Location = New System.Drawing.Point(906, 448)
        Me.cmdTok_NextData.Name = "cmdTok_NextData"
        Me.cmdTok_NextData.Size = New System.Drawing.Size(20, 20)
        Me.cmdTok_NextData.TabIndex = 5
        Me.cmdTok_NextData.UseVisualStyleBackColor = True
        '
        'lblTok_Page
        '
        Me.lblTok_Page.AutoSize = True
        Me.lblTok_Page.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTok_Page.Location = New System.Drawing.Point(829, 452)
        Me.lblTok_Page.Name = "lblTok_Page"
        Me.lblTok_Page.Size = New System.Drawing.Size(71, 12)
        Me.lblTok_Page.TabIndex = 4
        Me.lblTok_Page.Text = "99999/99999"
        Me.lblTok_Page.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdTok_PrevData
        '
        Me.cmdTok_PrevData.BackgroundImage = CType(resources.GetObject("cmdTok_PrevData.BackgroundImage"), System.Drawing.Image)
        Me.cmdTok_PrevData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTok_PrevData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTok_PrevData.Image = My.Resources.allow_small_left
        Me.cmdTok_PrevData.Location = New System.Drawing.Point(801, 448)
        Me.cmdTok_PrevData.Name = "cmdTok_PrevData"
        Me.cmdTok_PrevData.Size = New System.Drawing.Size(20, 20)
        Me.cmdTok_PrevData.TabIndex = 3
        Me.cmdTok_PrevData.UseVisualStyleBackColor = True
        '
        'chkTok_FirstTile
        '
        Me.chkTok_FirstTile.AutoSize = True
        Me.chkTok_FirstTile.IsEnterToNextControl = True
        Me.chkTok_FirstTile.Location = New System.Drawing.Point(569, 448)
        Me.chkTok_FirstTile.Name = "chkTok_FirstTile"
        Me.chkTok_FirstTile.Size = New System.Drawing.Size(226, 19)
        Me.chkTok_FirstTile.TabIndex = 2
        Me.chkTok_FirstTile.Text = "最初の1件をタイトルにする"
        Me.chkTok_FirstTile.UseVisualStyleBackColor = True
        '
        'lblTokFile
        '
        Me.lblTokFile.AutoSize = True
        Me.lblTokFile.Location = New System.Drawing.Point(14, 12)
        Me.lblTokFile.Name = "lblTokFile"
        Me.lblTokFile.Size = New System.Drawing.Size(87, 15)
        Me.lblTokFile.TabIndex = 0
        Me.lblTokFile.Text = "lblTokFile"
        '
        'grdTok
        '
        Me.grdTok.AllowUserToAddRows = False
        Me.grdTok.AllowUserToDeleteRows = False
        Me.grdTok.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSlateGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTok.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        ' Mono draws no cell text taller than its row; the CJK fallback font needs 28 px.
        Me.grdTok.ColumnHeadersHeight = 28
        Me.grdTok.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdTok.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn3, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewLinkColumn3, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdTok.DefaultCellStyle = DataGridViewCellStyle10
        Me.grdTok.Location = New System.Drawing.Point(16, 36)
        Me.grdTok.Name = "grdTok"
        Me.grdTok.RowHeadersVisible = False
        Me.grdTok.RowTemplate.Height = 28
        Me.grdTok.Size = New System.Drawing.Size(910, 403)
        Me.grdTok.TabIndex = 1
        '
        'DataGridViewImageColumn3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle4.NullValue = Nothing
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.DataGridViewImageColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewImageColumn3.HeaderText = ""
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        Me.DataGridViewImageColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn3.Width = 30
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn9.HeaderText = ""
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 30
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn10.HeaderText = "ハガキ請求項目"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 200
        '
        'DataGridViewLinkColumn3
        '
        DataGridViewCellStyle7.NullValue = "<選択>"
        Me.DataGridViewLinkColumn3.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewLinkColumn3.HeaderText = "フィールド"
        Me.DataGridViewLinkColumn3.Name = "DataGridViewLinkColumn3"
        Me.DataGridViewLinkColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewLinkColumn3.TrackVisitedState = False
        Me.DataGridViewLinkColumn3.Width = 200
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "ColumnIndex"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "データ"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 430
        '
        'tpHed
        '
        Me.tpHed.BackColor = System.Drawing.Color.Azure
        Me.tpHed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpHed.Controls.Add(Me.cmdHed_NextData)
        Me.tpHed.Controls.Add(Me.lblHed_Page)
        Me.tpHed.Controls.Add(Me.cmdHed_PrevData)
        Me.tpHed.Controls.Add(Me.chkHed_FirstTile)
        Me.tpHed.Controls.Add(Me.lblHedFile)
        Me.tpHed.Controls.Add(Me.grdHed)
        Me.tpHed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpHed.Location = New System.Drawing.Point(4, 25)
        Me.tpHed.Name = "tpHed"
        Me.tpHed.Size = New System.Drawing.Size(939, 505)
        Me.tpHed.TabIndex = 2
        Me.tpHed.Text = "請求ヘッダ"
        '
        'cmdHed_NextData
        '
        Me.cmdHed_NextData.BackgroundImage = CType(resources.GetObject("cmdHed_NextData.BackgroundImage"), System.Drawing.Image)
        Me.cmdHed_NextData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdHed_NextData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdHed_NextData.Image = My.Resources.allow_small_right
        Me.cmdHed_NextData.Location = New System.Drawing.Point(906, 448)
        Me.cmdHed_NextData.Name = "cmdHed_NextData"
        Me.cmdHed_NextData.Size = New System.Drawing.Size(20, 20)
        Me.cmdHed_NextData.TabIndex = 5
        Me.cmdHed_NextData.UseVisualStyleBackColor = True
        '
        'lblHed_Page
        '
        Me.lblHed_Page.AutoSize = True
        Me.lblHed_Page.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHed_Page.Location = New System.Drawing.Point(829, 452)
        Me.lblHed_Page.Name = "lblHed_Page"
        Me.lblHed_Page.Size = New System.Drawing.Size(71, 12)
        Me.lblHed_Page.TabIndex = 4
        Me.lblHed_Page.Text = "99999/99999"
        Me.lblHed_Page.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHed_PrevData
        '
        Me.cmdHed_PrevData.BackgroundImage = CType(resources.GetObject("cmdHed_PrevData.BackgroundImage"), System.Drawing.Image)
        Me.cmdHed_PrevData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdHed_PrevData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdHed_PrevData.Image = My.Resources.allow_small_left
        Me.cmdHed_PrevData.Location = New System.Drawing.Point(801, 448)
        Me.cmdHed_PrevData.Name = "cmdHed_PrevData"
        Me.cmdHed_PrevData.Size = New System.Drawing.Size(20, 20)
        Me.cmdHed_PrevData.TabIndex = 3
        Me.cmdHed_PrevData.UseVisualStyleBackColor = True
        '
        'chkHed_FirstTile
        '
        Me.chkHed_FirstTile.AutoSize = True
        Me.chkHed_FirstTile.Location = New System.Drawing.Point(569, 448)
        Me.chkHed_FirstTile.Name = "chkHed_FirstTile"
        Me.chkHed_FirstTile.Size = New System.Drawing.Size(226, 19)
        Me.chkHed_FirstTile.TabIndex = 2
        Me.chkHed_FirstTile.Text = "最初の1件をタイトルにする"
        Me.chkHed_FirstTile.UseVisualStyleBackColor = True
        '
        'lblHedFile
        '
        Me.lblHedFile.AutoSize = True
        Me.lblHedFile.Location = New System.Drawing.Point(14, 12)
        Me.lblHedFile.Name = "lblHedFile"
        Me.lblHedFile.Size = New System.Drawing.Size(87, 15)
        Me.lblHedFile.TabIndex = 0
        Me.lblHedFile.Text = "lblHedFile"
        '
        'grdHed
        '
        Me.grdHed.AllowUserToAddRows = False
        Me.grdHed.AllowUserToDeleteRows = False
        Me.grdHed.AllowUserToResizeRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSlateGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdHed.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        ' Mono draws no cell text taller than its row; the CJK fallback font needs 28 px.
        Me.grdHed.ColumnHeadersHeight = 28
        Me.grdHed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdHed.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewLinkColumn1, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdHed.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdHed.Location = New System.Drawing.Point(16, 36)
        Me.grdHed.Name = "grdHed"
        Me.grdHed.RowHeadersVisible = False
        Me.grdHed.RowTemplate.Height = 28
        Me.grdHed.Size = New System.Drawing.Size(910, 403)
        Me.grdHed.TabIndex = 1
        '
        'DataGridViewImageColumn1
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.DataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn1.HeaderText = ""
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "ハガキ請求項目"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewLinkColumn1
        '
        DataGridViewCellStyle9.NullValue = "<選択>"
        Me.DataGridViewLinkColumn1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewLinkColumn1.HeaderText = "フィールド"
        Me.DataGridViewLinkColumn1.Name = "DataGridViewLinkColumn1"
        Me.DataGridViewLinkColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewLinkColumn1.TrackVisitedState = False
        Me.DataGridViewLinkColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "ColumnIndex"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "データ"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 430
        '
        'tpBody
        '
        Me.tpBody.BackColor = System.Drawing.Color.Azure
        Me.tpBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpBody.Controls.Add(Me.cmdBody_NextData)
        Me.tpBody.Controls.Add(Me.lblBody_Page)
        Me.tpBody.Controls.Add(Me.cmdBody_PrevData)
        Me.tpBody.Controls.Add(Me.chkBody_FirstTile)
        Me.tpBody.Controls.Add(Me.lblBodyFile)
        Me.tpBody.Controls.Add(Me.grdBody)
        Me.tpBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpBody.Location = New System.Drawing.Point(4, 25)
        Me.tpBody.Name = "tpBody"
        Me.tpBody.Size = New System.Drawing.Size(939, 505)
        Me.tpBody.TabIndex = 3
        Me.tpBody.Text = "請求明細"
        '
        'cmdBody_NextData
        '
        Me.cmdBody_NextData.BackgroundImage = CType(resources.GetObject("cmdBody_NextData.BackgroundImage"), System.Drawing.Image)
        Me.cmdBody_NextData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBody_NextData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBody_NextData.Image = My.Resources.allow_small_right
        Me.cmdBody_NextData.Location = New System.Drawing.Point(906, 448)
        Me.cmdBody_NextData.Name = "cmdBody_NextData"
        Me.cmdBody_NextData.Size = New System.Drawing.Size(20, 20)
        Me.cmdBody_NextData.TabIndex = 5
        Me.cmdBody_NextData.UseVisualStyleBackColor = True
        '
        'lblBody_Page
        '
        Me.lblBody_Page.AutoSize = True
        Me.lblBody_Page.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBody_Page.Location = New System.Drawing.Point(829, 452)
        Me.lblBody_Page.Name = "lblBody_Page"
        Me.lblBody_Page.Size = New System.Drawing.Size(71, 12)
        Me.lblBody_Page.TabIndex = 4
        Me.lblBody_Page.Text = "99999/99999"
        Me.lblBody_Page.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdBody_PrevData
        '
        Me.cmdBody_PrevData.BackgroundImage = CType(resources.GetObject("cmdBody_PrevData.BackgroundImage"), System.Drawing.Image)
        Me.cmdBody_PrevData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBody_PrevData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBody_PrevData.Image = My.Resources.allow_small_left
        Me.cmdBody_PrevData.Location = New System.Drawing.Point(801, 448)
        Me.cmdBody_PrevData.Name = "cmdBody_PrevData"
        Me.cmdBody_PrevData.Size = New System.Drawing.Size(20, 20)
        Me.cmdBody_PrevData.TabIndex = 3
        Me.cmdBody_PrevData.UseVisualStyleBackColor = True
        '
        'chkBody_FirstTile
        '
        Me.chkBody_FirstTile.AutoSize = True
        Me.chkBody_FirstTile.Location = New System.Drawing.Point(569, 448)
        Me.chkBody_FirstTile.Name = "chkBody_FirstTile"
        Me.chkBody_FirstTile.Size = New System.Drawing.Size(226, 19)
        Me.chkBody_FirstTile.TabIndex = 2
        Me.chkBody_FirstTile.Text = "最初の1件をタイトルにする"
        Me.chkBody_FirstTile.UseVisualStyleBackColor = True
        '
        'lblBodyFile
        '
        Me.lblBodyFile.AutoSize = True
        Me.lblBodyFile.Location = New System.Drawing.Point(14, 12)
        Me.lblBodyFile.Name = "lblBodyFile"
        Me.lblBodyFile.Size = New System.Drawing.Size(95, 15)
        Me.lblBodyFile.TabIndex = 0
        Me.lblBodyFile.Text = "lblBodyFile"
        '
        'grdBody
        '
        Me.grdBody.AllowUserToAddRows = False
        Me.grdBody.AllowUserToDeleteRows = False
        Me.grdBody.AllowUserToResizeRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightSlateGray
        DataGridViewCellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBody.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        ' Mono draws no cell text taller than its row; the CJK fallback font needs 28 px.
        Me.grdBody.ColumnHeadersHeight = 28
        Me.grdBody.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBody.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewLinkColumn2, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBody.DefaultCellStyle = DataGridViewCellStyle14
        Me.grdBody.Location = New System.Drawing.Point(16, 36)
        Me.grdBody.Name = "grdBody"
        Me.grdBody.RowHeadersVisible = False
        Me.grdBody.RowTemplate.Height = 28
        Me.grdBody.Size = New System.Drawing.Size(910, 403)
        Me.grdBody.TabIndex = 1
        '
        'DataGridViewImageColumn2
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.DataGridViewImageColumn2.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewImageColumn2.HeaderText = ""
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn2.Width = 30
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn5.HeaderText = ""
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn6.HeaderText = "ハガキ請求項目"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 200
        '
        'DataGridViewLinkColumn2
        '
        DataGridViewCellStyle18.NullValue = "<選択>"
        Me.DataGridViewLinkColumn2.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewLinkColumn2.HeaderText = "フィールド"
        Me.DataGridViewLinkColumn2.Name = "DataGridViewLinkColumn2"
        Me.DataGridViewLinkColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewLinkColumn2.TrackVisitedState = False
        Me.DataGridViewLinkColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "ColumnIndex"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "データ"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 430
        '
        'CsLabel2
        '
        Me.CsLabel2.AutoSize = True
        Me.CsLabel2.BackColor = System.Drawing.Color.Azure
        Me.CsLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CsLabel2.ForeColor = System.Drawing.Color.Red
        Me.CsLabel2.Location = New System.Drawing.Point(67, 550)
        Me.CsLabel2.Name = "CsLabel2"
        Me.CsLabel2.Size = New System.Drawing.Size(53, 12)
        Me.CsLabel2.TabIndex = 2
        Me.CsLabel2.Text = "※は必須"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.blocktitle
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
        Me.cmdNext.BackgroundImage = CType(resources.GetObject("cmdNext.BackgroundImage"), System.Drawing.Image)
        Me.cmdNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.White
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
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
        Me.Label34.Size = New System.Drawing.Size(93, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "項目の割付"
        '
        'CsLabel4
        '
        Me.CsLabel4.AutoSize = True
        Me.CsLabel4.BackColor = System.Drawing.Color.Azure
        Me.CsLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CsLabel4.Location = New System.Drawing.Point(66, 570)
        Me.CsLabel4.Name = "CsLabel4"
        Me.CsLabel4.Size = New System.Drawing.Size(653, 12)
        Me.CsLabel4.TabIndex = 3
        Me.CsLabel4.Text = "※項目の割付を未選択状態にするには、項目のフィールド欄をマウス右クリックし「割付をクリア」を選択して下さい。"
        '
        'FrmNaviRelation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(996, 606)
        Me.Controls.Add(Me.CsLabel2)
        Me.Controls.Add(Me.CsLabel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmNaviRelation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TabControl1.ResumeLayout(False)
        Me.tpTok.ResumeLayout(False)
        Me.tpTok.PerformLayout()
        CType(Me.grdTok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpHed.ResumeLayout(False)
        Me.tpHed.PerformLayout()
        CType(Me.grdHed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBody.ResumeLayout(False)
        Me.tpBody.PerformLayout()
        CType(Me.grdBody, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpTok As System.Windows.Forms.TabPage
    Friend WithEvents tpHed As System.Windows.Forms.TabPage
    Friend WithEvents tpBody As System.Windows.Forms.TabPage
    Friend WithEvents grdBody As System.Windows.Forms.DataGridView
    Friend WithEvents grdHed As System.Windows.Forms.DataGridView
    Friend WithEvents grdTok As System.Windows.Forms.DataGridView
    Friend WithEvents lblBodyFile As LibControl.CsLabel
    Friend WithEvents lblHedFile As LibControl.CsLabel
    Friend WithEvents lblTokFile As LibControl.CsLabel
    Friend WithEvents chkHed_FirstTile As LibControl.CsCheckBox
    Friend WithEvents CsLabel2 As LibControl.CsLabel
    Friend WithEvents chkTok_FirstTile As LibControl.CsCheckBox
    Friend WithEvents chkBody_FirstTile As LibControl.CsCheckBox
    Friend WithEvents cmdTok_NextData As LibControl.CsButton
    Friend WithEvents lblTok_Page As LibControl.CsLabel
    Friend WithEvents cmdTok_PrevData As LibControl.CsButton
    Friend WithEvents cmdBody_NextData As LibControl.CsButton
    Friend WithEvents lblBody_Page As LibControl.CsLabel
    Friend WithEvents cmdBody_PrevData As LibControl.CsButton
    Friend WithEvents cmdHed_NextData As LibControl.CsButton
    Friend WithEvents lblHed_Page As LibControl.CsLabel
    Friend WithEvents cmdHed_PrevData As LibControl.CsButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdNext As LibControl.CsButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CsLabel4 As LibControl.CsLabel
    Friend WithEvents DataGridViewImageColumn3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewLinkColumn3 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewLinkColumn2 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewLinkColumn1 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
