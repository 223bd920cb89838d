' Owner-drawn combo box that paints each item as two colour swatches followed by its text. When a
' data source is bound, the text comes from the DisplayMember property, and the two swatch colours
' come from the properties named by ColorMember1 and ColorMember2; otherwise the item itself is
' used for all three. The constructor switches to fixed owner drawing so that OnDrawItem runs for
' every item. When IsEnterToNextControl is set, Enter moves focus to the next control, Shift+Enter
' moves it back, and the Enter keystroke is consumed.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Public Partial Class CsColorComboBox
    Inherits ComboBox
    Implements Nicevision.NvControls.CustomInterface.IEnterToNextControl

    Private _IsEnterToNextControl As Boolean
    ''' <summary>
    ''' Name of the data-source property that supplies the first swatch colour; it is looked up by
    ''' name on every draw.
    ''' </summary>
    Private _ColorMember1 As String
    ''' <summary>
    ''' Name of the property that supplies the second swatch colour.
    ''' </summary>
    Private _ColorMember2 As String

    Public Property IsEnterToNextControl() As Boolean Implements Nicevision.NvControls.CustomInterface.IEnterToNextControl.IsEnterToNextControl
        Get
            Return _IsEnterToNextControl
        End Get
        Set(ByVal Value As Boolean)
            _IsEnterToNextControl = Value
        End Set
    End Property

    ''' <summary>
    ''' Used only while drawing a bound list; an unknown name makes the item object itself the
    ''' colour source.
    ''' </summary>
    Public Property ColorMember1() As String
        Get
            Return _ColorMember1
        End Get
        Set(ByVal value As String)
            _ColorMember1 = value
        End Set
    End Property

    Public Property ColorMember2() As String
        Get
            Return _ColorMember2
        End Get
        Set(ByVal value As String)
            _ColorMember2 = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Without owner drawing, OnDrawItem would never be called and no swatches would appear.
        Me.DrawMode = DrawMode.OwnerDrawFixed

    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        Dim x As Single = e.Bounds.Left
        Dim y As Single = e.Bounds.Top
        ' Layout example for bounds 0,0 to 200 wide: first swatch x 0 to 30, second swatch 30 to
        ' 60, item background from 60, and text starting at 60 plus 20, which is 80.
        Dim backColorRect = New RectangleF(x, y, CType(e.Bounds.Width * 0.15, Single), e.Bounds.Height)
        Dim foreColorRect = New RectangleF(backColorRect.Right, e.Bounds.Top, CType(e.Bounds.Width * 0.15, Single), e.Bounds.Height)
        Dim textRect = New RectangleF( _
            foreColorRect.Right + CType(e.Bounds.Width * 0.1, Single), _
            e.Bounds.Top, e.Bounds.Width, CType(e.Bounds.Height, Single))
        Dim itemBackRect = New RectangleF( _
            foreColorRect.Right, e.Bounds.Top, e.Bounds.Width, CType(e.Bounds.Height, Single))

        ' BackColor
        Dim backColorValue As Color

        ' ForeColor
        Dim foreColorValue As Color

        ' Index -1 means there is no item to draw, for example the edit area with nothing
        ' selected; then only the focus rectangle may be drawn.
        If e.Index <> -1 Then
            'テキスト取得
            Dim displayValue As Object = Items(e.Index)
            If MyBase.DataSource IsNot Nothing Then
                ' The binding manager's item properties describe the rows. If DisplayMember names
                ' none of them, p is Nothing and the whole item is shown.
                Dim props As PropertyDescriptorCollection = BindingContext(MyBase.DataSource).GetItemProperties()
                Dim p As PropertyDescriptor = props(MyBase.DisplayMember)
                If p IsNot Nothing Then
                    displayValue = p.GetValue(Items(e.Index))
                End If
            End If

            ' The value's type converter turns it into display text, so a non-string value still
            ' shows as text.
            Dim converter As TypeConverter = TypeDescriptor.GetConverter(displayValue)
            Dim itemText As String = CType(converter.ConvertToString(displayValue), String)

            Dim sf As StringFormat = CType(StringFormat.GenericDefault.Clone(), StringFormat)
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center

            Dim itemBackColor As Color
            Dim itemForeColor As Color

            ' Disabled takes priority. A selected row in the dropdown gets highlight colours, but
            ' the selected value drawn in the edit portion keeps normal window colours.
            If (e.State And DrawItemState.Disabled) <> 0 Then
                itemBackColor = SystemColors.Window
                itemForeColor = SystemColors.GrayText
            ElseIf (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                If (e.State And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit Then
                    itemBackColor = SystemColors.Window
                    itemForeColor = ForeColor
                Else
                    itemBackColor = SystemColors.Highlight
                    itemForeColor = SystemColors.HighlightText
                End If
            Else
                itemBackColor = SystemColors.Window
                itemForeColor = Me.ForeColor
            End If

            'アイテム背景描画
            Using fill = New SolidBrush(itemBackColor)
                ' The item background starts at the second swatch's right edge, so it does not
                ' paint over either swatch.
                e.Graphics.FillRectangle(fill, itemBackRect)
            End Using

            'テキスト描画
            Using brush = New SolidBrush(itemForeColor)
                e.Graphics.DrawString(itemText, e.Font, brush, textRect, sf)
            End Using

            '背景色取得
            Dim backColorItem As Object = Items(e.Index)
            ' Unbound, or with no matching property, the item object itself is converted to Color;
            ' any value that is not a Color makes the cast throw.
            If MyBase.DataSource IsNot Nothing Then
                Dim props As PropertyDescriptorCollection = BindingContext(MyBase.DataSource).GetItemProperties()
                Dim p As PropertyDescriptor = props(_ColorMember1)
                If p IsNot Nothing Then
                    backColorItem = p.GetValue(Items(e.Index))
                End If
            End If

            If backColorItem Is Nothing Then
                ' Color.Empty has zero alpha, so a missing colour paints nothing visible in the
                ' swatch.
                backColorValue = Color.Empty
            Else
                backColorValue = CType(backColorItem, Color)
            End If

            '背景描画
            Using fill = New SolidBrush(backColorValue)
                e.Graphics.FillRectangle(fill, backColorRect)
            End Using

            '文字色取得
            Dim foreColorItem As Object = Items(e.Index)
            If MyBase.DataSource IsNot Nothing Then
                Dim props As PropertyDescriptorCollection = BindingContext(MyBase.DataSource).GetItemProperties()
                ' The same lookup as for the first swatch, but using the property named by
                ' ColorMember2.
                Dim p As PropertyDescriptor = props(_ColorMember2)
                If p IsNot Nothing Then
                    foreColorItem = p.GetValue(Items(e.Index))
                End If
            End If

            If foreColorItem Is Nothing Then
                foreColorValue = Color.Empty
            Else
                foreColorValue = CType(foreColorItem, Color)
            End If

            '文字枠描画
            Using fill = New SolidBrush(foreColorValue)
                ' The second swatch is filled like the first, directly right of it.
                e.Graphics.FillRectangle(fill, foreColorRect)
            End Using
        End If

        'フォーカスの矩形描画
        If (e.State And DrawItemState.Focus) <> 0 Then
            ' This runs even for index -1, so the focused edit area still shows a focus cue.
            e.DrawFocusRectangle()
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter AndAlso _IsEnterToNextControl = True Then
            ' Only Shift alone reverses the direction; Ctrl+Shift+Enter still moves forward.
            Dim forward As Boolean = Not (e.Modifiers = Keys.Shift)
            ' SelectNextControl visits only tab stops, includes nested containers and wraps around
            ' at the end of the form.
            Me.FindForm.SelectNextControl(Me, forward, True, True, True)
            ' Marked handled, but the base is still called below, so KeyDown handlers still see
            ' the key.
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The Enter character is also marked handled, so the keystroke that moved focus is
        ' consumed rather than processed further.
        If _IsEnterToNextControl AndAlso e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

End Class
