' Stands in for DataDynamics ActiveReports 6 (DataDynamics.ActiveReports.Viewer): a control that
' shows the current page of its Document, scaled by ReportViewer.Zoom.
Namespace DataDynamics.ActiveReports.Viewer

    Public Class Viewer
        Inherits UserControl

        Private _document As Document.Document

        Public Sub New()
            ReportViewer = New ReportViewer(Me)
            DoubleBuffered = True
            AutoScroll = True
            BackColor = SystemColors.ControlDark
        End Sub

        Public ReadOnly Property ReportViewer As ReportViewer
        Public ReadOnly Property TableOfContents As New TableOfContents
        ''' <summary>
        ''' Visible is only stored here and no toolbar is drawn, whereas the ActiveReports viewer
        ''' shows a toolbar above its pages.
        ''' </summary>
        Public ReadOnly Property Toolbar As New Toolbar
        Public Property TabTitleLength As Integer

        Public Property Document As Document.Document
            Get
                Return _document
            End Get
            Set(ByVal value As Document.Document)
                _document = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The page shown, or Nothing.</summary>
        Private Function CurrentPage() As Document.Page
            If _document Is Nothing OrElse ReportViewer.CurrentPage < 0 OrElse ReportViewer.CurrentPage >= _document.Pages.Count Then Return Nothing
            Return _document.Pages(ReportViewer.CurrentPage)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim page As Document.Page = CurrentPage()
            If page Is Nothing Then Return
            Dim g As Graphics = e.Graphics
            Dim w As Single = page.Width * g.DpiX * ReportViewer.Zoom, h As Single = page.Height * g.DpiY * ReportViewer.Zoom
            AutoScrollMinSize = New Size(CInt(w) + 20, CInt(h) + 20)
            Dim target As New RectangleF(AutoScrollPosition.X + 10, AutoScrollPosition.Y + 10, w, h)
            g.FillRectangle(Brushes.White, target)
            page.Draw(g, target)
        End Sub
    End Class

    ''' <summary>What the viewer shows: the page index and the zoom (1 = 100%).</summary>
    Public Class ReportViewer
        Private ReadOnly _owner As Viewer
        Private _currentPage As Integer
        Private _zoom As Single = 1.0!

        Friend Sub New(ByVal owner As Viewer)
            _owner = owner
        End Sub

        Public Property CurrentPage As Integer
            Get
                Return _currentPage
            End Get
            Set(ByVal value As Integer)
                _currentPage = value
                _owner.Invalidate()
            End Set
        End Property

        Public Property Zoom As Single
            Get
                Return _zoom
            End Get
            Set(ByVal value As Single)
                _zoom = value
                _owner.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' These settings are only stored: OnPaint draws the single CurrentPage whatever ViewType
        ''' or MultiplePageCols hold, whereas ActiveReports lays out several pages in Multipage
        ''' view.
        ''' </summary>
        Public Property DisplayUnits As DisplayUnits
        Public Property MultiplePageCols As Integer
        Public Property MultiplePageRows As Integer
        Public Property RulerVisible As Boolean
        Public Property ViewType As ViewType
    End Class

    Public Class TableOfContents
        Public Property Text As String
        Public Property Width As Integer
    End Class

    Public Class Toolbar
        Public Property Font As Font
        Public Property Visible As Boolean = True
    End Class

    Public Enum ViewType
        Normal
        Multipage
        Continuous
    End Enum

    Public Enum DisplayUnits
        Classic
        Metric
    End Enum

End Namespace
