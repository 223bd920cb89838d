''' <summary>
''' Lets the user choose, for each report field, which column of a loaded data table supplies it,
''' with one tab page per table (customer, invoice header and invoice detail). On load, Initialize
''' removes the tab pages the report type does not use and creates one PageProcBase subclass per
''' remaining page, wiring that page's grid, buttons and checkbox to it. SetDefaultValue then
''' restores the saved options and fills each grid from the saved mappings, and SetData shows the
''' current sample record. Each page object keeps its own record index and uses its grid's
''' SelectFieldIndex column as the working copy of the mapping. On Next, required fields are
''' validated, then mappings and title flags are written to the user settings and saved.
''' </summary>
Public Class FrmNaviRelation
    ''ページ毎の処理をまとめた基底クラス
    Private Class PageProcBase
        Protected _tbl As DataTable         ''「設定」格納されているファイルのデータビュー
        ''' <summary>
        ''' Zero-based position among data records, not table rows: when the first row is a title,
        ''' SetData adds one to reach the table row.
        ''' </summary>
        Protected _iRowIdx As Integer       ''「前へ」「次へ」で移動する表示中データの行インデックスを保持
        ''' <summary>
        ''' Element i belongs to grid row i, because Clear adds exactly one row per element in
        ''' order; EntryRelation writes back by the same index.
        ''' </summary>
        Protected _Relation() As Relation.RelationItem    ''「項目割付」内にあるデータビューの一行にあたる項目割付情報
        Protected _owner As FrmNaviRelation
        Protected _grd As System.Windows.Forms.DataGridView
        Protected _chkFirstTitle As System.Windows.Forms.CheckBox
        Protected _lblPage As System.Windows.Forms.Label
        Protected _cmdPrevData As System.Windows.Forms.Button
        Protected _cmdNextData As System.Windows.Forms.Button
        Protected _tpPage As System.Windows.Forms.TabPage


        ''' <summary>
        ''' The owner must be a FrmNaviRelation or the cast fails; subclasses set the remaining
        ''' fields after this call.
        ''' </summary>
        Public Sub New(ByVal owner As System.Windows.Forms.Form)
            _owner = CType(owner, FrmNaviRelation)
        End Sub

        ''' <summary>
        ''' 初期化処理
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Initialize()
            ' The clear item is attached only to the link column, so a right-click elsewhere shows
            ' no menu; its handler acts on the cell selected by grd_CellMouseDown.
            Dim cm As ContextMenuStrip = New ContextMenuStrip
            cm.Items.Add("割付をクリア", My.Resources.clear, New EventHandler(AddressOf grdContextMenuItemClear_Clicked))
            _grd.Columns(GridCol.SelectFieldName).ContextMenuStrip = cm
        End Sub

        ''画面の初期状態(データ無し)のイメージ作成：関連項目のコントロール別名をデータグリッドビューに追加
        Public Sub Clear()
            'データグリッドビュー処理
            CType(_grd.Columns(GridCol.Key), DataGridViewImageColumn).DefaultCellStyle.NullValue = Nothing

            ' Adds one row per relation item, hidden ones included, so grid row indexes stay equal
            ' to _Relation indexes; rows of invisible items are hidden, not skipped.
            _grd.Rows.Add(_Relation.Length)
            For idx As Integer = 0 To _Relation.Length - 1
                If _Relation(idx).Visible = False Then
                    _grd.Rows(idx).Visible = False
                End If

                _grd(GridCol.HagakiField, idx).Value = _Relation(idx).DispName
                If _Relation(idx).isKey Then
                    _grd(GridCol.Key, idx).Value = My.Resources.key
                End If
                If _Relation(idx).IsRequire Then
                    _grd(GridCol.Require, idx).Value = "※"
                End If
                ' A saved index of -1 means unassigned and leaves the index cell Nothing, which
                ' SetData and HasInputError treat as no mapping.
                If _Relation(idx).SelectField <> -1 Then
                    _grd(GridCol.SelectFieldIndex, idx).Value = _Relation(idx).SelectField
                End If
            Next
        End Sub

        ''データグリッドビューのリンク列クリック時の処理
        Public Sub grd_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
            ' Only clicks on the link column of a data row open the dialog; RowIndex -1 is the
            ' header row.
            If e.ColumnIndex = GridCol.SelectFieldName AndAlso e.RowIndex > -1 Then
                Dim idx As Integer

                '関連付けダイアログのインスタンス生成
                Dim hagakiItem As String = _grd(GridCol.HagakiField, e.RowIndex).Value.ToString
                Using dlg As New FrmRelationDialog(hagakiItem, _tbl, _chkFirstTitle.Checked)

                    '関連付けダイアログの表示位置 X座標計算
                    Dim posY As Integer = _owner.TabControl1.TabPages.Item(0).PointToScreen(New Point(0, 0)).Y
                    Dim posX As Integer = _grd.PointToScreen(New Point(0, 0)).X
                    ' Sums widths of columns 0 through SelectFieldName, so the dialog opens at the
                    ' right edge of the link column, level with the top of the first tab page. For
                    ' example, widths 30, 30, 150 and 120 place it 330 pixels right of the grid's
                    ' left edge.
                    For idx = 0 To GridCol.SelectFieldName
                        posX = posX + _grd.Columns(idx).Width
                    Next

                    '関連付けダイアログの表示
                    dlg.StartPosition = FormStartPosition.Manual
                    dlg.Location = New Point(posX, posY)
                    ' Cancelling leaves the mapping and the title flag unchanged; returning inside
                    ' Using still disposes the dialog.
                    If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        Return
                    End If

                    'OKボタンで抜けてきた場合
                    idx = dlg.SelectFieldIndex
                    ' Changing Checked raises CheckedChanged when the value differs, which resets
                    ' this page to the first record and redraws before the new index is stored
                    ' below.
                    _chkFirstTitle.Checked = dlg.SelectFirstTitle
                End Using

                ' 関連データ入力
                _grd(GridCol.SelectFieldIndex, e.RowIndex).Value = idx

                ' データの再表示
                SetData()
            End If
        End Sub

        ''右クリックの場合、アクティブセルを変更
        Public Sub grd_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
            Dim cell As DataGridViewCell
            ' Moves the current cell to the right-clicked cell so the clear item, which reads
            ' SelectedCells(0), acts on that row rather than on the previously selected one.
            ' Header cells (index -1) are ignored.
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso _
               e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
                cell = _grd(e.ColumnIndex, e.RowIndex)
                _grd.CurrentCell = cell
                cell.Selected = True
            End If
        End Sub

        ''データグリッドビューのキーダウン時の処理
        Public Sub grd_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Dim cell As DataGridViewCell = _grd.CurrentCell

            If cell Is Nothing Then
                Return
            End If

            ' Modifiers must equal Control exactly, so only Ctrl+Delete with no other modifier
            ' clears, and only when the current cell is in the link column.
            If e.Modifiers = Keys.Control And e.KeyCode = Keys.Delete Then
                If cell.ColumnIndex = GridCol.SelectFieldName Then
                    ' 関連データクリア
                    _grd(GridCol.SelectFieldIndex, cell.RowIndex).Value = Nothing

                    ' データの再表示
                    SetData()
                End If
            End If
        End Sub

        ''コンテキストメニューのクリア項目選択時の処理
        Public Sub grdContextMenuItemClear_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Uses the first selected cell's row, which after grd_CellMouseDown is the
            ' right-clicked one. The index cell set to Nothing makes SetData blank the name and
            ' data cells.
            Dim cell As DataGridViewCell = _grd.SelectedCells(0)

            ' 関連データクリア
            _grd(GridCol.SelectFieldIndex, cell.RowIndex).Value = Nothing

            ' データの再表示
            SetData()
        End Sub

        ''更新データ押下時の処理
        Public Sub cmdMoveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The sender decides the direction and the index is clamped to the first and last
            ' record. For example, with five table rows and the title box checked there are four
            ' records, so Next stops at index 3, which SetData reads from table row 4.
            If sender.Equals(_cmdPrevData) Then
                '前へ押下
                _iRowIdx -= 1
                If _iRowIdx < 0 Then
                    _iRowIdx = 0
                End If
            ElseIf sender.Equals(_cmdNextData) Then
                '次へ押下
                _iRowIdx += 1
                Dim recCount As Integer = _tbl.Rows.Count
                If _chkFirstTitle.Checked Then
                    'チェックボックス有りの時、件数を一件減らす
                    recCount -= 1
                End If

                If _iRowIdx > recCount - 1 Then
                    _iRowIdx = recCount - 1
                End If
            End If

            '再表示
            SetData()
        End Sub

        ''チェックボックス変更時の処理
        Public Sub chkFirstTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ''一行目からのデータを表示する為、インデックスを一行目へ変更
            _iRowIdx = 0
            '内容の再表示
            SetData()
        End Sub

        ''ビュー内容の再表示
        Public Sub SetData()
            ' With the title box checked, row 0 holds headings, so the record count drops by one
            ' and record 0 is read from table row 1.
            Dim RecCount As Integer = _tbl.Rows.Count
            Dim Idx As Integer = _iRowIdx
            If _chkFirstTitle.Checked Then
                ''件数は一減らす その代わりにインデックスをひとつずらす
                RecCount -= 1
                Idx += 1
            End If

            Dim selIdx As Object
            ' Each grid row shows, for its mapped column, the heading (first-row text when titled,
            ' otherwise the DataTable column name) and that column's value in the current record.
            For RowIdx As Integer = 0 To _grd.Rows.Count - 1
                selIdx = _grd(GridCol.SelectFieldIndex, RowIdx).Value
                If IsNothing(selIdx) Then
                    _grd(GridCol.SelectFieldName, RowIdx).Value = Nothing
                    _grd(GridCol.Data, RowIdx).Value = Nothing
                Else
                    Dim col As Integer = CInt(selIdx)
                    ' An index outside the table, e.g. a saved mapping against a file with fewer
                    ' columns, is cleared and shown blank. The cell is left Nothing, so
                    ' EntryRelation saves it as -1.
                    If col > _tbl.Columns.Count - 1 OrElse col = -1 Then
                        _grd(GridCol.SelectFieldIndex, RowIdx).Value = Nothing
                        _grd(GridCol.SelectFieldName, RowIdx).Value = Nothing
                        _grd(GridCol.Data, RowIdx).Value = Nothing
                    Else
                        If _chkFirstTitle.Checked Then
                            _grd(GridCol.SelectFieldName, RowIdx).Value = _tbl.Rows(0).Item(col).ToString
                        Else
                            _grd(GridCol.SelectFieldName, RowIdx).Value = _tbl.Columns(col).ColumnName
                        End If
                        ' If the shifted row index is past the end, e.g. title on and only one
                        ' row, the data cell is cleared.
                        If Idx <= _tbl.Rows.Count - 1 Then
                            _grd(GridCol.Data, RowIdx).Value = _tbl.Rows(Idx).Item(col).ToString
                        Else
                            _grd(GridCol.Data, RowIdx).Value = Nothing
                        End If
                    End If
                End If
            Next
            ' Record position and count, each right-aligned in five characters, e.g. "    2/
            ' 4".
            _lblPage.Text = String.Format("{0,5}/{1,5}", _iRowIdx + 1, RecCount)
        End Sub

        ''内容の入力チェック
        Public Function HasInputError() As Boolean
            ' Stops at the first visible required row (marked ※ by Clear) with no mapping: it
            ' shows a message, switches to this page's tab and puts the current cell on the link
            ' column so the user can assign it.
            For idx As Integer = 0 To _grd.Rows.Count - 1
                With _grd
                    If .Rows(idx).Visible = True AndAlso _
                       .Item(GridCol.Require, idx).Value IsNot Nothing Then
                        If .Item(GridCol.SelectFieldIndex, idx).Value Is Nothing Then
                            LibCommon.MsgBox.ShowExclamation(.Item(GridCol.HagakiField, idx).Value.ToString + "の関連付けを行って下さい。")
                            _owner.TabControl1.SelectedTab = _tpPage
                            .CurrentCell = .Item(GridCol.SelectFieldName, idx)
                            .Focus()

                            Return True
                        End If
                    End If
                End With
            Next

            Return False
        End Function

        ''ユーザ設定への登録
        Public Sub EntryRelation()
            Dim iColIdx As Integer
            ' Copies each row's index into the relation item with the same index, writing -1 for
            ' unassigned rows; this depends on Clear's one-row-per-item order.
            For i As Integer = 0 To _grd.Rows.Count - 1
                If _grd(GridCol.SelectFieldIndex, i).Value Is Nothing Then
                    iColIdx = -1
                Else
                    iColIdx = CInt(_grd(GridCol.SelectFieldIndex, i).Value)
                End If
                _Relation(i).SelectField = iColIdx
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Binds the base class to the customer tab's controls, the TOK table and the saved customer
    ''' relations.
    ''' </summary>
    Private Class Tok : Inherits PageProcBase
        Public Sub New(ByVal owner As System.Windows.Forms.Form)
            MyBase.New(owner)
            _tbl = Setting.User.Instance.UserData.Tables("TOK")
            _grd = _owner.grdTok
            _chkFirstTitle = _owner.chkTok_FirstTile
            _lblPage = _owner.lblTok_Page
            _cmdPrevData = _owner.cmdTok_PrevData
            _cmdNextData = _owner.cmdTok_NextData
            _tpPage = _owner.tpTok
            _Relation = Setting.User.Instance.RelationTok.ToArray
        End Sub
    End Class

    ''' <summary>
    ''' Same binding for the invoice header tab, the HED table and its relations.
    ''' </summary>
    Private Class Hed : Inherits PageProcBase
        Public Sub New(ByVal owner As System.Windows.Forms.Form)
            MyBase.New(owner)
            _tbl = Setting.User.Instance.UserData.Tables("HED")
            _grd = _owner.grdHed
            _chkFirstTitle = _owner.chkHed_FirstTile
            _lblPage = _owner.lblHed_Page
            _cmdPrevData = _owner.cmdHed_PrevData
            _cmdNextData = _owner.cmdHed_NextData
            _tpPage = _owner.tpHed
            _Relation = Setting.User.Instance.RelationHed.ToArray
        End Sub
    End Class
    ''' <summary>
    ''' Same binding for the invoice detail tab, the BODY table and its relations.
    ''' </summary>
    Private Class Body : Inherits PageProcBase
        Public Sub New(ByVal owner As System.Windows.Forms.Form)
            MyBase.New(owner)
            _tbl = Setting.User.Instance.UserData.Tables("BODY")
            _grd = _owner.grdBody
            _chkFirstTitle = _owner.chkBody_FirstTile
            _lblPage = _owner.lblBody_Page
            _cmdPrevData = _owner.cmdBody_PrevData
            _cmdNextData = _owner.cmdBody_NextData
            _tpPage = _owner.tpBody
            _Relation = Setting.User.Instance.RelationBody.ToArray
        End Sub
    End Class

    ''' <summary>
    ''' Values are used directly as grid column indexes, so their order must match the grid's
    ''' columns; the dialog position also sums widths up to SelectFieldName.
    ''' </summary>
    Private Enum GridCol
        Key
        Require
        HagakiField
        SelectFieldName
        SelectFieldIndex
        Data
    End Enum

    ''' <summary>
    ''' One entry per tab page left after Initialize, in Tok, Hed, Body order, which is also the
    ''' order pages are validated and saved in.
    ''' </summary>
    Private _procs As New List(Of PageProcBase)

    ''' <summary>
    ''' 画面ロード時の処理
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '画面の初期化
        Initialize()

        'デフォルト値の設定
        SetDefaultValue()

        ''データ表示
        SetData()
    End Sub

    ''' <summary>
    ''' 「次へ」ボタンクリック時の処理
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ''ナビゲートボタン制御
        Dim menu As FrmMenu = CType(Me.ParentForm, FrmMenu)
        ' The navigation button is enabled before validation, so it stays enabled even when Next
        ' is refused.
        menu.EnabledNaviButton(menu.cmdNaviRelation, True)

        ''各種入力チェック
        If IsInputErr(sender) Then
            Return
        End If

        ''入力チェックOKならば設定テーブルへの切り替えとデータグリッドビューの構成情報を設定クラスへ登録
        Dim userSetting As Setting.User = Setting.User.Instance
        ' All three flags are written, including those of removed pages, whose checkboxes still
        ' hold the values restored in SetDefaultValue.
        userSetting.IsFirstTitleTok = chkTok_FirstTile.Checked
        userSetting.IsFirstTitleHed = chkHed_FirstTile.Checked
        Setting.User.Instance.IsFirstTitleBody = chkBody_FirstTile.Checked

        ' Only pages in _procs write mappings, so relations of removed tabs are not touched here.
        For Each proc In _procs
            proc.EntryRelation()
        Next

        ' Report data is set to Nothing before saving, after the mappings have changed.
        userSetting.ReportData = Nothing
        Setting.User.Save()
        userSetting = Nothing

        ''ナビゲートボタン制御
        menu.ShowNaviForm(menu.cmdNaviDataList, True)
    End Sub

    ''項目割付ページの初期化
    Private Sub Initialize()
        ''帳票分類に応じてタブコントロールの内容を制御
        Select Case Setting.User.Instance.LayoutNaiyo.RptBunruiKbn
            ' GokeiSeikyusho drops the detail tab and DM drops both header and detail; any other
            ' type keeps all three.
            Case LibCommon.Constant.RptBunruiType.GokeiSeikyusho
                TabControl1.TabPages.Remove(tpBody)
            Case LibCommon.Constant.RptBunruiType.DM
                TabControl1.TabPages.Remove(tpHed)
                TabControl1.TabPages.Remove(tpBody)
        End Select

        ' Each page object is created, wired and added to _procs only while its tab remains in the
        ' control.
        If TabControl1.TabPages.IndexOf(tpTok) <> -1 Then
            Dim tokProc As Tok = New Tok(Me)
            ''データグリッドビューイベントハンドル
            AddHandler grdTok.CellContentClick, AddressOf tokProc.grd_CellContentClick
            AddHandler grdTok.CellMouseDown, AddressOf tokProc.grd_CellMouseDown
            AddHandler grdTok.KeyDown, AddressOf tokProc.grd_KeyDown
            ''コマンドボタンクリックイベントハンドル(以降のコマンドは全て共通)
            AddHandler cmdTok_PrevData.Click, AddressOf tokProc.cmdMoveData_Click
            AddHandler cmdTok_NextData.Click, AddressOf tokProc.cmdMoveData_Click
            AddHandler chkTok_FirstTile.CheckedChanged, AddressOf tokProc.chkFirstTitle_CheckedChanged

            ' Initialize only adds the context menu; rows are added later by Clear from
            ' SetDefaultValue.
            tokProc.Initialize()
            _procs.Add(tokProc)
        End If

        If TabControl1.TabPages.IndexOf(tpHed) <> -1 Then
            Dim hedProc As Hed = New Hed(Me)
            AddHandler grdHed.CellContentClick, AddressOf hedProc.grd_CellContentClick
            AddHandler grdHed.CellMouseDown, AddressOf hedProc.grd_CellMouseDown
            ''コマンドボタンクリックイベントハンドル
            AddHandler cmdHed_PrevData.Click, AddressOf hedProc.cmdMoveData_Click
            AddHandler cmdHed_NextData.Click, AddressOf hedProc.cmdMoveData_Click
            AddHandler chkHed_FirstTile.CheckedChanged, AddressOf hedProc.chkFirstTitle_CheckedChanged

            hedProc.Initialize()
            _procs.Add(hedProc)
        End If

        If TabControl1.TabPages.IndexOf(tpBody) <> -1 Then
            Dim bodyProc As Body = New Body(Me)
            ''データグリッドビューイベントハンドル
            AddHandler grdBody.CellContentClick, AddressOf bodyProc.grd_CellContentClick
            AddHandler grdBody.CellMouseDown, AddressOf bodyProc.grd_CellMouseDown
            ''コマンドボタンクリックイベントハンドル(以降のコマンドは全て共通)
            AddHandler cmdBody_PrevData.Click, AddressOf bodyProc.cmdMoveData_Click
            AddHandler cmdBody_NextData.Click, AddressOf bodyProc.cmdMoveData_Click
            AddHandler chkBody_FirstTile.CheckedChanged, AddressOf bodyProc.chkFirstTitle_CheckedChanged

            bodyProc.Initialize()
            _procs.Add(bodyProc)
        End If
    End Sub

    ''デフォルト値の設定
    Private Sub SetDefaultValue()
        Dim userSetting As Setting.User = Setting.User.Instance

        ' DM reports take the customer file from a separate path setting.
        lblTokFile.Text = "得意先ファイル: " & If(userSetting.LayoutNaiyo.RptBunruiKbn = LibCommon.Constant.RptBunruiType.DM, userSetting.TokFilePathDM, userSetting.TokFilePath)
        lblHedFile.Text = "請求ヘッダファイル: " & userSetting.HedFilePath
        lblBodyFile.Text = "請求明細ファイル: " & userSetting.BodyFilePath

        ' The CheckedChanged handlers are already attached, so a restored flag that changes a box
        ' runs that page's SetData while its grid has no rows yet, which only updates the page
        ' label.
        chkTok_FirstTile.Checked = userSetting.IsFirstTitleTok
        chkHed_FirstTile.Checked = userSetting.IsFirstTitleHed
        chkBody_FirstTile.Checked = userSetting.IsFirstTitleBody

        userSetting = Nothing

        TabControl1.SelectedTab = tpTok

        ' Clear must run after Initialize has filled _procs and before SetData, which walks the
        ' rows Clear adds.
        For Each proc In _procs
            proc.Clear()
        Next
    End Sub

    ''中身をデータビューから再取得し表示
    Private Sub SetData()
        For Each proc In _procs
            proc.SetData()
        Next
    End Sub

    ''内容の入力チェック
    Private Function IsInputErr(ByVal sender As Object) As Boolean
        ' Validation runs only when the sender is the Next button; any other sender passes.
        If sender.Equals(cmdNext) Then
            For Each proc In _procs
                If proc.HasInputError Then
                    Return True
                End If
            Next
        End If

        Return False
    End Function
End Class
