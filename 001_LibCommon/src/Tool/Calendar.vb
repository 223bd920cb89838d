Imports System.Globalization

Namespace Tool
''' <summary>
''' Holds only Shared members and is MustInherit, so it is used through the class name, as in
''' Tool.Calendar.ToDate(s, True).
''' </summary>
Public MustInherit Class Calendar

    ''' <summary>和暦（日本の元号）の書式情報</summary>
    Private Shared ReadOnly WarekiCulture As CultureInfo = CreateWarekiCulture()
    ''' <summary>西暦の書式情報</summary>
    Private Shared ReadOnly SeirekiCulture As CultureInfo = New CultureInfo("ja-JP")

    ''' <summary>
    ''' Built once for the shared field: a new ja-JP culture is writable, and swapping its calendar
    ''' for JapaneseCalendar makes "gg" print the era name and "yy" count years within that era.
    ''' </summary>
    Private Shared Function CreateWarekiCulture() As CultureInfo
        Dim ci As New CultureInfo("ja-JP")
        ci.DateTimeFormat.Calendar = New JapaneseCalendar()
        Return ci
    End Function

    ''' <summary>
    ''' 日付を和暦の文字列にする
    ''' </summary>
    ''' <param name="d">日付</param>
    ''' <param name="format">書式（例 "ggyy年MM月dd日" → "令和01年05月01日"）</param>
    Public Shared Function ToWareki(ByVal d As Date, ByVal format As String) As String

        Return d.ToString(format, WarekiCulture)

    End Function

    ''' <summary>
    ''' 文字列を日付にする
    ''' </summary>
    ''' <param name="s">日付の文字列</param>
    ''' <param name="isWareki">
    ''' True: 和暦。数字 6 桁は現在の元号の yyMMdd（"010501" → 令和元年5月1日）、
    ''' それ以外は元号付きの文字列（"H31/01/31"、"R01.05.01"、"平成31年1月31日" など）。
    ''' False: 西暦。数字 8 桁は yyyyMMdd、それ以外は "yyyy/MM/dd" などの文字列。
    ''' </param>
    ''' <returns>日付。日付として読めなければ Nothing</returns>
    Public Shared Function ToDate(ByVal s As String, ByVal isWareki As Boolean) As Date?

        If String.IsNullOrEmpty(s) Then Return Nothing
        ' Trimming comes after the empty test, so a blank string such as "  " becomes "", fails
        ' both the digit pattern and TryParse, and ends as Nothing.
        s = s.Trim()

        Dim ci As CultureInfo = SeirekiCulture
        If isWareki Then ci = WarekiCulture

        Dim d As Date
        If Text.RegularExpressions.Regex.IsMatch(s, "^[0-9]+$") Then
            ' 数字だけの文字列は決まった桁数のときだけ日付とみなす
            If isWareki Then
                If s.Length <> 6 Then Return Nothing
                Try
                    ' The two-digit year counts within the current era; an impossible part throws,
                    ' so "010532" (day 32) or "000501" (year 0) returns Nothing.
                    Return ci.DateTimeFormat.Calendar.ToDateTime(CInt(s.Substring(0, 2)), CInt(s.Substring(2, 2)), CInt(s.Substring(4, 2)), 0, 0, 0, 0, JapaneseCalendar.CurrentEra)
                Catch ex As ArgumentOutOfRangeException
                    Return Nothing
                End Try
            ElseIf Date.TryParseExact(s, "yyyyMMdd", ci, DateTimeStyles.None, d) Then
                Return d
            End If
        ElseIf Date.TryParse(s, ci, DateTimeStyles.None, d) Then
            Return d
        End If
        ' Digit strings of the wrong length end here, such as a 7-digit "2019051" in Western mode.
        Return Nothing

    End Function

End Class
End Namespace
