''' <summary>
''' Loads the configured whole image into either the OLE object control or the picture control when
''' the report starts, sets that control's size mode from the zoom setting and shows only that
''' control. It then shows or hides the txtHikae label and its shape together according to
''' IsHikaePrint. If the image file is absent, neither image control is touched.
''' </summary>
Public Class RptHgYokoPicOnly
    Inherits LibReport.HagakiReportNaiyoBase

#Region " プライベートメソッド "

    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        '全体画像
        If System.IO.File.Exists(Me.ReportSetting.ImageZentaiPath) Then
            ' IsOleFile decides which control holds the image, so exactly one of OleObject and
            ' Picture ends up visible.
            If LibCommon.Constant.ReportImage.IsOleFile(Me.ReportSetting.ImageZentaiPath) = True Then

                '画像ズーム処理
                If Me.ReportSetting.ImageZentaiZoomKbn = LibCommon.Constant.ImageZoomType.Kotei Then
                    Me.OleObject.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
                ElseIf Me.ReportSetting.ImageZentaiZoomKbn = LibCommon.Constant.ImageZoomType.Waku Then
                    Me.OleObject.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
                Else
                    Me.OleObject.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
                End If

                Me.OleObject.CreateFrom(Me.ReportSetting.ImageZentaiPath)
                Me.OleObject.Visible = True
                Me.Picture.Visible = False
            Else
                '画像ズーム処理
                If Me.ReportSetting.ImageZentaiZoomKbn = LibCommon.Constant.ImageZoomType.Kotei Then
                    Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
                ElseIf Me.ReportSetting.ImageZentaiZoomKbn = LibCommon.Constant.ImageZoomType.Waku Then
                    Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
                Else
                    Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Clip
                End If

                ' A file that exists but cannot be decoded as an image makes FromFile throw here.
                Me.Picture.Image = System.Drawing.Bitmap.FromFile(Me.ReportSetting.ImageZentaiPath)
                Me.OleObject.Visible = False
                Me.Picture.Visible = True
            End If
        End If

        ' Runs whether or not the image file was found, so the label state never depends on it.
        If Me.IsHikaePrint = True Then
            'ラベル部
            Me.txtHikae.Visible = True
            Me.shpHikae.Visible = True
        Else
            'ラベル部
            Me.txtHikae.Visible = False
            Me.shpHikae.Visible = False
        End If

    End Sub

    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

    End Sub

    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

    End Sub

#End Region

End Class
