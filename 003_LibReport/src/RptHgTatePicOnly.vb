' When the configured full-page image file exists, the report shows it at start in one of two
' controls: an OLE object if ReportImage.IsOleFile accepts the file, otherwise a picture box. The
' zoom setting becomes that control's size mode, and the other control is hidden. If the file is
' missing, both controls keep their design-time visibility. The hikae text and shape are then
' shown or hidden together by IsHikaePrint. The data events do nothing.
Imports LibCommon.Constant
Public Class RptHgTatePicOnly

#Region "イベント処理"

    '------------------------------------------''
    ' レポート開始
    '------------------------------------------''
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        '広告設定がある場合
        If IO.File.Exists(Me.ReportSetting.ImageZentaiPath) Then

            '広告画像/OLEオブジェクト出力
            If ReportImage.IsOleFile(Me.ReportSetting.ImageZentaiPath) Then

                '広告設定で選択された拡大縮小設定をセット
                If Me.ReportSetting.ImageZentaiZoomKbn = ImageZoomType.Kotei Then
                    ' Kotei maps to Zoom and Waku to Stretch. Any other value, including
                    ' unexpected ones, falls through to Clip.
                    Me.OleObject.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
                ElseIf Me.ReportSetting.ImageZentaiZoomKbn = ImageZoomType.Waku Then
                    Me.OleObject.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
                Else
                    Me.OleObject.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
                End If

                '広告設定画像を貼り付ける
                Me.OleObject.CreateFrom(Me.ReportSetting.ImageZentaiPath)

                'ﾌｨｰﾙﾄﾞの表示設定
                Me.OleObject.Visible = True
                ' Only one image control is left visible, so the same file is never drawn twice.
                Me.Picture.Visible = False
            Else
                '広告設定で選択された拡大縮小設定をセット
                If Me.ReportSetting.ImageZentaiZoomKbn = ImageZoomType.Kotei Then
                    ' The same three-way zoom mapping as the OLE branch, applied to the picture
                    ' control.
                    Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
                ElseIf Me.ReportSetting.ImageZentaiZoomKbn = ImageZoomType.Waku Then
                    Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
                Else
                    Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
                End If

                '広告設定画像を貼り付ける
                Me.Picture.Image = System.Drawing.Image.FromFile(Me.ReportSetting.ImageZentaiPath)

                'ﾌｨｰﾙﾄﾞの表示設定
                Me.OleObject.Visible = False
                ' This mirrors the OLE branch: the picture control is shown and the OLE control
                ' hidden.
                Me.Picture.Visible = True
            End If


        End If

        '控え印字を行う場合、控え印字のフィールドを「表示」に設定
        If Me.IsHikaePrint Then
            ' The label and its shape are toggled as a pair, so neither appears without the other.
            Me.txtHikae.Visible = True
            Me.shpHikae.Visible = True
        Else
            ' Both controls are set explicitly in each branch, so the result never depends on
            ' their designer defaults.
            Me.txtHikae.Visible = False
            Me.shpHikae.Visible = False
        End If

    End Sub

    '------------------------------------------''
    ' データ初期化
    '------------------------------------------''
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

    End Sub

    '------------------------------------------''
    ' データ取得
    '------------------------------------------''
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData

    End Sub
#End Region
End Class
