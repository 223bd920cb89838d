' Stand-in for Nicevision.NvControls (a third-party control library that no registry serves).
' Only what LibControl and the program's designers call: the Custom* base controls on the
' matching Windows Forms controls, IsEnterToNextControl (Enter moves the focus to the next
' control) and CustomTextBox.MaxByteLength (input limited to that many Shift-JIS bytes).

Namespace CustomInterface
    Public Interface IEnterToNextControl
        Property IsEnterToNextControl() As Boolean
    End Interface
End Namespace

''' <summary>Enter (Shift+Enter backwards) moves the focus to the next tab stop of the form.</summary>
Friend Module EnterToNext
    Friend Function HandleKeyDown(ByVal ctrl As Control, ByVal enabled As Boolean, ByVal e As KeyEventArgs) As Boolean
        If Not enabled OrElse e.KeyCode <> Keys.Enter OrElse ctrl.FindForm() Is Nothing Then Return False
        ctrl.FindForm().SelectNextControl(ctrl, e.Modifiers <> Keys.Shift, True, True, True)
        e.Handled = True
        Return True
    End Function

    Friend Sub HandleKeyPress(ByVal enabled As Boolean, ByVal e As KeyPressEventArgs)
        If enabled AndAlso e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub
End Module

Public Class CustomButton
    Inherits Button
End Class

Public Class CustomCheckBox
    Inherits CheckBox
    Implements CustomInterface.IEnterToNextControl
    Public Property IsEnterToNextControl() As Boolean Implements CustomInterface.IEnterToNextControl.IsEnterToNextControl
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        EnterToNext.HandleKeyDown(Me, IsEnterToNextControl, e)
        MyBase.OnKeyDown(e)
    End Sub
End Class

Public Class CustomRadioButton
    Inherits RadioButton
    Implements CustomInterface.IEnterToNextControl
    Public Property IsEnterToNextControl() As Boolean Implements CustomInterface.IEnterToNextControl.IsEnterToNextControl
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        EnterToNext.HandleKeyDown(Me, IsEnterToNextControl, e)
        MyBase.OnKeyDown(e)
    End Sub
End Class

Public Class CustomComboBox
    Inherits ComboBox
    Implements CustomInterface.IEnterToNextControl
    Public Property IsEnterToNextControl() As Boolean Implements CustomInterface.IEnterToNextControl.IsEnterToNextControl
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        EnterToNext.HandleKeyDown(Me, IsEnterToNextControl, e)
        MyBase.OnKeyDown(e)
    End Sub
    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        EnterToNext.HandleKeyPress(IsEnterToNextControl, e)
        MyBase.OnKeyPress(e)
    End Sub
End Class

Public Class CustomDateTimePicker
    Inherits DateTimePicker
    Implements CustomInterface.IEnterToNextControl
    Public Property IsEnterToNextControl() As Boolean Implements CustomInterface.IEnterToNextControl.IsEnterToNextControl
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        EnterToNext.HandleKeyDown(Me, IsEnterToNextControl, e)
        MyBase.OnKeyDown(e)
    End Sub
End Class

Public Class CustomNumericUpDown
    Inherits NumericUpDown
    Implements CustomInterface.IEnterToNextControl
    Public Property IsEnterToNextControl() As Boolean Implements CustomInterface.IEnterToNextControl.IsEnterToNextControl
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        EnterToNext.HandleKeyDown(Me, IsEnterToNextControl, e)
        MyBase.OnKeyDown(e)
    End Sub
    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        EnterToNext.HandleKeyPress(IsEnterToNextControl, e)
        MyBase.OnKeyPress(e)
    End Sub
End Class

Public Class CustomTextBox
    Inherits TextBox
    Implements CustomInterface.IEnterToNextControl
    Private Shared ReadOnly ShiftJis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    Public Property IsEnterToNextControl() As Boolean Implements CustomInterface.IEnterToNextControl.IsEnterToNextControl
    ''' <summary>Most Shift-JIS bytes the text may hold; 0 = no limit.</summary>
    Public Property MaxByteLength() As Integer

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If Not Me.Multiline Then EnterToNext.HandleKeyDown(Me, IsEnterToNextControl, e)
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Me.Multiline Then EnterToNext.HandleKeyPress(IsEnterToNextControl, e)
        If Not e.Handled AndAlso MaxByteLength > 0 AndAlso Not Char.IsControl(e.KeyChar) Then
            Dim rest As String = Me.Text.Remove(Me.SelectionStart, Me.SelectionLength)
            If ShiftJis.GetByteCount(rest & e.KeyChar) > MaxByteLength Then e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        ' Pasted or assigned text is cut back to the byte limit, whole characters only.
        If MaxByteLength > 0 AndAlso ShiftJis.GetByteCount(Me.Text) > MaxByteLength Then
            Dim s As String = Me.Text
            Do While ShiftJis.GetByteCount(s) > MaxByteLength
                s = s.Substring(0, s.Length - 1)
            Loop
            Me.Text = s
            Return
        End If
        MyBase.OnTextChanged(e)
    End Sub
End Class

Public Class CustomNumericTextBox
    Inherits CustomTextBox
End Class
