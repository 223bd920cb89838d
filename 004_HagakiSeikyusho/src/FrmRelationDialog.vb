''' <summary>
''' 項目選択ダイアログ: picks the column of the read file that a postcard field is mapped to.
''' (Outline; filled in by the data-step work.)
''' </summary>
Public Class FrmRelationDialog
    Inherits LibControl.CsForm

    Private _SelectFieldIndex As Integer = -1
    Private _SelectFirstTitle As Boolean

    Public Sub New(ByVal hagakiItem As String, ByVal tbl As DataTable, ByVal firstTitle As Boolean)
        _SelectFirstTitle = firstTitle
    End Sub

    Public ReadOnly Property SelectFieldIndex() As Integer
        Get
            Return _SelectFieldIndex
        End Get
    End Property

    Public ReadOnly Property SelectFirstTitle() As Boolean
        Get
            Return _SelectFirstTitle
        End Get
    End Property
End Class
