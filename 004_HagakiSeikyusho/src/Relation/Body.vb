' Defines the fixed list of line-item fields (slip date and number, product, quantity, unit,
' price, amount and so on). Each field is mapped to its default column in Yayoi, Bugyo and Pca
' data, or to -1 where that source has none. The constructor adds the items in a fixed order, and
' every named property returns the item at a hard-coded index, so the two must be changed together
' whenever an item is inserted, removed or moved. RelationCollection supplies default column
' selection per source and XML persistence keyed by item name.
Imports LibCommon

Namespace Relation
    ''' <summary>
    ''' Hagaki.Body関係戦の列挙
    ''' </summary>
    Public NotInheritable Class Body
        Inherits RelationCollection

        Sub New()
            MyBase.New()

            ' Key uses the eight-argument constructor: it is a key, required and hidden, and it
            ' reads column 11 for Yayoi, 0 for Bugyo and 1 for Pca. Key and SeikyuNo are both
            ' flagged as keys.
            Add(New RelationItem("Key", "キー", True, True, False, 11, 0, 1))
            ' Seven-argument items keep Visible at its default of True. SeikyuNo has a default
            ' column only for Yayoi (4), so with Bugyo or Pca defaults it starts at -1.
            Add(New RelationItem("SeikyuNo", "請求書No", True, True, 4, -1, -1))
            Add(New RelationItem("DenDate", "伝票日付", False, False, 3, 9, 6))
            Add(New RelationItem("DenNo", "伝票番号", False, False, 4, 10, 7))
            ' ShoCd, IriSuu and CaseSuu are hidden. ShoCd still has Yayoi 16 and Bugyo 11
            ' defaults, while the other two have Yayoi defaults only.
            Add(New RelationItem("ShoCd", "商品コード", False, False, False, 16, 11, -1))
            Add(New RelationItem("ShoNm", "商品名", False, False, 18, 12, 8))
            Add(New RelationItem("ColorNm", "色", False, False, 35, -1, -1))
            Add(New RelationItem("SizeNm", "サイズ", False, False, 36, -1, -1))
            Add(New RelationItem("IriSuu", "入り数", False, False, False, 21, -1, -1))
            Add(New RelationItem("CaseSuu", "ケース", False, False, False, 22, -1, -1))
            Add(New RelationItem("MeiSuu", "数量", False, False, 24, 21, 10))
            Add(New RelationItem("MeiTani", "単位", False, False, 20, 22, 11))
            Add(New RelationItem("MeiTanka", "単価", False, False, 25, 20, 12))
            ' MeiKin and MeiNyuKin share Yayoi column 26 and Pca column 13 and differ only for
            ' Bugyo (24 versus 25), so with Yayoi defaults both read the same source value.
            Add(New RelationItem("MeiKin", "金額", False, False, 26, 24, 13))
            Add(New RelationItem("MeiNyuKin", "入金額", False, False, 26, 25, 13))
            Add(New RelationItem("MeiBiko", "明細備考", False, False, 31, -1, -1))
            ' No source supplies this flag, so SetDefaultSelectFields always leaves it at -1. It
            ' stays visible and gets a column only when SelectField is set directly.
            Add(New RelationItem("ShoZeiKazeiFlg", "消費税課税区分", False, False, -1, -1, -1))

            ' Indexes 17 to 26 are spare slots. Their names must keep the Custom-plus-digits form
            ' for ReadXml to restore their Visible and DispName.
            Add(New RelationItem("Custom1", "予備１", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom2", "予備２", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom3", "予備３", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom4", "予備４", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom5", "予備５", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom6", "予備６", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom7", "予備７", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom8", "予備８", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom9", "予備９", False, False, False, -1, -1, -1))
            Add(New RelationItem("Custom10", "予備１０", False, False, False, -1, -1, -1))
        End Sub

        ''' <summary>
        ''' Index 0 must stay the Key item. Like every accessor below, it reads by position, not by
        ''' Name.
        ''' </summary>
        Public ReadOnly Property Key() As RelationItem
            Get
                Return Me.Item(0)
            End Get
        End Property

        Public ReadOnly Property SeikyuNo() As RelationItem
            Get
                Return Me.Item(1)
            End Get
        End Property

        Public ReadOnly Property DenDate() As RelationItem
            Get
                Return Me.Item(2)
            End Get
        End Property

        Public ReadOnly Property DenNo() As RelationItem
            Get
                Return Me.Item(3)
            End Get
        End Property

        Public ReadOnly Property ShoCd() As RelationItem
            Get
                Return Me.Item(4)
            End Get
        End Property

        Public ReadOnly Property ShoNm() As RelationItem
            Get
                Return Me.Item(5)
            End Get
        End Property

        Public ReadOnly Property ColorNm() As RelationItem
            Get
                Return Me.Item(6)
            End Get
        End Property

        Public ReadOnly Property SizeNm() As RelationItem
            Get
                Return Me.Item(7)
            End Get
        End Property

        Public ReadOnly Property IriSuu() As RelationItem
            Get
                Return Me.Item(8)
            End Get
        End Property

        Public ReadOnly Property CaseSuu() As RelationItem
            Get
                Return Me.Item(9)
            End Get
        End Property

        ''' <summary>
        ''' Example: after SetDefaultSelectFields with Pca, this item's SelectField is 10; with
        ''' Bugyo it is 21.
        ''' </summary>
        Public ReadOnly Property MeiSuu() As RelationItem
            Get
                Return Me.Item(10)
            End Get
        End Property

        Public ReadOnly Property MeiTani() As RelationItem
            Get
                Return Me.Item(11)
            End Get
        End Property

        Public ReadOnly Property MeiTanka() As RelationItem
            Get
                Return Me.Item(12)
            End Get
        End Property

        Public ReadOnly Property MeiKin() As RelationItem
            Get
                Return Me.Item(13)
            End Get
        End Property

        Public ReadOnly Property MeiNyuKin() As RelationItem
            Get
                Return Me.Item(14)
            End Get
        End Property

        Public ReadOnly Property MeiBiko() As RelationItem
            Get
                Return Me.Item(15)
            End Get
        End Property

        Public ReadOnly Property ShoZeiKazeiFlg() As RelationItem
            Get
                Return Me.Item(16)
            End Get
        End Property

        Public ReadOnly Property Custom1() As RelationItem
            Get
                Return Me.Item(17)
            End Get
        End Property

        Public ReadOnly Property Custom2() As RelationItem
            Get
                Return Me.Item(18)
            End Get
        End Property

        Public ReadOnly Property Custom3() As RelationItem
            Get
                Return Me.Item(19)
            End Get
        End Property

        Public ReadOnly Property Custom4() As RelationItem
            Get
                Return Me.Item(20)
            End Get
        End Property

        Public ReadOnly Property Custom5() As RelationItem
            Get
                Return Me.Item(21)
            End Get
        End Property

        Public ReadOnly Property Custom6() As RelationItem
            Get
                Return Me.Item(22)
            End Get
        End Property

        Public ReadOnly Property Custom7() As RelationItem
            Get
                Return Me.Item(23)
            End Get
        End Property

        Public ReadOnly Property Custom8() As RelationItem
            Get
                Return Me.Item(24)
            End Get
        End Property

        Public ReadOnly Property Custom9() As RelationItem
            Get
                Return Me.Item(25)
            End Get
        End Property

        ''' <summary>
        ''' Index 26 is the last of the 27 items added by the constructor. Inserting a field without
        ''' updating these indexes shifts every accessor after the insertion point.
        ''' </summary>
        Public ReadOnly Property Custom10() As RelationItem
            Get
                Return Me.Item(26)
            End Get
        End Property
    End Class

End Namespace
