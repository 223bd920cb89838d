' Stands in for DataDynamics ActiveReports 6 (DataDynamics.ActiveReports): the layout engine behind
' ActiveReport.Run(). Report header, page header, group headers, one detail per record, group
' footers, report footer and page footer are stacked by their heights inside the margins; a section
' that no longer fits starts a new page.
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    Friend Class ReportLayout
        ''' <summary>A cross-section line/box begun on the page and waiting for its end.</summary>
        Private Class OpenSpan
            Public Control As CrossSectionLine
            Public Owner As Section
            Public Top As Single
        End Class

        Private ReadOnly _report As ActiveReport
        Private ReadOnly _reportHeader, _pageHeader, _detail, _pageFooter, _reportFooter As Section
        Private ReadOnly _groupHeaders As New List(Of GroupHeader)
        Private ReadOnly _groupFooters As New List(Of GroupFooter)
        Private ReadOnly _open As New List(Of OpenSpan)
        Private _page As Page
        Private _y As Single
        Private _bodyOnPage As Boolean
        Private _groupsOpen As Boolean
        Private _width, _height As Single

        Public Sub New(ByVal report As ActiveReport)
            _report = report
            For i As Integer = 0 To report.Sections.Count - 1
                Dim s As Section = report.Sections(i)
                If TypeOf s Is ReportHeader Then
                    _reportHeader = s
                ElseIf TypeOf s Is PageHeader Then
                    _pageHeader = s
                ElseIf TypeOf s Is Detail Then
                    _detail = s
                ElseIf TypeOf s Is PageFooter Then
                    _pageFooter = s
                ElseIf TypeOf s Is ReportFooter Then
                    _reportFooter = s
                ElseIf TypeOf s Is GroupHeader Then
                    _groupHeaders.Add(DirectCast(s, GroupHeader))
                ElseIf TypeOf s Is GroupFooter Then
                    _groupFooters.Add(DirectCast(s, GroupFooter))
                End If
            Next
            Dim ps As PageSettings = report.PageSettings
            Dim landscape As Boolean = ps.Orientation = PageOrientation.Landscape
            _width = If(landscape, ps.PaperHeight, ps.PaperWidth)
            _height = If(landscape, ps.PaperWidth, ps.PaperHeight)
        End Sub

        Private ReadOnly Property Margins As Margins
            Get
                Return _report.PageSettings.Margins
            End Get
        End Property

        Public Sub Run()
            StartPage()
            If _reportHeader IsNot Nothing Then PlaceBody(_reportHeader)
            ' The first fetch starts with EOF False, later ones with EOF True: a handler that does
            ' not touch EOF gives exactly one record.
            Dim first As Boolean = True
            Do
                Dim e As New ActiveReport.FetchEventArgs With {.EOF = Not first}
                first = False
                _report.OnFetchData(e)
                If e.EOF Then Exit Do
                If Not _groupsOpen Then
                    _groupsOpen = True
                    For Each gh As GroupHeader In _groupHeaders
                        PlaceBody(gh)
                    Next
                End If
                If _detail IsNot Nothing Then PlaceBody(_detail)
            Loop
            If _groupsOpen Then
                For Each gf As GroupFooter In _groupFooters
                    PlaceBody(gf)
                Next
                _groupsOpen = False
            End If
            If _reportFooter IsNot Nothing Then PlaceBody(_reportFooter)
            EndPage()
        End Sub

        Private Sub StartPage()
            Dim landscape As Boolean = _report.PageSettings.Orientation = PageOrientation.Landscape
            _page = New Page(_width, _height, landscape)
            _report.Document.Pages.Add(_page)
            _report.OnPageStart()
            _y = Margins.Top
            _bodyOnPage = False
            If _pageHeader IsNot Nothing Then Place(_pageHeader, _y)
            If _groupsOpen Then
                For Each gh As GroupHeader In _groupHeaders
                    If gh.RepeatStyle = RepeatStyle.OnPageIncludeNoDetail Then Place(gh, _y)
                Next
            End If
        End Sub

        Private Sub EndPage()
            ' Spans of the group headers stop where the body stops.
            For Each span As OpenSpan In _open.FindAll(Function(s) s.Owner IsNot _pageHeader)
                Close(span, _y)
            Next
            If _pageFooter IsNot Nothing AndAlso _pageFooter.Visible Then
                _pageFooter.OnFormat()
                Place(_pageFooter, _height - Margins.Bottom - _pageFooter.Height)
            End If
            For Each span As OpenSpan In _open.ToArray()
                Close(span, _y)
            Next
        End Sub

        ''' <summary>Places a section of the body, on a new page when it no longer fits.</summary>
        Private Sub PlaceBody(ByVal section As Section)
            If Not section.Visible Then Return
            section.OnFormat()
            If Not section.Visible Then Return
            Dim limit As Single = _height - Margins.Bottom
            If _pageFooter IsNot Nothing AndAlso _pageFooter.Visible Then limit -= _pageFooter.Height
            If _bodyOnPage AndAlso _y + section.Height > limit + 0.0001! Then
                EndPage()
                StartPage()
            End If
            PlaceAt(section, _y)
            _bodyOnPage = True
        End Sub

        ''' <summary>Page header, page footer and repeated group headers: Format, then placed at top.</summary>
        Private Sub Place(ByVal section As Section, ByVal top As Single)
            If Not section.Visible Then Return
            If Not TypeOf section Is PageFooter Then section.OnFormat()
            If Not section.Visible Then Return
            PlaceAt(section, top)
        End Sub

        Private Sub PlaceAt(ByVal section As Section, ByVal top As Single)
            section.OnBeforePrint()
            ' A footer ends the spans its header began.
            Dim header As Section = HeaderOf(section)
            If header IsNot Nothing Then
                For Each span As OpenSpan In _open.FindAll(Function(s) s.Owner Is header)
                    Close(span, top + span.Control.Bottom)
                Next
            End If
            For i As Integer = 0 To section.Controls.Count - 1
                Dim c As ARControl = section.Controls(i)
                If Not c.Visible Then Continue For
                If TypeOf c Is CrossSectionLine Then
                    _open.Add(New OpenSpan With {.Control = DirectCast(c, CrossSectionLine), .Owner = section, .Top = top + c.Top})
                Else
                    c.Render(_page, Margins.Left, top, _report)
                End If
            Next
            _y = top + section.Height
        End Sub

        Private Sub Close(ByVal span As OpenSpan, ByVal bottom As Single)
            span.Control.RenderSpan(_page, Margins.Left, span.Top, bottom)
            _open.Remove(span)
        End Sub

        ''' <summary>The header whose spans this footer ends (group footers nest their headers).</summary>
        Private Function HeaderOf(ByVal footer As Section) As Section
            If footer Is _pageFooter Then Return _pageHeader
            Dim i As Integer = _groupFooters.IndexOf(TryCast(footer, GroupFooter))
            If i < 0 Then Return Nothing
            Dim k As Integer = _groupHeaders.Count - 1 - i
            Return If(k >= 0, _groupHeaders(k), Nothing)
        End Function
    End Class

End Namespace
