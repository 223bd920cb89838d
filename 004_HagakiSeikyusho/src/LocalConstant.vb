Imports LibCommon.Constant

Namespace LocalConstant
    ''' <summary>
    ''' 読込システム区分
    ''' </summary>
    Public NotInheritable Class ReadSystemType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of ReadSystemType)

        ''' <summary>弥生販売</summary>
        Public Shared ReadOnly Yayoi As New ReadSystemType(1, "弥生販売")
        ''' <summary>商奉行</summary>
        Public Shared ReadOnly Bugyo As New ReadSystemType(2, "商奉行")
        ''' <summary>PCA商魂</summary>
        Public Shared ReadOnly Pca As New ReadSystemType(3, "PCA商魂")
        ''' <summary>その他</summary>
        Public Shared ReadOnly Other As New ReadSystemType(9, "その他")

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New(ByVal cd As Int32, ByVal name As String)
            ' The code is what User.xml stores (ConstantItem.WriteXml), so it must not change.
            MyBase.New(cd, name)
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ（XML読込用、Itemsには登録しない）
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' 読込ファイル区分
    ''' </summary>
    Public NotInheritable Class ReadFileType
        Inherits ConstantItem

        '定数情報
        Public Shared ReadOnly Items As New ConstantItemCollection(Of ReadFileType)

        ''' <summary>
        ''' AliasName carries the separator the file type means; Other has none, the user enters it
        ''' (Setting.User.TextSeparator).
        ''' </summary>
        Public Shared ReadOnly CommaText As New ReadFileType(1, "カンマ区切り", ",")
        Public Shared ReadOnly TabText As New ReadFileType(2, "タブ区切り", vbTab)
        Public Shared ReadOnly Other As New ReadFileType(9, "その他", String.Empty)

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Private Sub New(ByVal cd As Int32, ByVal name As String, ByVal aliasname As String)
            MyBase.New(cd, name, aliasname)
            Items.Add(Me) '定数項目が作成されたら登録する
        End Sub

        ''' <summary>
        ''' コンストラクタ（XML読込用、Itemsには登録しない）
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Function GetItems() As IList
            Return Items
        End Function
    End Class
End Namespace
