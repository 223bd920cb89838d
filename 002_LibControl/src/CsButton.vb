''' <summary>
''' Resolves the button's font in order: its own font, then the parent's font, then the shared
''' default. The designer writes the font out only when it differs from that default.
''' </summary>
Public Class CsButton
    Public Shared DefaultFont As New Font("ＭＳ ゴシック", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
    Public Overrides Property Font() As System.Drawing.Font
        Get
            If MyBase.Font IsNot Nothing Then
                Return MyBase.Font
            End If

            If Me.Parent IsNot Nothing Then
                Return Me.Parent.Font
            End If

            Return CsButton.DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    Public Function ShouldSerializeFont() As Boolean
        Return Not CsButton.DefaultFont.Equals(MyBase.Font)
    End Function

    ''' <summary>
    ''' Assigning Nothing clears the stored font, so the getter falls back again.
    ''' </summary>
    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub
End Class
