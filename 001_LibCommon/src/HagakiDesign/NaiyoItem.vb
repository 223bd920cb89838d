' Layout entry that extends LayoutItemBase with a maximum row count, billing-section,
' message-section and detail-row kinds, two image flags and a report category. Each kind is a
' ConstantItem subclass, so XML stores it as its code, and reading restores name and alias from
' that subclass's list.
Imports System.Xml.Serialization
Imports LibCommon.Constant

Namespace HagakiDesign
    ''' <summary>
    ''' 内容項目
    ''' </summary>
    <Serializable()> _
    Public Class NaiyoItem
        Inherits LayoutItemBase

        ''' <summary>
        ''' Not public, so outside code cannot create an instance with New.
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        ''' <summary>最大行数</summary>
        Private _MaxRowCnt As Integer
        ''' <summary>請求欄区分</summary>
        Private _SeikyuRanKbn As LibCommon.Constant.SeikyuRanType
        ''' <summary>通信欄区分</summary>
        Private _TushinRanKbn As LibCommon.Constant.TushinRanType
        ''' <summary>明細行区分</summary>
        Private _MeiGyoKbn As LibCommon.Constant.MeiGyoType
        ''' <summary>通信欄画像有無</summary>
        Private _IsImageTushinran As Boolean
        ''' <summary>全体画像有無</summary>
        Private _IsImageZentai As Boolean
        ''' <summary>レポート分類区分</summary>
        Private _RptBunruiKbn As LibCommon.Constant.RptBunruiType

        ''' <summary>最大行数</summary>
        Public Property MaxRowCnt() As Integer
            Get
                ' No range check is made; zero or negative values are stored as given.
                Return Me._MaxRowCnt
            End Get
            Set(ByVal Value As Integer)
                Me._MaxRowCnt = Value
            End Set
        End Property
        ''' <summary>請求欄区分</summary>
        Public Property SeikyuRanKbn() As LibCommon.Constant.SeikyuRanType
            Get
                ' Nothing means no billing-section kind was set. Codes 1 and 2 are the only ones
                ' that read back to a registered value.
                Return Me._SeikyuRanKbn
            End Get
            Set(ByVal Value As LibCommon.Constant.SeikyuRanType)
                Me._SeikyuRanKbn = Value
            End Set
        End Property
        ''' <summary>通信欄区分</summary>
        Public Property TushinRanKbn() As LibCommon.Constant.TushinRanType
            Get
                ' Compare with = against values such as TushinRanType.Image, because a
                ' deserialized value is its own object carrying the copied code. Nothing means the
                ' kind was never set.
                Return Me._TushinRanKbn
            End Get
            Set(ByVal Value As LibCommon.Constant.TushinRanType)
                Me._TushinRanKbn = Value
            End Set
        End Property
        ''' <summary>明細行区分</summary>
        Public Property MeiGyoKbn() As LibCommon.Constant.MeiGyoType
            Get
                Return Me._MeiGyoKbn
            End Get
            Set(ByVal Value As LibCommon.Constant.MeiGyoType)
                Me._MeiGyoKbn = Value
            End Set
        End Property
        ''' <summary>通信欄画像有無</summary>
        Public Property IsImageTushinran() As Boolean
            Get
                ' This flag and TushinRanKbn are separate fields, and this class does nothing to
                ' keep them in agreement.
                Return Me._IsImageTushinran
            End Get
            Set(ByVal Value As Boolean)
                Me._IsImageTushinran = Value
            End Set
        End Property
        ''' <summary>全体画像有無</summary>
        Public Property IsImageZentai() As Boolean
            Get
                Return Me._IsImageZentai
            End Get
            Set(ByVal Value As Boolean)
                Me._IsImageZentai = Value
            End Set
        End Property
        ''' <summary>レポート分類区分</summary>
        Public Property RptBunruiKbn() As LibCommon.Constant.RptBunruiType
            Get
                ' Report categories use codes 1, 2 and 9, so a stored 9 reads back as DM.
                Return Me._RptBunruiKbn
            End Get
            Set(ByVal Value As LibCommon.Constant.RptBunruiType)
                Me._RptBunruiKbn = Value
            End Set
        End Property

    End Class
End Namespace
