''' <summary>
''' Label that takes its own font, else the parent's font, else the shared default.
''' </summary>
Public Class CsLabel
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared DefaultFont As New Font("ＭＳ ゴシック", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))

    Public Overrides Property Font() As System.Drawing.Font
        Get
            If MyBase.Font IsNot Nothing Then
                Return MyBase.Font
            End If

            If Me.Parent IsNot Nothing Then
                Return Me.Parent.Font
            End If

            Return CsLabel.DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    ''' <summary>
    ''' The font is serialized only when the stored font differs from the default.
    ''' </summary>
    Public Function ShouldSerializeFont() As Boolean
        Return Not CsLabel.DefaultFont.Equals(MyBase.Font)
    End Function

    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub

End Class
