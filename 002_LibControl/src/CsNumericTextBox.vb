''' <summary>
''' Text box that records its text on entry and selects all of it, so IsValueChanged can report
''' edits. Its read-only state drives the back colour, and the shadowed ImeMode accepts only
''' Disable.
''' </summary>
Public Class CsNumericTextBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared DefaultFont As New Font("ＭＳ ゴシック", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
    ''' <summary>
    ''' A shared field, so changing it affects every instance the next time its read-only state
    ''' changes.
    ''' </summary>
    Public Shared ReadOnlyBackColor As Color = System.Drawing.Color.LightBlue
    Private _BeforeEditValue As String = Nothing  'フォーカスを取得した時の値 

    Public ReadOnly Property IsValueChanged() As Boolean
        Get
            Dim value As Boolean = False
            ' False before the first entry; True whenever the text differs from the text seen on
            ' entry.
            If _BeforeEditValue IsNot Nothing AndAlso _BeforeEditValue.Equals(MyBase.Text) = False Then value = True
            Return value
        End Get
    End Property

    Public Shadows Property ImeMode() As ImeMode
        Get
            Return MyBase.ImeMode
        End Get
        Set(ByVal value As ImeMode)
            ' Any mode other than Disable throws ArgumentException. A base-typed reference
            ' bypasses this check because the property is shadowed.
            If value = Windows.Forms.ImeMode.Disable Then
                MyBase.ImeMode = value
            Else
                Throw New ArgumentException("Windows.Forms.ImeMode.Disable以外を設定することはできません。")
            End If
        End Set
    End Property

    Public Overrides Property Font() As System.Drawing.Font
        Get
            If MyBase.Font IsNot Nothing Then
                Return MyBase.Font
            End If

            If Me.Parent IsNot Nothing Then
                Return Me.Parent.Font
            End If

            ' The shared default is used only when neither the control nor a parent supplies a
            ' font.
            Return CsNumericTextBox.DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    Public Function ShouldSerializeFont() As Boolean
        Return Not CsNumericTextBox.DefaultFont.Equals(MyBase.Font)
    End Function

    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub

    Protected Overrides Sub OnReadOnlyChanged(ByVal e As System.EventArgs)
        ' The base runs first. After that, each read-only change replaces any custom BackColor
        ' with light blue or the window colour.
        MyBase.OnReadOnlyChanged(e)
        If MyBase.ReadOnly Then
            MyBase.BackColor = ReadOnlyBackColor
        Else
            MyBase.BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        _BeforeEditValue = MyBase.Text
        ' Selecting everything on entry lets typing replace the whole number.
        MyBase.SelectAll()
        MyBase.OnEnter(e)
    End Sub
End Class
