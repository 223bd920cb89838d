Imports System.Reflection
Imports LibControl

''' <summary>
''' The rules of LibControl's own controls. Controls that need focus sit on a shown form
''' (Xvfb); Enter is raised by moving the form's active control, as a click or Tab does.
''' </summary>
Public Class LibControlTests

    ''' <summary>Numeric inputs accept only ImeMode.Disable; every other mode is refused.</summary>
    <Theory>
    <InlineData("CsNumericTextBox", ImeMode.Disable, True)>
    <InlineData("CsNumericTextBox", ImeMode.Hiragana, False)>
    <InlineData("CsNumericTextBox", ImeMode.NoControl, False)>
    <InlineData("CsNumericUpDown", ImeMode.Disable, True)>
    <InlineData("CsNumericUpDown", ImeMode.Off, False)>
    <InlineData("CsNumericUpDown", ImeMode.Inherit, False)>
    Public Sub NumericInputsAcceptOnlyImeDisable(ByVal kind As String, ByVal mode As ImeMode, ByVal accepted As Boolean)
        Dim setMode As Action
        Dim getMode As Func(Of ImeMode)
        If kind = "CsNumericTextBox" Then
            Dim t As New CsNumericTextBox()
            setMode = Sub() t.ImeMode = mode
            getMode = Function() t.ImeMode
        Else
            Dim n As New CsNumericUpDown()
            setMode = Sub() n.ImeMode = mode
            getMode = Function() n.ImeMode
        End If

        If accepted Then
            setMode()
            Assert.Equal(mode, getMode())
        Else
            Dim before As ImeMode = getMode()
            Assert.Throws(Of ArgumentException)(setMode)
            Assert.Equal(before, getMode())
        End If
    End Sub

    ''' <summary>
    ''' IsValueChanged compares the text with the text it had on the last Enter: False before any
    ''' Enter, True once edited after Enter, False again after the next Enter.
    ''' </summary>
    <Theory>
    <InlineData("CsNumericTextBox")>
    <InlineData("CsComboBox")>
    Public Sub IsValueChangedComparesWithTextAtEnter(ByVal kind As String)
        Using f As New Form()
            Dim ctl As Control
            If kind = "CsNumericTextBox" Then
                ctl = New CsNumericTextBox()
            Else
                ctl = New CsComboBox()
            End If
            Dim other As New TextBox()
            f.Controls.Add(other)
            f.Controls.Add(ctl)
            ctl.Text = "100"
            Dim changed As Func(Of Boolean) = Function() CBool(ctl.GetType().GetProperty("IsValueChanged").GetValue(ctl, Nothing))
            f.Show()
            f.ActiveControl = other

            ctl.Text = "150"
            Assert.False(changed())            ' no Enter yet

            f.ActiveControl = ctl              ' Enter: "150" is the value before editing
            Assert.False(changed())
            ctl.Text = "200"
            Assert.True(changed())
            ctl.Text = "150"
            Assert.False(changed())            ' back to the value at Enter

            ctl.Text = "300"
            f.ActiveControl = other
            f.ActiveControl = ctl              ' a new Enter takes "300" as the base
            Assert.False(changed())
        End Using
    End Sub

    ''' <summary>
    ''' Turning ReadOnly on paints the shared ReadOnlyBackColor; turning it off paints the window
    ''' colour, whatever BackColor was set by hand before.
    ''' </summary>
    <Theory>
    <InlineData("CsTextBox")>
    <InlineData("CsNumericTextBox")>
    Public Sub ReadOnlyTogglesBackColor(ByVal kind As String)
        Dim t As TextBox
        Dim readOnlyColor As Color
        If kind = "CsTextBox" Then
            t = New CsTextBox()
            readOnlyColor = CsTextBox.ReadOnlyBackColor
        Else
            t = New CsNumericTextBox()
            readOnlyColor = CsNumericTextBox.ReadOnlyBackColor
        End If
        t.BackColor = Color.Pink

        t.ReadOnly = True
        Assert.Equal(readOnlyColor, t.BackColor)
        t.ReadOnly = False
        Assert.Equal(SystemColors.Window, t.BackColor)
    End Sub

    ''' <summary>
    ''' A text box or combo box takes back, on each Enter, the IME mode it had on its first Enter.
    ''' </summary>
    <Theory>
    <InlineData("CsTextBox")>
    <InlineData("CsComboBox")>
    Public Sub EnterRestoresImeModeOfFirstEnter(ByVal kind As String)
        Using f As New Form()
            Dim ctl As Control
            If kind = "CsTextBox" Then
                ctl = New CsTextBox()
            Else
                ctl = New CsComboBox()
            End If
            Dim other As New TextBox()
            f.Controls.Add(other)
            f.Controls.Add(ctl)
            ctl.ImeMode = ImeMode.Hiragana
            f.Show()
            f.ActiveControl = other
            f.ActiveControl = ctl              ' first Enter keeps Hiragana
            f.ActiveControl = other

            ctl.ImeMode = ImeMode.Off
            f.ActiveControl = ctl
            Assert.Equal(ImeMode.Hiragana, ctl.ImeMode)
        End Using
    End Sub

    ''' <summary>
    ''' CsColorComboBox with IsEnterToNextControl: Enter moves to the next tab stop, Shift+Enter to
    ''' the previous one, and the Enter key press is swallowed. Without it, focus stays.
    ''' </summary>
    <Theory>
    <InlineData(True, Keys.None, "after")>
    <InlineData(True, Keys.Shift, "before")>
    <InlineData(True, Keys.Control, "after")>
    <InlineData(False, Keys.None, "combo")>
    Public Sub ColorComboEnterMovesFocus(ByVal enterToNext As Boolean, ByVal modifiers As Keys, ByVal expected As String)
        Using f As New Form()
            Dim before As New TextBox() With {.Name = "before", .TabIndex = 0}
            Dim combo As New CsColorComboBox() With {.Name = "combo", .TabIndex = 1, .IsEnterToNextControl = enterToNext}
            Dim after As New TextBox() With {.Name = "after", .TabIndex = 2}
            f.Controls.AddRange(New Control() {before, combo, after})
            f.Show()
            f.ActiveControl = combo

            Dim down As New KeyEventArgs(Keys.Enter Or modifiers)
            Invoke(combo, "OnKeyDown", down)
            Dim press As New KeyPressEventArgs(ChrW(Keys.Enter))
            Invoke(combo, "OnKeyPress", press)

            Assert.Equal(expected, f.ActiveControl.Name)
            Assert.Equal(enterToNext, down.Handled)
            Assert.Equal(enterToNext, press.Handled)
        End Using
    End Sub

    Private Shared Sub Invoke(ByVal ctl As Control, ByVal method As String, ByVal e As EventArgs)
        ctl.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing).Invoke(ctl, New Object() {e})
    End Sub

End Class
