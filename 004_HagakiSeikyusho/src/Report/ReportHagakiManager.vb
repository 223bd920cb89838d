' Renders address (front) and content (back) faces for a range of records from one DsReport and
' prints or previews them. Print stores the two layouts, fills a FrmPrintDialog with paper choices
' that suit the address layout's direction, and hooks Output to its OutputClick. Output then
' builds each face through CreateReportInstance, which loads a HagakiReportBase subclass by name
' from the LibReport assembly or the custom library. On A5 paper each face gets its own page; on
' A4 two records share one sheet, each confined to half the page by its margins. PrintData,
' ReportSetting and the flags must be set before Print, because each report copies them when it is
' created.
Option Explicit On 

Imports LibReport
Imports LibCommon
Imports LibCommon.Constant
Imports LibCommon.Tool
Imports LibControl
Imports DataDynamics.ActiveReports.Document

Namespace Report

Public Class ReportHagakiManager
    Inherits ReportManagerBase

    'カスタムライブラリ名
    Private _sCustomLibraryNm As String
    ''' <summary>
    ''' File name of the assembly, relative to the application folder, that is searched for report
    ''' types after LibReport; Nothing or empty skips that fallback.
    ''' </summary>
    Public Property CustomLibraryNm() As String
        Get
            Return _sCustomLibraryNm
        End Get
        Set(ByVal Value As String)
            _sCustomLibraryNm = Value
        End Set
    End Property

    '宛名・内容印刷用データ
    Private _dsPrintData As LibCommon.Report.DsReport
    ''' <summary>
    ''' Records to print. A record index selects Hed(index), and its KeyNo tells the report which
    ''' record to draw.
    ''' </summary>
    Property PrintData() As LibCommon.Report.DsReport
        Get
            Return _dsPrintData
        End Get
        Set(ByVal Value As LibCommon.Report.DsReport)
            _dsPrintData = Value
        End Set
    End Property


    Private _rptSetting As LibCommon.ReportSetting
    ''' <summary>
    ''' Handed unchanged to every report created.
    ''' </summary>
    Public Property ReportSetting() As LibCommon.ReportSetting
        Get
            Return _rptSetting
        End Get
        Set(ByVal Value As LibCommon.ReportSetting)
            _rptSetting = Value
        End Set
    End Property

    Private _isHikaePrint As Boolean
    ''' <summary>
    ''' Copied into each report's IsHikaePrint.
    ''' </summary>
    Public Property HikaePrint() As Boolean
        Get
            Return _isHikaePrint
        End Get
        Set(ByVal Value As Boolean)
            _isHikaePrint = Value
        End Set
    End Property

    Private _isTestPrint As Boolean
    ''' <summary>
    ''' When set, Output renders only the first record of the range on A5, or only the first sheet
    ''' (up to two records) on A4; the flag is also passed to the dialog.
    ''' </summary>
    Public Property TestPrint() As Boolean
        Get
            Return _isTestPrint
        End Get
        Set(ByVal Value As Boolean)
            _isTestPrint = Value
        End Set
    End Property

    Private _isBilling As Boolean
    ''' <summary>
    ''' When set, printing goes through SendPrinter, which checks the customer's remaining print
    ''' allowance before sending.
    ''' </summary>
    Public Property Billing() As Boolean
        Get
            Return _isBilling
        End Get
        Set(ByVal Value As Boolean)
            _isBilling = Value
        End Set
    End Property

    Private _Customer As HagakiSeikyusho.WebService.Customer
    Public Property Customer() As HagakiSeikyusho.WebService.Customer
        Get
            Return _Customer
        End Get
        Set(ByVal Value As HagakiSeikyusho.WebService.Customer)
            _Customer = Value
        End Set
    End Property

    '現在印刷するデータのデータインデックス
    Private _iCurrentPrintDataIndex As Integer
    ''' <summary>
    ''' Passed to the dialog as its initial record position.
    ''' </summary>
    Public Property CurrentPrintDataIndex() As Integer
        Get
            Return _iCurrentPrintDataIndex
        End Get
        Set(ByVal Value As Integer)
            _iCurrentPrintDataIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Saved by Print for Output, because the dialog raises Output later and Output receives only
    ''' OutputEventArgs.
    ''' </summary>
    Private _layoutAtena As HagakiDesign.AtenaItem

    Private _layoutNaiyo As HagakiDesign.NaiyoItem
    ''' <summary>
    ''' Builds and runs a single report for record iPrintDataIndex of PrintData and returns it with
    ''' its pages already generated; rptNm is resolved as in CreateReportInstance.
    ''' </summary>
    Public Function CreateReport(ByVal rptNm As String, ByVal layoutAtena As LibCommon.HagakiDesign.AtenaItem, ByVal layoutNaiyo As LibCommon.HagakiDesign.NaiyoItem, ByVal iPrintDataIndex As Integer) As DataDynamics.ActiveReports.ActiveReport
        Dim rpt As DataDynamics.ActiveReports.ActiveReport = _
                Me.CreateReportInstance(rptNm, layoutAtena, layoutNaiyo, _dsPrintData, iPrintDataIndex)
        rpt.Run()
        Return rpt
    End Function

    ''' <summary>
    ''' 印刷実行
    ''' </summary>
    ''' <param name="layoutAtena"></param>
    ''' <param name="layoutNaiyo"></param>
    ''' <param name="isPreview"></param>
    ''' <returns>印刷処理が実行されたか判定</returns>
    ''' <remarks>印刷設定ダイアログのOKが押されたときのみ、印刷処理を実行する。</remarks>
    Public Function Print(ByVal layoutAtena As LibCommon.HagakiDesign.AtenaItem, ByVal layoutNaiyo As LibCommon.HagakiDesign.NaiyoItem, ByVal isPreview As Boolean) As Boolean
        ' Output reads these fields, so they must be stored before the dialog is shown.
        Me._layoutAtena = layoutAtena
        Me._layoutNaiyo = layoutNaiyo

        Dim list As Generic.List(Of LibCommon.Report.ReportPaperType) = New Generic.List(Of LibCommon.Report.ReportPaperType)
        Dim rptDlg As FrmPrintDialog


        '表面（宛名)の印刷対応紙に応じた表示する印刷設定を追加
        Select Case layoutAtena.DirectionKbn
            Case DirectionType.Tate
                list.Add(LibCommon.Report.ReportPaperType.A4Tate)
                list.Add(LibCommon.Report.ReportPaperType.A5Yoko)
            Case DirectionType.Yoko
                list.Add(LibCommon.Report.ReportPaperType.A4Yoko)
                list.Add(LibCommon.Report.ReportPaperType.A5Tate)

        End Select

        rptDlg = New FrmPrintDialog()
        Try
            rptDlg.AddPaper(list.ToArray)
            rptDlg.ShowFileButton = False
            rptDlg.ShowPreviewButton = isPreview
            ' The record count and current position let the dialog offer a range; Output later
            ' walks PrintStartIndex through PrintEndIndex inclusive.
            rptDlg.PrintDataCount = _dsPrintData.Hed.Rows.Count()
            rptDlg.CurrentPrintDataIndex = Me._iCurrentPrintDataIndex

            ' Output runs while the dialog is open, once per OutputClick, so printing happens
            ' there and not after ShowDialog returns.
            AddHandler rptDlg.OutputClick, AddressOf Output
            ' Only Cancel yields False; any other result counts as printed.
            If rptDlg.ShowDialog(True, _isTestPrint, String.Empty) = DialogResult.Cancel Then
                Return False
            End If

        Finally
            If Not rptDlg Is Nothing Then
                rptDlg.Dispose()
            End If
        End Try

        Return True
    End Function

    Private Sub Output(ByVal e As OutputEventArgs)
        ' Postcards cannot be written to a file; the exception leaves Output before anything is
        ' rendered.
        If e.OutputKbn = OutputEventArgs.OutputType.File Then
            Throw New NotSupportedException("ハガキのファイル出力はサポートしていません。")
        End If

        '出力処理

        '差込印刷を実行した場合、
        '印刷終了後にAR帳票オブジェクト用に確保していた変数・インスタンスを解放する処理が稀に漏れことがある。
        'ので、印刷前に念のためGC.WaitForPendingFinalizersを実行する。
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
        System.GC.Collect()

        ' The paper kind decides the layout: A5 gives one face per page and A4 puts two records on
        ' each sheet. Any other kind renders nothing but still closes the dialog with OK.
        Select Case e.PrinterSettings.DefaultPageSettings.PaperSize.Kind
            Case Drawing.Printing.PaperKind.A5
                ' This blank report only carries the document. Its own page is cleared and
                ' replaced by pages cloned from the per-record reports.
                Dim printRpt As LibReport.RptBlank = New LibReport.RptBlank()
                Me.SetReportSetting(printRpt, e.PrinterSettings)
                printRpt.Document.Name = My.Application.Info.Title

                printRpt.Run()
                Dim currentPaper As Page = Nothing

                Try

                    ' Removes the page the blank report generated so that only face pages remain.
                    printRpt.Document.Pages.Clear()

                    Dim i As Integer = e.PrinterSettings.PrintStartIndex
                    While i <= e.PrinterSettings.PrintEndIndex
                        If _isTestPrint AndAlso i > e.PrinterSettings.PrintStartIndex Then
                            '試し印刷の場合は1枚のみ印刷
                            Exit While
                        End If

                        ' Counts the faces made for this record (1 or 2); SendPrinter checks this
                        ' count against the allowance.
                        Dim setcnt As Integer = 0
                        ' PrintKind Naiyo means content only, so the address face is skipped;
                        ' Atena means address only, so the content face below is skipped.
                        If e.PrinterSettings.PrintKind <> CsPrinterSettings.PrintKindType.Naiyo Then
                            setcnt += 1
                            '表面（宛名）
                            Dim rpt As DataDynamics.ActiveReports.ActiveReport = _
                                    Me.CreateReportInstance(_layoutAtena.RptNm, _layoutAtena, _layoutNaiyo, _dsPrintData, i)
                            Try
                                Me.SetReprtPaper(rpt, e.PrinterSettings)
                                rpt.Run()
                                ' Only the first page of the rendered report is kept, cloned
                                ' before the report is disposed.
                                printRpt.Document.Pages.Add(rpt.Document.Pages(0).Clone())
                            Finally
                                ' Pages are released before the document and the report; this runs
                                ' even when rendering throws.
                                rpt.Document.Pages.Clear()
                                rpt.Document.Pages.Dispose()
                                rpt.Document.Dispose()
                                rpt.Dispose()
                                rpt = Nothing
                            End Try
                        End If

                        If e.PrinterSettings.PrintKind <> CsPrinterSettings.PrintKindType.Atena Then
                            setcnt += 1
                            '裏面（内容)
                            If _layoutNaiyo.RptBunruiKbn = LibCommon.Constant.RptBunruiType.DM AndAlso Not currentPaper Is Nothing Then
                                'DMの場合、npc.Documentに前回追加したpageオブジェクトをそのまま追加する。
                                printRpt.Document.Pages.Add(currentPaper.Clone())
                            Else
                                ' Content is rendered for every non-DM record and for the first DM
                                ' record; the clone kept in currentPaper is reused for later DM
                                ' records.
                                Dim rpt As DataDynamics.ActiveReports.ActiveReport = _
                                        Me.CreateReportInstance(Me._layoutNaiyo.RptNm, _layoutAtena, _layoutNaiyo, _dsPrintData, i)
                                Try
                                Me.SetReprtPaper(rpt, e.PrinterSettings)
                                rpt.Run()
                                '生成した用紙を保持しておく。
                                currentPaper = rpt.Document.Pages(0).Clone()
                                printRpt.Document.Pages.Add(currentPaper)
                                Finally
                                    rpt.Document.Pages.Clear()
                                    rpt.Document.Pages.Dispose()
                                    rpt.Document.Dispose()
                                    rpt.Dispose()
                                    rpt = Nothing
                                End Try
                            End If

                        End If

                        ' i now points at the next record; the periodic collection below uses that
                        ' value.
                        i += 1

                        ' When printing, each record is sent as its own job and the carrier is
                        ' emptied. When previewing, pages pile up for the preview window shown
                        ' after the loop.
                        Select Case e.OutputKbn
                            Case OutputEventArgs.OutputType.Print
                                If _isBilling Then
                                    ' A False from SendPrinter or from the print call ends Output
                                    ' without setting DialogResult; the Finally still disposes
                                    ' everything.
                                    If Not Me.SendPrinter(printRpt, setcnt) Then Return
                                ElseIf Not printRpt.Document.Print(False, True, False) Then
                                    MsgBox.ShowExclamation(MsgText.Default.ErrPrint)
                                    Return
                                End If

                                 printRpt.Document.Pages.Clear()

                        End Select
                        ' Forces a full collection each time i reaches a multiple of 50 (for
                        ' example, after the record at index 49 i becomes 50), releasing report
                        ' instances during long runs.
                        If (i Mod 50 = 0) Then
                            System.GC.Collect()
                            System.GC.WaitForPendingFinalizers()
                            System.GC.Collect()
                        End If
                    End While

                    Select Case e.OutputKbn
                        Case OutputEventArgs.OutputType.Preview
                            ' Preview shows all collected pages; in Print mode the carrier is
                            ' already empty at this point.
                            Using frm As New LibReport.FrmPreview(printRpt)
                                frm.ShowDialog()
                            End Using
                    End Select

                Finally
                    ' Runs on every exit path, including the early Returns after a failed print.
                    printRpt.Document.Pages.Clear()
                    printRpt.Document.Pages.Dispose()
                    printRpt.Document.Dispose()
                    printRpt.Dispose()
                    printRpt = Nothing

                    ' currentPaper stays Nothing unless a content face was rendered.
                    If Not IsNothing(currentPaper) Then
                        currentPaper.Dispose()
                        currentPaper = Nothing
                    End If
                End Try

            Case Drawing.Printing.PaperKind.A4

                ' Two records share each A4 sheet. Each face is rendered into half the page and
                ' overlaid on one blank page per side: pageOmote for addresses and pageUrabe for
                ' contents.
                Dim prnRpt As LibReport.RptBlank = New LibReport.RptBlank()
                Me.SetReportSetting(prnRpt, e.PrinterSettings)
                prnRpt.Document.Name = My.Application.Info.Title
                prnRpt.Run()
                ' Both side pages are clones of the blank report's first page, so they start with
                ' its size and are emptied before each sheet.
                Dim pageOmote As Page = prnRpt.Document.Pages(0).Clone, pageUrabe As Page

                pageUrabe = prnRpt.Document.Pages(0).Clone()

                Try
                    prnRpt.Document.Pages.Clear()

                    ' Set once DM content has been drawn into both halves of pageUrabe; later
                    ' sheets then reuse that back page unchanged.
                    Dim dmFlg As Boolean = False
                    Dim i As Integer = e.PrinterSettings.PrintStartIndex
                    While i <= e.PrinterSettings.PrintEndIndex
                        ' Checked only at the top of a sheet, so a test print still fills both
                        ' halves of the first A4 sheet when the range holds two records.
                        If _isTestPrint AndAlso i > e.PrinterSettings.PrintStartIndex Then
                            '試し印刷の場合は1枚のみ印刷
                            Exit While
                        End If


                        Dim setcnt As Integer = 0
                        pageOmote.Clear()
                        ' For DM the back page keeps its content across sheets, so it is not
                        ' cleared.
                        If _layoutNaiyo.RptBunruiKbn <> LibCommon.Constant.RptBunruiType.DM Then
                            pageUrabe.Clear()
                        End If

                        ' iAru picks the half of the sheet: 0 is the top (left in landscape) and 1
                        ' the bottom (right).
                        For iAru As Integer = 0 To 1
                            If e.PrinterSettings.PrintKind <> CsPrinterSettings.PrintKindType.Naiyo Then
                                setcnt += 1
                                '表面（宛名）
                                Dim rpt As DataDynamics.ActiveReports.ActiveReport = _
                                        Me.CreateReportInstance(_layoutAtena.RptNm, _layoutAtena, _layoutNaiyo, _dsPrintData, i)
                                Try
                                ' Splitting into 2 parts and taking part iAru shifts the margins
                                ' so that this report draws only in its half.
                                Me.SetReportSetting(rpt, e.PrinterSettings, 2, iAru)
                                rpt.Run()
                                ' Overlay draws this record on top of what the page already holds,
                                ' so both records end up on the same page.
                                pageOmote.Overlay(rpt.Document.Pages(0).Clone())
                                Finally
                                    rpt.Document.Pages.Clear()
                                    rpt.Document.Pages.Dispose()
                                    rpt.Document.Dispose()
                                    rpt.Dispose()
                                    rpt = Nothing
                                End Try
                            End If

                            If e.PrinterSettings.PrintKind <> CsPrinterSettings.PrintKindType.Atena Then
                                setcnt += 1
                                '裏面（内容)
                                If _layoutNaiyo.RptBunruiKbn <> LibCommon.Constant.RptBunruiType.DM OrElse Not dmFlg Then
                                    Dim rpt As DataDynamics.ActiveReports.ActiveReport = _
                                            Me.CreateReportInstance(Me._layoutNaiyo.RptNm, _layoutAtena, _layoutNaiyo, _dsPrintData, i)
                                    Try
                                    Me.SetReportSetting(rpt, e.PrinterSettings, 2, iAru)
                                    rpt.Run()
                                    pageUrabe.Overlay(rpt.Document.Pages(0).Clone())
                                    Finally
                                        rpt.Document.Pages.Clear()
                                        rpt.Document.Pages.Dispose()
                                        rpt.Document.Dispose()
                                        rpt.Dispose()
                                        rpt = Nothing
                                    End Try
                                    ' Requiring iAru = 1 means both halves of the DM back page are
                                    ' filled before it is reused.
                                    If iAru = 1 Then
                                        dmFlg = True
                                    End If
                                End If
                            End If
                            ' Each half uses one record, so i moves by up to 2 per sheet. For
                            ' example, start 0 and end 2 give sheet one with records 0 and 1, and
                            ' sheet two with record 2 in the top half only.
                            i = i + 1
                            If (i > e.PrinterSettings.PrintEndIndex) Then
                                Exit For
                            End If
                        Next

                        ' Clones go into the carrier so the side pages can be cleared and reused
                        ' for the next sheet.
                        If e.PrinterSettings.PrintKind <> CsPrinterSettings.PrintKindType.Naiyo Then
                            prnRpt.Document.Pages.Add(pageOmote.Clone())
                        End If
                        If e.PrinterSettings.PrintKind <> CsPrinterSettings.PrintKindType.Atena Then
                            prnRpt.Document.Pages.Add(pageUrabe.Clone())
                        End If

                        ' Same output rule as the A5 branch: each sheet is its own print job, with
                        ' setcnt counting up to 4 faces, while preview collects sheets.
                        Select Case e.OutputKbn
                            Case OutputEventArgs.OutputType.Print
                                If _isBilling Then
                                    If Not Me.SendPrinter(prnRpt, setcnt) Then Return
                                ElseIf Not prnRpt.Document.Print(False, True, False) Then
                                    MsgBox.ShowExclamation(MsgText.Default.ErrPrint)
                                    Return
                                End If

                                prnRpt.Document.Pages.Clear()
                        End Select
                        If (i Mod 50 = 0) Then
                            System.GC.Collect()
                            System.GC.WaitForPendingFinalizers()
                            System.GC.Collect()
                        End If
                    End While

                    Select Case e.OutputKbn
                        Case OutputEventArgs.OutputType.Preview
                            Using frm As New LibReport.FrmPreview(prnRpt)
                                frm.ShowDialog()
                            End Using
                    End Select

                Finally
                    ' Side pages and the carrier are disposed on every exit path.
                    pageOmote.Dispose()
                    pageOmote = Nothing
                    pageUrabe.Dispose()
                    pageUrabe = Nothing
                    prnRpt.Document.Pages.Clear()
                    prnRpt.Document.Pages.Dispose()
                    prnRpt.Document.Dispose()
                    prnRpt.Dispose()
                    prnRpt = Nothing
                End Try
        End Select

        ' Marks the output as done on the dialog; the early Returns above skip this line.
        e.PrintDialog.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Looks for the report type first in the assembly that holds LibReport.RptBlank, and then in
    ''' the custom library if that lookup yields Nothing and a library name is set. Returns Nothing
    ''' if neither assembly has the type.
    ''' </summary>
    Private Function CreateReportInstance(ByVal rptNm As String, ByVal layoutAtena As LibCommon.HagakiDesign.AtenaItem, ByVal layoutNaiyo As LibCommon.HagakiDesign.NaiyoItem, ByVal dsPrintData As LibCommon.Report.DsReport, ByVal iDataIndex As Integer) As DataDynamics.ActiveReports.ActiveReport
        Dim rpt As DataDynamics.ActiveReports.ActiveReport = Nothing

        rpt = Me.CreateReportInstance(GetType(LibReport.RptBlank).Assembly.GetName.Name & ".dll", rptNm, layoutAtena, layoutNaiyo, dsPrintData, iDataIndex)

        If rpt Is Nothing Then
            If Not String.IsNullOrEmpty(Me._sCustomLibraryNm) Then
                rpt = Me.CreateReportInstance(Me._sCustomLibraryNm, rptNm, layoutAtena, layoutNaiyo, dsPrintData, iDataIndex)
            End If
        End If

        Return rpt
    End Function
    Private Function CreateReportInstance(ByVal sAsblNm As String, ByVal rptNm As String, ByVal layoutAtena As LibCommon.HagakiDesign.AtenaItem, ByVal layoutNaiyo As LibCommon.HagakiDesign.NaiyoItem, ByVal dsPrintData As LibCommon.Report.DsReport, ByVal iDataIndex As Integer) As DataDynamics.ActiveReports.ActiveReport
        ' The assembly path is resolved against the application folder, and LoadFrom throws if the
        ' file is missing.
        Dim filePath As String = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, sAsblNm)
        Dim asbl As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(filePath)
        Dim reportType As System.Type = Nothing
        ' The full type name is the assembly's simple name plus rptNm, so report classes must sit
        ' in a namespace that matches their assembly name.
        reportType = asbl.GetType(asbl.GetName().Name & "." & rptNm)
        If Not (reportType Is Nothing) Then
            ' Creates the report through its public parameterless constructor.
            Dim rpt As Object = reportType.InvokeMember(Nothing, Reflection.BindingFlags.CreateInstance, Nothing, Nothing, Nothing)
            ' DirectCast throws InvalidCastException if the type is not a HagakiReportBase.
            Dim myRpt As HagakiReportBase = DirectCast(rpt, HagakiReportBase)
            myRpt.ReportData = dsPrintData
            ' iDataIndex must be a valid row position in the Hed table; the report gets that row's
            ' KeyNo.
            myRpt.HedKeyNo = dsPrintData.Hed(iDataIndex).KeyNo
            myRpt.ReportSetting = Me._rptSetting
            myRpt.IsHikaePrint = Me._isHikaePrint
            myRpt.LayoutAtena = layoutAtena
            myRpt.LayoutNaiyo = layoutNaiyo
            ' These paper settings are only defaults; Output replaces them with the dialog's
            ' settings before each Run.
            Me.SetVertialPrinter(myRpt)
            Return myRpt
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' 印刷設定を縦設定にする。
    ''' </summary>
    ''' <remarks>用紙を指定するとPrinterOptionsの設定も初期化されるため、順番を考慮する必要がある。</remarks>
    Private Sub SetVertialPrinter(ByVal rpt As DataDynamics.ActiveReports.ActiveReport)
        ' The printer name is set before the paper kind, so the A5 paper set next is what remains.
        rpt.Document.Printer.PrinterName = ""
        rpt.PageSettings.PaperKind = Drawing.Printing.PaperKind.A5
    End Sub

    ''' <summary>
    ''' Confines a report to one of iMergeTotal equal strips by enlarging the margins on either
    ''' side. For portrait A4, PaperHeight is 11.69 in and two parts give 5.845: part 0 adds 0 to
    ''' Top and 5.845 to Bottom, and part 1 adds 5.845 to Top and 0 to Bottom. In landscape the same
    ''' PaperHeight-based step goes to Left and Right instead.
    ''' </summary>
    Private Overloads Sub SetReportSetting(ByVal rpt As DataDynamics.ActiveReports.ActiveReport, ByVal printerSetting As LibCommon.CsPrinterSettings, ByVal iMergeTotal As Integer, ByVal iMergeIdx As Integer)
        ' Paper and offset margins must be set first, because the split is added on top of them.
        SetReprtPaper(rpt, printerSetting)
        Dim divid As Single = rpt.PageSettings.PaperHeight / iMergeTotal
        If printerSetting.DefaultPageSettings.Landscape Then
            rpt.PageSettings.Margins.Left += divid * iMergeIdx
            rpt.PageSettings.Margins.Right += divid * (iMergeTotal - (iMergeIdx + 1))
        Else
            rpt.PageSettings.Margins.Top += divid * iMergeIdx
            rpt.PageSettings.Margins.Bottom += divid * (iMergeTotal - (iMergeIdx + 1))
        End If
    End Sub

    ''' <summary>
    ''' 印刷を実行する
    ''' </summary>
    ''' <param name="rpt"></param>
    ''' <param name="iPintPoint">印刷点数</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SendPrinter(ByVal rpt As DataDynamics.ActiveReports.ActiveReport, ByVal iPintPoint As Integer) As Boolean

        ' Webサービスから取得する対象（納品書、請求日付）の値を更新
        If Setting.User.Instance.Customer.CsRankKbn = WebService.CustomerRankType.SheetsBilling Then
            ' Only customers billed per sheet are checked, and their customer record is refreshed
            ' from the web service so that the allowance is current.
            Try
                Setting.User.Instance.Customer.RecreateById()
            Catch ex As Net.WebException
                'Webサービスにアクセスできません。
                MsgBox.ShowExclamation(MsgText.Default.WebAccessErr)
                Return False
            End Try
            ' For example, with CanPrnSuu 3 and iPintPoint 4 (two records, both faces), nothing is
            ' printed and False is returned.
            If Setting.User.Instance.Customer.CanPrnSuu < iPintPoint Then
                MsgBox.ShowExclamation(MsgText.Default.ErrPrintPoint0)
                Return False
            End If
        End If

        '印刷を実行する
        If Not rpt.Document.Print(False, True, False) Then
            ' A False return makes Output stop the whole run.
            MsgBox.ShowExclamation(MsgText.Default.ErrPrint)
            Return False
        End If

        ' Emptying the document lets the caller reuse it for the next record or sheet.
        rpt.Document.Pages.Clear()

        If Setting.User.Instance.Customer.CsRankKbn = WebService.CustomerRankType.SheetsBilling Then
            Try
            Catch ex As Net.WebException
                MsgBox.ShowExclamation(MsgText.Default.WebAccessErr)
                Return False
            End Try
        End If

        Return True

    End Function

End Class
End Namespace
