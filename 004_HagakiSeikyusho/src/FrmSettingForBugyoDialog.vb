''' <summary>
''' Lets the user choose between rdoZeikomi and rdoZeinuki and stores that choice in
''' Setting.User.Instance.Bugyo_ZeiKomi. On load, the radio buttons are set from the stored value.
''' Next saves the choice and closes with OK. Close returns Cancel and leaves the setting untouched.
''' </summary>
Public Class FrmSettingForBugyoDialog

#Region "Initialize"

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Initialize()

        Me.SetDefaultValue()
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click

        ' If neither button were checked the setting would be left as is, but SetDefaultValue
        ' checks one in every branch.
        If rdoZeikomi.Checked Then
            Setting.User.Instance.Bugyo_ZeiKomi = True
        ElseIf rdoZeinuki.Checked Then
            Setting.User.Instance.Bugyo_ZeiKomi = False
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub Initialize()


    End Sub


    Private Sub SetDefaultValue()
        With Setting.User.Instance
            ' Nothing means no choice has been saved yet, so rdoZeikomi is preselected.
            If Not .Bugyo_ZeiKomi Is Nothing Then
                If .Bugyo_ZeiKomi Then
                    rdoZeikomi.Checked = True
                Else
                    rdoZeinuki.Checked = True
                End If
            Else
                rdoZeikomi.Checked = True
            End If
        End With
    End Sub


#End Region

End Class
