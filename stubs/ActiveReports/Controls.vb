' Stands in for DataDynamics ActiveReports 6 (DataDynamics.ActiveReports): the report controls.
' Positions and sizes are inches inside the section; Render puts each visible control onto a page.
Imports System.ComponentModel
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    Public MustInherit Class ARControl
        Implements ISupportInitialize

        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True

        ''' <summary>Adds the control's drawing to the page; (x, y) is the section's top left.</summary>
        Friend MustOverride Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)

        Protected Function Bounds(ByVal x As Single, ByVal y As Single) As RectangleF
            Return New RectangleF(x + Left, y + Top, Width, Height)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Common part of TextBox and Label: a text drawn with the CSS-like Style string.</summary>
    Public MustInherit Class TextControl
        Inherits ARControl

        Private _alignment As TextAlignment?
        Private _foreColor As Color?
        Private _backColor As Color?

        Public Property DataField As String
        Public Property Text As String
        Public Property Style As String

        Public Property Alignment As TextAlignment
            Get
                Return _alignment.GetValueOrDefault()
            End Get
            Set(ByVal value As TextAlignment)
                _alignment = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor.GetValueOrDefault(Color.Black)
            End Get
            Set(ByVal value As Color)
                _foreColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor.GetValueOrDefault(Color.Transparent)
            End Get
            Set(ByVal value As Color)
                _backColor = value
            End Set
        End Property

        ''' <summary>The text to print: the bound field's value when DataField names a field, else Text.</summary>
        Friend Overridable Function GetText(ByVal report As ActiveReport) As String
            If Not String.IsNullOrEmpty(DataField) AndAlso report.Fields.Contains(DataField) Then
                Return FormatValue(report.Fields(DataField).Value, Nothing)
            End If
            Return Text
        End Function

        Friend Shared Function FormatValue(ByVal value As Object, ByVal format As String) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If Not String.IsNullOrEmpty(format) AndAlso TypeOf value Is IFormattable Then
                Return DirectCast(value, IFormattable).ToString(format, Nothing)
            End If
            Return value.ToString()
        End Function

        Friend Overrides Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)
            Dim st As New TextStyle(report.StyleSheet.GetRuleText("Normal"))
            st.Apply(Style)
            If _alignment.HasValue Then st.Align = _alignment.Value
            If _foreColor.HasValue Then st.Color = _foreColor.Value
            If _backColor.HasValue Then st.BackColor = _backColor.Value
            page.Items.Add(New PageText(GetText(report), Bounds(x, y), st.FontFamily, st.FontSize, st.FontStyle,
                                        st.Color, st.BackColor, st.Align, st.VerticalAlign))
        End Sub
    End Class

    Public Class TextBox
        Inherits TextControl

        Public Property OutputFormat As String
        ''' <summary>
        ''' CanGrow, CanShrink, MultiLine, LineSpacing and Padding are stored but never read in this
        ''' stub, so the text is drawn in the fixed Bounds; in ActiveReports a TextBox with CanGrow
        ''' set grows taller to fit its text.
        ''' </summary>
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property MultiLine As Boolean = True
        Public Property LineSpacing As Single
        Public Property Padding As PaddingEx

        Friend Overrides Function GetText(ByVal report As ActiveReport) As String
            If Not String.IsNullOrEmpty(DataField) AndAlso report.Fields.Contains(DataField) Then
                Return FormatValue(report.Fields(DataField).Value, OutputFormat)
            End If
            Return Text
        End Function
    End Class

    Public Class Label
        Inherits TextControl

        ''' <summary>
        ''' HyperLink is never read in this stub, so no link is produced; in ActiveReports it makes
        ''' the label's text a link in the viewer.
        ''' </summary>
        Public Property HyperLink As String
    End Class

    Public Class Line
        Inherits ARControl

        Public Property X1 As Single
        Public Property Y1 As Single
        Public Property X2 As Single
        Public Property Y2 As Single
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle = LineStyle.Solid
        Public Property LineWeight As Single = 1.0!

        Friend Overrides Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)
            If LineStyle = LineStyle.Transparent Then Return
            page.Items.Add(New PageLine(New PointF(x + X1, y + Y1), New PointF(x + X2, y + Y2), LineColor, LineWeight, LineStyle))
        End Sub
    End Class

    Public Class Shape
        Inherits ARControl

        Public Property BackColor As Color = Color.Transparent
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle = LineStyle.Solid
        Public Property LineWeight As Single = 1.0!
        Public Property RoundingRadius As Single
        Public Property Style As ShapeType = ShapeType.Rectangle

        Friend Overrides Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)
            Dim line As Color = If(LineStyle = LineStyle.Transparent, Color.Transparent, LineColor)
            page.Items.Add(New PageRect(Bounds(x, y), line, LineWeight, LineStyle, BackColor,
                                        If(Style = ShapeType.RoundRect, RoundingRadius, 0!)))
        End Sub
    End Class

    Public Class Picture
        Inherits ARControl

        Private _imageData As IO.Stream

        Public Property Image As Image
        Public Property LineColor As Color = Color.Black
        Public Property LineWeight As Single
        Public Property PictureAlignment As PictureAlignment = PictureAlignment.TopLeft
        Public Property SizeMode As SizeModes = SizeModes.Clip

        ''' <summary>The picture as a stream (from the .resx); an image in it becomes Image.</summary>
        Public Property ImageData As IO.Stream
            Get
                Return _imageData
            End Get
            Set(ByVal value As IO.Stream)
                _imageData = value
                If value IsNot Nothing AndAlso value.Length > 0 Then
                    value.Position = 0
                    Image = System.Drawing.Image.FromStream(value)
                End If
            End Set
        End Property

        Friend Overrides Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)
            If Image Is Nothing Then Return
            page.Items.Add(New PageImage(Image, Bounds(x, y), SizeMode, PictureAlignment))
        End Sub
    End Class

    ''' <summary>An embedded object; here only an image file given to CreateFrom is drawn.</summary>
    Public Class OleObject
        Inherits ARControl

        Private _image As Image

        Public Property [Class] As String
        Public Property DataValue As Byte()
        Public Property PictureAlignment As PictureAlignment = PictureAlignment.TopLeft
        Public Property SizeMode As SizeModes = SizeModes.Clip

        Public Sub CreateFrom(ByVal fileName As String)
            Try
                _image = Image.FromFile(fileName)
            Catch ex As Exception
                ' Not an image file (a document, say): nothing to draw.
                _image = Nothing
            End Try
        End Sub

        Friend Overrides Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)
            If _image Is Nothing Then Return
            page.Items.Add(New PageImage(_image, Bounds(x, y), SizeMode, PictureAlignment))
        End Sub
    End Class

    ''' <summary>A bar code; its text (the bound field's value, else Text) is printed as text.</summary>
    Public Class Barcode
        Inherits ARControl

        Public Property DataField As String
        Public Property Font As Font = New Font("Courier New", 8.0!)
        Public Property Style As BarCodeStyle
        Public Property Text As String

        Friend Overrides Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)
            Dim s As String = Text
            If Not String.IsNullOrEmpty(DataField) AndAlso report.Fields.Contains(DataField) Then
                s = TextControl.FormatValue(report.Fields(DataField).Value, Nothing)
            End If
            page.Items.Add(New PageText(s, Bounds(x, y), Font.FontFamily.Name, Font.SizeInPoints, Font.Style,
                                        Color.Black, Color.Transparent, TextAlignment.Left, VerticalAlignment.Top))
        End Sub
    End Class

    ''' <summary>
    ''' A vertical line from Top in its own section down to Bottom in the matching footer section
    ''' (or to the end of the page). Start is (Left, Top) and End is (Left, Bottom).
    ''' </summary>
    Public Class CrossSectionLine
        Inherits ARControl

        Public Property Bottom As Single
        Public Property LineColor As Color = Color.Black
        Public Property LineWeight As Single = 1.0!

        Public Property Start As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(ByVal value As PointF)
                Left = value.X
                Top = value.Y
            End Set
        End Property

        Public Property [End] As PointF
            Get
                Return New PointF(Left, Bottom)
            End Get
            Set(ByVal value As PointF)
                Bottom = value.Y
            End Set
        End Property

        ''' <summary>Drawn by the layout once its end is known.</summary>
        Friend Overrides Sub Render(ByVal page As Page, ByVal x As Single, ByVal y As Single, ByVal report As ActiveReport)
        End Sub

        Friend Overridable Sub RenderSpan(ByVal page As Page, ByVal x As Single, ByVal top As Single, ByVal bottom As Single)
            page.Items.Add(New PageLine(New PointF(x + Left, top), New PointF(x + Left, bottom), LineColor, LineWeight, LineStyle.Solid))
        End Sub
    End Class

    ''' <summary>A box from (Left, Top) in its section to (Right, Bottom) in the matching footer.</summary>
    Public Class CrossSectionBox
        Inherits CrossSectionLine

        Public Property Right As Single

        Public Overloads Property [End] As PointF
            Get
                Return New PointF(Right, Bottom)
            End Get
            Set(ByVal value As PointF)
                Right = value.X
                Bottom = value.Y
            End Set
        End Property

        Friend Overrides Sub RenderSpan(ByVal page As Page, ByVal x As Single, ByVal top As Single, ByVal bottom As Single)
            page.Items.Add(New PageRect(RectangleF.FromLTRB(x + Left, top, x + Right, bottom), LineColor, LineWeight,
                                        LineStyle.Solid, Color.Transparent, 0!))
        End Sub
    End Class

    Public Structure PaddingEx
        Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub

        Public Left, Top, Right, Bottom As Integer
    End Structure

    Public Enum LineStyle
        Transparent
        Solid
        DashDotDot
    End Enum

    Public Enum SizeModes
        Clip
        Stretch
        Zoom
    End Enum

    Public Enum ShapeType
        Rectangle
        RoundRect
    End Enum

    Public Enum TextAlignment
        Left
        Right
        Center
        Justify
    End Enum

    Public Enum VerticalAlignment
        Top
        Middle
        Bottom
    End Enum

    Public Enum PictureAlignment
        TopLeft
        Center
        BottomRight
    End Enum

    Public Enum BarCodeStyle
        None = 0
        JapanesePostal = 26
    End Enum

    ''' <summary>Reads the style strings ("font-size: 9pt; text-align: right; ...").</summary>
    Friend Class TextStyle
        Public FontFamily As String = "MS UI Gothic"
        Public FontSize As Single = 10.0!
        Public FontStyle As FontStyle = FontStyle.Regular
        Public Color As Color = Color.Black
        Public BackColor As Color = Color.Transparent
        Public Align As TextAlignment = TextAlignment.Left
        Public VerticalAlign As VerticalAlignment = VerticalAlignment.Top

        Public Sub New(ByVal baseStyle As String)
            Apply(baseStyle)
        End Sub

        Public Sub Apply(ByVal style As String)
            If String.IsNullOrEmpty(style) Then Return
            For Each part As String In style.Split(";"c)
                Dim i As Integer = part.IndexOf(":"c)
                If i < 0 Then Continue For
                Dim key As String = part.Substring(0, i).Trim().ToLowerInvariant()
                Dim value As String = part.Substring(i + 1).Trim()
                Select Case key
                    Case "font-family" : FontFamily = value.Trim(""""c, "'"c)
                    Case "font-size"
                        Dim size As Single
                        If Single.TryParse(value.ToLowerInvariant().Replace("pt", ""), Globalization.NumberStyles.Float,
                                           Globalization.CultureInfo.InvariantCulture, size) Then FontSize = size
                    Case "font-weight"
                        FontStyle = If(value.ToLowerInvariant() = "normal", FontStyle And Not FontStyle.Bold, FontStyle Or FontStyle.Bold)
                    Case "font-style"
                        FontStyle = If(value.ToLowerInvariant() = "italic", FontStyle Or FontStyle.Italic, FontStyle And Not FontStyle.Italic)
                    Case "color" : Color = ToColor(value, Color)
                    Case "background-color" : BackColor = ToColor(value, BackColor)
                    Case "text-align"
                        Select Case value.ToLowerInvariant()
                            Case "right" : Align = TextAlignment.Right
                            Case "center" : Align = TextAlignment.Center
                            Case "justify" : Align = TextAlignment.Justify
                            Case Else : Align = TextAlignment.Left
                        End Select
                    Case "vertical-align"
                        Select Case value.ToLowerInvariant()
                            Case "middle" : VerticalAlign = VerticalAlignment.Middle
                            Case "bottom" : VerticalAlign = VerticalAlignment.Bottom
                            Case Else : VerticalAlign = VerticalAlignment.Top
                        End Select
                End Select
            Next
        End Sub

        Private Shared Function ToColor(ByVal value As String, ByVal fallback As Color) As Color
            Try
                Return ColorTranslator.FromHtml(value)
            Catch ex As Exception
                Return fallback
            End Try
        End Function
    End Class

End Namespace
