' Describes colour schemes, each with a code, a name and four colours for header text, header
' background, alternating row background and lines. ColorPatternItem writes and reads its own XML,
' storing each colour as an HTML colour string in six child elements, and the reader depends on
' their order. ColorPatternList loads every pattern from one fixed file beside the application.
Imports System.Drawing
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Windows.Forms

Namespace HagakiDesign
    ''' <summary>
    ''' 色パターン項目
    ''' </summary>
    <Serializable()> _
    Public Class ColorPatternItem
        Implements IXmlSerializable

        ''' <summary>色パターンコード</summary>
        Private _PtnCd As Integer
        Private _PtnNm As String

        ''' <summary>色パターンコード</summary>
        Public Property PtnCd() As Integer
            Get
                Return Me._PtnCd
            End Get
            Set(ByVal Value As Integer)
                Me._PtnCd = Value
            End Set
        End Property
        Public Property PtnNm() As String
            Get
                Return Me._PtnNm
            End Get
            Set(ByVal Value As String)
                Me._PtnNm = Value
            End Set
        End Property

        ''' <summary>ヘッダー部の文字色</summary>
        Private _HeaderForeColor As Color
        ''' <summary>ヘッダー部の文字色</summary>
        Public Property HeaderForeColor() As Color
            Get
                Return Me._HeaderForeColor
            End Get
            Set(ByVal Value As Color)
                Me._HeaderForeColor = Value
            End Set
        End Property

        ''' <summary>ヘッダー部の背景色</summary>
        Private _HeaderBackColor As Color
        ''' <summary>ヘッダー部の背景色</summary>
        Public Property HeaderBackColor() As Color
            Get
                Return Me._HeaderBackColor
            End Get
            Set(ByVal Value As Color)
                Me._HeaderBackColor = Value
            End Set
        End Property

        ''' <summary>交互背景色</summary>
        Private _AlternateBackColor As Color
        ''' <summary>交互背景色</summary>
        Public Property AlternateBackColor() As Color
            Get
                Return Me._AlternateBackColor
            End Get
            Set(ByVal Value As Color)
                Me._AlternateBackColor = Value
            End Set
        End Property

        ''' <summary>枠線色</summary>
        Private _LineColor As Color
        ''' <summary>枠線色</summary>
        Public Property LineColor() As Color
            Get
                Return Me._LineColor
            End Get
            Set(ByVal Value As Color)
                Me._LineColor = Value
            End Set
        End Property

        ''' <summary>
        ''' The parameterless constructor is private, so outside code must supply all values through
        ''' one of the public constructors.
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal ptnCd As Integer, ByVal ptnNm As String, ByVal headerForeColor As Color, ByVal headerBackColor As Color, ByVal alternateBackColor As Color, ByVal lineColor As Color)
            Me._PtnCd = ptnCd
            Me._PtnNm = ptnNm
            Me._HeaderForeColor = headerForeColor
            Me._HeaderBackColor = headerBackColor
            Me._AlternateBackColor = alternateBackColor
            Me._LineColor = lineColor
        End Sub

        ''' <summary>
        ''' ColorTranslator.FromHtml accepts "#RRGGBB" forms and colour names, so "#FF0000" and
        ''' "Red" give the same colour; an unrecognized string throws.
        ''' </summary>
        Public Sub New(ByVal ptnCd As Integer, ByVal ptnNm As String, ByVal headerForeColorStr As String, ByVal headerBackColorStr As String, ByVal alternateBackColorStr As String, ByVal lineColorStr As String)
            Me._PtnCd = ptnCd
            Me._PtnNm = ptnNm
            Me._HeaderForeColor = ColorTranslator.FromHtml(headerForeColorStr)
            Me._HeaderBackColor = ColorTranslator.FromHtml(headerBackColorStr)
            Me._AlternateBackColor = ColorTranslator.FromHtml(alternateBackColorStr)
            Me._LineColor = ColorTranslator.FromHtml(lineColorStr)
        End Sub

        ''' <summary>
        ''' スキーマ取得
        ''' </summary>
        Public Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
            Return Nothing
        End Function
        ''' <summary>
        ''' XMLファイル読込
        ''' </summary>
        Public Sub ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
            ' Read moves past the item's own start tag. Each later ReadStartElement enters the
            ' next child without checking its name, so the children must arrive in the order
            ' WriteXml writes them: PtnCd, PtnNm, the two header colours, AlternateBackColor,
            ' LineColor.
            reader.Read()
            reader.ReadStartElement()
            If reader.HasValue Then
                ' The code text must be a whole number or Int32.Parse throws.
                Me._PtnCd = Int32.Parse(reader.ReadString())
                reader.ReadEndElement()
            End If
            reader.ReadStartElement()
            If reader.HasValue Then
                Me._PtnNm = reader.ReadString()
                reader.ReadEndElement()
            ElseIf reader.NodeType = XmlNodeType.EndElement Then
                Me._PtnNm = String.Empty
                reader.ReadEndElement()
            End If
            reader.ReadStartElement()
            If reader.HasValue Then
                ' A colour is assigned only when its element has text; otherwise the field keeps
                ' its earlier value.
                Me._HeaderForeColor = ColorTranslator.FromHtml(reader.ReadString())
                reader.ReadEndElement()
            End If
            reader.ReadStartElement()
            If reader.HasValue Then
                Me._HeaderBackColor = ColorTranslator.FromHtml(reader.ReadString())
                reader.ReadEndElement()
            End If
            reader.ReadStartElement()
            If reader.HasValue Then
                Me._AlternateBackColor = ColorTranslator.FromHtml(reader.ReadString())
                reader.ReadEndElement()
            End If
            reader.ReadStartElement()
            If reader.HasValue Then
                Me._LineColor = ColorTranslator.FromHtml(reader.ReadString())
                reader.ReadEndElement()
            End If
            ' Consumes the item's end tag, leaving the reader after the whole pattern, ready for
            ' the next one in the list.
            reader.ReadEndElement()

        End Sub
        ''' <summary>
        ''' XMLファイル出力
        ''' </summary>
        Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
            ' The serializer writes the item's surrounding element; this method supplies only the
            ' six children, in the order ReadXml expects.
            writer.WriteStartElement("PtnCd")
            writer.WriteValue(Me._PtnCd)
            writer.WriteEndElement()
            writer.WriteStartElement("PtnNm")
            writer.WriteString(Me._PtnNm)
            writer.WriteEndElement()
            writer.WriteStartElement("HeaderForeColor")
            ' ToHtml gives a name for named colours and "#RRGGBB" otherwise, and it drops alpha. A
            ' colour built with partial transparency therefore comes back fully opaque after
            ' reading.
            writer.WriteValue(ColorTranslator.ToHtml(Me._HeaderForeColor))
            writer.WriteEndElement()
            writer.WriteStartElement("HeaderBackColor")
            writer.WriteValue(ColorTranslator.ToHtml(Me._HeaderBackColor))
            writer.WriteEndElement()
            writer.WriteStartElement("AlternateBackColor")
            writer.WriteValue(ColorTranslator.ToHtml(Me._AlternateBackColor))
            writer.WriteEndElement()
            writer.WriteStartElement("LineColor")
            writer.WriteValue(ColorTranslator.ToHtml(Me._LineColor))
            writer.WriteEndElement()
        End Sub


    End Class

    ''' <summary>
    ''' 色パターンリスト
    ''' </summary>
    <Serializable()> _
    Public Class ColorPatternList
        Inherits List(Of ColorPatternItem)

        Private Shared ReadOnly XMLPATH As String = Path.Combine( _
            Application.StartupPath, _
            "HagakiDesign\ColorPatternList.xml")

        ''' <summary>
        ''' ファイルから読込む
        ''' </summary>
        Public Sub Load()
            ' Deserializes the whole file as a ColorPatternList and appends its items while
            ' existing items stay. Repeated Load calls therefore duplicate patterns, and a missing
            ' file makes the FileStream constructor throw.
            Dim serializer As XmlSerializer = New XmlSerializer(GetType(ColorPatternList))

            Using fs As New FileStream(XMLPATH, FileMode.Open, FileAccess.Read)
                Dim list As ColorPatternList = CType(serializer.Deserialize(fs), ColorPatternList)
                MyBase.AddRange(list.ToArray)
                fs.Close()
            End Using
        End Sub
    End Class
End Namespace
