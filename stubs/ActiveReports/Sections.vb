' Stands in for DataDynamics ActiveReports 6 (DataDynamics.ActiveReports): the report sections.
Namespace DataDynamics.ActiveReports

    ''' <summary>A band of the report, Height inches tall, holding controls placed inside it.</summary>
    Public MustInherit Class Section
        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler

        Public ReadOnly Property Controls As New ControlCollection
        Public Property Name As String
        Public Property Height As Single
        Public Property Visible As Boolean = True
        ' Kept and ignored by the layout.
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property KeepTogether As Boolean

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
        Public Property RepeatToFill As Boolean
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class ReportHeader
        Inherits Section
    End Class

    Public Class ReportFooter
        Inherits Section
    End Class

    Public Class GroupHeader
        Inherits Section
        ''' <summary>OnPageIncludeNoDetail prints the header again at the top of each new page.</summary>
        Public Property RepeatStyle As RepeatStyle
        Public Property NewPage As NewPage
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

    ''' <summary>
    ''' Only AddRange, Count and the index are here, whereas the ActiveReports collection also adds
    ''' and removes single controls.
    ''' </summary>
    Public Class ControlCollection
        Private ReadOnly _list As New List(Of ARControl)

        Public Sub AddRange(ByVal controls As ARControl())
            _list.AddRange(controls)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ARControl
            Get
                Return _list(index)
            End Get
        End Property
    End Class

    Public Enum RepeatStyle
        None
        OnPageIncludeNoDetail
    End Enum

    Public Enum NewPage
        None
        Before
    End Enum

End Namespace
