' Link label with the same parent-or-default font fallback as the other controls. It keeps its own
' TabStop value, defaulting to False, and re-applies it to the base whenever the window handle is
' created. This makes the stored value, not the base's own setting, win after handle creation.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing

Public Class CsLinkLabel
    Inherits System.Windows.Forms.LinkLabel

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

            Return CsLinkLabel.DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    Public Function ShouldSerializeFont() As Boolean
        Return Not CsLinkLabel.DefaultFont.Equals(MyBase.Font)
    End Function

    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub

    ''' <summary>
    ''' The backing value that the control's tab stop is forced to; False unless it is set
    ''' explicitly.
    ''' </summary>
    Private _TabStop As Boolean = False

    <Category("動作")> _
    <Browsable(True)> _
    <DefaultValue(False)> _
    <EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Shadows Property TabStop() As Boolean
        Get
            Return _TabStop
        End Get
        Set(ByVal value As Boolean)
            _TabStop = value
            ' Pushing the value straight to the base keeps both in step while the handle exists.
            MyBase.TabStop = _TabStop
        End Set
    End Property

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        MyBase.OnHandleCreated(e)
        ' Applied after the base handler runs, so any tab stop the base set during handle creation
        ' is overwritten with the stored value.
        MyBase.TabStop = _TabStop
    End Sub

End Class
