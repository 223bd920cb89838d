''' <summary>
''' Gives a radio button a font resolved from its own setting, then its parent's, then a shared
''' default, and lets the designer skip saving the font when it matches that default.
''' </summary>
Public Class CsRadioButton
    '■■■■■初期設定 ここから■■■■■

    'Font
    Public Shared DefaultFont As New Font( _
        "ＭＳ ゴシック", 11.25!, FontStyle.Regular, _
        GraphicsUnit.Point, CType(128, Byte))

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
        ' Assigning Nothing clears the explicit font so the getter's fallbacks apply again.
        Me.Font = Nothing
    End Sub
End Class
