''' <summary>
''' 白紙のレポート。実行すると選択された用紙の空白ページを1枚作る。
''' ReportHagakiManager はこのページの Document に宛名面・内容面のページを追加または重ねて印刷する。
''' </summary>
Public Class RptBlank
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail

    Public Sub New()
        MyBase.New()
        Me.Detail = New DataDynamics.ActiveReports.Detail
        ' A zero-height section draws nothing, so the generated page stays blank.
        Me.Detail.Height = 0.0!
        Me.Detail.Name = "Detail"
        Me.Sections.Add(Me.Detail)
    End Sub

End Class
