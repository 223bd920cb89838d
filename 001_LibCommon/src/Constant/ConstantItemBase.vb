' Base for the closed constant lists: each value carries a code, a display name and an alias.
' Equality and hashing use the code only, and XML output writes just the code. Reading parses the
' code back and copies name and alias from the matching value in the subclass's GetItems list.
' ConstantItemCollection is the List that subclasses register their values in, with lookup by code
' or name and a shallow copy.
Imports System.Xml
Imports System.Xml.Serialization

Namespace Constant
    ''' <summary>
    ''' 定数項目の基底クラス
    ''' </summary>
    <Serializable()> _
    Public MustInherit Class ConstantItem
        Implements IXmlSerializable

        ''' <summary>定数コード</summary>
        Protected _iCd As Int32
        ''' <summary>定数名称</summary>
        Protected _sName As String = String.Empty
        ''' <summary>定数別名称</summary>
        Protected _sAliasName As String = String.Empty

        ''' <summary>定数コード</summary>
        Public Property Cd() As Int32
            Get
                Return Me._iCd
            End Get
            Set(ByVal Value As Int32)
                Me._iCd = Value
            End Set
        End Property
        ''' <summary>定数名称</summary>
        Public Property Name() As String
            Get
                Return Me._sName
            End Get
            Set(ByVal Value As String)
                Me._sName = Value
            End Set
        End Property
        ''' <summary>定数別名称</summary>
        Public Property AliasName() As String
            Get
                Return Me._sAliasName
            End Get
            Set(ByVal Value As String)
                Me._sAliasName = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Protected Sub New()

        End Sub
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">定数コード</param>
        ''' <param name="name">定数名称</param>
        Public Sub New(ByVal cd As Int32, ByVal name As String)
            Me._iCd = cd
            Me._sName = name
        End Sub
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">定数コード</param>
        ''' <param name="name">定数名称</param>
        ''' <param name="aliasname">定数別名称</param>
        Public Sub New(ByVal cd As Int32, ByVal name As String, ByVal aliasname As String)
            ' Delegates code and name to the two-argument constructor, then adds the alias.
            Me.New(cd, name)
            Me._sAliasName = aliasname
        End Sub

        ''' <summary>
        ''' 表示用文字列
        ''' </summary>
        Public Overrides Function ToString() As String
            Return [String].Format("Cd={0},Nmae={1},AliasName={2}", Me._iCd, Me._sName, Me._sAliasName)
        End Function

        ''' <summary>
        ''' 同値比較
        ''' </summary>
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            ' The exact runtime types must match, so values of two different subclasses with the
            ' same code are not Equal.
            If obj Is Nothing OrElse Not Me.GetType() Is obj.GetType() Then
                Return False
            End If
            ' The cast cannot fail because the types were just checked to be identical.
            Return Me.Cd = CType(obj, ConstantItem).Cd
        End Function

        ''' <summary>
        ''' ハッシュコード
        ''' </summary>
        Public Overrides Function GetHashCode() As Integer
            ' Returning the code keeps the hash consistent with Equals; Yoko, for example, hashes
            ' to 2.
            Return Me.Cd
        End Function

        Public Shared Operator =(ByVal left As ConstantItem, ByVal right As ConstantItem) As Boolean
            ' Two Nothing operands compare equal, and a single Nothing is unequal. Otherwise only
            ' Cd is compared, not type, so DirectionType.Tate = RptBunruiType.MeisaiSeikyusho is
            ' True (both have code 1) even though Equals returns False for them.
            If left Is Nothing OrElse right Is Nothing Then
                Return left Is Nothing And right Is Nothing
            Else
                Return left.Cd = right.Cd
            End If
        End Operator
        Public Shared Operator <>(ByVal left As ConstantItem, ByVal right As ConstantItem) As Boolean
            ' Mirrors =, returning the opposite result in every case.
            If left Is Nothing OrElse right Is Nothing Then
                Return Not (left Is Nothing And right Is Nothing)
            Else
                Return left.Cd <> right.Cd
            End If
        End Operator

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
            ' Steps from the item's start element to its content. Text found there is parsed as
            ' the code, and Int32.Parse throws if it is not a whole number.
            reader.Read()
            If reader.HasValue Then
                Dim iCd As Int32 = Int32.Parse(reader.ReadString())
                ' A matching registered value supplies the name and alias. If the code is not in
                ' the list, the instance keeps whatever values it already had.
                For Each item As ConstantItem In GetItems()
                    If item.Cd = iCd Then
                        Me._iCd = item.Cd
                        Me._sName = item.Name
                        Me._sAliasName = item.AliasName
                        Exit For
                    End If
                Next
            End If
            ' Consumes the item's end tag so the reader is left after this element.
            reader.ReadEndElement()

        End Sub
        ''' <summary>
        ''' XMLファイル出力
        ''' </summary>
        Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
            ' Only the code is written. Renaming a value therefore changes how older files read
            ' back, and changing a code makes those files find no match.
            writer.WriteValue(_iCd)
        End Sub

        ''' <summary>
        ''' 定数項目リスト取得
        ''' </summary>
        Protected MustOverride Function GetItems() As IList
    End Class

    ''' <summary>
    ''' 定数項目のコレクション
    ''' </summary>
    Public Class ConstantItemCollection(Of TValue As ConstantItem)
        Inherits List(Of TValue)
        Implements ICloneable

        ''' <summary>
        ''' コードから名称を返します
        ''' </summary>
        Public Function GetItem(ByVal cd As Int32) As TValue
            ' Linear search returning the first value with this code, or Nothing when none
            ' matches.
            For i As Integer = 0 To Me.Count - 1
                If cd = (DirectCast(Me.Item(i), ConstantItem)).Cd Then
                    Return Me.Item(i)
                End If
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' 名称からコードを返します
        ''' </summary>
        Public Function GetItem(ByVal name As String) As TValue
            ' Same search by display name; the name must match exactly as compared by =.
            For i As Integer = 0 To Me.Count - 1
                If name = (DirectCast(Me.Item(i), ConstantItem)).Name Then
                    Return Me.Item(i)
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' コピー
        ''' </summary>
        Public Function Copy() As ConstantItemCollection(Of TValue)
            ' The copy is a new list holding the same value objects, so changing a value's
            ' properties through the copy also changes it in the original.
            Return DirectCast(Me.ICloneable_Clone(), ConstantItemCollection(Of TValue))
        End Function

#Region "ICloneable メンバ"
        ''' <summary>
        ''' ICloneable.Clone実装
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements System.ICloneable.Clone
            ' AddRange copies the references, not the values themselves.
            Dim clone As New ConstantItemCollection(Of TValue)()
            clone.AddRange(Me)
            Return clone
        End Function
#End Region
    End Class

End Namespace
