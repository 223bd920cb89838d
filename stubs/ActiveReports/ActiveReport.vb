' Stands in for DataDynamics ActiveReports 6 (DataDynamics.ActiveReports): the report class, its
' fields, sections and page settings. Run() raises the report's events and lays its sections onto
' the pages of Document (see ReportLayout.vb).
Imports System.ComponentModel

Namespace DataDynamics.ActiveReports

    Public Class ActiveReport
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>FetchData arguments: EOF = True ends the data.</summary>
        Public Class FetchEventArgs
            Inherits EventArgs
            Public Property EOF As Boolean
        End Class

        Public Delegate Sub FetchEventHandler(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event PageStart As EventHandler

        Public ReadOnly Property Sections As New Sections
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property PageSettings As New PageSettings
        Public ReadOnly Property StyleSheet As New DDCssLib.StyleSheet
        Public ReadOnly Property Document As New Global.DataDynamics.ActiveReports.Document.Document("ARNet Document")
        Public Property MasterReport As Boolean
        ''' <summary>Width of the report body in inches.</summary>
        Public Property PrintWidth As Single

        Private _pageNumber As Integer

        ''' <summary>1-based number of the page being laid out.</summary>
        Public ReadOnly Property PageNumber As Integer
            Get
                Return _pageNumber
            End Get
        End Property

        Public Function CmToInch(ByVal cm As Single) As Single
            Return cm / 2.54!
        End Function

        ''' <summary>
        ''' ReportStart, DataInitialize, then FetchData per record while laying the sections out onto
        ''' new pages of Document.
        ''' </summary>
        Public Sub Run()
            Document.Pages.Clear()
            _pageNumber = 0
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
            Dim layout As New ReportLayout(Me)
            layout.Run()
        End Sub

        Friend Sub OnFetchData(ByVal e As FetchEventArgs)
            RaiseEvent FetchData(Me, e)
        End Sub

        Friend Sub OnPageStart()
            _pageNumber += 1
            RaiseEvent PageStart(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The report's sections in the order they were added.</summary>
    Public Class Sections
        Private ReadOnly _list As New List(Of Section)

        Public Sub Add(ByVal section As Section)
            _list.Add(section)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return _list(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Unbound fields by name. A name is created on first use, and Add keeps an existing field's
    ''' value (the reports set some values in ReportStart, before DataInitialize adds the names).
    ''' </summary>
    Public Class FieldCollection
        Private ReadOnly _fields As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)

        Public Function Add(ByVal name As String) As Field
            Return Item(name)
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Field
            Get
                Dim f As Field = Nothing
                If Not _fields.TryGetValue(name, f) Then
                    f = New Field
                    _fields.Add(name, f)
                End If
                Return f
            End Get
        End Property

        Public Function Contains(ByVal name As String) As Boolean
            Return _fields.ContainsKey(name)
        End Function
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

    ''' <summary>
    ''' Paper size in inches as the paper lies in portrait; Landscape turns it, so the page is
    ''' PaperHeight wide and PaperWidth tall.
    ''' </summary>
    Public Class PageSettings
        Public Property DefaultPaperSize As Boolean
        Public ReadOnly Property Margins As New Margins
        Public Property Orientation As Document.PageOrientation = Document.PageOrientation.Portrait
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.A4
        Public Property PaperName As String
        Public Property PaperWidth As Single = 8.5!
        Public Property PaperHeight As Single = 11.0!
    End Class

    ''' <summary>Page margins in inches.</summary>
    Public Class Margins
        Public Property Top As Single = 1.0!
        Public Property Bottom As Single = 1.0!
        Public Property Left As Single = 1.0!
        Public Property Right As Single = 1.0!
    End Class

End Namespace
