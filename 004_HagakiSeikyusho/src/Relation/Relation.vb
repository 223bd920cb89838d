' Provides the shared list type behind the field tables and the item that describes one field.
' Each RelationItem fixes a field's name, display name, key and required flags and its default
' column in Yayoi, Bugyo and Pca data, plus a mutable SelectField holding the column actually
' chosen (-1 for none). SetDefaultSelectFields fills SelectField from one source's defaults, and
' ClearSelectField resets it. ReadXml and WriteXml persist only name, selection, visibility and
' display name, and on load they copy those onto the items the constructor already created rather
' than adding new ones.
Imports LibCommon
Imports System.Xml
Imports System.Xml.Serialization

Namespace Relation

    ''' <summary>
    ''' 関係テーブルの列挙
    ''' </summary>
    <Serializable()> _
    Public Class RelationCollection
        Inherits List(Of RelationItem)
        Implements IXmlSerializable

        ''' <summary>
        ''' システムに応じたデフォルトの選択項目を設定
        ''' </summary>
        ''' <param name="readSysKbn">読込対象システム区分</param>
        Public Sub SetDefaultSelectFields( _
         ByVal readSysKbn As LocalConstant.ReadSystemType)

            ' Copies each item's column for the chosen source into SelectField, overwriting any
            ' earlier selection; items whose column is -1 become unselected. Example: the header
            ' Nyukin item gets 6 for Yayoi, 4 for Bugyo and 4 for Pca.
            Select Case readSysKbn
                Case LocalConstant.ReadSystemType.Yayoi
                    For index As Integer = 0 To Me.Count - 1
                        Me.Item(index).SelectField = Me.Item(index).YayoiField
                    Next
                Case LocalConstant.ReadSystemType.Bugyo
                    For index As Integer = 0 To Me.Count - 1
                        Me.Item(index).SelectField = Me.Item(index).BugyoField
                    Next
                Case LocalConstant.ReadSystemType.Pca
                    For index As Integer = 0 To Me.Count - 1
                        Me.Item(index).SelectField = Me.Item(index).PcaField
                    Next
                Case Else
                    ' Any other system value is rejected with ArgumentException, and no item is
                    ' changed.
                    Throw New ArgumentException("サポートしていないデータ種です。")
            End Select

        End Sub

        ''' <summary>
        ''' 選択項目を全てクリア
        ''' </summary>
        Public Sub ClearSelectField()
            ' -1 is the same no-column value the public constructors start with.
            For Each item As RelationItem In Me
                item.SelectField = -1
            Next
        End Sub

        ''' <summary>
        ''' フィールド名称を元に対象アイテムを取得する
        ''' </summary>
        ''' <returns>RelationItem、該当がない場合はNothing</returns>
        Public Function GetItem(ByVal name As String) As RelationItem
            ' Linear search. The first item whose Name equals the argument is returned, and a name
            ' that matches none gives Nothing.
            For index As Integer = 0 To Me.Count - 1
                If name = Me.Item(index).Name Then Return Me.Item(index)
            Next
            Return Nothing
        End Function

        Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
            ' No schema is supplied; ReadXml and WriteXml alone define the format.
            Return Nothing
        End Function

        Sub ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
            Dim xs As New XmlSerializer(GetType(RelationItem))

            ' Consumes the wrapper element, after which each child is read as one RelationItem
            ' until the wrapper's end tag.
            reader.ReadStartElement()
            Try
                While reader.NodeType <> XmlNodeType.EndElement
                    ' The deserialized object only carries values: they are copied onto the
                    ' existing item with the same Name, and a saved item whose Name matches none
                    ' is dropped. Items absent from the XML keep their constructor values.
                    Dim obj As RelationItem = CType(xs.Deserialize(reader), RelationItem)
                    For index As Integer = 0 To Me.Count - 1
                        If Me.Item(index).Name = obj.Name Then
                            ' Only the selection is restored for ordinary fields. Key, required
                            ' and source columns always come from the constructor, since those
                            ' properties are excluded from XML.
                            Me.Item(index).SelectField = obj.SelectField
                            If Setting.Ini.Instance.UseCustom = False Then Exit For

                            ' Visible and DispName are restored only for spare items, and only
                            ' when the Ini setting enables custom fields. For example, Custom3
                            ' matches the pattern and TokCd does not.
                            If Tool.Character.IsMatchRegexPattern(obj.Name, "^Custom[0-9]+") = True Then
                                Me.Item(index).Visible = obj.Visible
                                Me.Item(index).DispName = obj.DispName
                            End If

                            Exit For
                        End If
                    Next
                End While
            Finally
                ' Consumes the wrapper's closing tag so the outer reader continues after it.
                reader.ReadEndElement()
            End Try
        End Sub

        Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
            Dim ns As New XmlSerializerNamespaces
            ' An empty prefix mapping keeps the serializer from adding xsi and xsd namespace
            ' declarations to each item element.
            ns.Add("", "")

            Dim xs As New XmlSerializer(GetType(RelationItem))

            ' Writes every item in list order, with only Name, SelectField, DispName and Visible
            ' appearing, as attributes.
            For Each obj As RelationItem In Me
                xs.Serialize(writer, obj, ns)
            Next
        End Sub

    End Class

    ''' <summary>
    ''' 関係情報
    ''' </summary>
    <Serializable()> _
    Public Class RelationItem

        ''' <summary>フィールド名</summary>
        Private _sName As String
        <XmlAttribute("Name")> _
        Public Property Name() As String
            Get
                Return Me._sName
            End Get
            Set(ByVal Value As String)
                Me._sName = Value
            End Set
        End Property

        ''' <summary>選択フィールド</summary>
        Private _iSelectField As Integer
        <XmlAttribute("SelectField")> _
        Public Property SelectField() As Integer
            Get
                Return Me._iSelectField
            End Get
            Set(ByVal Value As Integer)
                Me._iSelectField = Value
            End Set
        End Property

        ''' <summary>表示名</summary>
        Private _sDispName As String
        <XmlAttribute("DispName")> _
        Public Property DispName() As String
            Get
                Return Me._sDispName
            End Get
            Set(ByVal Value As String)
                Me._sDispName = Value
            End Set
        End Property

        ''' <summary>キー判定</summary>
        Private _isKey As Boolean
        <XmlIgnore()> _
        Public Property isKey() As Boolean
            Get
                Return Me._isKey
            End Get
            Set(ByVal Value As Boolean)
                Me._isKey = Value
            End Set
        End Property

        ''' <summary>必須判定</summary>
        Private _isRequire As Boolean
        <XmlIgnore()> _
        Public Property IsRequire() As Boolean
            Get
                Return Me._isRequire
            End Get
            Set(ByVal Value As Boolean)
                Me._isRequire = Value
            End Set
        End Property

        ''' <summary>表示</summary>
        Private _isVisible As Boolean = True
        <XmlAttribute("Visible")> _
        Public Property Visible() As Boolean
            Get
                Return Me._isVisible
            End Get
            Set(ByVal Value As Boolean)
                Me._isVisible = Value
            End Set
        End Property

        ''' <summary>弥生フィールド位置</summary>
        Private _iYayoiField As Integer
        <XmlIgnore()> _
        Public Property YayoiField() As Integer
            Get
                Return Me._iYayoiField
            End Get
            Set(ByVal Value As Integer)
                Me._iYayoiField = Value
            End Set
        End Property

        ''' <summary>奉行フィールド位置</summary>
        Private _iBugyoField As Integer
        <XmlIgnore()> _
        Public Property BugyoField() As Integer
            Get
                Return Me._iBugyoField
            End Get
            Set(ByVal Value As Integer)
                Me._iBugyoField = Value
            End Set
        End Property

        ''' <summary>PCAフィールド位置</summary>
        Private _iPcaField As Integer
        <XmlIgnore()> _
        Public Property PcaField() As Integer
            Get
                Return Me._iPcaField
            End Get
            Set(ByVal Value As Integer)
                Me._iPcaField = Value
            End Set
        End Property

        ''' <summary>
        ''' Leaves SelectField at 0 rather than -1 and Visible at True; items built this way take
        ''' their values from the XML attributes.
        ''' </summary>
        Protected Sub New()
        End Sub

        Public Sub New( _
         ByVal sName As String, _
         ByVal sDispName As String, _
         ByVal isKey As Boolean, _
         ByVal isRequire As Boolean, _
         ByVal iYayoiField As Integer, _
         ByVal iBugyoField As Integer, _
         ByVal iPcaField As Integer)

            ' The item starts unselected (-1) until SetDefaultSelectFields or ReadXml assigns a
            ' column. Visible keeps its field default of True in this overload.
            Me._iSelectField = -1
            Me._sName = sName
            Me._sDispName = sDispName
            Me._isKey = isKey
            Me._isRequire = isRequire
            Me._iYayoiField = iYayoiField
            Me._iBugyoField = iBugyoField
            Me._iPcaField = iPcaField

        End Sub

        Public Sub New( _
         ByVal sName As String, _
         ByVal sDispName As String, _
         ByVal isKey As Boolean, _
         ByVal isRequire As Boolean, _
         ByVal isVisible As Boolean, _
         ByVal iYayoiField As Integer, _
         ByVal iBugyoField As Integer, _
         ByVal iPcaField As Integer)

            Me._iSelectField = -1
            Me._sName = sName
            Me._sDispName = sDispName
            Me._isKey = isKey
            Me._isRequire = isRequire
            ' This overload lets a field start hidden, as Key and the spare items do.
            Me._isVisible = isVisible
            Me._iYayoiField = iYayoiField
            Me._iBugyoField = iBugyoField
            Me._iPcaField = iPcaField

        End Sub

        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            ' Requires the exact same runtime type, then compares by Name only, so two items with
            ' different columns but the same Name are equal.
            If obj Is Nothing OrElse Me.GetType() IsNot obj.GetType() Then
                Return False
            End If

            Return Me._sName = DirectCast(obj, RelationItem).Name
        End Function

        Public Overrides Function GetHashCode() As Integer
            ' Name must be set before hashing; a Nothing name makes this throw.
            Return Me._sName.GetHashCode()
        End Function

        Public Shared Operator =(ByVal left As RelationItem, ByVal right As RelationItem) As Boolean
            If left Is Nothing OrElse right Is Nothing Then
                ' Two Nothing operands are equal, and one Nothing operand is unequal to any item.
                Return left Is Nothing And right Is Nothing
            End If

            Return left.Name = right.Name
        End Operator

        Public Shared Operator <>(ByVal left As RelationItem, ByVal right As RelationItem) As Boolean
            If left Is Nothing OrElse right Is Nothing Then
                ' Mirrors the = operator, including the Nothing cases.
                Return Not (left Is Nothing And right Is Nothing)
            End If

            Return Not (left.Name = right.Name)
        End Operator

    End Class

End Namespace
