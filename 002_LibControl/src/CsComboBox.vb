''' <summary>
''' Combo box with parent-or-default font fallback that records its text each time it gains focus.
''' IsValueChanged compares that text with the current text, and each entry restores the IME mode
''' the control had when it was first entered and then selects all text.
''' </summary>
Public Class CsComboBox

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

            Return CsComboBox.DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    ''' <summary>
    ''' Keeps the default font out of the designer-generated code.
    ''' </summary>
    Public Function ShouldSerializeFont() As Boolean
        Return Not CsComboBox.DefaultFont.Equals(MyBase.Font)
    End Function

    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub

    Private _BeforeEditValue As String = Nothing  'フォーカスを取得した時の値 

    Public ReadOnly Property IsValueChanged() As Boolean
        Get
            Dim value As Boolean = False
            ' False until the control has been entered once. Example: entered with "A", edited to
            ' "B", gives True; edited back to "A" gives False.
            If _BeforeEditValue IsNot Nothing AndAlso _BeforeEditValue.Equals(MyBase.Text) = False Then value = True
            Return value
        End Get
    End Property

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        ' A Static local in an instance method lives per instance, so it holds the IME mode from
        ' the first entry, and every later entry puts that mode back.
        Static initialImeMode As System.Windows.Forms.ImeMode = MyBase.ImeMode
        MyBase.ImeMode = initialImeMode

        _BeforeEditValue = MyBase.Text
        MyBase.SelectAll()
        MyBase.OnEnter(e)
    End Sub

End Class
