Namespace Tool
Public MustInherit Class Character

    ''' <summary>
    ''' 文字列のシフトJISでのバイト数を返す
    ''' </summary>
    ''' <param name="s">対象文字列（Nothing は 0 バイト）</param>
    ''' <returns>半角 1 バイト、全角 2 バイトで数えたバイト数</returns>
    Public Shared Function GetBytes(ByVal s As String) As Integer

        If s Is Nothing Then Return 0
        ' Counts through the encoding in Constant.Enc.ShiftJis; an empty string also gives 0.
        Return LibCommon.Constant.Enc.ShiftJis.GetByteCount(s)

    End Function

    ''' <summary>
    ''' 文字列をシフトJISでちょうど指定バイト数にする
    ''' </summary>
    ''' <param name="s">対象文字列</param>
    ''' <param name="byteCount">バイト数</param>
    ''' <returns>
    ''' 長ければ後ろを切り、短ければ後ろを半角スペースで埋めた文字列。
    ''' 全角文字は途中で切らず、切れなかった 1 バイトはスペースで埋める。
    ''' </returns>
    Public Shared Function FixByteString(ByVal s As String, ByVal byteCount As Integer) As String

        Dim sb As New Text.StringBuilder
        Dim bytes As Integer = 0
        If s IsNot Nothing Then
            For Each c As Char In s
                Dim len As Integer = GetBytes(c.ToString())
                ' Stops at the first character that would pass the limit: "あい" with byteCount 3
                ' keeps "あ" (2 bytes), and the padding below adds one space, giving "あ ".
                If bytes + len > byteCount Then Exit For
                sb.Append(c)
                bytes += len
            Next
        End If
        ' A byteCount of 0 yields ""; a negative one makes this count negative, which
        ' StringBuilder.Append rejects with ArgumentOutOfRangeException.
        sb.Append(" "c, byteCount - bytes)
        Return sb.ToString()

    End Function

    ''' <summary>
    ''' 文字列が正規表現パターンに一致するかを返す
    ''' </summary>
    Public Shared Function IsMatchRegexPattern(ByVal s As String, ByVal pattern As String) As Boolean

        Return Text.RegularExpressions.Regex.IsMatch(s, pattern)

    End Function

End Class
End Namespace
