' Holds the inputs for a postcard report: the report dataset, the heading key to show, a
' ReportSetting, the copy-print flag and the layouts for both sides. Every property is a plain
' getter and setter with no checks. Unset values stay at their type defaults (Nothing, 0, False),
' so callers must assign what the report uses.
Imports System.Data.SqlClient
Imports LibCommon.Report
Imports LibCommon
Imports LibCommon.HagakiDesign

''' <summary>
''' MustInherit, so only derived report classes can be created from this ActiveReports base.
''' </summary>
Public MustInherit Class HagakiReportBase
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region "メンバ変数"

    Private _ds As DsReport

    Private _iHedKeyNo As Integer
    Private _setting As ReportSetting

    Private _isHikaePrint As Boolean

#End Region

#Region "表示"

    ''' <summary>画像を表示するレポート名</summary>
    Public Overridable ReadOnly Property ImageReportName() As String
        Get
            ' Returning Nothing means no image report is named unless a subclass overrides this.
            Return Nothing
        End Get
    End Property

#End Region

#Region "公開プロパティ"

    ''' <summary>レポートデータ</summary>
    Public Property ReportData() As DsReport
        Get
            Return Me._ds
        End Get
        Set(ByVal value As DsReport)
            Me._ds = value
        End Set
    End Property

    ''' <summary>表示する見出しキー</summary>
    Public Property HedKeyNo() As Integer
        Get
            Return Me._iHedKeyNo
        End Get
        Set(ByVal value As Integer)
            Me._iHedKeyNo = value
        End Set
    End Property

    Public Property ReportSetting() As ReportSetting
        Get
            Return Me._setting
        End Get
        Set(ByVal value As ReportSetting)
            Me._setting = value
        End Set
    End Property

    ''' <summary>控え印刷をするかどうか</summary>
    Public Property IsHikaePrint() As Boolean
        Get
            Return _isHikaePrint
        End Get
        Set(ByVal Value As Boolean)
            _isHikaePrint = Value
        End Set
    End Property

    ''' <summary>宛名面のレイアウト</summary>
    Public Property LayoutAtena() As AtenaItem
    ''' <summary>内容面のレイアウト</summary>
    Public Property LayoutNaiyo() As NaiyoItem

#End Region

End Class
