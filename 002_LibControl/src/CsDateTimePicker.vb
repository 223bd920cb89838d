' Date-time picker with parent-or-default font fallback whose default is smaller than the other
' controls' default. Each time it gains focus it records its text for IsValueChanged. On entry,
' and when the calendar closes, it queues a Right and then a Left keystroke, which ends on the
' same field.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing

Public Class CsDateTimePicker

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared DefaultFont As New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
    Private _BeforeEditValue As String = Nothing  'フォーカスを取得した時の値 

    Public ReadOnly Property IsValueChanged() As Boolean
        Get
            Dim value As Boolean = False
            ' Compares text, so any change in the displayed date or time after entry counts; it
            ' stays False before the first entry.
            If _BeforeEditValue IsNot Nothing AndAlso _BeforeEditValue.Equals(MyBase.Text) = False Then value = True
            Return value
        End Get
    End Property

    Public Overrides Property Font() As System.Drawing.Font
        Get
            If MyBase.Font IsNot Nothing Then
                Return MyBase.Font
            End If

            If Me.Parent IsNot Nothing Then
                Return Me.Parent.Font
            End If

            Return CsDateTimePicker.DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    Public Function ShouldSerializeFont() As Boolean
        Return Not CsDateTimePicker.DefaultFont.Equals(MyBase.Font)
    End Function

    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        _BeforeEditValue = MyBase.Text
        ' SendKeys goes to whichever window is active when the keys are processed; Right and then
        ' Left returns to the starting field.
        SendKeys.Send("{RIGHT}")
        SendKeys.Send("{LEFT}")
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        ' If the picker still holds focus while leaving, the form's ActiveControl is reassigned to
        ' its current value before the base Leave runs.
        If Me.Focused Then
            Me.FindForm().ActiveControl = Me.FindForm().ActiveControl
        End If
        MyBase.OnLeave(e)
    End Sub

    Protected Overrides Sub OnCloseUp(ByVal eventargs As System.EventArgs)
        ' Same keystroke pair as on entry, sent after the dropdown calendar closes.
        SendKeys.Send("{RIGHT}")
        SendKeys.Send("{LEFT}")
        MyBase.OnCloseUp(eventargs)
    End Sub

End Class
