' Base form that turns on double-buffered user painting, starts with the shared default font and
' uses DPI scaling. AutoScaleMode is shadowed only to declare Dpi as its designer default. Its
' message hook switches AutoValidate to Disable when the window is maximized or closed, before the
' base handles the message. Nothing in this class switches AutoValidate back afterwards.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class CsForm

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加してください。
        Me.SetStyle(System.Windows.Forms.ControlStyles.DoubleBuffer, True)
        ' With all three styles set, painting happens only in WM_PAINT into a buffer, which
        ' reduces flicker.
        Me.SetStyle(System.Windows.Forms.ControlStyles.UserPaint, True)
        Me.SetStyle(System.Windows.Forms.ControlStyles.AllPaintingInWmPaint, True)

        ' Setting the default here means ShouldSerializeFont is False for a new form.
        Me.Font = CsForm.DefaultFont
        ' The shadowed property forwards to the base, so this is the real scaling mode.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    End Sub

    Public Shared DefaultFont As New Font("ＭＳ ゴシック", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
    Public Overrides Property Font() As System.Drawing.Font
        Get
            If MyBase.Font IsNot Nothing Then
                Return MyBase.Font
            End If

            If Me.Parent IsNot Nothing Then
                Return Me.Parent.Font
            End If

            Return CsForm.DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    Public Function ShouldSerializeFont() As Boolean
        ' A form left on the default font emits no Font line in designer code.
        Return Not CsForm.DefaultFont.Equals(MyBase.Font)
    End Function

    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub

    '新規：継承元のAutoScaleModeプロパティをShadowsする
    <DefaultValue(GetType(System.Windows.Forms.AutoScaleMode), "Dpi")> _
    Public Shadows Property AutoScaleMode() As System.Windows.Forms.AutoScaleMode
        Get
            Return MyBase.AutoScaleMode
        End Get
        Set(ByVal value As System.Windows.Forms.AutoScaleMode)
            MyBase.AutoScaleMode = value
        End Set
    End Property

    Public Shared DefaultAutoScaleMode As System.Windows.Forms.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case &H112  'WinAPI.WM_SYSCOMMAND
                'Maximize, Minimize, Restore を確認
                If (m.WParam.ToInt32 And &HFFF0) = &HF030 Then 'MAXIMIZE
                    ' Set before MyBase.WndProc so that validation is already off while the base
                    ' processes the maximize.
                    Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
                End If
            Case &H10  'WinAPI.WM_CLOSE
                '閉じる場合
                Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        End Select
        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' This runs before the base raises Load.
        FormBorderStyle = FormBorderStyle ' Renderer 再設定
        MyBase.OnLoad(e)
    End Sub

    '子コントロール取得
    Private Shared Function GetAllControls(ByVal parent As Control) As Control()
        ' Depth-first, parent before child: a form holding a Panel that contains a TextBox yields
        ' Panel, then TextBox.
        Dim controls As New List(Of Control)
        For Each ctrl As Control In parent.Controls
            controls.Add(ctrl)
            controls.AddRange(GetAllControls(ctrl))
        Next
        Return controls.ToArray
    End Function

End Class
