''' <summary>
''' 項目選択ダイアログ
''' </summary>
''' <remarks>
''' Lists the columns of a read file so the user can pick the one a postcard field is mapped to.
''' FrmNaviRelation opens it from the field column of its grid and reads SelectFieldIndex and
''' SelectFirstTitle after OK.
''' </remarks>
Public Class FrmRelationDialog

#Region "定数/変数/アクセサ"

    ''' <summary>読み込んだファイルのデータ</summary>
    Private _tbl As DataTable
    ''' <summary>選択された列のインデックス。OK で閉じるまでは -1</summary>
    Private _SelectFieldIndex As Integer = -1

    ''' <summary>
    ''' The grid row index equals the column index of the table, so this is the chosen column.
    ''' </summary>
    Public ReadOnly Property SelectFieldIndex() As Integer
        Get
            Return _SelectFieldIndex
        End Get
    End Property

    ''' <summary>
    ''' 最初の1件をタイトルにするか。ダイアログを閉じた時のチェック状態
    ''' </summary>
    Public ReadOnly Property SelectFirstTitle() As Boolean
        Get
            Return chkFirstTitle.Checked
        End Get
    End Property

#End Region

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="hagakiItem">割り付けるハガキ請求項目の表示名</param>
    ''' <param name="tbl">読み込んだファイルのデータ</param>
    ''' <param name="firstTitle">最初の1件をタイトルにするか</param>
    Public Sub New(ByVal hagakiItem As String, ByVal tbl As DataTable, ByVal firstTitle As Boolean)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        _tbl = tbl
        lblHagakiItem.Text = hagakiItem
        ' Setting the box raises CheckedChanged, which fills the list; an unchanged box does not.
        chkFirstTitle.Checked = firstTitle
        SetData()
    End Sub

#Region "フォームイベント"

    ''' <summary>
    ''' タイトル行のチェック変更時処理
    ''' </summary>
    Private Sub chkFirstTitle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFirstTitle.CheckedChanged
        SetData()
    End Sub

    ''' <summary>
    ''' OKボタンクリック時処理
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If grdField.CurrentRow Is Nothing Then
            ' A file with no columns offers nothing to pick.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Return
        End If
        _SelectFieldIndex = grdField.CurrentRow.Index
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' キャンセルボタンクリック時処理
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' 一覧のダブルクリックはOKと同じ
    ''' </summary>
    Private Sub grdField_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdField.CellDoubleClick
        ' A header double-click reports RowIndex -1 and is ignored.
        If e.RowIndex > -1 Then
            cmdOK.PerformClick()
        End If
    End Sub

#End Region

#Region "メソッド"

    ''' <summary>
    ''' 列の一覧を表示する
    ''' </summary>
    ''' <remarks>
    ''' One grid row per column of the table: its number, its title (the first row's value when
    ''' that row is the title, else the column name) and the value of the first data row.
    ''' </remarks>
    Private Sub SetData()
        Dim selIdx As Integer = 0
        If grdField.CurrentRow IsNot Nothing Then
            selIdx = grdField.CurrentRow.Index
        End If

        Dim dataIdx As Integer = 0
        If chkFirstTitle.Checked Then
            dataIdx = 1
        End If

        grdField.Rows.Clear()
        For col As Integer = 0 To _tbl.Columns.Count - 1
            Dim title As String
            If chkFirstTitle.Checked AndAlso _tbl.Rows.Count > 0 Then
                title = _tbl.Rows(0).Item(col).ToString
            Else
                title = _tbl.Columns(col).ColumnName
            End If
            Dim sample As String = String.Empty
            If dataIdx <= _tbl.Rows.Count - 1 Then
                sample = _tbl.Rows(dataIdx).Item(col).ToString
            End If
            grdField.Rows.Add(col + 1, title, sample)
        Next

        ' The choice stays on the same column when the title setting changes.
        If selIdx < grdField.Rows.Count Then
            grdField.CurrentCell = grdField(gcTitle.Index, selIdx)
        End If
    End Sub

#End Region

End Class
