''' <summary>
''' Edits Setting.User.Instance.Pca_SeiShimeDate with a date picker. On load, the picker shows the
''' stored date, or today if none is set. Next saves the chosen date and returns OK. Close returns
''' Cancel without saving.
''' </summary>
Public Class FrmSettingForPcaDialog

#Region "Initialize"

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Initialize()

        Me.SetDefaultValue()
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click

        ' Only the date part is kept, so the picker's time of day never reaches the setting.
        Setting.User.Instance.Pca_SeiShimeDate = Me.dtpPcaSeiShimeDate.Value.Date

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub Initialize()


    End Sub


    Private Sub SetDefaultValue()
        With Setting.User.Instance
            ' Comparing a Date with Nothing tests for Date's default value, which is treated here
            ' as no date stored.
            If .Pca_SeiShimeDate.Date = Nothing Then
                Me.dtpPcaSeiShimeDate.Value = Now.Date
            Else
                Me.dtpPcaSeiShimeDate.Value = .Pca_SeiShimeDate.Date
            End If
        End With
    End Sub


#End Region
End Class
