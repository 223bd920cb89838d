''' <summary>
''' 印刷ダイアログ: プリンタ、用紙、印刷範囲、印刷面、印刷位置の調整を選び、印刷・プレビュー・ファイルの
''' 各ボタンで OutputClick を発生させる。出力を終えたハンドラが DialogResult を設定するとダイアログは閉じる。
''' </summary>
Public Class FrmPrintDialog

    ''' <summary>
    ''' 出力ボタンが押されたときに、選択内容を CsPrinterSettings に入れて発生する。
    ''' </summary>
    Public Event OutputClick(ByVal e As Report.OutputEventArgs)

    ''' <summary>選択できる用紙（AddPaper の順）</summary>
    Private _papers As New Generic.List(Of LibCommon.Report.ReportPaperType)

    ''' <summary>
    ''' ShowDialog reads both button flags, so they must be set before it is called; changing them
    ''' later has no effect on the open dialog.
    ''' </summary>
    Public Property ShowFileButton() As Boolean = True
    Public Property ShowPreviewButton() As Boolean = True
    ''' <summary>印刷データの件数（印刷範囲の上限）</summary>
    Public Property PrintDataCount() As Integer
    ''' <summary>現在表示中のデータのインデックス（0 始まり、-1 はなし）</summary>
    Public Property CurrentPrintDataIndex() As Integer = -1

    ''' <summary>
    ''' 選択できる用紙を追加する。最初に追加した用紙が選択される。
    ''' </summary>
    Public Sub AddPaper(ByVal ParamArray papers As LibCommon.Report.ReportPaperType())
        ' Papers go into _papers and the combo in the same order, so a combo index is also an
        ' index into _papers, which SetPrinterSettings relies on.
        For Each paper As LibCommon.Report.ReportPaperType In papers
            _papers.Add(paper)
            cboPaper.Items.Add(GetPaperName(paper))
        Next
        ' Only the first call that adds items selects one, so later calls leave the current choice
        ' alone.
        If cboPaper.SelectedIndex < 0 AndAlso cboPaper.Items.Count > 0 Then cboPaper.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' ダイアログを表示する。
    ''' </summary>
    ''' <param name="showRange">印刷範囲と印刷面を表示する（ハガキ印刷）</param>
    ''' <param name="isTestPrint">テスト印刷（先頭の1件だけを印刷する）</param>
    ''' <param name="title">タイトル（空のときは既定のまま）</param>
    Public Overloads Function ShowDialog(ByVal showRange As Boolean, ByVal isTestPrint As Boolean, ByVal title As String) As DialogResult
        If Not String.IsNullOrEmpty(title) Then Me.Text = title

        'プリンタ（既定のプリンタを選択）
        Dim defaultPrinter As String = New Drawing.Printing.PrinterSettings().PrinterName
        For Each printerName As String In Drawing.Printing.PrinterSettings.InstalledPrinters
            cboPrinter.Items.Add(printerName)
        Next
        cboPrinter.SelectedItem = defaultPrinter
        ' If the default printer is not in the list, the first installed printer is chosen; with
        ' no printers the index stays -1, and cmdOutput_Click then refuses to output.
        If cboPrinter.SelectedIndex < 0 AndAlso cboPrinter.Items.Count > 0 Then cboPrinter.SelectedIndex = 0

        cmdFile.Visible = Me.ShowFileButton
        cmdPreview.Visible = Me.ShowPreviewButton

        If showRange Then
            ' The maximum is kept at 1 or more even with no data. For example, a PrintDataCount of
            ' 0 gives both maxima 1, while the label still shows "/ 0".
            Dim count As Integer = Math.Max(Me.PrintDataCount, 1)
            nudFrom.Maximum = count
            nudTo.Maximum = count
            nudTo.Value = count
            lblCount.Text = "/ " & Me.PrintDataCount
            ' The current-record option is offered only when a record is being shown.
            rdoCurrent.Enabled = Me.CurrentPrintDataIndex >= 0
            If isTestPrint Then
                'テスト印刷は先頭の1件のみ
                rdoRange.Checked = True
                ' Together with the disabled group, this pins the range end to the first record.
                nudTo.Value = 1
                grpRange.Enabled = False
            End If
            ' CheckedChanged fires only on a change, so the range boxes are synced here for the
            ' initial state.
            SetRangeEnabled()
        Else
            '印刷範囲・印刷面を使わない帳票では、その分だけ画面を詰める（下のコントロールは下端に固定）
            grpRange.Visible = False
            grpKind.Visible = False
            ' For example, with grpRange at top 100 and grpOffset at top 260, the window loses 160
            ' pixels of height.
            Me.ClientSize = New Size(Me.ClientSize.Width, Me.ClientSize.Height - (grpOffset.Top - grpRange.Top))
        End If

        Return MyBase.ShowDialog()
    End Function

    Private Sub rdoRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoRange.CheckedChanged
        SetRangeEnabled()
    End Sub

    Private Sub SetRangeEnabled()
        nudFrom.Enabled = rdoRange.Checked
        nudTo.Enabled = rdoRange.Checked
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons; the sender decides the output kind, and anything other
    ''' than preview or file prints.
    ''' </summary>
    Private Sub cmdOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click, cmdPreview.Click, cmdFile.Click
        If cboPrinter.SelectedIndex < 0 Then
            LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrSelect, "プリンタ")
            Exit Sub
        End If

        Dim args As New Report.OutputEventArgs()
        If sender.Equals(cmdPreview) Then
            args.OutputKbn = Report.OutputEventArgs.OutputType.Preview
        ElseIf sender.Equals(cmdFile) Then
            args.OutputKbn = Report.OutputEventArgs.OutputType.File
        Else
            args.OutputKbn = Report.OutputEventArgs.OutputType.Print
        End If
        ' False means the printer has no matching paper, so no event is raised and the dialog
        ' stays open.
        If Not SetPrinterSettings(args.PrinterSettings) Then
            LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrNotSupportedPaperSize)
            Exit Sub
        End If
        ' OutputEventArgs はそれ自身で別のダイアログを作るので、それを破棄して自分を渡す。
        args.PrintDialog.Dispose()
        args.PrintDialog = Me

        ' Handlers get this dialog as args.PrintDialog, so they can close it by setting its
        ' DialogResult.
        RaiseEvent OutputClick(args)
    End Sub

    ''' <summary>
    ''' 画面の選択内容をプリンタ設定に入れる。プリンタが選んだ用紙を持たないときは False。
    ''' </summary>
    Private Function SetPrinterSettings(ByVal ps As LibCommon.CsPrinterSettings) As Boolean
        ps.PrinterName = CStr(cboPrinter.SelectedItem)

        '用紙
        Dim paper As LibCommon.Report.ReportPaperType = _papers(cboPaper.SelectedIndex)
        Dim kind As Drawing.Printing.PaperKind = GetPaperKind(paper)
        Dim size As Drawing.Printing.PaperSize = Nothing
        ' The first size that matches by Kind or by name is used.
        For Each s As Drawing.Printing.PaperSize In ps.PaperSizes
            ' CUPS のプリンタでは A4/A5 も Kind が Custom のため、名前でも探して Kind を付ける。
            If s.Kind = kind OrElse s.PaperName = kind.ToString() Then
                size = s
                Exit For
            End If
        Next
        If size Is Nothing Then Return False
        ' Giving the size the A4 or A5 raw kind makes a Custom entry that was found by name report
        ' the expected Kind.
        size.RawKind = kind
        ps.DefaultPageSettings.PaperSize = size
        ps.DefaultPageSettings.Landscape = IsLandscape(paper)
        ps.ReportPaperCd = paper

        '印刷範囲（0 始まり、終了を含む）
        If rdoCurrent.Checked Then
            ps.PrintStartIndex = Me.CurrentPrintDataIndex
            ps.PrintEndIndex = Me.CurrentPrintDataIndex
        ElseIf rdoRange.Checked Then
            ' Screen numbers are 1-based and the order of the two boxes does not matter. For
            ' example, From 5 and To 2 give start 1 and end 4.
            ps.PrintStartIndex = CInt(Math.Min(nudFrom.Value, nudTo.Value)) - 1
            ps.PrintEndIndex = CInt(Math.Max(nudFrom.Value, nudTo.Value)) - 1
        Else
            ps.PrintStartIndex = 0
            ' All records is 0 to count - 1, so a count of 0 gives an end of -1.
            ps.PrintEndIndex = Me.PrintDataCount - 1
        End If

        '印刷面
        If rdoAtena.Checked Then
            ps.PrintKind = LibCommon.CsPrinterSettings.PrintKindType.Atena
        ElseIf rdoNaiyo.Checked Then
            ps.PrintKind = LibCommon.CsPrinterSettings.PrintKindType.Naiyo
        Else
            ps.PrintKind = LibCommon.CsPrinterSettings.PrintKindType.Both
        End If

        '印刷位置の調整（mm）
        ps.OffsetMargin = New Point(CInt(nudOffsetX.Value), CInt(nudOffsetY.Value))
        Return True
    End Function

    Private Shared Function GetPaperName(ByVal paper As LibCommon.Report.ReportPaperType) As String
        ' For example, A4Yoko gives "A4横" and A5Tate gives "A5縦".
        Return GetPaperKind(paper).ToString() & CStr(IIf(IsLandscape(paper), "横", "縦"))
    End Function

    Private Shared Function GetPaperKind(ByVal paper As LibCommon.Report.ReportPaperType) As Drawing.Printing.PaperKind
        ' Every type other than the two A4 values maps to A5.
        Select Case paper
            Case LibCommon.Report.ReportPaperType.A4Tate, LibCommon.Report.ReportPaperType.A4Yoko
                Return Drawing.Printing.PaperKind.A4
            Case Else
                Return Drawing.Printing.PaperKind.A5
        End Select
    End Function

    Private Shared Function IsLandscape(ByVal paper As LibCommon.Report.ReportPaperType) As Boolean
        ' Only the two Yoko types are landscape; every other type prints portrait.
        Return paper = LibCommon.Report.ReportPaperType.A4Yoko OrElse paper = LibCommon.Report.ReportPaperType.A5Yoko
    End Function
End Class
