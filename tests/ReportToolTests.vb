Imports LibReport

''' <summary>
''' The customer barcode of Japan Post (カスタマバーコード) and the string helpers of ReportTool. The
''' expected values are worked out by hand from the Japan Post rules: the 7 postcode digits, then
''' the address numbers (kanji numerals before 丁目/番/号 as digits, every other character a
''' separator "-", no hyphen at either end or twice in a row, a lone letter A-Z kept without hyphens
''' around it, two or more letters dropped, "F" for a floor read as a separator, a P.O. box only by
''' its number), at most 13 characters of them. A letter in the 20th place keeps only its control code.
''' </summary>
Public Class ReportToolTests

    <Theory>
    <InlineData("263-0023", "千葉県千葉市稲毛区緑町3丁目30-8 郵便ビル403号", "26300233-30-8-403")>
    <InlineData("100-0013", "東京都千代田区霞が関一丁目三番二号", "10000131-3-2")>
    <InlineData("530-0001", "大阪市北区梅田二十三番地", "530000123")>
    <InlineData("530-0001", "大阪市北区梅田二十三ノ5", "530000123-5")>
    <InlineData("105-0011", "港区芝公園２丁目４番１号　Ｂ棟", "10500112-4-1B")>
    <InlineData("150-0001", "渋谷区神宮前1-2-3 ABCビル5F", "15000011-2-3-5")>
    <InlineData("150-0001", "渋谷区神宮前1-2-3ビル5F501号", "15000011-2-3-5-501")>
    <InlineData("100-8799", "東京中央郵便局私書箱第１２３号", "1008799123")>
    <InlineData("123-4567", "住所１＿５６７８９０１２３４５６７８９０住所２＿５６７８９０", "12345671-56789012345")>
    <InlineData("100-0000", "千代田区1-1", "")>
    <InlineData("", "千代田区1-1", "")>
    <InlineData("100-0001", "　", "")>
    Public Sub ConvPostAddrNo_TakesPostcodeAndAddressNumbers(ByVal postNo As String, ByVal address As String, ByVal expected As String)
        ' The code tells full-width characters by Asc, which needs the Japanese code page (932)
        ' of the program's users.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        Try
            Assert.Equal(expected, ReportTool.PostBarcode.ConvPostAddrNo(postNo, address))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>
    ''' Start "(", 20 symbols (a letter is a control code CC1-CC3 = A-C plus a digit, free places
    ''' are CC4 = D), the check symbol and stop ")". The check makes the sum of the 20 symbols'
    ''' values (digit = itself, "-" = 10, CC1..CC8 = 11..18) a multiple of 19.
    ''' </summary>
    <Theory>
    <InlineData("26300233-30-8-403", "(26300233-30-8-403DDD5)")>
    <InlineData("10500112-4-1B", "(10500112-4-1A1DDDDDD2)")>
    <InlineData("1008799123", "(1008799123DDDDDDDDDD-)")>
    <InlineData("1500001Z", "(1500001C5DDDDDDDDDDDA)")>
    <InlineData("12345671-2-3-4-5-67A", "(12345671-2-3-4-5-67AF)")>
    <InlineData("", "")>
    Public Sub ConvPostBarCode_EncodesWithCheckSymbol(ByVal addrNo As String, ByVal expected As String)
        Assert.Equal(expected, ReportTool.PostBarcode.ConvPostBarCode(addrNo))
    End Sub

    <Theory>
    <InlineData("本社", "営業部", "本社" & vbCrLf & "営業部")>
    <InlineData("本社", "", "本社")>
    <InlineData(Nothing, "営業部", "営業部")>
    <InlineData(Nothing, Nothing, "")>
    Public Sub StringConnectCrLf_JoinsOnlyNonEmptyParts(ByVal s1 As String, ByVal s2 As String, ByVal expected As String)
        Assert.Equal(expected, ReportTool.StringConnectCrLf(s1, s2))
    End Sub

    <Theory>
    <InlineData("株式会社", "AB", "株式会社", "AB      ")>
    <InlineData("A", "ｶﾌﾞ", "A  ", "ｶﾌﾞ")>
    <InlineData("株式会社", "", "株式会社", "")>
    Public Sub SpacePadding_PadsBothToTheLongerByteLength(ByVal s1 As String, ByVal s2 As String, ByVal expected1 As String, ByVal expected2 As String)
        ReportTool.SpacePadding(s1, s2)
        Assert.Equal(expected1, s1)
        Assert.Equal(expected2, s2)
    End Sub

    <Theory>
    <InlineData("T1234567890123", "登録番号　T1234567890123")>
    <InlineData("", "")>
    <InlineData(Nothing, "")>
    Public Sub GetDspUsrTorokuNo_AddsTheLabel(ByVal no As String, ByVal expected As String)
        Assert.Equal(expected, ReportTool.GetDspUsrTorokuNo(no))
    End Sub

End Class
