' Moves the user settings XML file at Setting.User.XMLPATH in or out of the application. Export
' copies that file to a path the user picks. Import overwrites it with a chosen XML file and then
' restarts the application. On load, export is disabled when no settings file exists, and the
' usable option is preselected; Shown then focuses that same option.
Imports System.IO

Public Class FrmSettingImportExport

#Region "フォームイベント"

    ''' <summary>
    ''' Form_Load
    ''' </summary>
    Private Sub FrmSettingImportExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '初期処理
        Initialize()
        'フォームの初期化
        Clear()
    End Sub

    ''' <summary>
    ''' フォームが開かれた時
    ''' </summary>
    Private Sub FrmSettingImportExport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SetFocus()
    End Sub

    ''' <summary>
    ''' 次へボタンが押された時
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        If Me.rdoExport.Checked Then
            Dim SavePath As String
            Using sfd As New SaveFileDialog
                sfd.Filter = "xmlファイル(*.xml)|*.xml"
                sfd.FileName = My.Application.Info.Title + "設定情報"
                ' Cancelling the save dialog leaves the form open, and no file is written.
                If sfd.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
                SavePath = sfd.FileName
            End Using
            ' Overwrite is True, so any existing file at the chosen path is replaced.
            File.Copy(Setting.User.XMLPATH, SavePath, True)
            LibCommon.MsgBox.ShowInfomation(MsgText.Default.OkExport)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ElseIf Me.rdoImport.Checked Then
            ' The user confirms the restart before choosing a file. Answering No, or cancelling
            ' the open dialog, leaves the current settings file untouched.
            If LibCommon.MsgBox.ShowQuestion(MsgText.Default.AppReStartForSetting) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Dim ReadPath As String
            Using ofd As New OpenFileDialog
                ofd.Filter = "xmlファイル(*.xml)|*.xml"
                If ofd.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
                ReadPath = ofd.FileName
            End Using
            File.Copy(ReadPath, Setting.User.XMLPATH, True)
            LibCommon.MsgBox.ShowInfomation(MsgText.Default.OkImport)
            ' Unlike the export path, no DialogResult is set here, because Application.Restart
            ' shuts down and relaunches the application.
            Application.Restart()
        End If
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
        'エクスポート可能（xmlが存在しない場合はエクスポート出来ない）
        Me.rdoExport.Enabled = File.Exists(Setting.User.XMLPATH)
    End Sub

    ''' <summary>
    ''' フォームの初期化
    ''' </summary>
    Private Sub Clear()
        ' Runs after Initialize, which sets rdoExport.Enabled. When no settings file exists,
        ' import is the only option that can be selected.
        If Me.rdoExport.Enabled Then
            Me.rdoExport.Checked = True
        Else
            Me.rdoImport.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' フォーカスを設定
    ''' </summary>
    Private Sub SetFocus()
        If Me.rdoExport.Enabled Then
            Me.rdoExport.Focus()
        Else
            Me.rdoImport.Focus()
        End If
    End Sub

#End Region
End Class
