''' <summary>
''' Extends a text box with a font chain ending in a shared default, a light blue background while
''' read-only, and entry handling that restores a remembered input method mode and selects all text.
''' The colour is set from the ReadOnly change notification, so toggling ReadOnly overwrites any
''' background set earlier.
''' </summary>
Public Class CsTextBox
    '■■■■■ Public変数 ここから■■■■■

    '読み上げ情報
    Private _sFurigana As String = String.Empty

    '■■■■■ Public変数 ここまで■■■■■

    '■■■■■初期設定 ここから■■■■■

    'Font
    Public Shared DefaultFont As New Font( _
        "ＭＳ ゴシック", 11.25!, FontStyle.Regular, _
        GraphicsUnit.Point, CType(128, Byte))

    'BackColor
    Public Shared ReadOnlyBackColor As Color = Color.LightBlue

    '■■■■■初期設定 ここまで■■■■■

    'コントロールの「標準で使用するフォント」を定義する
    Public Overrides Property Font() As System.Drawing.Font
        Get
            If Not MyBase.Font Is Nothing Then Return MyBase.Font
            If Not Me.Parent Is Nothing Then Return Me.Parent.Font
            Return DefaultFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            MyBase.Font = value
        End Set
    End Property

    'デフォルト値のとき、Shift-JISでの保存がされないようにする
    Public Function ShouldSerializeFont() As Boolean
        Return Not DefaultFont.Equals(MyBase.Font)
    End Function
    Public Sub ResetFont()
        Me.Font = Nothing
    End Sub

    '読み取り専用のときは背景色を変更する
    Protected Overrides Sub OnReadOnlyChanged(ByVal e As System.EventArgs)
        MyBase.OnReadOnlyChanged(e)
        If Me.ReadOnly Then
            MyBase.BackColor = ReadOnlyBackColor
        Else
            MyBase.BackColor = SystemColors.Window
        End If
    End Sub

    'クライアント等のテキストボックスコントロールの基本設定処理
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        ' A Static local in an instance method is kept per control and initialized only on the
        ' first Enter, so the mode captured then is reapplied on every later entry, whatever
        ' ImeMode has become since.
        Static saveImeMode As ImeMode = Me.ImeMode '読み出し専用にすると IME モードが常に使用禁止になる問題対策

        Me.ImeMode = saveImeMode
        Me.SelectAll()

        MyBase.OnEnter(e)
    End Sub

    'クライアント等のテキストボックスコントロールの基本設定処理
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)

    End Sub
End Class
