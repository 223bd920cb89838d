''' <summary>
''' Previews a report's generated document in Viewer1. The only public constructor takes the report,
''' and closing the form disposes that document.
''' </summary>
Public Class FrmPreview

#Region "コンストラクタ"

    Private Sub New()

        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加してください。
    End Sub

    Public Sub New(ByVal rpt As DataDynamics.ActiveReports.ActiveReport)
        Me.New()
        Me.Viewer1.Document = rpt.Document
    End Sub

#End Region

    Private Sub FrmPreview_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Viewer1.Document.Dispose()
        ' Cleared after disposal so the viewer keeps no reference to a disposed document.
        Me.Viewer1.Document = Nothing
    End Sub
End Class
