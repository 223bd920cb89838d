' Defines the fixed list of customer fields (code, names, honorific, department, title, contact,
' postal code, addresses and transfer-account information). Each field is mapped to its default
' column in Yayoi, Bugyo and Pca data, or to -1 where there is none. The constructor's Add order
' and the property indexes must match, while saved selections are matched by Name through
' RelationCollection. Unlike the header and line-item tables there is no separate Key item, and
' TokCd at index 0 is the only key.
Imports LibCommon

Namespace Relation
    ''' <summary>
    ''' Hagaki.Tok関係戦の列挙
    ''' </summary>
    Public NotInheritable Class Tok
        Inherits RelationCollection

        Sub New()
            MyBase.New()

            ' TokCd is the key and is required. Its Yayoi default is column 8, whereas Bugyo and
            ' Pca both use 0.
            Add(New RelationItem("TokCd", "得意先コード", True, True, 8, 0, 0))
            ' TokNm1 is the only required field besides TokCd.
            Add(New RelationItem("TokNm1", "得意先名１", False, True, 3, 2, 1))
            ' TokNm2 has no Yayoi column, so Yayoi defaults leave it unselected.
            Add(New RelationItem("TokNm2", "得意先名２", False, False, -1, 3, 2))
            Add(New RelationItem("TokKeisho", "得意先敬称", False, False, 7, 22, 3))
            Add(New RelationItem("TokBushoNm1", "部署名１", False, False, 4, 15, 13))
            ' TokBushoNm2 has no default in any source and stays at -1 until set directly.
            Add(New RelationItem("TokBushoNm2", "部署名２", False, False, -1, -1, -1))
            Add(New RelationItem("TokYakuNm", "役職名", False, False, 5, 16, 14))
            ' With Pca defaults the contact name reads column 11, ahead of department (13) and
            ' title (14), though it is added after them.
            Add(New RelationItem("TokTanNm", "ご担当者名", False, False, 6, 14, 11))
            ' Example with Yayoi defaults: the postal code reads column 0 and the two address
            ' lines read columns 1 and 2.
            Add(New RelationItem("TokYubin", "郵便番号", False, False, 0, 8, 6))
            Add(New RelationItem("TokAddr1", "住所１", False, False, 1, 9, 7))
            Add(New RelationItem("TokAddr2", "住所２", False, False, 2, 10, 8))
            ' Hidden and mapped for Bugyo only: Bugyo defaults give it column 1, while TokNm1
            ' takes Bugyo column 2.
            Add(New RelationItem("FurikomiKozaInfo", "振込先口座情報", False, False, False, -1, 1, -1))

            ' Custom items have no default column in any package. Their Visible and
            ' DispName are restored from saved settings only when custom fields are enabled.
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
        ''' Accessors read by position, so index 0 must stay TokCd.
        ''' </summary>
        Public ReadOnly Property TokCd() As RelationItem
            Get
                Return Me.Item(0)
            End Get
        End Property

        Public ReadOnly Property TokNm1() As RelationItem
            Get
                Return Me.Item(1)
            End Get
        End Property

        Public ReadOnly Property TokNm2() As RelationItem
            Get
                Return Me.Item(2)
            End Get
        End Property

        Public ReadOnly Property TokKeisho() As RelationItem
            Get
                Return Me.Item(3)
            End Get
        End Property

        Public ReadOnly Property TokBushoNm1() As RelationItem
            Get
                Return Me.Item(4)
            End Get
        End Property

        Public ReadOnly Property TokBushoNm2() As RelationItem
            Get
                Return Me.Item(5)
            End Get
        End Property

        Public ReadOnly Property TokYakuNm() As RelationItem
            Get
                Return Me.Item(6)
            End Get
        End Property

        Public ReadOnly Property TokTanNm() As RelationItem
            Get
                Return Me.Item(7)
            End Get
        End Property

        Public ReadOnly Property TokYubin() As RelationItem
            Get
                Return Me.Item(8)
            End Get
        End Property

        Public ReadOnly Property TokAddr1() As RelationItem
            Get
                Return Me.Item(9)
            End Get
        End Property

        Public ReadOnly Property TokAddr2() As RelationItem
            Get
                Return Me.Item(10)
            End Get
        End Property

        ''' <summary>
        ''' Index 11 is the last fixed field, and the spare items occupy 12 to 21.
        ''' </summary>
        Public ReadOnly Property FurikomiKozaInfo() As RelationItem
            Get
                Return Me.Item(11)
            End Get
        End Property

        Public ReadOnly Property Custom1() As RelationItem
            Get
                Return Me.Item(12)
            End Get
        End Property

        Public ReadOnly Property Custom2() As RelationItem
            Get
                Return Me.Item(13)
            End Get
        End Property

        Public ReadOnly Property Custom3() As RelationItem
            Get
                Return Me.Item(14)
            End Get
        End Property

        Public ReadOnly Property Custom4() As RelationItem
            Get
                Return Me.Item(15)
            End Get
        End Property

        Public ReadOnly Property Custom5() As RelationItem
            Get
                Return Me.Item(16)
            End Get
        End Property

        Public ReadOnly Property Custom6() As RelationItem
            Get
                Return Me.Item(17)
            End Get
        End Property

        Public ReadOnly Property Custom7() As RelationItem
            Get
                Return Me.Item(18)
            End Get
        End Property

        Public ReadOnly Property Custom8() As RelationItem
            Get
                Return Me.Item(19)
            End Get
        End Property

        Public ReadOnly Property Custom9() As RelationItem
            Get
                Return Me.Item(20)
            End Get
        End Property

        Public ReadOnly Property Custom10() As RelationItem
            Get
                ' Index 21 is the 22nd and final item added by the constructor.
                Return Me.Item(21)
            End Get
        End Property

    End Class

End Namespace
