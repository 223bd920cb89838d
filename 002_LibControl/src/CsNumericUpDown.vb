''' <summary>
''' Locks a numeric up-down control's input method to Disable and resolves its font from its own
''' setting, then the parent's, then a shared default; ShouldSerializeFont and ResetFont tell the
''' designer when that default need not be saved.
''' </summary>
Public Class CsNumericUpDown
    '■■■■■初期設定 ここから■■■■■

    'Font
    Public Shared DefaultFont As New Font( _
        "ＭＳ ゴシック", 11.25!, FontStyle.Regular, _
        GraphicsUnit.Point, CType(128, Byte))

    'ImeMode
    Public Overloads Property ImeMode() As System.Windows.Forms.ImeMode
        Get
            Return MyBase.ImeMode
        End Get
        Set(ByVal Value As ImeMode)
            ' Any mode other than Disable throws, so assignments made through this type can only
            ' ever store Disable.
            If Value <> ImeMode.Disable Then
                Throw New ArgumentException( _
                    "Windows.Forms.ImeMode.Disable" & _
                    "以外を設定することはできません。")
            End If
            MyBase.ImeMode = Value
        End Set
    End Property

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
        ' Clearing the font lets the getter fall back again to the parent's font or the shared
        ' default.
        Me.Font = Nothing
    End Sub
End Class
