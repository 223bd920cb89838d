Imports LibCommon.Constant

''' <summary>
''' 帳票設定（印刷設定画面で保存し、帳票が参照する）
''' </summary>
''' <remarks>
''' Setting.User の一部として XmlSerializer で User.xml に保存される。
''' 定数項目は各一覧の先頭の項目で始まるので、新規の設定のままでも帳票は
''' (.AliasName の桁埋め文字などを) 読める。色文字列は空のまま: 印刷設定画面は
''' 空のとき色パターンの先頭を使い、帳票の ColorTranslator.FromHtml は空を Color.Empty にする。
''' 見出しは印刷設定画面の初期値で始まる。
''' </remarks>
<Serializable()> _
Public Class ReportSetting

    ''' <summary>
    ''' FrmNaviSetting.UpdateSetting fills all four color strings from panel colors through
    ''' ColorTranslator.ToHtml, so once that screen has saved they hold a color name or a "#RRGGBB"
    ''' value.
    ''' </summary>
    Public Property AlternateBackColorStr() As String
    Public Property AtenaAnnaiStr_DM() As String
    Public Property AtenaAnnaiStr_Sei() As String
    ''' <summary>
    ''' Initializers like this run in the constructor, and XmlSerializer builds the object with that
    ''' constructor and then overwrites only the elements present in the file, so a User.xml written
    ''' without this element keeps Left.
    ''' </summary>
    Public Property AtenaAnnaiStrAlignKbn_DM() As HorizontalTextAlignType = HorizontalTextAlignType.Left
    Public Property AtenaAnnaiStrAlignKbn_Sei() As HorizontalTextAlignType = HorizontalTextAlignType.Left
    Public Property DenNoAlignKbn() As HorizontalTextAlignType = HorizontalTextAlignType.Left
    Public Property DenNoFillCharKbn() As FillCharType = FillCharType.Space
    ''' <summary>
    ''' Stays 0 until the settings screen saves; UpdateSetting then stores CInt of its numeric box,
    ''' and SeikyuNoKetaSuu is filled the same way.
    ''' </summary>
    Public Property DenNoKetaSuu() As Integer
    Public Property FurikomiKozaInfo() As String
    Public Property HeaderBackColorStr() As String
    Public Property HeaderForeColorStr() As String
    ''' <summary>
    ''' Image paths are stored as typed; IsInputErr checks one only when its text box is visible and
    ''' not empty, so an empty path or one from a hidden field reaches this property unchecked.
    ''' </summary>
    Public Property ImageJishaPath() As String
    Public Property ImageJishaZoomKbn() As ImageZoomType = ImageZoomType.Kotei
    Public Property ImageSealPath() As String
    Public Property ImageSealZoomKbn() As ImageZoomType = ImageZoomType.Kotei
    Public Property ImageSecretPath() As String
    Public Property ImageSecretZoomKbn() As ImageZoomType = ImageZoomType.Kotei
    Public Property ImageTushinPath() As String
    Public Property ImageTushinZoomKbn() As ImageZoomType = ImageZoomType.Kotei
    Public Property ImageZentaiPath() As String
    Public Property ImageZentaiZoomKbn() As ImageZoomType = ImageZoomType.Kotei
    ''' <summary>
    ''' The IsNotPrn flags, and the Print and PrnTitle flags below, default to False and are copied
    ''' one-to-one from check boxes by UpdateSetting.
    ''' </summary>
    Public Property IsNotPrn_AllZero() As Boolean
    Public Property IsNotPrn_Meisai() As Boolean
    Public Property IsNotPrn_Minus() As Boolean
    Public Property IsNotPrn_Zero() As Boolean
    Public Property IsPrintBusho1() As Boolean
    Public Property IsPrintBusho2() As Boolean
    Public Property IsPrintTanto() As Boolean
    Public Property IsPrintTantoYaku() As Boolean
    Public Property IsPrnTitleChoseiKin() As Boolean
    Public Property IsPrnTitleKonSeiKin() As Boolean
    Public Property IsPrnTitleKuriKin() As Boolean
    Public Property IsPrnTitleNyukin() As Boolean
    Public Property IsPrnTitleUriKin() As Boolean
    Public Property IsPrnTitleZeiKin() As Boolean
    Public Property IsPrnTitleZenSeiKin() As Boolean
    Public Property LineColorStr() As String
    ''' <summary>
    ''' Headings are overwritten with the text box text exactly as typed, so clearing a box on the
    ''' settings screen stores an empty string rather than bringing back this default.
    ''' </summary>
    Public Property MeiTitleDate() As String = "日付"
    Public Property MeiTitleDenNo() As String = "伝票No"
    Public Property MeiTitleHinNm() As String = "商品"
    Public Property MeiTitleSuu() As String = "数量"
    Public Property MeiTitleTani() As String = "単位"
    Public Property MeiTitleTanka() As String = "単価"
    Public Property MeiTitleUriage() As String = "金額"
    Public Property NaiyoAnnaiStr() As String
    Public Property NaiyoTsushinStr() As String
    Public Property PostStr() As String
    Public Property PrnYearKbn() As PrnYearType = PrnYearType.SeirekiYear4
    Public Property SeikyuNoAlignKbn() As HorizontalTextAlignType = HorizontalTextAlignType.Left
    Public Property SeikyuNoFillCharKbn() As FillCharType = FillCharType.Space
    Public Property SeikyuNoKetaSuu() As Integer
    Public Property TitleChoseiKin() As String = "調整額"
    Public Property TitleKonSeiKin() As String = "今回御請求額"
    Public Property TitleKuriKin() As String = "繰越金額"
    Public Property TitleNyukin() As String = "御入金額"
    ''' <summary>
    ''' Separate from TitleKonSeiKin even though it starts with the same text; each has its own text
    ''' box on the settings screen.
    ''' </summary>
    Public Property TitleOnlyKonSeiKin() As String = "今回御請求額"
    Public Property TitleUriKin() As String = "御買上額"
    Public Property TitleZeiKin() As String = "内消費税額"
    Public Property TitleZenSeiKin() As String = "前回請求額"
    ''' <summary>
    ''' The user's own name, address and phone strings are Nothing in a new setting; after the
    ''' settings screen saves they hold the text box text instead.
    ''' </summary>
    Public Property UsrAddr1() As String
    Public Property UsrAddr2() As String
    Public Property UsrFax() As String
    Public Property UsrNm1() As String
    Public Property UsrNm2() As String
    Public Property UsrTel() As String
    Public Property UsrTorokuNo() As String
    Public Property UsrYubin() As String

End Class
