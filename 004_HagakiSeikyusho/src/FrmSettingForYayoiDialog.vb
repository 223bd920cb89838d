''' <summary>
''' Dialog that sets the shared user setting Yayoi_ZeiKomi from the rdoZeikomi and rdoZeinuki radio
''' buttons. On load it checks the button that matches the stored value. Next writes the checked
''' choice back and closes with OK, while Close returns Cancel and leaves the setting unchanged.
''' </summary>
Public Class FrmSettingForYayoiDialog

#Region "フォームイベント"

    ''' <summary>
    ''' Form_Load
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期処理
        Me.Initialize()
        '初期値セット
        Me.SetDefaultValue()
    End Sub

    ''' <summary>
    ''' 次へボタンが押された時
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' If neither option were checked, the stored value would stay unchanged but the dialog
        ' would still return OK.
        If Me.rdoZeikomi.Checked Then
            Setting.User.Instance.Yayoi_ZeiKomi = True
        ElseIf Me.rdoZeinuki.Checked Then
            Setting.User.Instance.Yayoi_ZeiKomi = False
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' 閉じるボタンが押された時
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region "入力チェック"


#End Region

#Region "表示・集計"

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    Private Sub Initialize()
    End Sub

    ''' <summary>
    ''' 初期値セット
    ''' </summary>
    Private Sub SetDefaultValue()
        With Setting.User.Instance
            Dim kom As Boolean? = .Yayoi_ZeiKomi
            ' A Nullable with no stored value falls back to rdoZeikomi, so one option is checked
            ' when the dialog opens.
            If kom IsNot Nothing Then
                If .Yayoi_ZeiKomi.Value Then
                    Me.rdoZeikomi.Checked = True
                Else
                    Me.rdoZeinuki.Checked = True
                End If
            Else
                Me.rdoZeikomi.Checked = True
            End If
        End With
    End Sub

#End Region

End Class
