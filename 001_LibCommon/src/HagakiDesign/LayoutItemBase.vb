' Holds the fields shared by AtenaItem and NaiyoItem: layout code and name, orientation, display
' file name, comment and report name. The strings start empty, while DirectionKbn starts as
' Nothing until it is set or read from XML.
Namespace HagakiDesign
    ''' <summary>
    ''' レイアウト項目
    ''' </summary>
    Public Class LayoutItemBase
        ''' <summary>レイアウトコード</summary>
        Private _DesignCd As Integer
        ''' <summary>レイアウト名称</summary>
        Private _DesignNm As String = String.Empty
        ''' <summary>方向区分</summary>
        Private _DirectionKbn As LibCommon.Constant.DirectionType
        ''' <summary>画面表示ファイル名</summary>
        Private _DspFileNm As String = String.Empty
        ''' <summary>コメント</summary>
        Private _Comment1 As String = String.Empty
        ''' <summary>レポート名称</summary>
        Private _RptNm As String = String.Empty

        ''' <summary>レイアウトコード</summary>
        Public Property DesignCd() As Integer
            Get
                ' AtenaList.GetLayoutItem searches on this code, and nothing here keeps it unique.
                Return Me._DesignCd
            End Get
            Set(ByVal Value As Integer)
                Me._DesignCd = Value
            End Set
        End Property
        ''' <summary>レイアウト名称</summary>
        Public Property DesignNm() As String
            Get
                Return Me._DesignNm
            End Get
            Set(ByVal Value As String)
                Me._DesignNm = Value
            End Set
        End Property
        ''' <summary>方向区分</summary>
        Public Property DirectionKbn() As LibCommon.Constant.DirectionType
            Get
                ' A value read from XML is a separate DirectionType object holding the copied
                ' code, not the shared Tate or Yoko instance. Compare it with = or Equals rather
                ' than Is. Nothing means no orientation was set.
                Return Me._DirectionKbn
            End Get
            Set(ByVal Value As LibCommon.Constant.DirectionType)
                Me._DirectionKbn = Value
            End Set
        End Property
        ''' <summary>画面表示ファイル名</summary>
        Public Property DspFileNm() As String
            Get
                Return Me._DspFileNm
            End Get
            Set(ByVal Value As String)
                Me._DspFileNm = Value
            End Set
        End Property
        ''' <summary>コメント</summary>
        Public Property Comment1() As String
            Get
                Return Me._Comment1
            End Get
            Set(ByVal Value As String)
                Me._Comment1 = Value
            End Set
        End Property
        ''' <summary>レポート名称</summary>
        Public Property RptNm() As String
            Get
                Return Me._RptNm
            End Get
            Set(ByVal Value As String)
                Me._RptNm = Value
            End Set
        End Property

    End Class
End Namespace
