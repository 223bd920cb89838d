' Shows the header rows of a working copy of the user's report data in a grid, lets the user tick
' which rows to print, and writes the copy back to the shared settings only when moving to the
' next step. Form_Load copies ReportData into _dsReportWork and sets the invoice-number alignment.
' Checking the All radio then fills the grid through SetData. Before acting, each handler that
' reads the ticks (view switch, Next, exclusion print) first calls SaveIsPrint, because SetData
' rebuilds the grid from scratch and would otherwise lose unsaved ticks.
Imports LibCommon
Imports LibCommon.Constant

''' <summary>
''' データ一覧を作成するクラス
''' </summary>
''' <remarks></remarks>
Public Class FrmNaviDataList

#Region "Private Member"

    ''' <summary>
    ''' Working copy edited by this form; tick changes stay here until cmdNext_Click assigns it to
    ''' ReportData.
    ''' </summary>
    Private _dsReportWork As LibCommon.Report.DsReport

#End Region

#Region "イベント"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '変更時の復元用データをコピー
        _dsReportWork = CType(Setting.User.Instance.ReportData.Copy, LibCommon.Report.DsReport)
        ' SetDefaultValue checks the All radio, which raises rdoView_CheckedChanged and fills the
        ' grid; at that point the grid is still empty, so its SaveIsPrint call changes nothing.
        Initialize()
        '初期値設定
        SetDefaultValue()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim p As FrmMenu = CType(Me.ParentForm, FrmMenu)
        p.EnabledNaviButton(p.cmdNaviDataList, True)
        SaveIsPrint()
        ' Only rows whose IsPrint is explicitly true count. In the error-only view, rows outside
        ' the filter keep their earlier value, so rows still null are not counted as printable.
        If _dsReportWork.Hed.Select("IsPrint=true").Length = 0 Then
            LibCommon.MsgBox.ShowExclamation(MsgText.Default.NoOutputData)
            Exit Sub
        End If
        ' The copy is committed only after the empty check passes, so pressing Next with nothing
        ' ticked leaves ReportData unchanged.
        Setting.User.Instance.ReportData = _dsReportWork
        p.ShowNaviForm(p.cmdNaviDisp, True)
    End Sub

    Private Sub rdoView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoViewAll.CheckedChanged, rdoViewErr.CheckedChanged
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim rdo As RadioButton = CType(sender, RadioButton)
        ' CheckedChanged fires for both the radio being cleared and the one being set; acting only
        ' on the checked one saves and rebuilds once per switch.
        If rdo.Checked Then
            SaveIsPrint()
            If rdo.Equals(rdoViewAll) Then
                SetData(_dsReportWork.Hed.DefaultView)
            ElseIf rdo.Equals(rdoViewErr) Then
                ' A separate DataView keeps the table's DefaultView unfiltered, so switching back
                ' to All still shows every row.
                Dim v As DataView = New DataView(_dsReportWork.Hed)

                '除外データとエラーが既存のデータのみを表示
                v.RowFilter = "IsPrint=false OR ErrorContent<>'' "
                SetData(v)
            End If
        End If
    End Sub

    Private Sub lnkCheck_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCheckOn.LinkClicked, lnkCheckOff.LinkClicked
        Dim blnChecked As Boolean = False
        If sender.Equals(lnkCheckOn) Then
            blnChecked = True
        End If

        ' Read-only cells belong to error rows, so both links leave those rows unticked.
        For idx As Integer = 0 To grdList.Rows.Count - 1
            If grdList.Item(gcPrint.Name, idx).ReadOnly = False Then
                grdList.Item(gcPrint.Name, idx).Value = blnChecked
            End If
        Next
    End Sub

    Private Sub cmdPrintJogai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintJogai.Click
        SaveIsPrint()
        '除外リストなので除外データだけ抽出する
        Dim dsCopy As LibCommon.Report.DsReport = _dsReportWork.CopyPrintData(False)
        ' If the copy has no rows, only a message is shown and nothing is printed.
        If dsCopy.Hed.Rows.Count = 0 Then
            LibCommon.MsgBox.ShowExclamation(MsgText.Default.NoOutputData)
            Exit Sub
        End If
        DirectCast(Me.ParentForm, FrmMenu).ShowPrintPoint()
        Dim rptManager As Report.ReportManager = New Report.ReportManager
        rptManager.PrintJogaiList(Setting.User.Instance.Customer, dsCopy, Setting.User.Instance.ReportSetting)
    End Sub

#End Region


#Region "Private Method"

    Private Sub Initialize()
        ' Any other alignment value leaves the column's designer alignment in place.
        Select Case Setting.User.Instance.ReportSetting.SeikyuNoAlignKbn
            Case HorizontalTextAlignType.Left
                gcSeikyuNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Case HorizontalTextAlignType.Right
                gcSeikyuNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Case HorizontalTextAlignType.Center
                gcSeikyuNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End Select
    End Sub

    Private Sub SetDefaultValue()
        rdoViewAll.Checked = True
    End Sub

    ''' <summary>
    ''' データビューに従ってデータを表示する
    ''' </summary>
    ''' <param name="view">ソート順、フィルタなどが設定されたビュークラス</param>
    ''' <remarks></remarks>
    Private Sub SetData(ByVal view As DataView)
        With grdList
            .Rows.Clear()
            Dim idx As Integer
            For idx = 0 To view.Count - 1
                Dim hRow As LibCommon.Report.DsReport.HedRow = CType(view.Item(idx).Row, LibCommon.Report.DsReport.HedRow)
                Dim dTok() As LibCommon.Report.DsReport.TokRow = hRow.GetTokRows
                Dim dBody() As LibCommon.Report.DsReport.BodyRow = hRow.GetBodyRows

                ' Rows are added one at a time after Rows.Clear, so idx is both the view position
                ' and the grid row index.
                .Rows.Add(1)
                ' A row with no print decision yet shows as ticked; the error and warning branches
                ' below may override this.
                If hRow.IsIsPrintNull Then
                    .Item(gcPrint.Name, idx).Value = True
                Else
                    .Item(gcPrint.Name, idx).Value = hRow.IsPrint
                End If
                .Item(gcKeyNo.Name, idx).Value = hRow.KeyNo
                If dTok.Length > 0 Then
                    ' Only the first Tok row is used, with its two name parts joined by two
                    ' spaces.
                    .Item(gcTokNm.Name, idx).Value = dTok(0).TokNm1 & Space(2) & dTok(0).TokNm2
                End If
                ' For the DM layout, invoice number, body count and amount are left blank.
                If Setting.User.Instance.LayoutNaiyo.RptBunruiKbn <> RptBunruiType.DM Then
                    If Not String.IsNullOrEmpty(hRow.SeikyuNo.ToString) Then
                        '請求書NoのFillChar
                        Select Case Setting.User.Instance.ReportSetting.SeikyuNoAlignKbn
                            Case HorizontalTextAlignType.Right, HorizontalTextAlignType.Center
                                Dim fillChar As Char = CType(CType(Setting.User.Instance.ReportSetting.SeikyuNoFillCharKbn, ConstantItem).AliasName, Char)
                                Dim ketaSu As Integer = Setting.User.Instance.ReportSetting.SeikyuNoKetaSuu
                                ' Right and Center both pad on the left; for example, 6 digits
                                ' with fill '0' turns "123" into "000123", while longer values
                                ' stay as they are.
                                .Item(gcSeikyuNo.Name, idx).Value = hRow.SeikyuNo.ToString.PadLeft(ketaSu, fillChar)
                            Case Else
                                '左詰は特に処理をしない
                                .Item(gcSeikyuNo.Name, idx).Value = hRow.SeikyuNo.ToString
                        End Select
                    End If
                    .Item(gcBodyCount.Name, idx).Value = dBody.Length
                    ' The format "#,##0" shows 1234567 as "1,234,567".
                    If Not hRow.IsKonSeiKinNull Then .Item(gcSeikyuKin.Name, idx).Value = hRow.KonSeiKin.ToString("#,##0")
                End If
                ' An error takes priority over a warning. It forces the row unticked and
                ' read-only, so SaveIsPrint stores False for it. Only the first comma-separated
                ' message is shown.
                If Not String.IsNullOrEmpty(hRow.ErrorContent) Then
                    .Rows(idx).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                    .Item(gcPrint.Name, idx).Value = False
                    .Item(gcPrint.Name, idx).ReadOnly = True
                    .Item(gcError.Name, idx).Value = hRow.ErrorContent.Split(CType(",", Char))(0)
                ElseIf Not String.IsNullOrEmpty(hRow.WarningContent) Then
                    .Rows(idx).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                    .Item(gcError.Name, idx).Value = hRow.WarningContent.Split(CType(",", Char))(0)
                    ' A warning row with no decision yet starts unticked but stays editable; an
                    ' explicit IsPrint is kept.
                    If hRow.IsIsPrintNull Then
                        .Item(gcPrint.Name, idx).Value = False
                    End If
                End If
            Next
        End With
    End Sub

    Private Sub SaveIsPrint()
        With grdList
            Dim dtHed As LibCommon.Report.DsReport.HedDataTable = _dsReportWork.Hed
            Dim idx As Integer
            Dim iKeyNo As Integer
            Dim iRow As LibCommon.Report.DsReport.HedRow
            For idx = 0 To .RowCount - 1
                ' Each grid row is matched back to its header row by KeyNo, so this works for any
                ' filter or order; rows hidden by the current view are not touched.
                iKeyNo = CInt(.Item(gcKeyNo.Name, idx).Value)
                iRow = dtHed.FindByKeyNo(iKeyNo)
                iRow.IsPrint = CBool(.Item(gcPrint.Name, idx).Value)
            Next
        End With
    End Sub

#End Region


   
End Class
