' Turns a postal code and an address into the symbol string of a postal barcode, and adds small
' string helpers for report text. ConvPostAddrNo reduces its inputs in a chain of passes, each
' collecting characters into the scratch array AIS and joining them back. It returns up to seven
' postal digits followed by at most thirteen address characters made of digits, lone letters and
' hyphens. ConvPostBarCode maps such a string to up to twenty code symbols and wraps them in a
' start code, a modulo-19 check symbol and a stop code. Every member is Shared and works only on
' its arguments and locals, so calls need no set-up or order.
Imports System.Text
Imports LibCommon

''' <summary>
''' 帳票処理クラス
''' </summary>
''' <remarks></remarks>
Public Class ReportTool
    ''' <summary>
    ''' ポストバーコード制御クラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class PostBarcode
        Public Enum CNV_ENUM
            CNV_Address = 1
            CNV_PostNo = 2
        End Enum

        Public Enum IME_CAND_ENUM
            IME_CAND_UNKNOWN = &H0
            IME_CAND_READ = &H1
            IME_CAND_CODE = &H2
            IME_CAND_MEANING = &H3
            IME_CAND_RADICAL = &H4
            IME_CAND_STROKE = &H5
        End Enum

        Public Enum GCL_ENUM
            GCL_CONVERSION = &H1
            GCL_REVERSECONVERSION = &H2
            GCL_REVERSE_LENGTH = &H3
        End Enum

        'チェック文字
        Public Const POCB_Chr_Ber As String = "-" 'BAR
        ''' <summary>
        ''' Each symbol has three constants: the _Chr_ character, the _Code_ character that
        ''' ConvPostBarCode writes into the barcode, and the _Cc_ value that writing it adds to the
        ''' check sum. Digits are written as themselves and add their own value, the hyphen adds 10,
        ''' and CC1 to CC8 add 11 to 18. Because of this, the check values 10 to 18 map back onto
        ''' exactly these codes.
        ''' </summary>
        Public Const POCB_Code_Ber As String = "-"
        Public Const POCB_Cc_Ber As Int32 = 10
        Public Const POCB_Chr_CC1 As String = ":" 'CHK 1
        ''' <summary>
        ''' CC1, CC2 and CC3 also serve as the first symbol of a two-symbol letter in
        ''' ConvPostBarCode: CC1 for A to J, CC2 for K to T and CC3 for U to Z.
        ''' </summary>
        Public Const POCB_Code_CC1 As String = "A"
        Public Const POCB_Cc_CC1 As Int32 = 11
        Public Const POCB_Chr_CC2 As String = ";" 'CHK 2
        Public Const POCB_Code_CC2 As String = "B"
        Public Const POCB_Cc_CC2 As Int32 = 12
        Public Const POCB_Chr_CC3 As String = "<" 'CHK 3
        Public Const POCB_Code_CC3 As String = "C"
        Public Const POCB_Cc_CC3 As Int32 = 13
        Public Const POCB_Chr_CC4 As String = "=" 'CHK 4
        ''' <summary>
        ''' CC4 ("D", value 14) is the filler written into every slot beyond the end of the input,
        ''' so each padded slot adds 14 to the check sum.
        ''' </summary>
        Public Const POCB_Code_CC4 As String = "D"
        Public Const POCB_Cc_CC4 As Int32 = 14
        Public Const POCB_Chr_CC5 As String = ">" 'CHK 5
        Public Const POCB_Code_CC5 As String = "E"
        Public Const POCB_Cc_CC5 As Int32 = 15
        Public Const POCB_Chr_CC6 As String = "?" 'CHK 6
        Public Const POCB_Code_CC6 As String = "F"
        Public Const POCB_Cc_CC6 As Int32 = 16
        Public Const POCB_Chr_CC7 As String = "@" 'CHK 7
        Public Const POCB_Code_CC7 As String = "G"
        Public Const POCB_Cc_CC7 As Int32 = 17
        Public Const POCB_Chr_CC8 As String = "A" 'CHK 8
        Public Const POCB_Code_CC8 As String = "H"
        Public Const POCB_Cc_CC8 As Int32 = 18
        ''' <summary>
        ''' The start and stop codes carry a check value of 0 and are appended outside the summing
        ''' loop, so they never change the check symbol.
        ''' </summary>
        Public Const POCB_Chr_Stc As String = "B" '先頭バーコード文字
        Public Const POCB_Code_Stc As String = "("
        Public Const POCB_Cc_Stc As Int32 = 0
        Public Const POCB_Chr_Spc As String = "C" '終端バーコード文字
        Public Const POCB_Code_Spc As String = ")"
        Public Const POCB_Cc_Spc As Int32 = 0

        ''' <summary>
        ''' ポストバーコード用データ変換
        ''' </summary>
        ''' <param name="PO_PostNo">郵便番号  </param>
        ''' <param name="PO_AdressTxt">住所</param>
        ''' <returns>変換後住所 ※制御文字を含まない</returns>
        ''' <remarks></remarks>
        Public Shared Function ConvPostAddrNo(ByVal PO_PostNo As String, ByVal PO_AdressTxt As String) As String

            ' Works in passes over a 1-based String array. It strips spaces, validates the postal
            ' code and reduces it to seven digits, then narrows the address and keeps only a
            ' post-office-box number if one is present. After that it drops symbols, turns kanji
            ' numerals before address markers into Arabic numbers, and cleans up letters and
            ' hyphens. Every early exit and every exception yields an empty string, so "" is the
            ' only failure signal.
            Dim AIN As Integer      ' 住所入力数
            Dim AOS As String       ' 編集後郵便番号
            Dim PostNoTmp As String    ' 住所変換前郵便番号

            ' PostNoAry is used from index 1 to 8; a ninth non-space postal character would index
            ' past it and end in the Catch with an empty result.
            Dim PostNoAry(8) As String  ' 郵便番号入力文字列
            ' AIS is the scratch buffer every pass writes into from index 1, with OUTi as the next
            ' free slot; slot 0 stays unused. It has 256 usable entries, and a pass that needs
            ' more raises an index exception, which the Catch turns into an empty result.
            Dim AIS(256) As String  ' 住所入力文字列
            Dim INi As Integer      ' カウンター
            Dim ONj As Integer      ' カウンター
            Dim OUTi As Integer     ' 格納位置
            Dim BKj As Integer      ' 逆方向カウンター
            ' The eight WORK values hold what each decimal place contributes while a kanji numeral
            ' is read from right to left, and their sum is the number written out. They are
            ' Doubles, and CStr of a whole Double prints no decimal point, so 23 is written as
            ' "23".
            Dim WORKONE As Double    ' １桁(一-九）
            Dim WORKTEN As Double    ' ２桁(十-九十九）　
            Dim WORKHUN As Double    ' ３桁(百-九百九十九）　
            Dim WORKTHO As Double    ' ４桁(千-九千九百九十九）　
            Dim WORKMAN As Double    ' ５桁(万-九万九千九百九十九）　
            Dim WORKTTE As Double    ' ６桁(十万-九十九万九千九百九十九）　
            Dim WORKHTH As Double    ' ７桁(百万-九百九十九万九千九百九十九）　
            Dim WORKTHT As Double    ' ８桁(千万-九千九百九十九万九千九百九十九）　
            ' Each CH flag records that the unit kanji of its place (十, 百, 千, 万 and their 十万 to 千万
            ' forms) was just read. The next digit to its left then scales the stored unit value
            ' instead of being taken as a bare digit, and that digit clears the flag.
            Dim CHIPL As Boolean    ' 十の位 
            Dim CHIHU As Boolean    ' 百の位 
            Dim CHITH As Boolean    ' 千の位 
            Dim CHIMA As Boolean    ' 万の位 
            Dim CHTEN As Boolean    ' 十万の位 
            Dim CHHUN As Boolean    ' 百万の位 
            Dim CHTHO As Boolean    ' 千万の位 
            ' DCPOS is the place the next kanji digit fills, 1 for ones up to 8 for ten-millions.
            ' Reading right to left, a digit advances it by one, 〇 advances it without adding
            ' anything, and a unit kanji jumps it to the unit's own place. Values above 4 mean a 万
            ' has been passed, which moves 十, 百 and 千 up four places.
            Dim DCPOS As Double      ' 単位のポジション 
            Dim MODE_ As String     ' 直前の文字種 N=数字　A=英字　-=その他
            Dim AOF As Boolean      ' 私書箱あり
            Dim AOM As Boolean      ' 私書箱番号の終了
            Dim WorkAdress As String  ' 編集中住所


            PostNoTmp = ""

            ' Any runtime error inside, such as writing past AIS or PostNoAry, is caught below and
            ' turns into an empty result.
            Try
                ' 住所のスペース削除
                AIN = Len(PO_AdressTxt)

                ' Erase followed by ReDim gives a fresh array of Nothing entries, so no character
                ' left from an earlier pass leaks into this one; every later pass repeats this
                ' reset.
                Erase AIS
                ReDim AIS(256)
                OUTi = 1
                ' Drops half-width and full-width spaces from the address. More than 256 remaining
                ' characters would overrun AIS and end in the Catch.
                For INi = 1 To AIN
                    If (Mid(PO_AdressTxt, INi, 1) = "") Or
                       (Mid(PO_AdressTxt, INi, 1) = " ") Or
                       (Mid(PO_AdressTxt, INi, 1) = "　") Then
                    Else
                        AIS(OUTi) = Mid(PO_AdressTxt, INi, 1)
                        OUTi = OUTi + 1
                    End If
                Next INi
                PO_AdressTxt = ""
                ' Joins the kept characters back into the address. Every following pass uses this
                ' same collect-then-join pattern.
                For INi = 1 To (OUTi - 1)
                    PO_AdressTxt = PO_AdressTxt & AIS(INi)
                Next INi

                '---- 郵便番号のスペース削除 ----
                If IsDBNull(PO_PostNo) Or PO_PostNo = "" Then
                    ' Without a postal code no barcode is built, so an empty string is returned
                    ' even when an address is given. GoTo skips to the shared Return.
                    ConvPostAddrNo = ""
                    GoTo ConvPostAddrNoExit
                End If

                Erase PostNoAry
                ReDim PostNoAry(8)
                OUTi = 1
                ' Only the first 20 postal characters are examined, and Mid past the end returns
                ' "", which is skipped like a space. Up to eight non-space characters fit, which
                ' covers both "1234567" and "123-4567".
                For INi = 1 To 20 '郵便番号は必ず20文字の中にある
                    If (Mid(PO_PostNo, INi, 1) = "") Or
                       (Mid(PO_PostNo, INi, 1) = " ") Or
                       (Mid(PO_PostNo, INi, 1) = "　") Then
                    Else
                        PostNoAry(OUTi) = Mid(PO_PostNo, INi, 1)
                        OUTi = OUTi + 1
                    End If
                Next INi

                PO_PostNo = ""
                ' Unfilled slots are Nothing and add nothing when concatenated, so a shorter code
                ' simply gives a shorter string.
                For INi = 1 To 8
                    PO_PostNo = PO_PostNo & PostNoAry(INi)
                Next

                ' Normalises to the XXX-XXXX form: "1234567" becomes "123-4567", while a code
                ' already hyphenated at position 4 is kept as it is.
                If Mid(PO_PostNo, 4, 1) = "-" Then
                    AOS = PO_PostNo
                Else
                    AOS = Mid(PO_PostNo, 1, 3) & "-" & Mid(PO_PostNo, 4, 4)
                End If
                ' In the normalised form, positions 7 and 8 are the last two digits, so "123-4500"
                ' yields no barcode. This test runs before the digits are extracted, so such codes
                ' never reach the address passes.
                If Mid(AOS, 7, 2) = "00" Then  '「XXX-YY00」⇒バーコードなし
                    ConvPostAddrNo = ""
                    GoTo ConvPostAddrNoExit
                End If

                '----- 郵便番号から数字を抜き出す ------
                Erase PostNoAry
                ReDim PostNoAry(8)
                OUTi = 1
                ' Takes the last eight characters and keeps only the digits, so "123-4567" yields
                ' the digits 1, 2, 3, 4, 5, 6 and 7 whatever the separator.
                PO_PostNo = Right(PO_PostNo, 8)
                For INi = 1 To 8
                    If Mid(PO_PostNo, INi, 1) >= "0" And Mid(PO_PostNo, INi, 1) <= "9" Then
                        PostNoAry(OUTi) = Mid(PO_PostNo, INi, 1)
                        OUTi = OUTi + 1
                    End If
                Next INi

                PO_PostNo = ""
                ' Only the first seven digits are used. With fewer digits, the Nothing slots add
                ' nothing and the postal part is shorter.
                For INi = 1 To 7
                    PO_PostNo = PO_PostNo & PostNoAry(INi)
                Next INi

                ' This check runs after the postal code checks, so an empty address also ends with
                ' an empty result rather than a postal-only code.
                If IsDBNull(PO_AdressTxt) Or PO_AdressTxt = "" Then
                    ConvPostAddrNo = ""
                    GoTo ConvPostAddrNoExit
                End If

                ' 英字は大文字、半角に変換
                PO_AdressTxt = UCase(PO_AdressTxt)
                ' With UCase already applied, StrConv Narrow turns full-width Latin letters and
                ' digits into half-width ones. Those are the only forms the later "0" to "9" and
                ' "A" to "Z" range tests accept.
                PO_AdressTxt = StrConv(PO_AdressTxt, VbStrConv.Narrow, 0)
                ' The katakana number marker is restored to full width so the marker test sees it.
                PO_AdressTxt = Replace(PO_AdressTxt, "ﾉ", "ノ")

                ' AOF marks that a post-office-box marker was found. AOM stops digit collection at
                ' the first non-digit after the marker and is never reset, so only the first digit
                ' run is captured.
                AOF = False     '私書箱がある時 True
                AOM = False     '私書箱番号が終わった時 True

                ' The length is taken again because narrowing can change the number of characters.
                AIN = Len(PO_AdressTxt)

                'Scan for 私書箱第
                If AIN >= 4 Then
                    ' The box scan needs at least four characters; shorter addresses skip it and
                    ' are treated as ordinary addresses.
                    Erase AIS
                    ReDim AIS(256)
                    OUTi = 1
                    ' INi runs only to AIN-3, so the three-character marker is tested only when at
                    ' least one character follows it.
                    For INi = 1 To AIN - 3
                        ' The form with 第 is tested first, so digits are read from just after 第;
                        ' for "私書箱第12号" the collected characters are "1" and "2", and 号 sets AOM.
                        If Mid(PO_AdressTxt, INi, 1) & Mid(PO_AdressTxt, INi + 1, 1) & Mid(PO_AdressTxt, INi + 2, 1) & Mid(PO_AdressTxt, INi + 3, 1) = "私書箱第" Then
                            AOF = True
                            For ONj = INi + 4 To AIN
                                If AOM = False Then
                                    If Mid(PO_AdressTxt, ONj, 1) >= "0" And Mid(PO_AdressTxt, ONj, 1) <= "9" Then
                                        AIS(OUTi) = Mid(PO_AdressTxt, ONj, 1)
                                        OUTi = OUTi + 1
                                    Else
                                        '番号終わり
                                        AOM = True
                                    End If
                                End If
                            Next ONj

                        ElseIf Mid(PO_AdressTxt, INi, 1) & Mid(PO_AdressTxt, INi + 1, 1) & Mid(PO_AdressTxt, INi + 2, 1) = "私書箱" Then
                            ' Without 第 the digits are read right after the marker, so "私書箱34"
                            ' collects "3" and "4".
                            AOF = True
                            For ONj = INi + 3 To AIN
                                If AOM = False Then
                                    If Mid(PO_AdressTxt, ONj, 1) >= "0" And Mid(PO_AdressTxt, ONj, 1) <= "9" Then
                                        AIS(OUTi) = Mid(PO_AdressTxt, ONj, 1)
                                        OUTi = OUTi + 1
                                    Else
                                        '番号終わり
                                        AOM = True
                                    End If
                                End If
                            Next
                        End If
                    Next INi
                End If

                ' For a box address, the whole address is replaced by the box number, so
                ' "中央私書箱第12号" continues as "12". A marker with no digits after it leaves an empty
                ' address, and the result is then the postal digits alone.
                If AOF = True Then  '私書箱の場合は私書箱番号のみを住所とする
                    PO_AdressTxt = ""
                    For INi = 1 To (OUTi - 1)
                        PO_AdressTxt = PO_AdressTxt & AIS(INi)
                    Next INi
                End If
                If PostNoTmp = AOS AndAlso Not AOF Then
                    PO_AdressTxt = ""
                End If

                ' 住所から記号を取り除く
                AIN = Len(PO_AdressTxt)
                ' Removes &, /, the middle dot and the full stop in both their single-byte and
                ' full-width forms. Every other character passes through unchanged.
                Erase AIS : ReDim AIS(256)
                OUTi = 1
                For INi = 1 To AIN
                    ' An Asc value outside 0 to 255 marks a character that is multi-byte in the
                    ' system code page, so the full-width symbol list applies; otherwise the
                    ' single-byte list does.
                    If (Asc(Mid(PO_AdressTxt, INi, 1)) > 255 Or
                        Asc(Mid(PO_AdressTxt, INi, 1)) < 0) Then
                        If Mid(PO_AdressTxt, INi, 1) = "＆" Or
                           Mid(PO_AdressTxt, INi, 1) = "／" Or
                           Mid(PO_AdressTxt, INi, 1) = "・" Or
                           Mid(PO_AdressTxt, INi, 1) = "．" Then
                        Else
                            AIS(OUTi) = Mid(PO_AdressTxt, INi, 1)
                            OUTi = OUTi + 1
                        End If
                    Else
                        If Mid(PO_AdressTxt, INi, 1) = "&" Or
                           Mid(PO_AdressTxt, INi, 1) = "/" Or
                           Mid(PO_AdressTxt, INi, 1) = "･" Or
                           Mid(PO_AdressTxt, INi, 1) = "." Then
                        Else
                            AIS(OUTi) = Mid(PO_AdressTxt, INi, 1)
                            OUTi = OUTi + 1
                        End If
                    End If
                Next INi

                WorkAdress = ""
                For INi = 1 To OUTi - 1
                    WorkAdress = WorkAdress & AIS(INi)
                Next INi

                ' 住所から数字部分を抜き出す（漢数字は数字に変換）
                Erase AIS : ReDim AIS(256)
                ' Resets every place value, flag and DCPOS before the numeral pass so the first
                ' number starts from zero.
                WORKONE = 0
                WORKTEN = 0
                CHIPL = False
                WORKHUN = 0
                CHIHU = False
                WORKTHO = 0
                CHITH = False
                WORKMAN = 0
                CHIMA = False
                WORKTTE = 0
                CHTEN = False
                WORKHTH = 0
                CHHUN = False
                WORKTHT = 0
                CHTHO = False
                DCPOS = 1
                AIN = Len(WorkAdress)
                OUTi = 1
                ' An address of exactly 255 characters is scanned only up to its 254th character;
                ' other lengths are scanned in full.
                If AIN = 255 Then AIN = 254
                ' Builds the numeric form. Single-byte digits, A to Z and hyphens are copied, and
                ' every other character becomes "-". At each address marker, the kanji numeral
                ' just before it is converted to an Arabic number and written as the number plus
                ' "-", then another "-". The numeral's own kanji were already written as hyphens
                ' when the loop passed them.
                For INi = 1 To AIN
                    If (Asc(Mid(WorkAdress, INi, 1)) > 255 Or
                        Asc(Mid(WorkAdress, INi, 1)) < 0) Then

                        ' The markers are 丁, 番, 号, 線, の, ノ and the pair 地割 starting here. The
                        ' marker character itself writes nothing; for 地割, the following 割 later
                        ' becomes "-" like any other multi-byte character.
                        If Mid(WorkAdress, INi, 1) = "丁" Or
                           Mid(WorkAdress, INi, 1) = "番" Or
                           Mid(WorkAdress, INi, 1) = "号" Or
                           Mid(WorkAdress, INi, 1) & Mid(WorkAdress, INi + 1, 1) = "地割" Or
                           Mid(WorkAdress, INi, 1) = "線" Or
                           Mid(WorkAdress, INi, 1) = "の" Or
                           Mid(WorkAdress, INi, 1) = "ノ" Then

                            ' Walks left from the character before the marker, so place values are
                            ' built from the lowest digit up. For "二十三番": 三 sets WORKONE to 3, 十
                            ' adds 10 to WORKTEN and sets CHIPL, and 二 finds CHIPL and doubles
                            ' WORKTEN to 20. At BKj = 1 the sum 23 is written as "23-" and "-".
                            For BKj = INi - 1 To 1 Step -1
                                Select Case Mid(WorkAdress, BKj, 1)
                                    Case "十", "拾"
                                        ' A DCPOS above 4 means 万 was passed, so 十 here counts as
                                        ' 100000. Otherwise it is a plain ten, and a lone "十番"
                                        ' gives 10 because no digit follows to scale it.
                                        If DCPOS > 4 Then
                                            WORKTTE = WORKTTE + 100000
                                            DCPOS = 6
                                            CHTEN = True
                                        Else
                                            WORKTEN = WORKTEN + 10
                                            DCPOS = 2
                                            CHIPL = True
                                        End If

                                    Case "百"
                                        ' 百 follows the same pattern one place higher: it adds
                                        ' 100, or 1000000 after 万, and a digit to its left scales
                                        ' that value, so "三百" gives 300.
                                        If DCPOS > 4 Then
                                            WORKHTH = WORKHTH + 1000000
                                            DCPOS = 7
                                            CHHUN = True
                                        Else
                                            WORKHUN = WORKHUN + 100
                                            DCPOS = 3
                                            CHIHU = True
                                        End If

                                    Case "千"
                                        ' 千 adds 1000, or 10000000 after 万. Read backwards, "千二百"
                                        ' gives 200 from 百 and 二, then 1000 from 千, for a total of
                                        ' 1200.
                                        If DCPOS > 4 Then
                                            WORKTHT = WORKTHT + 10000000
                                            DCPOS = 8
                                            CHTHO = True
                                        Else
                                            WORKTHO = WORKTHO + 1000
                                            DCPOS = 4
                                            CHITH = True
                                        End If

                                    Case "万", "萬"
                                        ' 万 adds nothing by itself. It moves DCPOS to 5, so the
                                        ' next digit sets WORKMAN and later unit kanji take their
                                        ' higher branches. "三万" thus gives 30000 and "十万" gives
                                        ' 100000.
                                        DCPOS = 5
                                        CHIMA = True

                                    Case "〇", "零"
                                        ' A zero only advances the place, so "二〇五" gives 5 in the
                                        ' ones, skips the tens, and puts 200 in WORKHUN, for 205.
                                        ' A DCPOS of 9 or more is left as it is.
                                        Select Case DCPOS
                                            Case 1
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "一", "壱"
                                        ' Each digit kanji fills the place named by DCPOS and then
                                        ' advances it. If that place's flag is set, the unit kanji
                                        ' to the right already stored the base value, so the digit
                                        ' scales it and clears the flag. Otherwise the place is
                                        ' set to the digit times its weight, as in "三〇", which
                                        ' gives 30. For 一, scaling by 1 keeps the unit value.
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 1
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 1
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 10
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 1
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 100
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 1
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 1000
                                                End If
                                                DCPOS = DCPOS + 1
                                            ' At the 万 place, the digit sets WORKMAN to the digit
                                            ' times 10000 in both branches and clears CHIMA.
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 10000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 10000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 1
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 100000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 1
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 1000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 1
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 10000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "二", "弐"
                                        ' 二 and 弐 follow the same scheme with 2, so "二百" gives 200
                                        ' by doubling the 100 that 百 stored.
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 2
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 2
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 20
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 2
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 200
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 2
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 2000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 20000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 20000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 2
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 200000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 2
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 2000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 2
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 20000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "三", "参"
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 3
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 3
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 30
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 3
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 300
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 3
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 3000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 30000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 30000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 3
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 300000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 3
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 3000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 3
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 30000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "四"
                                        ' 四 fills places the same way, so in "四丁目" it sets WORKONE
                                        ' to 4 and the marker writes "4-" and "-".
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 4
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 4
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 40
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 4
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 400
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 4
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 4000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 40000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 40000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 4
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 400000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 4
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 4000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 4
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 40000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "五"
                                        ' 五 scales a stored unit the same way, so "五十" turns the
                                        ' 10 from 十 into 50.
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 5
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 5
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 50
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 5
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 500
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 5
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 5000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 50000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 50000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 5
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 500000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 5
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 5000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 5
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 50000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "六"
                                        ' In "六千万", 万 moves DCPOS to 5, 千 stores 10000000 at place
                                        ' 8, and 六 scales it to 60000000.
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 6
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 6
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 60
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 6
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 600
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 6
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 6000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 60000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 60000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 6
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 600000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 6
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 6000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 6
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 60000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "七"
                                        ' In "七十万", 十 after 万 stores 100000 at place 6 and sets
                                        ' CHTEN, so 七 scales it to 700000.
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 7
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 7
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 70
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 7
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 700
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 7
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 7000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 70000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 70000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 7
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 700000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 7
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 7000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 7
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 70000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "八"
                                        ' In "八百万", 百 after 万 stores 1000000 at place 7, and 八
                                        ' scales it to 8000000.
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 8
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 8
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 80
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 8
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 800
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 8
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 8000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 80000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 80000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 8
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 800000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 8
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 8000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 8
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 80000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    Case "九"
                                        ' In "九千", 千 stores 1000 and sets CHITH, so 九 at place 4
                                        ' scales it to 9000.
                                        Select Case DCPOS
                                            Case 1
                                                WORKONE = 9
                                                DCPOS = DCPOS + 1
                                            Case 2
                                                If CHIPL Then
                                                    WORKTEN = WORKTEN * 9
                                                    CHIPL = False
                                                Else
                                                    WORKTEN = 90
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 3
                                                If CHIHU Then
                                                    WORKHUN = WORKHUN * 9
                                                    CHIHU = False
                                                Else
                                                    WORKHUN = 900
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 4
                                                If CHITH Then
                                                    WORKTHO = WORKTHO * 9
                                                    CHITH = False
                                                Else
                                                    WORKTHO = 9000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 5
                                                If CHIMA Then
                                                    WORKMAN = 90000
                                                    CHIMA = False
                                                Else
                                                    WORKMAN = 90000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 6
                                                If CHTEN Then
                                                    WORKTTE = WORKTTE * 9
                                                    CHTEN = False
                                                Else
                                                    WORKTTE = 900000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 7
                                                If CHHUN Then
                                                    WORKHTH = WORKHTH * 9
                                                    CHHUN = False
                                                Else
                                                    WORKHTH = 9000000
                                                End If
                                                DCPOS = DCPOS + 1
                                            Case 8
                                                If CHTHO Then
                                                    WORKTHT = WORKTHT * 9
                                                    CHTHO = False
                                                Else
                                                    WORKTHT = 90000000
                                                End If
                                                DCPOS = DCPOS + 1
                                        End Select

                                    ' Any other character ends the numeral. The value read so far
                                    ' is written, or a lone "-" when nothing was read (for example
                                    ' a marker right after a non-numeral). All places are then
                                    ' reset, and Exit For leaves the walk so the BKj = 1 block
                                    ' below is skipped.
                                    Case Else

                                        ' A zero sum writes one "-". A non-zero sum writes the
                                        ' number with a trailing "-" and then a separate "-", so
                                        ' 23 gives "23-" and "-".
                                        If WORKONE + WORKTEN + WORKHUN +
                                           WORKTHO + WORKMAN + WORKTTE +
                                           WORKHTH + WORKTHT = 0 Then
                                            AIS(OUTi) = "-"
                                            OUTi = OUTi + 1
                                        Else
                                            AIS(OUTi) = CStr(WORKONE + WORKTEN + WORKHUN +
                                                             WORKTHO + WORKMAN + WORKTTE +
                                                             WORKHTH + WORKTHT) & "-"
                                            OUTi = OUTi + 1
                                            AIS(OUTi) = "-"
                                            OUTi = OUTi + 1
                                        End If
                                        WORKONE = 0
                                        WORKTEN = 0
                                        CHIPL = False
                                        WORKHUN = 0
                                        CHIHU = False
                                        WORKTHO = 0
                                        CHITH = False
                                        WORKMAN = 0
                                        CHIMA = False
                                        WORKTTE = 0
                                        CHTEN = False
                                        WORKHTH = 0
                                        CHHUN = False
                                        WORKTHT = 0
                                        CHTHO = False
                                        DCPOS = 1
                                        Exit For
                                End Select

                                ' Reaching the first character of the address also ends the
                                ' numeral. For example, "三の" at the start writes "3-" and "-".
                                ' This block is reached only when the last character examined was
                                ' a numeral kanji.
                                If BKj = 1 Then
                                    If WORKONE + WORKTEN + WORKHUN +
                                       WORKTHO + WORKMAN + WORKTTE +
                                       WORKHTH + WORKTHT = 0 Then
                                        AIS(OUTi) = "-"
                                        OUTi = OUTi + 1
                                    Else
                                        AIS(OUTi) = CStr(WORKONE + WORKTEN + WORKHUN +
                                                         WORKTHO + WORKMAN + WORKTTE +
                                                         WORKHTH + WORKTHT) & "-"
                                        OUTi = OUTi + 1
                                        AIS(OUTi) = "-"
                                        OUTi = OUTi + 1
                                    End If
                                    WORKONE = 0
                                    WORKTEN = 0
                                    CHIPL = False
                                    WORKHUN = 0
                                    CHIHU = False
                                    WORKTHO = 0
                                    CHITH = False
                                    WORKMAN = 0
                                    CHIMA = False
                                    WORKTTE = 0
                                    CHTEN = False
                                    WORKHTH = 0
                                    CHHUN = False
                                    WORKTHT = 0
                                    CHTHO = False
                                    DCPOS = 1
                                End If
                            Next

                        Else
                            ' Multi-byte characters that are not markers, including the numeral
                            ' kanji themselves, become "-". This way the kanji text drops out and
                            ' only the converted number remains.
                            AIS(OUTi) = "-"
                            OUTi = OUTi + 1
                        End If

                    ElseIf Mid(WorkAdress, INi, 1) >= "0" And Mid(WorkAdress, INi, 1) <= "9" Or
                           Mid(WorkAdress, INi, 1) >= "A" And Mid(WorkAdress, INi, 1) <= "Z" Or
                           Mid(WorkAdress, INi, 1) = "-" Then

                        ' Half-width digits, letters and hyphens are copied as they stand, so
                        ' "3-5" passes unchanged. A half-width digit just before a marker is not
                        ' read again by the walk, because it falls into Case Else at once.
                        AIS(OUTi) = Mid(WorkAdress, INi, 1)
                        OUTi = OUTi + 1
                    Else
                        ' Remaining single-byte characters, such as half-width katakana and
                        ' punctuation not removed above, become "-".
                        AIS(OUTi) = "-"
                        OUTi = OUTi + 1
                    End If
                Next INi
                ' For "三の二番", this pass writes "-", then "3-" and "-" at の, then "-" for 二, then
                ' "2-" and "-" at 番, so the working string is "-3---2--". The hyphen passes below
                ' reduce it to "3-2".
                WorkAdress = ""
                For INi = 1 To (OUTi - 1)
                    WorkAdress = WorkAdress & AIS(INi)
                Next INi

                ' 英字の連続は先頭の１文字のみ残す
                AIN = Len(WorkAdress)
                ' Letter pass: MODE_ holds the type of the previous input character and starts as
                ' "-" for the start of the string.
                MODE_ = "-"
                Erase AIS : ReDim AIS(256)
                OUTi = 1
                For INi = 1 To AIN
                    If Mid(WorkAdress, INi, 1) >= "A" And
                       Mid(WorkAdress, INi, 1) <= "Z" Then
                        ' A letter is written only when the previous character was a digit or
                        ' hyphen and the next one is not a letter. So a lone letter survives, but
                        ' every letter of a run of two or more is dropped: "1A2" stays "1A2" while
                        ' "1AB2" becomes "12".
                        If MODE_ = "N" Or MODE_ = "-" Then
                            If INi = AIN Then
                                ' A lone F right after a digit at the very end is dropped, so "3F"
                                ' becomes "3".
                                If MODE_ = "N" And Mid(WorkAdress, INi, 1) = "F" Then
                                Else
                                    AIS(OUTi) = Mid(WorkAdress, INi, 1)
                                    OUTi = OUTi + 1
                                End If
                            Else
                                If Mid(WorkAdress, INi + 1, 1) >= "A" And
                                   Mid(WorkAdress, INi + 1, 1) <= "Z" Then
                                Else
                                    ' A lone F right after a digit inside the string becomes a
                                    ' hyphen, so "3F5" becomes "3-5".
                                    If MODE_ = "N" And Mid(WorkAdress, INi, 1) = "F" Then
                                        AIS(OUTi) = "-"
                                        OUTi = OUTi + 1
                                    Else
                                        AIS(OUTi) = Mid(WorkAdress, INi, 1)
                                        OUTi = OUTi + 1
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' Digits and hyphens are always written in this pass.
                        AIS(OUTi) = Mid(WorkAdress, INi, 1)
                        OUTi = OUTi + 1
                    End If

                    ' 直前の文字種を記憶
                    If Mid(WorkAdress, INi, 1) >= "A" And
                       Mid(WorkAdress, INi, 1) <= "Z" Then
                        ' MODE_ follows the input character, not what was written, so a dropped
                        ' letter still counts as a letter for the next position.
                        MODE_ = "A"
                    Else
                        If Mid(WorkAdress, INi, 1) >= "0" And
                           Mid(WorkAdress, INi, 1) <= "9" Then
                            MODE_ = "N"
                        Else
                            MODE_ = "-"
                        End If
                    End If
                Next INi

                WorkAdress = ""
                For INi = 1 To (OUTi - 1)
                    WorkAdress = WorkAdress & AIS(INi)
                Next INi

                ' 先頭・末尾の”－”と連続する”－”を取り除く
                AIN = Len(WorkAdress)
                ' Hyphen pass: a hyphen is dropped when it is the first or last character, or when
                ' the previous input character was not a digit or letter. Runs therefore collapse
                ' to one hyphen, so "-1---2-" becomes "1-2".
                MODE_ = "-"
                Erase AIS : ReDim AIS(256)
                OUTi = 1
                For INi = 1 To AIN
                    If Mid(WorkAdress, INi, 1) = "-" Then
                        If INi = 1 Then
                        Else
                            If INi = AIN Then
                            Else
                                ' MODE_ is "-" after any hyphen, kept or not, so only the first
                                ' hyphen after a digit or letter survives.
                                If MODE_ = "-" Then
                                Else
                                    AIS(OUTi) = Mid(WorkAdress, INi, 1)
                                    OUTi = OUTi + 1
                                End If
                            End If
                        End If
                    Else
                        ' Digits and letters are always kept in this pass.
                        AIS(OUTi) = Mid(WorkAdress, INi, 1)
                        OUTi = OUTi + 1
                    End If

                    ' 直前の文字種を記憶
                    If Mid(WorkAdress, INi, 1) >= "A" And
                       Mid(WorkAdress, INi, 1) <= "Z" Then
                        MODE_ = "A"
                    Else
                        If Mid(WorkAdress, INi, 1) >= "0" And
                           Mid(WorkAdress, INi, 1) <= "9" Then
                            MODE_ = "N"
                        Else
                            MODE_ = "-"
                        End If
                    End If
                Next INi

                WorkAdress = ""
                For INi = 1 To (OUTi - 1)
                    WorkAdress = WorkAdress & AIS(INi)
                Next INi

                ' 英字の前後の”－”を取り除く
                AIN = Len(WorkAdress)
                Erase AIS : ReDim AIS(256)
                OUTi = 1
                ' Removes hyphens that touch a letter on either side, so "12-A-3" becomes "12A3"
                ' and the letter joins the digits around it.
                For INi = 1 To AIN
                    If Mid(WorkAdress, INi, 1) = "-" Then
                        If INi = 1 Then
                            ' At the first position only the next character matters. Mid past the
                            ' end returns "", which fails the letter test, so a lone "-" is kept.
                            If Mid(WorkAdress, INi + 1, 1) >= "A" And
                               Mid(WorkAdress, INi + 1, 1) <= "Z" Then
                            Else
                                AIS(OUTi) = Mid(WorkAdress, INi, 1)
                                OUTi = OUTi + 1
                            End If
                        Else
                            If INi = AIN Then
                                ' At the last position only the previous character is checked,
                                ' since nothing follows.
                                If Mid(WorkAdress, INi - 1, 1) >= "A" And
                                   Mid(WorkAdress, INi - 1, 1) <= "Z" Then
                                Else
                                    AIS(OUTi) = Mid(WorkAdress, INi, 1)
                                    OUTi = OUTi + 1
                                End If

                            Else
                                If Mid(WorkAdress, INi - 1, 1) >= "A" And
                                   Mid(WorkAdress, INi - 1, 1) <= "Z" Then

                                Else
                                    If Mid(WorkAdress, INi + 1, 1) >= "A" And
                                       Mid(WorkAdress, INi + 1, 1) <= "Z" Then
                                    Else
                                        AIS(OUTi) = Mid(WorkAdress, INi, 1)
                                        OUTi = OUTi + 1
                                    End If
                                End If
                            End If
                        End If
                    Else
                        AIS(OUTi) = Mid(WorkAdress, INi, 1)
                        OUTi = OUTi + 1
                    End If
                Next INi

                WorkAdress = ""
                For INi = 1 To (OUTi - 1)
                    WorkAdress = WorkAdress & AIS(INi)
                Next INi

                ' 末尾の”－”は削除
                AIN = Len(WorkAdress)
                ' The hyphen pass drops a final hyphen only when it is the last input character,
                ' so "1--" comes out as "1-". This pass removes such a remaining final hyphen,
                ' giving "1".
                Erase AIS
                ReDim AIS(256)
                OUTi = 1
                For INi = 1 To AIN
                    If INi = AIN Then
                        If Mid(WorkAdress, INi, 1) = "-" Then
                        Else
                            AIS(OUTi) = Mid(WorkAdress, INi, 1)
                            OUTi = OUTi + 1
                        End If
                    Else
                        AIS(OUTi) = Mid(WorkAdress, INi, 1)
                        OUTi = OUTi + 1
                    End If
                Next INi

                ' The cleaned address is then appended to the postal digits and cut with Left to
                ' POCB_Cc_CC3, whose value 13 caps it. The result is at most 7 + 13 = 20
                ' characters, the width ConvPostBarCode fills; "1234567" with "3-2" gives
                ' "12345673-2".
                WorkAdress = ""
                For INi = 1 To (OUTi - 1)
                    WorkAdress = WorkAdress & AIS(INi)
                Next INi

                '最終のナンバーをセット
                ConvPostAddrNo = PO_PostNo & Left(WorkAdress, POCB_Cc_CC3)

            Catch ex As Exception
                ' Any exception in the passes returns an empty string, the same value the early
                ' exits use.
                ConvPostAddrNo = ""
            End Try

' Early exits jump here with the function name already set, and the normal path and the Catch fall
' through to the same Return.
ConvPostAddrNoExit:
            Return ConvPostAddrNo

        End Function


        ''' <summary>
        ''' ポストバーコード制御（郵便番号バーコード）コード変換
        ''' </summary>
        ''' <param name="PO_AdressNo">郵便番号</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function ConvPostBarCode(ByVal PO_AdressNo As String) As String
            ' Encodes up to 20 input characters into 20 code symbols, then returns the start code,
            ' those symbols, a check symbol and the stop code. Digits and hyphens take one symbol
            ' each, letters A to Z take two (a CC1, CC2 or CC3 prefix and a digit), and slots past
            ' the input are filled with CC4. An empty or Nothing input, or any exception, returns
            ' an empty string.
            Dim AIN As Integer         ' ﾊﾞｰｺｰﾄﾞ入力数 
            ' AOL accumulates the check value of every symbol written into BarAry.
            Dim AOL As Long            ' ﾁｪｯｸ用合計値
            Dim AOC As Long            ' ﾁｪｯｸ値
            ' BarAry is used from index 1 to 20, one symbol per slot, and ONj is the next free
            ' slot.
            Dim BarAry(20) As String   ' ﾊﾞｰｺｰﾄﾞ文字

            Dim AOS As String = ""  ' ﾁｪｯｸ文字
            Dim INi As Integer      ' カウンター
            Dim ONj As Integer      ' カウンター

            Try
                ' Nothing or an empty string gives an empty result, and no barcode is built.
                If IsNothing(PO_AdressNo) Or PO_AdressNo = "" Then
                    ConvPostBarCode = ""
                    GoTo ConvPostBarCodeExit
                End If

                Erase BarAry
                ReDim BarAry(20)
                ' The result is built by concatenation below, so it starts from an empty string.
                ConvPostBarCode = ""

                ' バーコードコード取り出し
                PO_AdressNo = Left(PO_AdressNo, 20)     ' 郵便番号文字長 
                ' Characters beyond the 20th are ignored, and AIN decides where padding begins.
                AIN = Len(PO_AdressNo)

                ' バーコード作成
                ONj = 1
                AOL = 0

                ' INi walks input positions while ONj walks symbol slots. They drift apart when a
                ' letter writes two symbols or a character outside digits, hyphen and A to Z
                ' writes none. Every branch stops the loop once slot 20 is filled.
                For INi = 1 To 20
                    ' Past the end of the input, each step writes the CC4 filler "D" and adds 14,
                    ' so "1234567" gets 13 fillers adding 182.
                    If INi > AIN Then
                        ' 残りの桁はCC4で埋める
                        BarAry(ONj) = POCB_Code_CC4
                        AOL = AOL + POCB_Cc_CC4
                        ONj = ONj + 1

                        ' Each write is followed by this check, so the loop ends as soon as the
                        ' twentieth slot is filled, even if input positions remain.
                        If ONj > 20 Then Exit For

                    ElseIf (Mid(PO_AdressNo, INi, 1) >= "0" And Mid(PO_AdressNo, INi, 1) <= "9") Then
                        ' Digits are written as themselves and add their own value; CInt of a
                        ' one-character digit string gives that digit.
                        BarAry(ONj) = Mid(PO_AdressNo, INi, 1)
                        AOL = AOL + CInt(Mid(PO_AdressNo, INi, 1))
                        ONj = ONj + 1

                        If ONj > 20 Then Exit For

                    ElseIf Mid(PO_AdressNo, INi, 1) = POCB_Chr_Ber Then
                        ' A hyphen writes the hyphen code and adds 10.
                        BarAry(ONj) = POCB_Code_Ber
                        AOL = AOL + POCB_Cc_Ber
                        ONj = ONj + 1

                        If ONj > 20 Then Exit For
                    Else
                        ' 英字は制御コード＋数字に変換する
                        Select Case Mid(PO_AdressNo, INi, 1)
                            ' Letters A to J write CC1 ("A", 11) followed by the digits 0 to 9. So
                            ' "A" becomes "A0", adding 11, and "J" becomes "A9", adding 20.
                            Case "A"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                ' If the prefix filled slot 20, the loop ends here and the digit
                                ' half of the pair is not written.
                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "0"
                                AOL = AOL + 0
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "B"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "1"
                                AOL = AOL + 1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "C"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "2"
                                AOL = AOL + 2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "D"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "3"
                                AOL = AOL + 3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "E"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "4"
                                AOL = AOL + 4
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "F"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "5"
                                AOL = AOL + 5
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "G"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "6"
                                AOL = AOL + 6
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "H"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "7"
                                AOL = AOL + 7
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "I"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "8"
                                AOL = AOL + 8
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "J"
                                BarAry(ONj) = POCB_Code_CC1
                                AOL = AOL + POCB_Cc_CC1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "9"
                                AOL = AOL + 9
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            ' K to T use CC2 ("B", 12) with 0 to 9, so "K" becomes "B0" and "T"
                            ' becomes "B9", adding 12 and 21.
                            Case "K"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "0"
                                AOL = AOL + 0
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "L"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "1"
                                AOL = AOL + 1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "M"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "2"
                                AOL = AOL + 2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "N"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "3"
                                AOL = AOL + 3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "O"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "4"
                                AOL = AOL + 4
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "P"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "5"
                                AOL = AOL + 5
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "Q"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "6"
                                AOL = AOL + 6
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "R"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "7"
                                AOL = AOL + 7
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "S"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "8"
                                AOL = AOL + 8
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "T"
                                BarAry(ONj) = POCB_Code_CC2
                                AOL = AOL + POCB_Cc_CC2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "9"
                                AOL = AOL + 9
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            ' U to Z use CC3 ("C", 13) with 0 to 5, so "U" becomes "C0" and "Z"
                            ' becomes "C5".
                            Case "U"
                                BarAry(ONj) = POCB_Code_CC3
                                AOL = AOL + POCB_Cc_CC3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "0"
                                AOL = AOL + 0
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "V"
                                BarAry(ONj) = POCB_Code_CC3
                                AOL = AOL + POCB_Cc_CC3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "1"
                                AOL = AOL + 1
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "W"
                                BarAry(ONj) = POCB_Code_CC3
                                AOL = AOL + POCB_Cc_CC3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "2"
                                AOL = AOL + 2
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "X"
                                BarAry(ONj) = POCB_Code_CC3
                                AOL = AOL + POCB_Cc_CC3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "3"
                                AOL = AOL + 3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "Y"
                                BarAry(ONj) = POCB_Code_CC3
                                AOL = AOL + POCB_Cc_CC3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "4"
                                AOL = AOL + 4
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For

                            Case "Z"
                                BarAry(ONj) = POCB_Code_CC3
                                AOL = AOL + POCB_Cc_CC3
                                ONj = ONj + 1

                                If ONj > 20 Then Exit For
                                BarAry(ONj) = "5"
                                AOL = AOL + 5
                                ONj = ONj + 1

                                If ONj > 20 Then
                                    Exit For
                                End If
                        End Select
                    End If
                Next

                ' AOL2 climbs in steps of 19 to the first multiple at or above AOL; a sum of 0
                ' leaves it at 0.
                Dim AOL2 As Long = 0

                ' チェック文字計算
                Do Until AOL2 >= AOL
                    AOL2 = AOL2 + 19
                Loop
                ' AOC is therefore 0 to 18. For "1234567" padded with 13 fillers, AOL is 28 + 182
                ' = 210, the next multiple of 19 is 228, and AOC is 18.
                AOC = AOL2 - AOL

                If AOC >= 0 And AOC <= 9 Then
                    'チェック値が数字の場合はそのまま文字にする
                    AOS = Format(AOC, "0")
                Else
                    ' Values 10 to 18 map to the hyphen and the CC1 to CC8 codes, the same symbols
                    ' whose _Cc_ constants carry those values. The 18 from the example above gives
                    ' "H".
                    Select Case AOC
                        Case 10
                            AOS = POCB_Code_Ber
                        Case 11
                            AOS = POCB_Code_CC1
                        Case 12
                            AOS = POCB_Code_CC2
                        Case 13
                            AOS = POCB_Code_CC3
                        Case 14
                            AOS = POCB_Code_CC4
                        Case 15
                            AOS = POCB_Code_CC5
                        Case 16
                            AOS = POCB_Code_CC6
                        Case 17
                            AOS = POCB_Code_CC7
                        Case 18
                            AOS = POCB_Code_CC8
                    End Select

                End If

                ' 先頭にスタートコードを加える
                ConvPostBarCode = ConvPostBarCode & POCB_Code_Stc

                '****** バーコードを編集 ***************
                For INi = 1 To 20
                    ' Slots never written stay Nothing and add nothing to the string. That happens
                    ' when a character outside digits, hyphen and A to Z wrote no symbol while the
                    ' loop ran out of input positions. A full code is "(" plus 20 symbols, the
                    ' check symbol and ")", 23 characters in all.
                    ConvPostBarCode = ConvPostBarCode & BarAry(INi)
                Next

                ' チェック文字とストップコードを加える
                '****** バーコード = バーコード + チェックコード + ストップコード　***************
                ConvPostBarCode = ConvPostBarCode & AOS & POCB_Code_Spc

            Catch ex As Exception
                ' Any exception yields an empty string, the same as for an empty input.
                ConvPostBarCode = ""
            End Try

' The empty-input exit jumps here; the normal path and the Catch fall through to the same Return.
ConvPostBarCodeExit:
            Return ConvPostBarCode

        End Function
    End Class

    ''' <summary>
    ''' ２つの文字列の連結（改行を付加)
    ''' </summary>
    ''' <param name="str1">文字列１</param>
    ''' <param name="str2">文字列２</param>
    ''' <returns>連結後文字列</returns>
    ''' <remarks></remarks>
    Public Shared Function StringConnectCrLf(ByVal str1 As String, ByVal str2 As String) As String

        ' Nothing and empty are treated alike, and CRLF is inserted only when both parts have
        ' text. So ("a", "") gives "a", (Nothing, "b") gives "b", two empty parts give
        ' String.Empty, and ("a", "b") gives "a", CRLF, "b".
        If String.IsNullOrEmpty(str1) Then
            If String.IsNullOrEmpty(str2) Then
                Return String.Empty
            Else
                Return str2
            End If
        Else
            If String.IsNullOrEmpty(str2) Then
                Return str1
            Else
                Return str1 & vbCrLf & str2
            End If
        End If

    End Function

    ''' <summary>
    ''' Rewrites both strings through FixByteString with one shared target, the larger of their two
    ''' GetBytes results. Both parameters are ByRef, so the caller's variables receive the rewritten
    ''' values.
    ''' </summary>
    Public Shared Sub SpacePadding(ByRef str1 As String, ByRef str2 As String)

        If Not String.IsNullOrEmpty(str1) AndAlso Not String.IsNullOrEmpty(str2) Then
            Dim maxByte As Integer

            ' The comparison only decides which GetBytes result becomes maxByte; on a tie, str2's
            ' value is taken, which is the same number.
            If LibCommon.Tool.Character.GetBytes(str1) > LibCommon.Tool.Character.GetBytes(str2) Then
                maxByte = LibCommon.Tool.Character.GetBytes(str1)
            Else
                maxByte = LibCommon.Tool.Character.GetBytes(str2)
            End If

            ' Both strings are passed to FixByteString with the same maxByte, including the one
            ' whose GetBytes result already equals it.
            str1 = LibCommon.Tool.Character.FixByteString(str1, maxByte)
            str2 = LibCommon.Tool.Character.FixByteString(str2, maxByte)
        Else
            ' If either string is Nothing or empty, both are left exactly as they were.
            Return
        End If

    End Sub

    ''' <summary>
    ''' Returns the registration number with the label "登録番号" and a full-width space in front. When
    ''' the number is Nothing or empty it returns String.Empty, so an absent number yields nothing
    ''' rather than a bare label.
    ''' </summary>
    Public Shared Function GetDspUsrTorokuNo(ByVal sUsrTorokuNo As String) As String

        Dim result As String = String.Empty

        If Not String.IsNullOrEmpty(sUsrTorokuNo) Then
            result = "登録番号　" & sUsrTorokuNo
        End If

        Return result

    End Function


End Class
