' Layout entry read by AtenaList. It adds to the LayoutItemBase fields two flags telling whether a
' company stamp image and a confidential image are included.
Namespace HagakiDesign
    ''' <summary>
    ''' Atena項目
    ''' </summary>
    <Serializable()> _
    Public Class AtenaItem
        Inherits LayoutItemBase

        ''' <summary>
        ''' No public constructor is provided, so code outside the class cannot create instances
        ''' with New.
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        ''' <summary>自社印画像有無</summary>
        Private _IsImageJisha As Boolean
        ''' <summary>自社印画像有無</summary>
        Public Property IsImageJisha() As Boolean
            Get
                Return Me._IsImageJisha
            End Get
            Set(ByVal Value As Boolean)
                Me._IsImageJisha = Value
            End Set
        End Property

        ''' <summary>社外秘画像有無</summary>
        Private _IsImageSecret As Boolean
        ''' <summary>社外秘画像有無</summary>
        Public Property IsImageSecret() As Boolean
            Get
                Return Me._IsImageSecret
            End Get
            Set(ByVal Value As Boolean)
                Me._IsImageSecret = Value
            End Set
        End Property
    End Class
End Namespace
