' Shows a preview of postcard print data one record at a time, with an address pane and a content
' pane that share one zoom level, and prints starting from the current record. On load it takes
' the print data set, fills the zoom list, lays out the split panes from the address layout's
' direction, then builds both previews and the page counter. The navigation buttons and the page
' box move a zero-based row index within the header table. Each move rebuilds the previews from a
' one-row copy of the data. Printing passes the whole data set and the current index to the report
' manager.
Imports LibCommon
Imports LibCommon.Constant
Imports LibCommon.Enums
Imports LibCommon.Structure
Imports LibCommon.Dao
Imports LibCommon.Report
Imports LibCommon.Utility
Imports LibCommon.HagakiDesign
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class FrmNaviHagakiDisp
#Region "メンバー"
    ''' <summary>
    ''' Zero-based index into _dsPrn.Hed of the record on screen; the navigation handlers keep it
    ''' within 0 to Count-1, and it is displayed as index+1.
    ''' </summary>
    Private _iCurRowIdx As Integer = 0
    ''' <summary>
    ''' Filled in Initialize; previews use one-row copies of it, while printing receives it whole.
    ''' </summary>
    Private _dsPrn As DsReport
#End Region

#Region "フォームイベント"
    ''' <summary>
    ''' Initialize must run first, because SetReportPreview and SetPage both read _dsPrn.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialize()
        SetReportPreview()
        SetPage()
    End Sub
#End Region

#Region "コントロールイベント"
    ''' <summary>
    ''' One handler serves both buttons, and the sender decides the mode: the copy button sets
    ''' HikaePrint, the other sets Billing, so exactly one of the two is True.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrintHikae.Click, cmdPrint.Click
        DirectCast(Me.ParentForm, FrmMenu).ShowPrintPoint()
        Dim rptMng As New Report.ReportHagakiManager

        If Setting.Ini.Instance.UseCustom Then
            rptMng.CustomLibraryNm = Setting.Ini.Instance.CustomLibraryName
        End If

        rptMng.ReportSetting = Setting.User.Instance.ReportSetting '帳票設定
        rptMng.HikaePrint = sender.Equals(cmdPrintHikae)           '控えかどうか
        rptMng.TestPrint = False                                  'テストかどうか
        rptMng.Billing = sender.Equals(cmdPrint)
        rptMng.Customer = Setting.User.Instance.Customer           '得意先情報
        rptMng.PrintData = _dsPrn                                  '印刷データ
        rptMng.CurrentPrintDataIndex = _iCurRowIdx

        Dim bRet As Boolean = rptMng.Print(Setting.User.Instance.LayoutAtena, Setting.User.Instance.LayoutNaiyo, False)
        DirectCast(Me.ParentForm, FrmMenu).ShowPrintPoint()

    End Sub

    ''' <summary>
    ''' Prev and Next clamp at the ends; with 5 records, Prev at index 0 stays at 0 and Next at
    ''' index 4 stays at 4.
    ''' </summary>
    Private Sub cmdMove_Click(sender As Object, e As EventArgs) Handles btnFirst.Click, btnPrev.Click, cmdNext.Click, cmdLast.Click
        If sender.Equals(btnFirst) Then
            _iCurRowIdx = 0
        ElseIf sender.Equals(btnPrev) Then
            _iCurRowIdx -= 1
            If _iCurRowIdx < 0 Then
                _iCurRowIdx = 0
            End If
        ElseIf sender.Equals(cmdNext) Then
            _iCurRowIdx += 1
            If _iCurRowIdx > _dsPrn.Hed.Count - 1 Then
                _iCurRowIdx = _dsPrn.Hed.Count - 1
            End If
        ElseIf sender.Equals(cmdLast) Then
            _iCurRowIdx = _dsPrn.Hed.Count - 1
        End If
        SetPage()
        SetReportPreview()
        viwAtena.Focus()
    End Sub

    Private Sub txtPage_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPage.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim tool As ToolStripTextBox = DirectCast(sender, ToolStripTextBox)
            Dim strPage As String = tool.Text
            ' SetPage writes text such as "    3/   10", so only the part before the slash is
            ' parsed; "7/10" gives index 6, "15" with 10 records is clamped to index 9, and "0"
            ' becomes index 0.
            Dim idx As Integer = strPage.IndexOf("/")
            If idx > -1 Then strPage = Trim(strPage.Substring(0, idx))

            Dim Page As Integer
            If Integer.TryParse(strPage, Page) Then
                If Page < 1 Then
                    Page = 1
                ElseIf Page > _dsPrn.Hed.Count Then
                    Page = _dsPrn.Hed.Count
                End If
                _iCurRowIdx = Page - 1
                SetReportPreview()
                SetPage()
            Else
                ' Unparseable input does not move the index; it only restores the counter text.
                SetPage()
            End If

            viwAtena.Focus()
        End If
    End Sub

    Private Sub cmdZomm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomIn.Click, cmdZoomOut.Click
        Const D_ZOOM As Integer = 20
        Dim iZoom As Integer
        Dim cmd As ToolStripButton
        cmd = DirectCast(sender, ToolStripButton)

        ' Zoom is a fraction, so 0.75 becomes 75; pressing Zoom In then gives 95, which SetZoom
        ' clamps to the range 10 to 800.
        iZoom = viwAtena.ReportViewer.Zoom * 100
        If cmd.Equals(cmdZoomIn) Then
            iZoom += D_ZOOM
        ElseIf cmd.Equals(cmdZoomOut) Then
            iZoom -= D_ZOOM
        End If
        Me.cboZoom.Text = SetZoom(iZoom) & "%"
        viwAtena.Focus()
    End Sub

    Private Sub cboZoom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboZoom.KeyDown
        Dim zoom As Single
        If e.KeyCode = Keys.Enter Then
            Dim cbo As ToolStripComboBox = DirectCast(sender, ToolStripComboBox)
            Dim strZoom As String = cbo.Text.Replace("%", String.Empty)
            ' The Single is converted implicitly to SetZoom's Integer parameter, so "33.6%" is
            ' rounded to 34.
            If Single.TryParse(strZoom, zoom) Then
                cbo.Text = SetZoom(zoom) & "%"
            Else
                ' Text that cannot be parsed is reset to the address viewer's current zoom.
                cbo.Text = viwAtena.ReportViewer.Zoom * 100 & "%"
            End If
            viwAtena.Focus()
        End If
    End Sub

    Private Sub cboZoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboZoom.SelectedIndexChanged
        ' Items such as "75%" lose the sign and are converted implicitly to Integer; the combo
        ' already shows the item, so the returned value is not needed.
        Dim iZoom As Integer = cboZoom.SelectedItem.ToString.Replace("%", String.Empty)
        SetZoom(iZoom)
        viwAtena.Focus()
    End Sub

    ''' <summary>
    ''' Cycles the view mode: finds the checked entry (the one with an image) and clicks the next
    ''' one, wrapping to the first; if no entry is checked, nothing happens.
    ''' </summary>
    Private Sub mnuView_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView.ButtonClick
        Dim max As Integer
        max = mnuView.DropDownItems.Count - 1
        For i As Integer = 0 To max
            Dim item As ToolStripItem = mnuView.DropDownItems(i)
            If item.Image IsNot Nothing Then
                If i + 1 > mnuView.DropDownItems.Count - 1 Then
                    mnuView.DropDownItems(0).PerformClick()
                Else
                    mnuView.DropDownItems(i + 1).PerformClick()
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears every check mark, then marks only the clicked item; All shows both panels, Atena
    ''' collapses Panel2, and Naiyo collapses Panel1.
    ''' </summary>
    Private Sub menuView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewAll.Click, mnuViewAtena.Click, mnuViewNaiyo.Click
        For Each item As ToolStripItem In mnuView.DropDownItems
            item.Image = Nothing
        Next

        Dim i As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If i.Equals(mnuViewAll) Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = False
        ElseIf i.Equals(mnuViewAtena) Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = True
        ElseIf i.Equals(mnuViewNaiyo) Then
            SplitContainer1.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
        End If
        i.Image = My.Resources.Resources.check
        viwAtena.Focus()
    End Sub
#End Region

#Region "privateメソッド"
    Private Sub Initialize()

        _dsPrn = Setting.User.Instance.ReportData.CopyPrintData(True)
        With Me.cboZoom
            .BeginUpdate()
            .Items.AddRange(New String() {"200%", "100%", "75%", "50%", "25%"})
            .SelectedItem = "75%"
            .EndUpdate()
        End With

        ' Tate stacks the panes top and bottom at half the height, Yoko places them side by side
        ' at half the width; any other value keeps the designer layout.
        Select Case Setting.User.Instance.LayoutAtena.DirectionKbn
            Case DirectionType.Tate
                SplitContainer1.Orientation = Orientation.Horizontal
                SplitContainer1.SplitterDistance = CInt(SplitContainer1.Height / 2)
            Case DirectionType.Yoko
                SplitContainer1.Orientation = Orientation.Vertical
                SplitContainer1.SplitterDistance = CInt(SplitContainer1.Width / 2)
        End Select
    End Sub

    Private Sub SetReportPreview()
        '前回のレポートが消しきれずに残るため。
        viwAtena.Document.Dispose()
        viwAtena.Document = Nothing
        ' Collects twice with finalizers run in between, so the disposed document is released
        ' before a new one is built.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        Dim rptMng As New Report.ReportHagakiManager

        If Setting.Ini.Instance.UseCustom Then
            rptMng.CustomLibraryNm = Setting.Ini.Instance.CustomLibraryName
        End If

        ' The preview gets a one-row copy at the current index, so the report renders only that
        ' record.
        rptMng.PrintData = _dsPrn.CopyData(_iCurRowIdx)     '印刷データ
        rptMng.ReportSetting = Setting.User.Instance.ReportSetting '帳票設定
        rptMng.HikaePrint = False                             '控えかどうか
        rptMng.HikaePrint = False
        viwAtena.Document = rptMng.CreateReport(Setting.User.Instance.LayoutAtena.RptNm, Setting.User.Instance.LayoutAtena, Setting.User.Instance.LayoutNaiyo, 0).Document

        ' The content pane is rebuilt when it is empty or when the content layout is not DM; a DM
        ' content page, once built, is kept across navigation.
        If viwNaiyo.Document.Pages.Count = 0 OrElse Setting.User.Instance.LayoutNaiyo.RptBunruiKbn <> RptBunruiType.DM Then
            viwNaiyo.Document.Dispose()
            viwNaiyo.Document = rptMng.CreateReport(Setting.User.Instance.LayoutNaiyo.RptNm, Setting.User.Instance.LayoutAtena, Setting.User.Instance.LayoutNaiyo, 0).Document
        End If

    End Sub

    Private Sub SetPage()
        ' {0,5} right-aligns each number in 5 characters, for example "    3/   12";
        ' txtPage_KeyDown relies on the slash.
        Me._txtPage.Text = String.Format("{0,5}/{1,5}", _iCurRowIdx + 1, _dsPrn.Hed.Count)
    End Sub

    ''' <summary>
    ''' Clamps the percentage to 10 to 800, applies the same fraction to both viewers and returns
    ''' the clamped value for display; 805 gives 800 and a zoom of 8.0.
    ''' </summary>
    Private Function SetZoom(ByVal iZoom As Integer) As Integer

        If iZoom < 10 Then
            iZoom = 10
        ElseIf iZoom > 800 Then
            iZoom = 800
        End If

        '両方のレポートのズームを同じ値に
        Dim zoom As Single = iZoom / 100.0
        Me.viwAtena.ReportViewer.Zoom = zoom
        Me.viwNaiyo.ReportViewer.Zoom = zoom
        Return iZoom
    End Function

#End Region

End Class
