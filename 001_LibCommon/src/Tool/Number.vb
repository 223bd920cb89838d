' Formats numbers with thousands separators and rounds Decimal values to a number of digits. Each
' public FormatInteger converts its argument with ToString and passes the text to the private
' overload. The rounding functions work on the absolute value and restore the sign at the end.
Namespace Tool
Public MustInherit Class Number

    ''' <summary>
    ''' 渡された数値を整数にフォーマットする
    ''' </summary>
    ''' <param name="target"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function FormatInteger(ByVal target As Single) As String

        Return FormatInteger(target.ToString)

    End Function

    ''' <summary>
    ''' 渡された数値を整数にフォーマットする
    ''' </summary>
    ''' <param name="target"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function FormatInteger(ByVal target As Double) As String

        Return FormatInteger(target.ToString)

    End Function

    ''' <summary>
    ''' 渡された数値を整数にフォーマットする
    ''' </summary>
    ''' <param name="target"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function FormatInteger(ByVal target As Decimal) As String

        Return FormatInteger(target.ToString)

    End Function

    ''' <summary>
    ''' 数値を整数にフォーマットする
    ''' </summary>
    ''' <param name="sTarget"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Overloads Shared Function FormatInteger(ByVal sTarget As String) As String

        Dim sReturn As String

        ' Only a '.' marks a fraction: 1234567 gives 1,234,567. Values outside the Integer range
        ' make Integer.Parse throw.
        If sTarget.IndexOf("."c) = CType(-1, Integer) Then
            '整数
            sReturn = Integer.Parse(sTarget).ToString("#,##0")
        Else
            '小数点有り
            Dim arBuff() As String

            arBuff = sTarget.Split("."c)

            ' A fraction of all zeros is dropped, so 12.00 gives 12. Otherwise the digits after
            ' the point are kept as they are, so nothing is rounded.
            If CType(arBuff(1), Decimal) = 0 Then
                sReturn = Integer.Parse(arBuff(0)).ToString("#,##0")
            Else
                ' The sign is taken off before parsing because -0 parses to 0. With this step,
                ' -0.5 gives -0.5 and -1234.5 gives -1,234.5.
                sReturn = If(arBuff(0).StartsWith("-"), "-", "") & Integer.Parse(arBuff(0).TrimStart("-"c)).ToString("#,##0") & "." & arBuff(1)
            End If

        End If

        Return sReturn

    End Function

    ' 四捨五入、切捨て、切り上げ
    ' 渡された数値を指定された精度で丸めます。
    Public Shared Function ToRoundUp(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal   ' 「切上げ」関数
        Dim bMinus As Boolean = (dValue < 0)
        Dim ToRoundUp_ As Decimal

        ' Rounding the absolute value makes this round away from zero. For example,
        ' ToRoundUp(-1.21, 1) goes 12.1, then 13, then 1.3, and is returned as -1.3.
        dValue = System.Math.Abs(dValue)
        ToRoundUp_ = System.Math.Pow(10, iDigits)
        dValue = System.Math.Ceiling(dValue * ToRoundUp_) / ToRoundUp_
        If (bMinus) Then ToRoundUp = dValue * -1 Else ToRoundUp = dValue
    End Function

    Public Shared Function ToRoundDown(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal ' 「切捨て」関数
        Dim bMinus As Boolean = (dValue < 0)
        Dim ToRoundDown_ As Decimal

        dValue = System.Math.Abs(dValue)
        ToRoundDown_ = System.Math.Pow(10, iDigits)
        ' Floor on the absolute value truncates toward zero: 1.29 with 1 digit gives 1.2, and
        ' -1.29 gives -1.2.
        dValue = System.Math.Floor(dValue * ToRoundDown_) / ToRoundDown_
        If (bMinus) Then ToRoundDown = dValue * -1 Else ToRoundDown = dValue
    End Function

    Public Shared Function ToRound(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal   ' 「四捨五入」関数
        Dim bMinus As Boolean = (dValue < 0)
        Dim ToRound_ As Decimal

        dValue = System.Math.Abs(dValue)
        ToRound_ = System.Math.Pow(10, iDigits)
        ' Adding 0.5 before Floor rounds halves away from zero. For 2.345 with 2 digits, 234.5 +
        ' 0.5 = 235, giving 2.35.
        dValue = CDec(System.Math.Floor(dValue * ToRound_ + 0.5)) / ToRound_
        If (bMinus) Then ToRound = dValue * -1 Else ToRound = dValue
    End Function
End Class
End Namespace
