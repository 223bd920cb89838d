' Holds the shared constants for layout and report handling: text encodings, file-dialog filter
' strings with matching extension checks, and a set of closed lists built on ConstantItem. Each
' list declares its Items collection first and then its fixed values as shared read-only fields.
' The private constructor adds each new value to Items, so Items holds all the values in
' declaration order. GetItems hands that collection to ConstantItem, whose XML reading looks up a
' stored code in it. Plain string and number constants for the honorific and consumption tax sit
' alongside.
Namespace Constant
    ''' <summary>
    ''' テキストファイル関連
    ''' </summary>
    Public Class Enc
        ''' <summary>シフト JIS</summary>
        Public Shared ReadOnly ShiftJis As Text.Encoding = Text.Encoding.GetEncoding("Shift_Jis")
        ''' <summary>UTF-8</summary>
        Public Shared ReadOnly utf8 As Text.Encoding = Text.Encoding.GetEncoding("UTF-8")
        ''' <summary>デフォルト</summary>
        Public Shared ReadOnly Def As Text.Encoding = ShiftJis
    End Class

    ''' <summary>
    ''' テキストファイル関連
    ''' </summary>
    Public Class TextFile
        ''' <summary>テキスト拡張子</summary>
        Public Shared ReadOnly TextExtensions As String() = New String() {"*.txt", "*.csv"}

        ''' <summary>
        ''' テキストファイルのフィルター文字列
        ''' </summary>
        Public Shared Function GetTextFilterString() As String
            ' Builds a filter in the "description|pattern" form used by file dialogs. With the two
            ' extensions it gives "テキストファイル(*.txt;*.csv)|*.txt;*.csv", the same list shown in the
            ' caption and again as the pattern.
            Dim sb As New Text.StringBuilder
            sb.Append("テキストファイル(")
            sb.Append(String.Join(";", TextExtensions))
            sb.Append(")|")
            sb.Append(String.Join(";", TextExtensions))
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' テキストレイアウトデータファイルかを返します
        ''' </summary>
        Public Shared Function IsTextFile(ByVal path As String) As Boolean
            ' GetExtension keeps the leading dot, so "a.CSV" yields ".CSV". Each "*.txt" style
            ' pattern is reduced to ".txt" the same way before comparing.
            Dim extension As String = System.IO.Path.GetExtension(path)
            Dim ret As Boolean
            For Each ext As String In TextExtensions
                ' The comparison ignores case, so ".CSV" matches "*.csv". A match sets ret and the
                ' loop keeps running without changing it; no match leaves the default False.
                If String.Compare(System.IO.Path.GetExtension(ext), extension, True) = 0 Then
                    ret = True
                End If
            Next
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' レイアウト関連
    ''' </summary>
    Public Class ReportImage
        ''' <summary>イメージ拡張子</summary>
        Public Shared ReadOnly ImageExtensions As String() = New String() {"*.bmp", "*.gif", "*.jpg", "*.jpeg", "*.png", "*.ico", "*.emf", "*.wmf"}
        ''' <summary>Word拡張子</summary>
        Public Shared ReadOnly WordExtensions As String() = New String() {"*.doc", "*.docx"}
        ''' <summary>PDF拡張子</summary>
        Public Shared ReadOnly PdfExtensions As String() = New String() {"*.pdf"}

        ''' <summary>
        ''' イメージファイルのフィルター文字列
        ''' </summary>
        Public Shared Function GetImageFilterString() As String
            ' Uses the same "description|pattern" layout as the text filter, over all eight image
            ' extensions.
            Dim sb As New Text.StringBuilder
            sb.Append("イメージファイル(")
            sb.Append(String.Join(";", ImageExtensions))
            sb.Append(")|")
            sb.Append(String.Join(";", ImageExtensions))
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Wordファイル、Pdfファイル、イメージファイルのフィルター文字列
        ''' </summary>
        Public Shared Function GetImageFilterStringAll() As String
            ' Joins three filter pairs with "|" so the dialog offers image, Word and PDF choices
            ' in that order, ending with "Pdfファイル(*.pdf)|*.pdf".
            Dim sb As New Text.StringBuilder
            sb.Append(GetImageFilterString())
            sb.Append("|")
            sb.Append("Wordファイル(")
            sb.Append(String.Join(";", WordExtensions))
            sb.Append(")|")
            sb.Append(String.Join(";", WordExtensions))
            sb.Append("|")
            sb.Append("Pdfファイル(")
            sb.Append(String.Join(";", PdfExtensions))
            sb.Append(")|")
            sb.Append(String.Join(";", PdfExtensions))
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Word、Pdfファイルか返します
        ''' </summary>
        Public Shared Function IsOleFile(ByVal path As String) As Boolean
            ' Checks the Word extensions first; the PDF list is scanned only when none matched, so
            ' a ".docx" path returns True without looking at the PDF patterns. Case is ignored as
            ' in IsTextFile.
            Dim extension As String = System.IO.Path.GetExtension(path)
            Dim ret As Boolean
            For Each ext As String In WordExtensions
                If String.Compare(System.IO.Path.GetExtension(ext), extension, True) = 0 Then
                    ret = True
                End If
            Next
            If Not ret Then
                For Each ext As String In PdfExtensions
                    If String.Compare(System.IO.Path.GetExtension(ext), extension, True) = 0 Then
                        ret = True
                    End If
                Next
            End If
            Return ret
        End Function

        ''' <summary>
        ''' 絵画ファイルかを返します
        ''' </summary>
        Public Shared Function IsPictureFile(ByVal path As String) As Boolean
            ' Matches against ImageExtensions only; Word and PDF paths return False here and are
            ' covered by IsOleFile instead.
            Dim extension As String = System.IO.Path.GetExtension(path)
            Dim ret As Boolean
            For Each ext As String In ImageExtensions
                If String.Compare(System.IO.Path.GetExtension(ext), extension, True) = 0 Then
                    ret = True
                End If
            Next
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' 縦横区分
    ''' </summary>
    Public NotInheritable Class DirectionType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of DirectionType)

        ''' <summary>縦</summary>
        Public Shared ReadOnly Tate As New DirectionType(1, "縦")
        ''' <summary>横</summary>
        Public Shared ReadOnly Yoko As New DirectionType(2, "横")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            ' Chains to the base to store the code and display name.
            MyBase.New(cd, name)
            ' Registration depends on Items already existing. Shared field initializers run in
            ' declaration order, so Items must stay declared above Tate and Yoko, or Add would run
            ' on Nothing.
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            ' Builds an instance that is not added to Items and has code 0 and an empty name.
            ' ReadXml can later copy a registered value's code, name and alias into it.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Supplies Items to ConstantItem.ReadXml, which matches a stored code such as 2 against
        ''' this list to restore Yoko's name.
        ''' </summary>
        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' レポーティング分類
    ''' </summary>
    Public NotInheritable Class RptBunruiType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of RptBunruiType)

        ''' <summary>明細請求書</summary>
        Public Shared ReadOnly MeisaiSeikyusho As New RptBunruiType(1, "明細請求書")
        ''' <summary>合計請求書</summary>
        Public Shared ReadOnly GokeiSeikyusho As New RptBunruiType(2, "合計請求書")
        ''' <summary>DM</summary>
        Public Shared ReadOnly DM As New RptBunruiType(9, "DM")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            ' Codes are 1, 2 and 9 with a gap, so look values up by code through Items.GetItem,
            ' not by list position; position 2 holds code 9.
            MyBase.New(cd, name)
            ' The same ordering rule applies: Items is initialized before the three values above
            ' register themselves.
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            ' Unregistered instance, left for deserialization to fill in.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Lets ConstantItem.ReadXml find these three values by code.
        ''' </summary>
        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 請求欄タイプ
    ''' </summary>
    Public NotInheritable Class SeikyuRanType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of SeikyuRanType)

        ''' <summary>前回請求あり</summary>
        Public Shared ReadOnly ZenSei As New SeikyuRanType(1, "前回請求あり")
        ''' <summary>今回請求のみ</summary>
        Public Shared ReadOnly KonSei As New SeikyuRanType(2, "今回請求のみ")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            MyBase.New(cd, name)
            ' Adds ZenSei (1) and KonSei (2) to Items in that order.
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' These two codes are the only ones ReadXml can restore for this list.
        ''' </summary>
        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 通信欄タイプ
    ''' </summary>
    Public NotInheritable Class TushinRanType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of TushinRanType)

        ''' <summary>通信欄なし</summary>
        Public Shared ReadOnly None As New TushinRanType(1, "通信欄なし")
        ''' <summary>通信欄テキスト</summary>
        Public Shared ReadOnly Text As New TushinRanType(2, "通信欄テキスト")
        ''' <summary>通信欄画像</summary>
        Public Shared ReadOnly Image As New TushinRanType(3, "通信欄画像")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            MyBase.New(cd, name)
            ' Registers None, Text and Image with codes 1 to 3. The member None is an ordinary
            ' registered value here, distinct from Nothing.
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Lookup source for ReadXml; a stored 3 restores Image.
        ''' </summary>
        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 明細行タイプ
    ''' </summary>
    Public NotInheritable Class MeiGyoType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of MeiGyoType)

        ''' <summary>１行</summary>
        Public Shared ReadOnly One As New MeiGyoType(1, "明細行１行")
        ''' <summary>２行</summary>
        Public Shared ReadOnly Two As New MeiGyoType(2, "明細行２行")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            MyBase.New(cd, name)
            ' Items holds One (1) and Two (2), so GetItem(2) returns Two.
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 年タイプ
    ''' </summary>
    Public NotInheritable Class PrnYearType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of PrnYearType)

        ''' <summary>西暦年4桁</summary>
        Public Shared ReadOnly SeirekiYear4 As New PrnYearType(2, "西暦(年4桁)")
        ''' <summary>西暦年2桁</summary>
        Public Shared ReadOnly SeirekiYear2 As New PrnYearType(3, "西暦(年2桁)")
        ''' <summary>和暦</summary>
        Public Shared ReadOnly Wareki As New PrnYearType(4, "和暦")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            ' Codes start at 2, not 1: SeirekiYear4 is 2, SeirekiYear2 is 3 and Wareki is 4. A
            ' lookup with GetItem(1) returns Nothing.
            MyBase.New(cd, name)
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' These three codes are the only ones ReadXml can restore for this list.
        ''' </summary>
        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' イメージ拡大縮小タイプ
    ''' </summary>
    Public NotInheritable Class ImageZoomType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of ImageZoomType)

        ''' <summary>
        ''' WriteXml stores only these codes, 1 to 3; the display names are restored from Items on
        ''' reading.
        ''' </summary>
        Public Shared ReadOnly Kotei As New ImageZoomType(1, "拡大・縮小あり(縦横比固定)")
        Public Shared ReadOnly Waku As New ImageZoomType(2, "拡大・縮小あり(枠に合わせる)")
        Public Shared ReadOnly None As New ImageZoomType(3, "拡大・縮小なし")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            MyBase.New(cd, name)
            ' Registers each zoom mode as it is created.
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 文字横位置タイプ
    ''' </summary>
    Public NotInheritable Class HorizontalTextAlignType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of HorizontalTextAlignType)

        ''' <summary>
        ''' Left, Center and Right register as 1, 2 and 3 in that order, so Items also runs left to
        ''' right.
        ''' </summary>
        Public Shared ReadOnly Left As New HorizontalTextAlignType(1, "左寄せ")
        Public Shared ReadOnly Center As New HorizontalTextAlignType(2, "中央寄せ")
        Public Shared ReadOnly Right As New HorizontalTextAlignType(3, "右寄せ")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="cd">コード</param>
        ''' <param name="name">名称</param>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            MyBase.New(cd, name)
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 桁埋め文字
    ''' </summary>
    Public NotInheritable Class FillCharType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of FillCharType)

        ''' <summary>
        ''' The third argument goes to AliasName and holds the fill character itself, a space for
        ''' Space and "0" for Zero, next to the display name.
        ''' </summary>
        Public Shared ReadOnly Space As New FillCharType(1, "前スペース埋め", " ")
        Public Shared ReadOnly Zero As New FillCharType(2, "前０埋め", "0")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New(ByVal cd As Int32, ByVal name As String, ByVal aliasname As String)
            MyBase.New(cd, name, aliasname)
            ' Registers each fill kind with its alias already set.
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 様
    ''' </summary>
    Public NotInheritable Class Keisho
        ''' <summary>
        ''' Default needs square brackets because Default is a Visual Basic keyword. Both constants
        ''' hold the same honorific string.
        ''' </summary>
        Public Const [Default] As String = "様"
        Public Const Tanto As String = "様"
    End Class

    ''' <summary>
    ''' 消費税
    ''' </summary>
    Public NotInheritable Class Shohizei
        ''' <summary>
        ''' The rates are stored as whole numbers, 10 and 8, not as fractions such as 0.1.
        ''' </summary>
        Public Shared ReadOnly TsujoZeiRitsu As Decimal = 10
        Public Shared ReadOnly KeigenZeiRitsu As Decimal = 8
        ''' <summary>
        ''' The normal mark is a single space, the same width as the "*" reduced-rate mark, so
        ''' marked and unmarked text line up.
        ''' </summary>
        Public Shared ReadOnly TsujoMark As String = " "
        Public Shared ReadOnly KeigenMark As String = "*"
        ''' <summary>
        ''' Explanatory text for the "*" mark defined above.
        ''' </summary>
        Public Shared ReadOnly Description As String = "[*]マークは軽減税率です。"
    End Class

    ''' <summary>
    ''' 消費税課税フラグ
    ''' </summary>
    Public NotInheritable Class ShoZeiKazeiFlg
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of ShoZeiKazeiFlg)

        ''' <summary>通常</summary>
        Public Shared ReadOnly Tsujo As New ShoZeiKazeiFlg(0, "通常税率", "通常")
        ''' <summary>軽減</summary>
        Public Shared ReadOnly Keigen As New ShoZeiKazeiFlg(1, "軽減税率", "軽減")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New(ByVal cd As Int32, ByVal name As String, ByVal aliasname As String)
            ' Codes here start at 0: Tsujo is 0 and Keigen is 1. AliasName holds the short label,
            ' such as "軽減".
            MyBase.New(cd, name, aliasname)
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New()
            ' Tsujo's code is 0, so an instance made by this constructor has the same Cd as Tsujo
            ' and compares equal to it through both Equals and =.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Lookup source for ReadXml; a stored 0 restores Tsujo.
        ''' </summary>
        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

End Namespace
