' Defines the fixed list of invoice header fields (previous amount, payment, adjustment,
' carry-over, sales, tax, current amount and the tax-rate splits). Each field carries its default
' column in Yayoi, Bugyo and Pca data, or -1 where none exists. The item order in the constructor
' and the indexes in the properties are tied to each other. ReadXml in RelationCollection matches
' saved settings by Name instead, so persisted selections survive a reorder but the accessors do
' not.
Imports LibCommon

Namespace Relation
    ''' <summary>
    ''' Hagaki.Hed関係戦の列挙
    ''' </summary>
    Public NotInheritable Class Hed
        Inherits RelationCollection

        Sub New()
            MyBase.New()

            ' Key and TokCd get identical default columns in all three sources (0, 1, 0), so after
            ' SetDefaultSelectFields both read the same source column.
            Add(New RelationItem("Key", "キー", True, True, False, 0, 1, 0))
            ' SeikyuNo is a required key with no Pca default, so with Pca defaults it starts at -1
            ' and must be set explicitly.
            Add(New RelationItem("SeikyuNo", "請求書No", True, True, 4, 12, -1))
            Add(New RelationItem("TokCd", "得意先コード", False, True, 0, 1, 0))
            ' TokCd and SeiShime are required but not keys. KonSeiKin below is the only other
            ' required item.
            Add(New RelationItem("SeiShime", "請求締日", False, True, 3, 11, -1))
            Add(New RelationItem("ZenSeiKin", "前回御請求額", False, False, 5, 3, 3))
            Add(New RelationItem("Nyukin", "御入金額", False, False, 6, 4, 4))
            ' ChoseiKin has no Yayoi column, so Yayoi defaults leave it at -1.
            Add(New RelationItem("ChoseiKin", "調整額", False, False, -1, 5, 5))
            Add(New RelationItem("KuriKin", "繰越金額", False, False, 7, 6, 6))
            Add(New RelationItem("UriKin", "御買上額", False, False, 8, 7, 7))
            ' Example with Pca defaults: ZeiKin selects 10 and KonSeiKin selects 9, while Pca
            ' column 8 is used by no header item.
            Add(New RelationItem("ZeiKin", "消費税額", False, False, 9, 8, 10))
            Add(New RelationItem("KonSeiKin", "今回御請求額", False, True, 10, 9, 9))
            ' The four tax-rate split items have no default column in any source and stay visible,
            ' so they are mapped only by an explicit selection.
            Add(New RelationItem("TsujoKin", "通常税率金額", False, False, -1, -1, -1))
            Add(New RelationItem("TsujoZeiKin", "通常税率消費税額", False, False, -1, -1, -1))
            Add(New RelationItem("KeigenKin", "軽減税率金額", False, False, -1, -1, -1))
            Add(New RelationItem("KeigenZeiKin", "軽減税率消費税額", False, False, -1, -1, -1))

            ' The spare items at indexes 15 to 24 are hidden and unmapped.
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
        ''' Each accessor returns by position: index 0 is Key and index 2 is TokCd, matching the Add
        ''' order above.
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

        Public ReadOnly Property TokCd() As RelationItem
            Get
                Return Me.Item(2)
            End Get
        End Property

        Public ReadOnly Property SeiShime() As RelationItem
            Get
                Return Me.Item(3)
            End Get
        End Property

        Public ReadOnly Property ZenSeiKin() As RelationItem
            Get
                Return Me.Item(4)
            End Get
        End Property

        Public ReadOnly Property Nyukin() As RelationItem
            Get
                Return Me.Item(5)
            End Get
        End Property

        Public ReadOnly Property ChoseiKin() As RelationItem
            Get
                Return Me.Item(6)
            End Get
        End Property

        Public ReadOnly Property KuriKin() As RelationItem
            Get
                Return Me.Item(7)
            End Get
        End Property

        Public ReadOnly Property UriKin() As RelationItem
            Get
                Return Me.Item(8)
            End Get
        End Property

        Public ReadOnly Property ZeiKin() As RelationItem
            Get
                Return Me.Item(9)
            End Get
        End Property

        ''' <summary>
        ''' KonSeiKin is index 10 in the list, though its Pca default column is 9; list position and
        ''' source column are unrelated.
        ''' </summary>
        Public ReadOnly Property KonSeiKin() As RelationItem
            Get
                Return Me.Item(10)
            End Get
        End Property

        Public ReadOnly Property TsujoKin() As RelationItem
            Get
                Return Me.Item(11)
            End Get
        End Property

        Public ReadOnly Property TsujoZeiKin() As RelationItem
            Get
                Return Me.Item(12)
            End Get
        End Property

        Public ReadOnly Property KeigenKin() As RelationItem
            Get
                Return Me.Item(13)
            End Get
        End Property

        Public ReadOnly Property KeigenZeiKin() As RelationItem
            Get
                ' Index 14 is the last fixed field, and the Custom accessors start at 15.
                Return Me.Item(14)
            End Get
        End Property

        Public ReadOnly Property Custom1() As RelationItem
            Get
                Return Me.Item(15)
            End Get
        End Property

        Public ReadOnly Property Custom2() As RelationItem
            Get
                Return Me.Item(16)
            End Get
        End Property

        Public ReadOnly Property Custom3() As RelationItem
            Get
                Return Me.Item(17)
            End Get
        End Property

        Public ReadOnly Property Custom4() As RelationItem
            Get
                Return Me.Item(18)
            End Get
        End Property

        Public ReadOnly Property Custom5() As RelationItem
            Get
                Return Me.Item(19)
            End Get
        End Property

        Public ReadOnly Property Custom6() As RelationItem
            Get
                Return Me.Item(20)
            End Get
        End Property

        Public ReadOnly Property Custom7() As RelationItem
            Get
                Return Me.Item(21)
            End Get
        End Property

        Public ReadOnly Property Custom8() As RelationItem
            Get
                Return Me.Item(22)
            End Get
        End Property

        Public ReadOnly Property Custom9() As RelationItem
            Get
                Return Me.Item(23)
            End Get
        End Property

        ''' <summary>
        ''' Index 24 is the 25th and final item added by the constructor.
        ''' </summary>
        Public ReadOnly Property Custom10() As RelationItem
            Get
                Return Me.Item(24)
            End Get
        End Property

    End Class

End Namespace
