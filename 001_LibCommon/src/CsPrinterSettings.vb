' Extends the framework printer settings with the values a print run here needs: the kind of
' output to print, a report paper code, start and end positions, an offset margin, and a second
' PrinterSettings instance carried alongside the inherited one. The class is marked serializable.
' The start and end positions carry XmlIgnore, so XML serialization leaves them out and they must
' be set again for each run.
Imports LibCommon
Imports System.Xml.Serialization

    <Serializable()> _
    Public Class CsPrinterSettings
        Inherits System.Drawing.Printing.PrinterSettings

        ''' <summary>
        ''' Held apart from the inherited settings. The property only stores and returns it, so
        ''' changes to one object do not reach the other here.
        ''' </summary>
        Private _PrinterSettings As System.Drawing.Printing.PrinterSettings
        Private _ReportPaperCd As Integer
        Private _PrintKind As PrintKindType

        Public Enum PrintKindType
            None = 0
            Atena = 1
            Naiyo = 2
            ''' <summary>
            ''' Both is numerically Atena plus Naiyo (1 + 2), but the enum has no Flags attribute.
            ''' </summary>
            Both = 3
        End Enum

        Public Property PrinterSettings() As System.Drawing.Printing.PrinterSettings
            Get
                Return _PrinterSettings
            End Get
            Set(ByVal value As System.Drawing.Printing.PrinterSettings)
                _PrinterSettings = value
            End Set
        End Property
        Public Property ReportPaperCd() As Integer
            Get
                Return _ReportPaperCd
            End Get
            Set(ByVal value As Integer)
                _ReportPaperCd = value
            End Set
        End Property
        Public Property PrintKind() As PrintKindType
            Get
                Return _PrintKind
            End Get
            Set(ByVal value As PrintKindType)
                _PrintKind = value
            End Set
        End Property

        ''' <summary>印刷開始位置</summary>
        Private _PrintStartIndex As Integer
        ''' <summary>印刷開始位置を設定、参照します</summary>
        <XmlIgnore()> _
        Public Property PrintStartIndex() As Integer
            Get
                Return _PrintStartIndex
            End Get
            Set(ByVal value As Integer)
                _PrintStartIndex = value
            End Set
        End Property

        ''' <summary>印刷終了位置</summary>
        Private _PrintEndIndex As Integer
        ''' <summary>印刷終了位置を設定、参照します</summary>
        <XmlIgnore()> _
        Public Property PrintEndIndex() As Integer
            Get
                Return _PrintEndIndex
            End Get
            Set(ByVal value As Integer)
                _PrintEndIndex = value
            End Set
        End Property

        ''' <summary>印刷オフセット余白</summary>
        Private _OffsetMargin As Point
        ''' <summary>印刷オフセット余白</summary>
        Public Property OffsetMargin() As Point
            Get
                Return _OffsetMargin
            End Get
            Set(ByVal value As Point)
                _OffsetMargin = value
            End Set
        End Property

        ''' <summary>印刷対象のファイル名を設定、参照します</summary>
        Public Overloads Property PrintFileName() As String
            Get
                Return MyBase.PrintFileName
            End Get
            Set(ByVal Value As String)
                ' If the base setter rejects the value with ArgumentNullException, the exception
                ' is swallowed and the previous file name is kept.
                Try
                    MyBase.PrintFileName = Value
                Catch ex As ArgumentNullException

                End Try
            End Set
        End Property

    End Class
