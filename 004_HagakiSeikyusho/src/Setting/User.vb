Imports System.Xml.Serialization
Imports LibCommon
Imports HagakiSeikyusho.Setting
Imports HagakiSeikyusho.WebService

Namespace Setting
    ''' <summary>
    ''' Holds the user's settings and the data loaded through them, as one shared instance.
    ''' XmlSerializer writes the public read/write properties. Customer, UserData and ReportData are
    ''' XmlIgnore and never saved.
    ''' </summary>
    <Serializable()> _
    Public Class User
        ''' <summary>
        ''' GetDirectoryName drops the last segment of UserAppDataPath, which in Windows Forms is
        ''' the product version. The same User.xml is therefore read after the version number
        ''' changes.
        ''' </summary>
        Public Shared ReadOnly XMLPATH As String = System.IO.Path.Combine( _
            System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.UserAppDataPath), _
            "User.xml")

        ''' <summary>
        ''' current is 1-based and total is the table's row count, including any title row. The
        ''' event is raised on whichever thread runs CreateReportData, so handlers that touch
        ''' controls must marshal to the UI thread.
        ''' </summary>
        Public Event CreateReportDataEvent(ByVal current As Integer, ByVal total As Integer)

#Region " Singleton "
        ''' <summary>
        ''' Created lazily with no lock. Load replaces the instance, so any reference taken before
        ''' Load keeps pointing at the old object.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As User
            Get
                If (_Instance Is Nothing) Then
                    _Instance = New User
                End If
                Return _Instance
            End Get
        End Property

        ''' <summary>
        ''' 設定をXmlに保存します。
        ''' </summary>
        ''' <remarks>
        ''' 保存できなかった場合はExceptionをスローします。
        ''' </remarks>
        Public Shared Sub Save()
            ' FileMode.Create truncates an existing file first. If serialization fails, the file
            ' is left partial and the exception reaches the caller.
            Using fs As New System.IO.FileStream(XMLPATH, IO.FileMode.Create, IO.FileAccess.Write)
                ' A new XmlSerializer for User is built on every call. It writes every public
                ' read/write property that is not XmlIgnore, which covers the three Relation
                ' mappings, both layout items, the report settings, the file paths and the title
                ' flags, but none of the loaded or generated data.
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(User))
                ' Serializes whatever Instance returns at this moment, not an object passed in.
                ' The file therefore holds whichever object Load or the getter installed last.
                ' Calling Save before anything has touched Instance first creates a new object and
                ' writes its defaults.
                serializer.Serialize(fs, Instance)
                fs.Close()
            End Using
        End Sub

        ''' <summary>
        ''' 設定をXmlファイルから読み込みます。
        ''' </summary>
        Public Shared Sub Load()
            ' With no file, the current instance, usually the defaults, stays in use.
            If (Not System.IO.File.Exists(XMLPATH)) Then
                ' Returning here keeps any changes already made to the current instance in this
                ' session. Nothing is reset to defaults, and no file is created until Save runs.
                Return
            End If
            ' The stream is opened before the Try, so the Catch below can only ever see errors
            ' raised while the XML is being parsed. Problems opening the file, such as it being
            ' locked or unreadable, leave Load as they are.
            Using fs As New System.IO.FileStream(XMLPATH, IO.FileMode.Open, IO.FileAccess.Read)
                Try
                    ' XmlSerializer maps elements back onto the same properties Save wrote.
                    ' Elements it does not recognise are skipped by default. Properties missing
                    ' from the file keep the values their fields were initialised with, such as
                    ' the fresh Relation objects, while other fields keep their type defaults.
                    Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(User))
                    ' Deserialize returns Object, and the DirectCast below is what ties the result
                    ' to User. The new object is fully built before it replaces the old one, so a
                    ' parse failure never leaves a half-filled instance installed.
                    Dim obj As Object = serializer.Deserialize(fs)
                    ' Only a successful parse replaces _Instance. XmlSerializer reports malformed
                    ' or mismatched XML as InvalidOperationException, which is swallowed here so
                    ' the old instance is kept. File access errors still propagate.
                    _Instance = DirectCast(obj, User)
                Catch ex As InvalidOperationException
                Finally
                    fs.Close()
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Assigned only by the Instance getter and by Load. Nothing in this class sets it back to
        ''' Nothing, so once an instance exists it stays in use until Load replaces it with a parsed
        ''' one.
        ''' </summary>
        Private Shared _Instance As User

        ''' <summary>
        ''' The empty constructor still runs the field initialisers. That is how a new instance gets
        ''' fresh Relation objects while every other field starts at its type's default: Nothing,
        ''' False, zero or DateTime.MinValue.
        ''' </summary>
        Private Sub New()

        End Sub
#End Region

#Region " Constructor "
        Private _Customer As Customer
        Private _LayoutAtena As HagakiDesign.AtenaItem
        Private _LayoutNaiyo As HagakiDesign.NaiyoItem
        Private _ReportSetting As ReportSetting
        ''' <summary>
        ''' Chooses which invoice builder CreateReportData calls and which title flags it forces
        ''' before the call. For the address-only report it affects only the customer title flag.
        ''' </summary>
        Private _ReadSystemKbn As LocalConstant.ReadSystemType
        ''' <summary>
        ''' LoadUserData compares this with ReadFileType.Other to decide whether the field separator
        ''' comes from TextSeparator or from the first character of the type's alias.
        ''' </summary>
        Private _ReadFilekbn As LocalConstant.ReadFileType
        ''' <summary>
        ''' Used by LoadUserData only when ReadFilekbn is Other. With any other file type its value
        ''' is ignored, so a leftover separator from an earlier session has no effect.
        ''' </summary>
        Private _TextSeparator As Char
        ''' <summary>
        ''' Customer file path for the address-only report. LoadUserData reads this path instead of
        ''' TokFilePath whenever RptBunruiKbn is DM, and names it in the missing-file and empty-file
        ''' messages.
        ''' </summary>
        Private _TokFilePathDM As String
        ''' <summary>
        ''' Customer file path for every report type other than DM. Every invoice builder looks
        ''' customers up in the table read from this file.
        ''' </summary>
        Private _TokFilePath As String
        ''' <summary>
        ''' Header file path. LoadUserData skips it for DM, and every invoice builder iterates the
        ''' HED table read from it, one report header per kept row.
        ''' </summary>
        Private _HedFilePath As String
        ''' <summary>
        ''' Detail file path. It is skipped for both 合計請求書 and DM. In those cases the builders find
        ''' no Body table and produce headers without lines.
        ''' </summary>
        Private _BodyFilePath As String
        ''' <summary>
        ''' Nullable, so "not set" differs from False. Yayoi subtracts tax only on an explicit
        ''' False, and Bugyo adds it only on an explicit True.
        ''' </summary>
        Private _Yayoi_ZeiKomi As Boolean?
        ''' <summary>
        ''' Copied unchanged onto the SeiShime of every header by the PCA builder. No other builder
        ''' reads it.
        ''' </summary>
        Private _Pca_SeiShimeDate As DateTime
        Private _Bugyo_ZeiKomi As Boolean?

        ''' <summary>
        ''' These start as new objects, so a fresh instance can be used before any Load.
        ''' </summary>
        Private _RelationTok As New Relation.Tok()
        ''' <summary>
        ''' Like _RelationTok, this is created here so that CreateReportDataFromHed can write its
        ''' Key mapping, and the builders can read SelectField values, even on an instance that
        ''' never went through Load.
        ''' </summary>
        Private _RelationHed As New Relation.Hed()
        Private _RelationBody As New Relation.Body()
        ''' <summary>
        ''' When True, row 0 of the customer table is treated as a title and skipped, but only in
        ''' the address-only builder. The invoice builders reach customers by code lookup rather
        ''' than by position.
        ''' </summary>
        Private _isFirstTitleTok As Boolean
        ''' <summary>
        ''' When True, row 0 of the header table is skipped in every invoice builder before KeyNo is
        ''' advanced, so the title never gets a report header or a number.
        ''' </summary>
        Private _isFirstTitleHed As Boolean
        Private _isFirstTitleBody As Boolean

        ''' <summary>
        ''' Because this property is XmlIgnore, an instance created by Load starts with Customer as
        ''' Nothing, whatever the previous instance held. Code that set it before Load must set it
        ''' again afterwards.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Customer() As Customer
            Get
                Return _Customer
            End Get
            Set(ByVal value As Customer)
                _Customer = value
            End Set
        End Property

        Public Property LayoutAtena() As HagakiDesign.AtenaItem
            Get
                Return _LayoutAtena
            End Get
            Set(ByVal value As HagakiDesign.AtenaItem)
                _LayoutAtena = value
            End Set
        End Property

        ''' <summary>
        ''' Its RptBunruiKbn decides which files LoadUserData reads and whether CreateReportData
        ''' takes the address-only path. Its MaxRowCnt sets where invoices split into pages. Both
        ''' methods dereference it without a Nothing check, so it must be set before either is
        ''' called.
        ''' </summary>
        Public Property LayoutNaiyo() As HagakiDesign.NaiyoItem
            Get
                Return _LayoutNaiyo
            End Get
            Set(ByVal value As HagakiDesign.NaiyoItem)
                _LayoutNaiyo = value
            End Set
        End Property

        ''' <summary>
        ''' Supplies the IsNotPrn_ flags that drop headers and deposit lines in every invoice
        ''' builder. Those builders dereference it without a Nothing check, while the address-only
        ''' builder never reads it.
        ''' </summary>
        Public Property ReportSetting() As ReportSetting
            Get
                Return _ReportSetting
            End Get
            Set(ByVal value As ReportSetting)
                _ReportSetting = value
            End Set
        End Property

        ''' <summary>
        ''' Changing this between LoadUserData and CreateReportData changes both the builder used
        ''' and the title flags it forces. The loaded tables stay the same, so the new system must
        ''' match the files already read.
        ''' </summary>
        Public Property ReadSystemKbn() As LocalConstant.ReadSystemType
            Get
                Return _ReadSystemKbn
            End Get
            Set(ByVal value As LocalConstant.ReadSystemType)
                _ReadSystemKbn = value
            End Set
        End Property

        Public Property ReadFilekbn() As LocalConstant.ReadFileType
            Get
                Return _ReadFilekbn
            End Get
            Set(ByVal value As LocalConstant.ReadFileType)
                _ReadFilekbn = value
            End Set
        End Property

        Public Property TextSeparator() As Char
            Get
                Return _TextSeparator
            End Get
            Set(ByVal value As Char)
                _TextSeparator = value
            End Set
        End Property

        Public Property TokFilePathDM() As String
            Get
                Return _TokFilePathDM
            End Get
            Set(ByVal value As String)
                _TokFilePathDM = value
            End Set
        End Property

        Public Property TokFilePath() As String
            Get
                Return _TokFilePath
            End Get
            Set(ByVal value As String)
                _TokFilePath = value
            End Set
        End Property

        Public Property HedFilePath() As String
            Get
                Return _HedFilePath
            End Get
            Set(ByVal value As String)
                _HedFilePath = value
            End Set
        End Property

        Public Property BodyFilePath() As String
            Get
                Return _BodyFilePath
            End Get
            Set(ByVal value As String)
                _BodyFilePath = value
            End Set
        End Property

        '弥生出力の場合のみ格納する
        Public Property Yayoi_ZeiKomi() As Boolean?
            Get
                Return _Yayoi_ZeiKomi
            End Get
            Set(ByVal value As Boolean?)
                _Yayoi_ZeiKomi = value
            End Set
        End Property

        'PCA出力の場合のみ格納する
        Public Property Pca_SeiShimeDate() As DateTime
            Get
                ' A plain DateTime rather than a nullable one. An unset value is
                ' DateTime.MinValue, and that value is what every PCA header then receives as its
                ' closing date.
                Return _Pca_SeiShimeDate
            End Get
            Set(ByVal value As DateTime)
                _Pca_SeiShimeDate = value
            End Set
        End Property

        '奉行EX出力の場合のみ格納する
        Public Property Bugyo_ZeiKomi() As Boolean?
            Get
                Return _Bugyo_ZeiKomi
            End Get
            Set(ByVal value As Boolean?)
                _Bugyo_ZeiKomi = value
            End Set
        End Property

        ''' <summary>
        ''' Each entry's SelectField is a zero-based column index into the customer table, with -1
        ''' meaning unmapped. The builders read the entries both by position, in their bounds
        ''' checks, and through named members such as TokCd and TokNm1.
        ''' </summary>
        Public Property RelationTok() As Relation.Tok
            Get
                Return _RelationTok
            End Get
            Set(ByVal value As Relation.Tok)
                _RelationTok = value
            End Set
        End Property

        ''' <summary>
        ''' Besides the field mappings it holds Key, the header column whose value selects detail
        ''' rows. The PCA builder uses only the header side of this join and matches it against
        ''' fixed detail columns instead of RelationBody.Key.
        ''' </summary>
        Public Property RelationHed() As Relation.Hed
            Get
                Return _RelationHed
            End Get
            Set(ByVal value As Relation.Hed)
                _RelationHed = value
            End Set
        End Property

        ''' <summary>
        ''' Its Key member names the detail column compared with the header key in the generic,
        ''' Yayoi and Bugyo builders. The other members map optional detail fields, except where a
        ''' builder reads one without a -1 check.
        ''' </summary>
        Public Property RelationBody() As Relation.Body
            Get
                Return _RelationBody
            End Get
            Set(ByVal value As Relation.Body)
                _RelationBody = value
            End Set
        End Property

        ''' <summary>
        ''' For Other this keeps the user's choice. CreateReportData overwrites it for Yayoi, Bugyo
        ''' and PCA, on both the invoice path and the address-only path, before the builder runs.
        ''' </summary>
        Public Property IsFirstTitleTok() As Boolean
            Get
                Return _isFirstTitleTok
            End Get
            Set(ByVal value As Boolean)
                _isFirstTitleTok = value
            End Set
        End Property

        Public Property IsFirstTitleHed() As Boolean
            Get
                Return _isFirstTitleHed
            End Get
            Set(ByVal value As Boolean)
                _isFirstTitleHed = value
            End Set
        End Property

        Public Property IsFirstTitleBody() As Boolean
            Get
                Return _isFirstTitleBody
            End Get
            Set(ByVal value As Boolean)
                _isFirstTitleBody = value
            End Set
        End Property

        ''' <summary>
        ''' Filled by LoadUserData with tables named TOK, HED and BODY, as far as each file was
        ''' read. The Bugyo builder deletes rows from these tables in place, so after a Bugyo run
        ''' its contents no longer match the files.
        ''' </summary>
        <XmlIgnore()> _
        Public Property UserData() As DataSet
            Get
                Return _UserData
            End Get
            Set(ByVal value As DataSet)
                _UserData = value
            End Set
        End Property

        ''' <summary>
        ''' Replaced as a whole by each successful CreateReportData. The builders always start a new
        ''' DsReport and never add to the one held here.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ReportData() As LibCommon.Report.DsReport
            Get
                Return _ReportData
            End Get
            Set(ByVal value As LibCommon.Report.DsReport)
                _ReportData = value
            End Set
        End Property

        Private _UserData As DataSet
        Private _ReportData As LibCommon.Report.DsReport
#End Region

        ''' <summary>
        ''' 選択されたファイルを読み込み、ユーザーデータへ格納します。
        ''' </summary>
        ''' <returns>不正なデータがある場合は true を返します。</returns>
        Public Function LoadUserData() As Boolean
            Dim result As Boolean
            ' The customer flag is never cleared below, so every report type needs a customer
            ' file. Only the header and detail flags depend on the report type.
            Dim IsExistsTokFile As Boolean = True
            Dim IsExistsHedFile As Boolean = True
            Dim IsExistsBodyFile As Boolean = True

            ' Decides which files must exist and be read. 合計請求書 has no detail file, and DM has
            ' neither header nor detail file.
            Dim rptType As Constant.RptBunruiType = _LayoutNaiyo.RptBunruiKbn
            ' Any report type other than the two cases keeps all three flags True, and then
            ' customer, header and detail files must all exist and contain rows.
            Select Case rptType
                Case Constant.RptBunruiType.GokeiSeikyusho
                    '合計請求書の場合、請求明細情報は存在しない
                    IsExistsBodyFile = False
                Case Constant.RptBunruiType.DM
                    '宛先印刷の場合、請求ヘッダー、請求明細情報は存在しない
                    IsExistsHedFile = False
                    IsExistsBodyFile = False
            End Select

            ' Holding the chosen path in one local keeps the existence check, the read and both
            ' error messages pointing at the same file for DM and for invoices alike.
            Dim TokFilePath As String
            ' DM reads its customer list from its own path, separate from the invoice customer
            ' file.
            If _LayoutNaiyo.RptBunruiKbn = Constant.RptBunruiType.DM Then
                TokFilePath = _TokFilePathDM
            Else
                TokFilePath = _TokFilePath
            End If
            ' All existence checks run before any file is read, so a missing file fails without
            ' loading anything.
            If IsExistsTokFile AndAlso Not System.IO.File.Exists(TokFilePath) Then
                ' The checks run in the order customer, header, detail. When several files are
                ' missing, only the first is reported, and the user sees the next one only after
                ' fixing it.
                Throw New CsException.UserException(MsgText.Default.ErrExistFile, "得意先情報" + vbNewLine + TokFilePath)
            End If
            If IsExistsHedFile AndAlso Not System.IO.File.Exists(_HedFilePath) Then
                Throw New CsException.UserException(MsgText.Default.ErrExistFile, "請求ヘッダ情報" + vbNewLine + _HedFilePath)
            End If
            If IsExistsBodyFile AndAlso Not System.IO.File.Exists(_BodyFilePath) Then
                Throw New CsException.UserException(MsgText.Default.ErrExistFile, "請求明細情報" + vbNewLine + _BodyFilePath)
            End If

            ' A new DataSet is built on each call, so tables from an earlier load never mix with
            ' these. The old _UserData remains in place until the assignment further down.
            Dim ds As New DataSet

            ' Every file is read as Shift_JIS, whichever accounting system produced it.
            Dim enc As System.Text.Encoding = Constant.Enc.ShiftJis
            Dim separator As Char
            ' Other uses the separator the user entered. Every other file type uses the first
            ' character of that type's AliasName.
            If _ReadFilekbn = LocalConstant.ReadFileType.Other Then
                ' The separator is taken from the shared instance rather than from Me, so the two
                ' agree only when this method runs on User.Instance itself.
                separator = User.Instance._TextSeparator
            Else
                ' Only the first character of the alias is used, so an alias longer than one
                ' character still yields a single separator character.
                separator = User.Instance.ReadFilekbn.AliasName(0)
            End If
            ' An IOException, such as a file held open by another program, becomes a UserException
            ' carrying the system message. Other exceptions pass through unchanged.
            Try
                ' Tables are added in customer, header, detail order. If the second or third read
                ' throws, the partly filled DataSet is dropped and _UserData is left exactly as it
                ' was before the call.
                If IsExistsTokFile Then
                    ' The tables are named TOK, HED and BODY, and later code looks them up as Tok,
                    ' Hed and Body. That works because DataSet table lookup is case-insensitive
                    ' when only one table matches.
                    ds.Tables.Add(Tool.CsvFile.ReadToDataTable(TokFilePath, enc, separator, False, "TOK"))
                End If
                If IsExistsHedFile Then
                    ds.Tables.Add(Tool.CsvFile.ReadToDataTable(_HedFilePath, enc, separator, False, "HED"))
                End If
                If IsExistsBodyFile Then
                    ds.Tables.Add(Tool.CsvFile.ReadToDataTable(_BodyFilePath, enc, separator, False, "BODY"))
                End If
            Catch ex As System.IO.IOException
                ' The new UserException is built from the message text of the IOException.
                Throw New CsException.UserException(ex.Message)
            End Try

            ' _UserData is replaced before the checks below, so a file rejected below still leaves
            ' its data in _UserData.
            _UserData = ds

            ' Only a file with no rows at all is rejected. A title row counts as a row, so a file
            ' holding only a title passes here.
            If IsExistsTokFile AndAlso _UserData.Tables("TOK").Rows.Count = 0 Then
                ' The tables are looked up by the exact names they were added under. Each file
                ' gets the same message text with its own label and path, so the user can tell
                ' which file was empty.
                Throw New CsException.UserException(MsgText.Default.ErrReadNoData, "得意先情報" + vbNewLine + TokFilePath)
            End If
            If IsExistsHedFile AndAlso _UserData.Tables("HED").Rows.Count = 0 Then
                Throw New CsException.UserException(MsgText.Default.ErrReadNoData, "請求ヘッダ情報" + vbNewLine + _HedFilePath)
            End If
            If IsExistsBodyFile AndAlso _UserData.Tables("BODY").Rows.Count = 0 Then
                Throw New CsException.UserException(MsgText.Default.ErrReadNoData, "請求明細情報" + vbNewLine + _BodyFilePath)
            End If

            ' A file that was not read (DM, 合計請求書) does not hold the check back.
            If IsExistsTokFile AndAlso _UserData.Tables("TOK").Columns.Count = 1 Then
                ' A file split on a separator it does not contain comes back with one column per
                ' line. This nested test throws only when every file that was read came back with
                ' exactly one column. Example: a DM load with a one-column customer file throws,
                ' while an invoice load whose header file has two columns passes, even if its
                ' customer file has one.
                If Not IsExistsHedFile OrElse _UserData.Tables("HED").Columns.Count = 1 Then
                    If Not IsExistsBodyFile OrElse _UserData.Tables("BODY").Columns.Count = 1 Then
                        Throw New CsException.UserException(MsgText.Default.ErrReadCepalator)
                    End If
                End If
            End If

            ' Reached only when every check above passed, since each failure leaves by exception
            ' instead of through this return.
            Return result
        End Function


        ''' <summary>
        ''' 帳票データを作成します。
        ''' </summary>
        ''' <remarks>
        ''' 帳票データの作成に問題があればExceptionをスローします。(異常/警告)
        ''' </remarks>
        Public Sub CreateReportData()
            'バックグラウンドで非同期呼び出ししているため、フォームのコントロールが必要な処理は書かない。

            Dim rptType As Constant.RptBunruiType = _LayoutNaiyo.RptBunruiKbn
            ' The address-only path reads only the customer file. For Yayoi, Bugyo and PCA the
            ' title flag is forced, while for Other the user's own setting stays. These are
            ' serialized properties, so the forced values are what the next Save stores.
            If rptType = Constant.RptBunruiType.DM Then
                ' For Other this Select matches nothing, so the user's own customer title setting
                ' is used as it stands.
                Select Case _ReadSystemKbn
                    Case LocalConstant.ReadSystemType.Yayoi
                        _isFirstTitleTok = False
                    Case LocalConstant.ReadSystemType.Bugyo
                        _isFirstTitleTok = True
                    Case LocalConstant.ReadSystemType.Pca
                        _isFirstTitleTok = False
                End Select
                ' _ReportData is replaced only after the builder returns. A builder that throws
                ' leaves the previous report data in place.
                _ReportData = CreateReportDataFromTok()
            Else
                ' The title flags are forced per accounting system and are also saved on the next
                ' Save. For Other, all three flags stay as the user set them.
                Select Case _ReadSystemKbn
                    ' If _ReadSystemKbn matches none of these four cases, no builder runs and
                    ' _ReportData keeps its previous value without any error.
                    Case LocalConstant.ReadSystemType.Other
                        _ReportData = CreateReportDataFromHed()
                    Case LocalConstant.ReadSystemType.Yayoi
                        ' The flags must be set before the builder is called, because each builder
                        ' reads _isFirstTitleHed on its very first row to decide whether to skip
                        ' it.
                        _isFirstTitleHed = False
                        _isFirstTitleBody = False
                        _isFirstTitleTok = False
                        _ReportData = CreateReportDataFromHedForYayoi()
                    Case LocalConstant.ReadSystemType.Bugyo
                        _isFirstTitleHed = True
                        _isFirstTitleBody = True
                        _isFirstTitleTok = True
                        _ReportData = CreateReportDataFromHedForBugyo()
                    Case LocalConstant.ReadSystemType.Pca
                        _isFirstTitleHed = True
                        _isFirstTitleBody = True
                        _isFirstTitleTok = False
                        _ReportData = CreateReportDataFromHedForPCA()
                End Select
            End If
        End Sub

        ''' <remarks>
        ''' 帳票データの作成に問題があればExceptionをスローします。(異常/警告)
        ''' </remarks>
        Private Function CreateReportDataFromTok() As LibCommon.Report.DsReport
            ' Needs LoadUserData to have run first. On a new instance, or one just installed by
            ' Load, _UserData is Nothing and the table lookup on the next line throws.
            Dim ds As DataSet = _UserData
            Dim dtTok As DataTable = ds.Tables("Tok")
            Dim i As Integer

            ' -1 marks an unmapped field, and any mapped index must exist in the customer file.
            ' Otherwise the run fails before any row is built.
            For i = 0 To _RelationTok.ToArray.Length - 1
                ' Example: with a five-column customer file, indices 0 to 4 pass and a SelectField
                ' of 5 throws, even if that field would be empty or unused for most rows.
                If (_RelationTok(i).SelectField > -1) Then
                    If (_RelationTok(i).SelectField > dtTok.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "得意先情報")
                    End If
                End If
            Next

            ' A new typed report DataSet for each call. This path fills only its Hed and Tok
            ' tables, and its Body table stays empty.
            Dim rptds As New LibCommon.Report.DsReport
            Dim rptdtHed As LibCommon.Report.DsReport.HedDataTable = rptds.Hed
            Dim rptdtTok As LibCommon.Report.DsReport.TokDataTable = rptds.Tok
            ' Advanced once per data row. With a title row, the KeyNo of the n-th line of the file
            ' is n - 1; without one it is n.
            Dim keyNo As Integer = 0
            Dim cnt As Integer
            Dim tmp As String
            ' Example: a title row plus three customers gives progress 2, 3 and 4 of 4, and KeyNo
            ' 1, 2 and 3.
            For cnt = 0 To dtTok.Rows.Count - 1
                ' In the address-only path the title row is skipped before the progress event.
                ' With a title row the first reported position is therefore 2.
                If (cnt = 0) AndAlso _isFirstTitleTok Then
                    Continue For
                End If
                RaiseEvent CreateReportDataEvent(cnt + 1, dtTok.Rows.Count)

                Dim dr As DataRow = dtTok.Rows(cnt)

                ' A new list is created for every row, so messages never carry over from one
                ' customer to the next.
                Dim errRecordList As New List(Of String)

                ' KeyNo counts only data rows and starts at 1.
                keyNo += 1

                ' NewTokRow only builds a detached row with the table's columns. The row becomes
                ' part of the report only if AddTokRow runs further down.
                Dim rptrTok As LibCommon.Report.DsReport.TokRow = rptdtTok.NewTokRow()
                With rptrTok
                    ' The code and the first name are read without a -1 check, so both must be
                    ' mapped.
                    tmp = dr(_RelationTok.TokCd.SelectField).ToString


                    ' ToString turns a DBNull cell into an empty string, so a blank cell and a
                    ' missing value take the same error branch.
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "得意先情報の得意先コード"))
                    Else
                        .TokCd = tmp
                        ' Unlike the header path, an over-long customer code is still stored here
                        ' and only reported.
                        If (Tool.Character.GetBytes(.TokCd) > 14) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先コード", "7", "14"))
                        End If
                    End If


                    tmp = dr(_RelationTok.TokNm1.SelectField).ToString
                    ' An empty first name leaves TokNm1 null and records an error, but the row is
                    ' still added to Tok as long as it has a code.
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "得意先情報の得意先名１"))
                    Else
                        .TokNm1 = tmp
                        If (Tool.Character.GetBytes(.TokNm1) > 40) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名１", "20", "40"))
                        End If
                    End If

                    ' Optional fields are copied only when mapped. An unmapped field stays null in
                    ' the report row, while a mapped but empty cell becomes an empty string.
                    If (_RelationTok.TokNm2.SelectField > -1) Then
                        .TokNm2 = dr(_RelationTok.TokNm2.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokNm2) > 40) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名２", "20", "40"))
                        End If
                    End If


                    If (_RelationTok.TokBushoNm1.SelectField > -1) Then
                        .TokBushoNm1 = dr(_RelationTok.TokBushoNm1.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokBushoNm1) > 40) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名１", "20", "40"))
                        End If
                    End If

                    If (_RelationTok.TokBushoNm2.SelectField > -1) Then
                        .TokBushoNm2 = dr(_RelationTok.TokBushoNm2.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokBushoNm2) > 40) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名２", "20", "40"))
                        End If
                    End If

                    If (_RelationTok.TokYakuNm.SelectField > -1) Then
                        .TokYakuNm = dr(_RelationTok.TokYakuNm.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokYakuNm) > 20) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の役職名", "10", "20"))
                        End If
                    End If

                    If (_RelationTok.TokTanNm.SelectField > -1) Then
                        .TokTanNm = dr(_RelationTok.TokTanNm.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokTanNm) > 20) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報のご担当者名", "10", "20"))
                        End If
                    End If

                    ' The postal code uses the half-width message, which carries a single limit
                    ' instead of two.
                    If (_RelationTok.TokYubin.SelectField > -1) Then
                        .TokYubin = dr(_RelationTok.TokYubin.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokYubin) > 8) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLenHalf, "得意先情報の郵便番号", "8"))
                        End If
                    End If

                    If (_RelationTok.TokAddr1.SelectField > -1) Then
                        .TokAddr1 = dr(_RelationTok.TokAddr1.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokAddr1) > 40) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所１", "20", "40"))
                        End If
                    End If

                    If (_RelationTok.TokAddr2.SelectField > -1) Then
                        .TokAddr2 = dr(_RelationTok.TokAddr2.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokAddr2) > 40) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所２", "20", "40"))
                        End If
                    End If

                    If (_RelationTok.FurikomiKozaInfo.SelectField > -1) Then
                        .FurikomiKozaInfo = dr(_RelationTok.FurikomiKozaInfo.SelectField).ToString
                        If (Tool.Character.GetBytes(.FurikomiKozaInfo) > 50) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の振込先口座情報", "25", "50"))
                        End If
                    End If

                    If (_RelationTok.TokKeisho.SelectField > -1) Then
                        .TokKeisho = dr(_RelationTok.TokKeisho.SelectField).ToString
                        If (Tool.Character.GetBytes(.TokKeisho) > 4) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先敬称", "2", "4"))
                        End If
                    Else
                        ' An unmapped honorific defaults to 様, but a mapped and empty cell stays
                        ' empty.
                        .TokKeisho = "様"
                    End If

                    ' A row with no customer code is not added to Tok. The Hed row below is always
                    ' added, so the error can still be shown against a KeyNo.
                    If Not .IsTokCdNull Then
                        ' This path does not look for the code already in Tok, so each customer
                        ' row that has a code adds its own row, duplicates included.
                        rptdtTok.AddTokRow(rptrTok)
                    End If
                End With

                ' On this path the Hed row exists only to carry KeyNo, TokCd and any error text
                ' for the address list.
                Dim rptrHed As LibCommon.Report.DsReport.HedRow = rptdtHed.NewHedRow()
                With rptrHed
                    .KeyNo = keyNo
                    ' The raw cell is used even when empty, so every source row gets a Hed row.
                    .TokCd = dr(_RelationTok.TokCd.SelectField).ToString
                    ' Added before the error text is known, so every data row, valid or not,
                    ' produces exactly one Hed row.
                    rptdtHed.AddHedRow(rptrHed)

                    ' ErrorContent is written after the row has been added, which the DataRow
                    ' accepts.
                    If errRecordList.Count > 0 Then
                        ' Messages are joined with commas in the order the fields were checked,
                        ' starting with the customer code.
                        .ErrorContent = String.Join(",", errRecordList.ToArray())
                    End If
                End With
            Next

            ' The caller stores this as _ReportData. No Body rows are produced on this path.
            Return rptds
        End Function


        ''' <remarks>
        ''' 帳票データの作成に問題があればExceptionをスローします。(異常/警告)
        ''' </remarks>
        Private Function CreateReportDataFromHed() As LibCommon.Report.DsReport
            ' For the generic format the header/detail join is forced onto the invoice-number
            ' columns of both files. This writes into the shared Relation objects, which are
            ' public serialized properties, so the changed Key mapping is what the next Save
            ' stores.
            _RelationHed.Key.SelectField = _RelationHed.SeikyuNo.SelectField
            _RelationBody.Key.SelectField = _RelationBody.SeikyuNo.SelectField

            ' All three lookups use the names LoadUserData gave the tables. A table that was not
            ' loaded comes back as Nothing instead of raising an error.
            Dim ds As DataSet = _UserData
            Dim dtTok As DataTable = ds.Tables("Tok")
            Dim dtHed As DataTable = ds.Tables("Hed")
            Dim dtBody As DataTable = ds.Tables("Body")
            Dim i As Integer

            ' The bounds check runs before any row is built. -1 marks an unmapped field, and any
            ' mapped index must exist in the file, otherwise the whole run fails with one
            ' UserException naming that file.
            For i = 0 To _RelationHed.ToArray.Length - 1
                If (_RelationHed(i).SelectField > -1) Then
                    If (_RelationHed(i).SelectField > dtHed.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求ヘッダ情報")
                    End If
                End If
            Next

            ' All customer mappings are checked here, even though only the first matching customer
            ' row is ever read for each invoice.
            For i = 0 To _RelationTok.ToArray.Length - 1
                If (_RelationTok(i).SelectField > -1) Then
                    If (_RelationTok(i).SelectField > dtTok.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "得意先情報")
                    End If
                End If
            Next

            ' Tables returns Nothing for a file that was not loaded, as with 合計請求書. Every later
            ' use of dtBody checks for this, and such invoices consist of the header alone.
            If Not dtBody Is Nothing Then
                For i = 0 To _RelationBody.ToArray.Length - 1
                    If (_RelationBody(i).SelectField > -1) Then
                        If (_RelationBody(i).SelectField > dtBody.Columns.Count - 1) Then
                            Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求明細情報")
                        End If
                    End If
                Next
            End If

            ' Created only after every bounds check has passed, so a mapping error throws before
            ' any report row exists.
            Dim rptds As New LibCommon.Report.DsReport
            Dim rptdtHed As LibCommon.Report.DsReport.HedDataTable = rptds.Hed
            Dim rptdtTok As LibCommon.Report.DsReport.TokDataTable = rptds.Tok
            Dim rptdtBody As LibCommon.Report.DsReport.BodyDataTable = rptds.Body
            ' dtDate and dec are reused by every field. Each use assigns them first, through
            ' ToDate or TryParse, so no value leaks from one field or row into the next.
            Dim dtDate As Date?
            Dim dec As Decimal
            ' Counts added headers and split-page copies together, so KeyNo is unique across every
            ' report header, including the extra pages of long invoices.
            Dim keyNo As Integer = 0
            Dim iint As Integer
            Dim drBodys As DataRow()
            Dim drTok As DataRow()
            Dim drHed As DataRow
            Dim tmp As String
            ' dataCnt and tmpKeyNo are reset for each invoice before its detail loop, and bodyCnt
            ' indexes the matched detail rows.
            Dim cnt, bodyCnt, tmpKeyNo, dataCnt As Integer
            ' Example: a title row followed by 100 headers raises progress 1 to 101 of 101, with
            ' row 0 skipped just after its event.
            For cnt = 0 To dtHed.Rows.Count - 1
                ' Raised before the title skip, so progress counts every file row, and total
                ' includes the title row.
                RaiseEvent CreateReportDataEvent(cnt + 1, dtHed.Rows.Count)

                drHed = dtHed.Rows(cnt)
                Dim errRecordList As New List(Of String)
                ' The row is created before the title test, so the skipped title row leaves behind
                ' only a detached row that is never added.
                Dim rptrHed As LibCommon.Report.DsReport.HedRow = rptdtHed.NewHedRow()

                'ヘッダーは削除
                If cnt = 0 AndAlso _isFirstTitleHed Then
                    Continue For
                End If
                keyNo += 1
                With rptrHed
                    ' KeyNo is the link between this header and its detail rows, which receive the
                    ' same number; split pages receive later numbers.
                    .KeyNo = keyNo

                    ' SeikyuNo is read without a -1 check, so it must be mapped. An index of -1
                    ' makes this lookup throw and ends the whole run.
                    tmp = drHed(_RelationHed.SeikyuNo.SelectField).ToString
                    ' Trimming first means a cell of only spaces counts as empty, and the stored
                    ' invoice number carries no surrounding spaces.
                    tmp = Trim(tmp)
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "請求ヘッダ情報の請求書No"))
                    Else
                        ' Stored before the duplicate test, so a header that fails the test still
                        ' shows its number next to the error.
                        .SeikyuNo = tmp
                        ' Matched only against headers already added. Headers dropped by the zero
                        ' filters were never added and do not count, and the current row is not in
                        ' the table yet, so it cannot match itself. Single quotes are doubled to
                        ' keep the filter expression valid.
                        If (rptdtHed.Select(rptdtHed.SeikyuNoColumn.ColumnName & "='" & .SeikyuNo.Replace("'", "''") & "'").Length > 0) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataDuplicate, "請求ヘッダ情報の請求書No"))
                        Else
                            If (Tool.Character.GetBytes(tmp) > 8) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求ヘッダ情報の請求書No", "6", "12"))
                            End If
                        End If
                    End If

                    ' The first page of every invoice is branch 1, and split pages count up from
                    ' here.
                    .SeikyuEdaNo = 1

                    ' TokCd is also read without a -1 check and must be mapped for every invoice
                    ' builder.
                    tmp = drHed(_RelationHed.TokCd.SelectField).ToString
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "請求ヘッダ情報の得意先コード"))
                    Else
                        ' An over-long customer code is reported and not stored on the header.
                        If (Tool.Character.GetBytes(tmp) > 14) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求ヘッダ情報の得意先コード", "7", "14"))
                        Else
                            .TokCd = tmp
                        End If
                    End If

                    ' An empty cell leaves the date null without an error; only text that ToDate
                    ' cannot parse is reported.
                    If (_RelationHed.SeiShime.SelectField > -1) Then
                        tmp = drHed(_RelationHed.SeiShime.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            ' ToDate returns a nullable date, and an empty result is the only
                            ' failure signal checked here.
                            dtDate = Tool.Calendar.ToDate(tmp, False)
                            If Not dtDate.HasValue Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseDate, "請求ヘッダ情報の請求締日"))
                            Else
                                .SeiShime = dtDate.Value
                            End If
                        End If
                    End If

                    ' Each amount follows the same rule. An empty cell leaves it null with no
                    ' error, and text that Decimal.TryParse rejects under the current culture is
                    ' reported and also left null.
                    If (_RelationHed.ZenSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZenSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            ' Decimal.TryParse with no style argument accepts thousands separators
                            ' and a leading sign under the current culture. Example: "1,200" gives
                            ' 1200 and "-300" gives -300, while "¥1200" fails because a currency
                            ' symbol is not allowed.
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の前回御請求額"))
                            Else
                                .ZenSeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.Nyukin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.Nyukin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御入金額"))
                            Else
                                .Nyukin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ChoseiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ChoseiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の調整額"))
                            Else
                                .ChoseiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KuriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KuriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の繰越金額"))
                            Else
                                .KuriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.UriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.UriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御買上額"))
                            Else
                                .UriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ZeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の消費税額"))
                            Else
                                .ZeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KonSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KonSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の今回御請求額"))
                            Else
                                ' KonSeiKin is the one amount read by all three filters below, so
                                ' leaving it unmapped makes the zero filter drop every header.
                                .KonSeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.TsujoKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.TsujoKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の通常税率金額"))
                            Else
                                .TsujoKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.TsujoZeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.TsujoZeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の通常税率消費税額"))
                            Else
                                .TsujoZeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KeigenKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KeigenKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の軽減税率金額"))
                            Else
                                .KeigenKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KeigenZeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KeigenZeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の軽減税率消費税額"))
                            Else
                                .KeigenZeiKin = dec
                            End If
                        End If
                    End If
                    'すべて0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_AllZero Then
                        ' A null amount counts as zero. The four reduced-rate and standard-rate
                        ' amounts are not part of this test, so a row with only those filled is
                        ' still skipped. A skipped row is never added, but keyNo has already
                        ' advanced, which leaves a gap in KeyNo.
                        If (.IsZenSeiKinNull OrElse .ZenSeiKin = 0) AndAlso _
                            (.IsNyukinNull OrElse .Nyukin = 0) AndAlso _
                            (.IsChoseiKinNull OrElse .ChoseiKin = 0) AndAlso _
                            (.IsKuriKinNull OrElse .KuriKin = 0) AndAlso _
                            (.IsUriKinNull OrElse .UriKin = 0) AndAlso _
                            (.IsZeiKinNull OrElse .ZeiKin = 0) AndAlso _
                            (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            'すべて0なのでレコードを作らない
                            Continue For
                        End If
                    End If

                    '今回御請求額0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Zero Then
                        ' A blank current amount counts as zero and is skipped.
                        If (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            ' A filtered header is skipped before AddHedRow, so it gets no
                            ' customer lookup, no detail rows and no Tok copy of its customer.
                            Continue For
                        End If
                    End If

                    '今回御請求額マイナスのレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Minus Then
                        ' A blank current amount is not negative and is kept.
                        If Not .IsKonSeiKinNull AndAlso .KonSeiKin < 0 Then
                            ' The filters run in the order all-zero, zero, minus. A header must
                            ' pass every filter that is switched on to be added.
                            Continue For
                        End If
                    End If
                End With
                'これ以降、ヘッダレコードをRDS形式レコード追加　…①

                rptdtHed.AddHedRow(rptrHed)

                'RelationTok(0)を使えば良い。
                Dim tokCd As String = drHed(_RelationHed.TokCd.SelectField).ToString
                ' The customer is looked up by the raw header code cell. Only the first match is
                ' used, and later duplicates in the customer file are ignored. An unmatched code
                ' records an error but the header stays.
                Dim colnameTok As String = dtTok.Columns(_RelationTok.TokCd.SelectField).ColumnName
                ' The code is quoted as a string literal with any single quote doubled. Example: a
                ' code AB'C becomes 'AB''C' in the filter expression.
                drTok = dtTok.Select(colnameTok & "='" & tokCd.Replace("'", "''") & "'")
                If (drTok.Length = 0) Then
                    ' The header was already added above, so it stays in the report with this
                    ' message and receives no detail rows.
                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotRelation, "請求ヘッダ情報の得意先コード", "得意先情報"))
                Else
                    ' Each customer is copied into the report only once, on the first invoice that
                    ' refers to it. Later invoices reuse it, and errors in its fields are reported
                    ' only on that first invoice.
                    If ((rptdtTok.Select(rptdtTok.TokCdColumn.ColumnName & "='" & rptrHed.TokCd.Replace("'", "''") & "'")).Length <= 0) Then
                        Dim rptrTok As LibCommon.Report.DsReport.TokRow = rptdtTok.NewTokRow()
                        With rptrTok
                            ' The customer name column is read below without a -1 check, so TokNm1
                            ' must be mapped.
                            .TokCd = drTok(0)(_RelationTok.TokCd.SelectField).ToString

                            tmp = drTok(0)(_RelationTok.TokNm1.SelectField).ToString
                            If (String.IsNullOrEmpty(tmp)) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "得意先情報の得意先名1"))
                            Else
                                .TokNm1 = tmp
                                If (Tool.Character.GetBytes(.TokNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokNm2.SelectField > -1) Then
                                .TokNm2 = drTok(0)(_RelationTok.TokNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名２", "20", "40"))
                                End If
                            End If


                            If (_RelationTok.TokBushoNm1.SelectField > -1) Then
                                .TokBushoNm1 = drTok(0)(_RelationTok.TokBushoNm1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokBushoNm2.SelectField > -1) Then
                                .TokBushoNm2 = drTok(0)(_RelationTok.TokBushoNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokYakuNm.SelectField > -1) Then
                                .TokYakuNm = drTok(0)(_RelationTok.TokYakuNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYakuNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の役職名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokTanNm.SelectField > -1) Then
                                .TokTanNm = drTok(0)(_RelationTok.TokTanNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokTanNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報のご担当者名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokYubin.SelectField > -1) Then
                                .TokYubin = drTok(0)(_RelationTok.TokYubin.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYubin) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLenHalf, "得意先情報の郵便番号", "8"))
                                End If
                            End If

                            If (_RelationTok.TokAddr1.SelectField > -1) Then
                                .TokAddr1 = drTok(0)(_RelationTok.TokAddr1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokAddr2.SelectField > -1) Then
                                .TokAddr2 = drTok(0)(_RelationTok.TokAddr2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.FurikomiKozaInfo.SelectField > -1) Then
                                .FurikomiKozaInfo = drTok(0)(_RelationTok.FurikomiKozaInfo.SelectField).ToString
                                If (Tool.Character.GetBytes(.FurikomiKozaInfo) > 50) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の振込先口座情報", "25", "50"))
                                End If
                            End If

                            If (_RelationTok.TokKeisho.SelectField > -1) Then
                                .TokKeisho = drTok(0)(_RelationTok.TokKeisho.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokKeisho) > 4) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先敬称", "2", "4"))
                                End If
                            Else
                                ' An unmapped honorific defaults to 様, but a mapped and empty cell
                                ' stays empty.
                                .TokKeisho = "様"
                            End If
                        End With

                        ' The customer row is added even when it collected errors. Later invoices
                        ' for the same code then find it and do not check its fields again.
                        rptdtTok.AddTokRow(rptrTok)
                    End If
                End If

                ' Any header or customer error ends work on this invoice. The header stays in the
                ' report with ErrorContent set and gets no detail rows.
                If errRecordList.Count > 0 Then
                    ' Joined into one comma-separated text, header messages first and customer
                    ' messages after them.
                    rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                Else
                    'ボディーレコードがない場合なにもしない
                    If dtBody Is Nothing Then
                        ' With no Body table, as for 合計請求書, a valid header is complete as soon as
                        ' it has been added.
                        Continue For
                    End If

                    'ボディーレコードの Listを作る
                    Dim key As String = drHed(_RelationHed.Key.SelectField).ToString
                    ' The join uses the raw header cell, not the trimmed SeikyuNo stored above.
                    ' Leading or trailing spaces must therefore match the detail file exactly.
                    Dim colname As String = dtBody.Columns(_RelationBody.Key.SelectField).ColumnName
                    ' Single quotes in the key are doubled, as in the customer lookup. A header
                    ' whose key matches no detail row gets an empty loop and stays in the report
                    ' without lines.
                    drBodys = dtBody.Select(colname & "='" & key.Replace("'", "''") & "'")


                    ' dataCnt is the 1-based slot the next line would take on the current page. A
                    ' split happens when it would go past MaxRowCnt.
                    dataCnt = 1
                    ' Starts at the first page's branch number, 1, and rises by one for each split
                    ' page of this invoice.
                    tmpKeyNo = rptrHed.SeikyuEdaNo

                    'ボディーレコードより、請求明細…②を作る
                    For bodyCnt = 0 To drBodys.Length - 1
                        '行数オーバーで 枝番号を増やしながら、請求データレコード… ①…②…をセットで追加する)
                        If dataCnt > _LayoutNaiyo.MaxRowCnt Then
                            ' Page split: when the current header already holds MaxRowCnt detail
                            ' lines, its row is copied into a new header with the next KeyNo and
                            ' the next branch number. Later lines attach to that new header.
                            ' WarningContent is set before ItemArray is copied, so every page of a
                            ' split invoice carries the warning, not just the first. Example:
                            ' MaxRowCnt 10 and 25 lines give three headers, with branch numbers 1,
                            ' 2 and 3 holding 10, 10 and 5 lines.
                            rptrHed.WarningContent = MsgText.Default.ErrCreateRptDataOverRow
                            dataCnt = 1
                            keyNo += 1
                            tmpKeyNo += 1
                            ' ItemArray copies every column of the current page header: SeikyuNo,
                            ' TokCd, the amounts, the closing date and the warning just set.
                            Dim item As Object() = rptrHed.ItemArray
                            rptrHed = rptdtHed.NewHedRow()
                            rptrHed.ItemArray = item
                            ' Only KeyNo and SeikyuEdaNo differ between pages of one invoice.
                            rptrHed.KeyNo = keyNo
                            rptrHed.SeikyuEdaNo = tmpKeyNo
                            ' The copy is added straight away, so a new page header exists even if
                            ' the line that caused the split is then dropped or stops on an error.
                            rptdtHed.AddHedRow(rptrHed)
                        End If

                        ' A detached row. It reaches the Body table only through AddBodyRow at the
                        ' end of the loop body.
                        Dim rptrBody As LibCommon.Report.DsReport.BodyRow = rptdtBody.NewBodyRow
                        With rptrBody
                            ' Uses the current keyNo, which after a split points at the newest
                            ' page header, so each line lands on the page it was counted for.
                            .KeyNo = keyNo
                            ' GyoNo counts source lines for the invoice, not lines per page. It
                            ' keeps rising across split pages, and lines skipped below leave gaps.
                            .GyoNo = bodyCnt + 1

                            If (_RelationBody.DenDate.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.DenDate.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    ' The generic format passes False to ToDate for every slip
                                    ' date, whatever its length.
                                    dtDate = Tool.Calendar.ToDate(tmp, False)
                                    If Not dtDate.HasValue Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseDate, "請求明細情報の伝票日付"))
                                    Else
                                        .DenDate = dtDate.Value
                                    End If
                                End If
                            End If

                            If (_RelationBody.DenNo.SelectField > -1) Then
                                ' The slip number is trimmed before its length test, unlike the
                                ' product code and name, which keep their spaces.
                                .DenNo = Trim(drBodys(bodyCnt)(_RelationBody.DenNo.SelectField).ToString)
                                If (Tool.Character.GetBytes(.DenNo) > 12) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の伝票番号", "6", "12"))
                                End If
                            End If

                            If (_RelationBody.ShoCd.SelectField > -1) Then
                                .ShoCd = drBodys(bodyCnt)(_RelationBody.ShoCd.SelectField).ToString
                                If (Tool.Character.GetBytes(.ShoCd) > 14) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品コード", "7", "14"))
                                End If
                            End If

                            If (_RelationBody.ShoNm.SelectField > -1) Then
                                .ShoNm = drBodys(bodyCnt)(_RelationBody.ShoNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.ShoNm) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品名", "20", "40"))
                                End If
                            End If

                            If (_RelationBody.ColorNm.SelectField > -1) Then
                                .ColorNm = drBodys(bodyCnt)(_RelationBody.ColorNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.ColorNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の色", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.SizeNm.SelectField > -1) Then
                                .SizeNm = drBodys(bodyCnt)(_RelationBody.SizeNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.SizeNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報のサイズ", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.IriSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.IriSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入り数"))
                                    Else
                                        .IriSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.CaseSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.CaseSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報のケース"))
                                    Else
                                        .CaseSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の数量"))
                                    Else
                                        ' A zero quantity, unit price or deposit is left null, but
                                        ' a zero amount is kept.
                                        If dec <> 0 Then
                                            ' Example: a quantity cell of "0" leaves MeiSuu null,
                                            ' while "2" stores 2.
                                            .MeiSuu = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiTani.SelectField > -1) Then
                                .MeiTani = drBodys(bodyCnt)(_RelationBody.MeiTani.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiTani) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の単位", "2", "4"))
                                End If
                            End If

                            If (_RelationBody.MeiTanka.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiTanka.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の単価"))
                                    Else
                                        If dec <> 0 Then
                                            .MeiTanka = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiKin.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiKin.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の金額"))
                                    Else
                                        ' Stored even when 0, so a zero-amount line still shows an
                                        ' amount.
                                        .MeiKin = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiNyuKin.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiNyuKin.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入金額"))
                                    Else
                                        If dec <> 0 Then
                                            .MeiNyuKin = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiBiko.SelectField > -1) Then
                                .MeiBiko = drBodys(bodyCnt)(_RelationBody.MeiBiko.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiBiko) > 250) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の明細備考", "125", "250"))
                                End If
                            End If

                            If (_RelationBody.ShoZeiKazeiFlg.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.ShoZeiKazeiFlg.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    ' Integer.TryParse rejects decimals. Example: "1.0" is
                                    ' reported as an error, while "1" is stored.
                                    If Not Integer.TryParse(tmp, iint) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の消費税課税区分"))
                                    Else
                                        .ShoZeiKazeiFlg = iint
                                    End If
                                End If
                            End If

                            ' With IsNotPrn_Meisai set, lines carrying a non-zero deposit are left
                            ' out. They do not count toward MaxRowCnt, since dataCnt is not
                            ' advanced.
                            If _ReportSetting.IsNotPrn_Meisai Then
                                If Not .IsMeiNyuKinNull() AndAlso .MeiNyuKin <> 0 Then
                                    Continue For
                                End If
                            End If

                            ' The first detail error stops this invoice's lines. Lines already
                            ' added stay, and the message goes on the header of the current page,
                            ' which may be a split copy. errRecordList is always empty on entry
                            ' here, so it holds only detail errors.
                            If errRecordList.Count > 0 Then
                                rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                                ' Exit For leaves only the detail loop. The outer loop then moves
                                ' on to the next header.
                                Exit For
                            End If
                            ' Counted only for lines that are kept and free of errors, so
                            ' MaxRowCnt is measured in printed lines.
                            dataCnt += 1
                        End With
                        ' Reached only for kept, error-free lines; Continue For and Exit For above
                        ' both skip it.
                        rptdtBody.AddBodyRow(rptrBody)
                    Next
                End If
            Next

            ' Header, customer and detail rows come back in one DsReport, joined by KeyNo and
            ' TokCd.
            Return rptds
        End Function

        ''' <remarks>
        ''' 帳票データの作成に問題があれば例外をスローする(異常/警告)
        ''' </remarks>
        Private Function CreateReportDataFromHedForYayoi() As LibCommon.Report.DsReport
            ' Same table lookups as the generic builder. This one differs in date handling, in the
            ' tax step on sales, and in reading fixed detail columns 15 and 17.
            Dim ds As DataSet = _UserData
            Dim dtTok As DataTable = ds.Tables("Tok")
            Dim dtHed As DataTable = ds.Tables("Hed")
            Dim dtBody As DataTable = ds.Tables("Body")
            Dim i As Integer

            ' The three bounds checks match the generic builder. They do not cover the fixed
            ' columns 15 and 17 read later.
            For i = 0 To _RelationHed.ToArray.Length - 1
                If (_RelationHed(i).SelectField > -1) Then
                    If (_RelationHed(i).SelectField > dtHed.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求ヘッダ情報")
                    End If
                End If
            Next

            For i = 0 To _RelationTok.ToArray.Length - 1
                If (_RelationTok(i).SelectField > -1) Then
                    If (_RelationTok(i).SelectField > dtTok.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "得意先情報")
                    End If
                End If
            Next

            ' Detail mappings are checked only when a detail table exists, as in the generic
            ' builder.
            If Not dtBody Is Nothing Then
                For i = 0 To _RelationBody.ToArray.Length - 1
                    If (_RelationBody(i).SelectField > -1) Then
                        If (_RelationBody(i).SelectField > dtBody.Columns.Count - 1) Then
                            Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求明細情報")
                        End If
                    End If
                Next
            End If

            Dim rptds As New LibCommon.Report.DsReport
            Dim rptdtHed As LibCommon.Report.DsReport.HedDataTable = rptds.Hed
            Dim rptdtTok As LibCommon.Report.DsReport.TokDataTable = rptds.Tok
            Dim rptdtBody As LibCommon.Report.DsReport.BodyDataTable = rptds.Body
            Dim dtDate As Date?
            Dim dec As Decimal
            Dim keyNo As Integer = 0
            Dim drBodys As DataRow()
            Dim drTok As DataRow()
            Dim drHed As DataRow
            Dim tmp As String
            ' Unlike the generic builder, this method never reassigns the Key mappings, so both
            ' keep whatever values were saved.
            Dim cnt, bodyCnt, tmpKeyNo, dataCnt As Integer

            For cnt = 0 To dtHed.Rows.Count - 1
                ' Progress includes the title row, as in the generic format.
                RaiseEvent CreateReportDataEvent(cnt + 1, dtHed.Rows.Count)

                drHed = dtHed.Rows(cnt)
                Dim errRecordList As New List(Of String)
                Dim rptrHed As LibCommon.Report.DsReport.HedRow = rptdtHed.NewHedRow()
                'ヘッダーは削除
                If cnt = 0 AndAlso _isFirstTitleHed Then
                    ' CreateReportData forces _isFirstTitleHed False for Yayoi, so on that path
                    ' this skip never fires and row 0 is treated as data.
                    Continue For
                End If

                keyNo += 1
                With rptrHed
                    .KeyNo = keyNo

                    ' SeikyuNo is read without a -1 check here too and must be mapped.
                    tmp = drHed(_RelationHed.SeikyuNo.SelectField).ToString
                    tmp = Trim(tmp)
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "請求ヘッダ情報の請求書No"))
                    Else
                        .SeikyuNo = tmp
                        ' Duplicate check against headers already added, as in the generic format;
                        ' filtered-out headers do not count.
                        If (rptdtHed.Select(rptdtHed.SeikyuNoColumn.ColumnName & "='" & .SeikyuNo.Replace("'", "''") & "'").Length > 0) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataDuplicate, "請求ヘッダ情報の請求書No"))
                        Else
                            If (Tool.Character.GetBytes(tmp) > 8) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求ヘッダ情報の請求書No", "6", "12"))
                            End If
                        End If
                    End If

                    .SeikyuEdaNo = 1

                    tmp = drHed(_RelationHed.TokCd.SelectField).ToString
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "請求ヘッダ情報の得意先コード"))
                    Else
                        If (Tool.Character.GetBytes(tmp) > 14) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求ヘッダ情報の得意先コード", "7", "14"))
                        Else
                            .TokCd = tmp
                        End If
                    End If


                    If (_RelationHed.SeiShime.SelectField > -1) Then
                        tmp = drHed(_RelationHed.SeiShime.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then

                            ' A value of exactly six characters passes True to ToDate, and any
                            ' other length passes False. Slip dates below follow the same rule.
                            If tmp.Length = 6 Then
                                ' The choice depends only on length. Example: a six-character
                                ' value takes the True branch and an eight-character value the
                                ' False branch.
                                dtDate = LibCommon.Tool.Calendar.ToDate(tmp, True)
                            Else
                                dtDate = Tool.Calendar.ToDate(tmp, False)
                            End If

                            If Not dtDate.HasValue Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseDate, "請求ヘッダ情報の請求締日"))
                            Else
                                .SeiShime = dtDate.Value
                            End If
                        End If
                    End If

                    If (_RelationHed.ZenSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZenSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の前回御請求額"))
                            Else
                                .ZenSeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.Nyukin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.Nyukin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御入金額"))
                            Else
                                .Nyukin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ChoseiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ChoseiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の調整額"))
                            Else
                                .ChoseiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KuriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KuriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の繰越金額"))
                            Else
                                .KuriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.UriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.UriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御買上額"))
                            Else
                                .UriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ZeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の消費税額"))
                            Else
                                ' ZeiKin must be read before the tax step below, which only runs
                                ' when it is not null.
                                .ZeiKin = dec
                            End If
                        End If
                    End If


                    ' Subtracts tax from sales only when Yayoi_ZeiKomi is explicitly False. An
                    ' unset value compares to Nothing, which If treats as false, so nothing is
                    ' subtracted. Example: UriKin 11000 and ZeiKin 1000 give 10000. A missing
                    ' UriKin starts from 0 and becomes -1000. This runs before the zero filters,
                    ' so they see the adjusted amount.
                    If _Yayoi_ZeiKomi = False AndAlso Not .IsZeiKinNull() Then
                        If .IsUriKinNull() Then
                            ' A missing sales amount is set to 0 first, because reading a null
                            ' column of a typed row throws.
                            .UriKin = 0
                        End If
                        .UriKin -= .ZeiKin
                    End If

                    If (_RelationHed.KonSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KonSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の今回御請求額"))
                            Else
                                ' KonSeiKin is read after the tax step and is not adjusted; only
                                ' UriKin is changed.
                                .KonSeiKin = dec
                            End If
                        End If
                    End If

                    'すべて0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_AllZero Then
                        ' A null amount counts as zero, and the rate-split amounts are not
                        ' checked. UriKin has already been adjusted for tax at this point.
                        If (.IsZenSeiKinNull OrElse .ZenSeiKin = 0) AndAlso _
                            (.IsNyukinNull OrElse .Nyukin = 0) AndAlso _
                            (.IsChoseiKinNull OrElse .ChoseiKin = 0) AndAlso _
                            (.IsKuriKinNull OrElse .KuriKin = 0) AndAlso _
                            (.IsUriKinNull OrElse .UriKin = 0) AndAlso _
                            (.IsZeiKinNull OrElse .ZeiKin = 0) AndAlso _
                            (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            'すべて0なのでレコードを作らない
                            Continue For
                        End If
                    End If

                    '今回御請求額0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Zero Then
                        If (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            Continue For
                        End If
                    End If

                    '今回御請求額マイナスのレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Minus Then
                        If Not .IsKonSeiKinNull AndAlso .KonSeiKin < 0 Then
                            Continue For
                        End If
                    End If
                End With
                'これ以降、ヘッダーレコードをRDS形式レコード追加　…①

                rptdtHed.AddHedRow(rptrHed)

                'RelationTok(0)を使えば良い。
                Dim tokCd As String = drHed(_RelationHed.TokCd.SelectField).ToString
                Dim colnameTok As String = dtTok.Columns(_RelationTok.TokCd.SelectField).ColumnName
                ' Customer lookup, copy and error handling follow the generic builder.
                drTok = dtTok.Select(colnameTok & "='" & tokCd.Replace("'", "''") & "'")

                If (drTok.Length = 0) Then
                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotRelation, "請求ヘッダ情報の得意先コード", "得意先情報"))
                Else
                    If ((rptdtTok.Select(rptdtTok.TokCdColumn.ColumnName & "='" & rptrHed.TokCd.Replace("'", "''") & "'")).Length <= 0) Then
                        Dim rptrTok As LibCommon.Report.DsReport.TokRow = rptdtTok.NewTokRow()
                        With rptrTok
                            .TokCd = drTok(0)(_RelationTok.TokCd.SelectField).ToString

                            tmp = drTok(0)(_RelationTok.TokNm1.SelectField).ToString
                            If (String.IsNullOrEmpty(tmp)) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "得意先情報の得意先名1"))
                            Else
                                .TokNm1 = tmp
                                If (Tool.Character.GetBytes(.TokNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokNm2.SelectField > -1) Then
                                .TokNm2 = drTok(0)(_RelationTok.TokNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名２", "20", "40"))
                                End If
                            End If


                            If (_RelationTok.TokBushoNm1.SelectField > -1) Then
                                .TokBushoNm1 = drTok(0)(_RelationTok.TokBushoNm1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokBushoNm2.SelectField > -1) Then
                                .TokBushoNm2 = drTok(0)(_RelationTok.TokBushoNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokYakuNm.SelectField > -1) Then
                                .TokYakuNm = drTok(0)(_RelationTok.TokYakuNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYakuNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の役職名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokTanNm.SelectField > -1) Then
                                .TokTanNm = drTok(0)(_RelationTok.TokTanNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokTanNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報のご担当者名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokYubin.SelectField > -1) Then
                                .TokYubin = drTok(0)(_RelationTok.TokYubin.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYubin) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLenHalf, "得意先情報の郵便番号", "8"))
                                End If
                            End If

                            If (_RelationTok.TokAddr1.SelectField > -1) Then
                                .TokAddr1 = drTok(0)(_RelationTok.TokAddr1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokAddr2.SelectField > -1) Then
                                .TokAddr2 = drTok(0)(_RelationTok.TokAddr2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.FurikomiKozaInfo.SelectField > -1) Then
                                .FurikomiKozaInfo = drTok(0)(_RelationTok.FurikomiKozaInfo.SelectField).ToString
                                If (Tool.Character.GetBytes(.FurikomiKozaInfo) > 50) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の振込先口座情報", "25", "50"))
                                End If
                            End If

                            If (_RelationTok.TokKeisho.SelectField > -1) Then
                                .TokKeisho = drTok(0)(_RelationTok.TokKeisho.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokKeisho) > 4) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先敬称", "2", "4"))
                                End If
                            Else
                                .TokKeisho = "様"
                            End If
                        End With

                        rptdtTok.AddTokRow(rptrTok)
                    End If
                End If

                ' A header or customer error leaves the header in the report with ErrorContent and
                ' no detail rows.
                If errRecordList.Count > 0 Then
                    rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                Else
                    'ボディレコードがない場合なにもしない
                    If dtBody Is Nothing Then
                        Continue For
                    End If

                    ' The Key mapping here comes from the saved settings. Only
                    ' CreateReportDataFromHed assigns it, so it must already point at the joining
                    ' columns, and a value of -1 makes the column lookup below throw.
                    Dim key As String = drHed(_RelationHed.Key.SelectField).ToString


                    'ボディーレコードの Listを作る
                    Dim colnameBody As String = dtBody.Columns(_RelationBody.Key.SelectField).ColumnName
                    ' Rows come from the Body table matched on the saved Key column, with single
                    ' quotes doubled as before.
                    drBodys = dtBody.Select(colnameBody & "='" & key.Replace("'", "''") & "'")
                    ' Page counting starts over for each invoice.
                    dataCnt = 1
                    tmpKeyNo = rptrHed.SeikyuEdaNo

                    'ボディーレコードより、請求明細…②を作る
                    For bodyCnt = 0 To drBodys.Length - 1
                        ' Columns 15 and 17 are fixed positions read for every detail row,
                        ' regardless of RelationBody. The Yayoi detail file therefore needs at
                        ' least 18 columns.
                        Dim purdenNo As String = drBodys(bodyCnt)(15).ToString()
                        ' Both cells are read as text. ToString gives an empty string for a DBNull
                        ' cell, so such a row counts as having column 17 empty.
                        Dim kazeiFlg As String = drBodys(bodyCnt)(17).ToString()

                        '行数オーバーで 枝番号を増やしながら、請求データレコード… ①…②…をセットで追加する)
                        If dataCnt > _LayoutNaiyo.MaxRowCnt Then
                            ' Same page split as in CreateReportDataFromHed. Every page of a split
                            ' invoice carries the warning, and each copy gets a new KeyNo and the
                            ' next branch number.
                            rptrHed.WarningContent = MsgText.Default.ErrCreateRptDataOverRow
                            dataCnt = 1
                            keyNo += 1
                            tmpKeyNo += 1
                            Dim item As Object() = rptrHed.ItemArray
                            rptrHed = rptdtHed.NewHedRow()
                            rptrHed.ItemArray = item
                            rptrHed.KeyNo = keyNo
                            rptrHed.SeikyuEdaNo = tmpKeyNo
                            rptdtHed.AddHedRow(rptrHed)
                        End If

                        Dim rptrBody As LibCommon.Report.DsReport.BodyRow = rptdtBody.NewBodyRow
                        With rptrBody
                            .KeyNo = keyNo
                            ' GyoNo counts matched lines across all pages, as in the generic
                            ' builder.
                            .GyoNo = bodyCnt + 1

                            If (_RelationBody.DenDate.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.DenDate.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If tmp.Length = 6 Then
                                        dtDate = Tool.Calendar.ToDate(tmp, True)
                                    Else
                                        dtDate = Tool.Calendar.ToDate(tmp, False)
                                    End If
                                    If Not dtDate.HasValue Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseDate, "請求明細情報の伝票日付"))
                                    Else
                                        .DenDate = dtDate.Value
                                    End If
                                End If
                            End If

                            If (_RelationBody.DenNo.SelectField > -1) Then
                                .DenNo = Trim(drBodys(bodyCnt)(_RelationBody.DenNo.SelectField).ToString)
                                If (Tool.Character.GetBytes(.DenNo) > 12) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の伝票番号", "6", "12"))
                                End If
                            End If

                            If (_RelationBody.ShoCd.SelectField > -1) Then
                                .ShoCd = drBodys(bodyCnt)(_RelationBody.ShoCd.SelectField).ToString
                                If (Tool.Character.GetBytes(.ShoCd) > 14) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品コード", "7", "14"))
                                End If
                            End If

                            If (_RelationBody.ShoNm.SelectField > -1) Then
                                .ShoNm = drBodys(bodyCnt)(_RelationBody.ShoNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.ShoNm) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品名", "20", "40"))
                                End If
                            End If

                            ' A non-empty column 17 marks a row for which color, size, both
                            ' quantities, count, unit, price and amount are all left unset. For
                            ' those rows only the deposit amount is read, and rows with an empty
                            ' column 17 never get a deposit.
                            If (_RelationBody.ColorNm.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                ' Color is copied only on rows whose column 17 is empty.
                                .ColorNm = drBodys(bodyCnt)(_RelationBody.ColorNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.ColorNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の色", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.SizeNm.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                .SizeNm = drBodys(bodyCnt)(_RelationBody.SizeNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.SizeNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報のサイズ", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.IriSuu.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.IriSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入り数"))
                                    Else
                                        ' A zero is dropped, leaving the column null, only when
                                        ' column 15 is exactly one of 0, 1, 2, 3, 4, 9 or 99.
                                        ' Non-zero values are always stored. Example: 0 with
                                        ' column 15 "5" is stored as 0; 0 with column 15 "3" stays
                                        ' null.
                                        If (dec <> 0) OrElse Not System.Text.RegularExpressions.Regex.IsMatch(purdenNo, "^(0|1|2|3|4|9|99)$") Then
                                            ' The same column-15 test guards the case count,
                                            ' quantity and unit price below.
                                            .IriSuu = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.CaseSuu.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.CaseSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報のケース"))
                                    Else
                                        If (dec <> 0) OrElse Not System.Text.RegularExpressions.Regex.IsMatch(purdenNo, "^(0|1|2|3|4|9|99)$") Then

                                            .CaseSuu = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiSuu.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の数量"))
                                    Else
                                        If (dec <> 0) OrElse Not System.Text.RegularExpressions.Regex.IsMatch(purdenNo, "^(0|1|2|3|4|9|99)$") Then
                                            .MeiSuu = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiTani.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                ' The unit is copied only on rows whose column 17 is empty, and is
                                ' stored even when that text is empty.
                                .MeiTani = drBodys(bodyCnt)(_RelationBody.MeiTani.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiTani) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の単位", "2", "4"))
                                End If
                            End If

                            If (_RelationBody.MeiTanka.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiTanka.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の単価"))
                                    Else
                                        If (dec <> 0) OrElse Not System.Text.RegularExpressions.Regex.IsMatch(purdenNo, "^(0|1|2|3|4|9|99)$") Then
                                            .MeiTanka = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiKin.SelectField > -1) AndAlso String.IsNullOrEmpty(kazeiFlg) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiKin.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の金額"))
                                    Else
                                        ' For the amount, a zero is dropped only when column 15 is
                                        ' exactly "0". Under the wider list used for quantities it
                                        ' would be kept.
                                        If (dec <> 0 OrElse Not System.Text.RegularExpressions.Regex.IsMatch(purdenNo, "^(0)$")) Then
                                            ' Example: a zero amount with column 15 "3" is stored,
                                            ' while a zero amount with column 15 "0" stays null.
                                            .MeiKin = dec
                                        End If
                                    End If
                                End If
                            End If

                            ' Deposits are taken only from rows with column 17 set. A zero deposit
                            ' is stored as is, unlike in the generic format.
                            If (_RelationBody.MeiNyuKin.SelectField > -1) AndAlso Not String.IsNullOrEmpty(kazeiFlg) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiNyuKin.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入金額"))
                                    Else
                                        ' A zero deposit is stored here, but only a non-zero one
                                        ' is dropped by the IsNotPrn_Meisai filter below.
                                        .MeiNyuKin = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiBiko.SelectField > -1) Then
                                ' The remark is read on every matched row, whatever column 17
                                ' holds.
                                .MeiBiko = drBodys(bodyCnt)(_RelationBody.MeiBiko.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiBiko) > 250) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の明細備考", "125", "250"))
                                End If
                            End If

                            ' Lines with a non-zero deposit are dropped under IsNotPrn_Meisai and
                            ' do not count toward MaxRowCnt.
                            If _ReportSetting.IsNotPrn_Meisai Then
                                If Not .IsMeiNyuKinNull AndAlso .MeiNyuKin <> 0 Then
                                    Continue For
                                End If
                            End If

                            If errRecordList.Count > 0 Then
                                ' As in the generic builder, the first line with an error stops
                                ' this invoice's lines, and the messages go on the current page
                                ' header.
                                rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                                Exit For
                            End If
                            dataCnt += 1
                            ' Added inside the With block after the counter, which has the same
                            ' effect as in the generic builder.
                            rptdtBody.AddBodyRow(rptrBody)
                        End With
                    Next

                End If

            Next

            Return rptds
        End Function

        ''' <remarks>
        ''' 帳票データの作成に問題があれば例外をスローする(異常/警告)
        ''' </remarks>
        Private Function CreateReportDataFromHedForBugyo() As LibCommon.Report.DsReport

            ' This builder changes _UserData itself. It removes header and detail rows before
            ' reading them, so those rows are gone for any later use of the same loaded data.
            Dim ds As DataSet = _UserData
            Dim dtTok As DataTable = ds.Tables("Tok")
            Dim dtHed As DataTable = ds.Tables("Hed")
            Dim dtBody As DataTable = ds.Tables("Body")

            '初期チェック
            Dim i As Integer

            ' Removes every header row whose first column is not empty, directly from _UserData.
            ' This runs before the title-row skip further down, so the row skipped as a title is
            ' the first row left after this pass, not the file's first line. Walking from the end
            ' keeps RemoveAt from shifting rows that have not been visited yet.
            For i = dtHed.Rows.Count - 1 To 0 Step -1
                If Not (dtHed.Rows(i)(0).ToString() = "") Then
                    ' Example: header rows whose first cells are "", "X" and "" keep rows 0 and 2,
                    ' which then become rows 0 and 1.
                    dtHed.Rows.RemoveAt(i)
                End If
            Next

            If Not dtBody Is Nothing Then
                ' Unconditionally drops the first five detail rows of the loaded table. The table
                ' needs at least five rows, or RemoveAt throws. _UserData is changed in place, so
                ' running this method a second time on the same loaded data removes five more
                ' rows. Call it only on data fresh from LoadUserData.
                For i = 4 To 0 Step -1
                    ' Example: a detail table of 12 rows keeps what were rows 5 to 11, now
                    ' numbered 0 to 6.
                    dtBody.Rows.RemoveAt(i)
                Next i
            End If

            ' The bounds check runs after the row removals above; removing rows does not change
            ' the column count.
            For i = 0 To _RelationHed.ToArray.Length - 1
                If (_RelationHed(i).SelectField > -1) Then
                    If (_RelationHed(i).SelectField > dtHed.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求ヘッダ情報")
                    End If
                End If
            Next

            For i = 0 To _RelationTok.ToArray.Length - 1
                If (_RelationTok(i).SelectField > -1) Then
                    If (_RelationTok(i).SelectField > dtTok.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "得意先情報")
                    End If
                End If
            Next

            If Not dtBody Is Nothing Then
                For i = 0 To _RelationBody.ToArray.Length - 1
                    If (_RelationBody(i).SelectField > -1) Then
                        If (_RelationBody(i).SelectField > dtBody.Columns.Count - 1) Then
                            Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求明細情報")
                        End If
                    End If
                Next
            End If

            ' Keeps two kinds of detail row. The first is any row whose column 29 is exactly 入金,
            ' 売上 or 伝票消費税. The second is a 売上伝票合計 row whose column 28 does not begin with
            ' 請求書発行にて計上. Every other row is deleted from _UserData itself. Columns 28 and 29 are
            ' fixed positions, independent of RelationBody, so the detail file needs at least 30
            ' columns.
            If Not dtBody Is Nothing Then
                ' Walks from the end for the same reason as the header pass, since RemoveAt would
                ' otherwise shift rows not yet checked.
                For i = dtBody.Rows.Count - 1 To 0 Step -1
                    ' Column 29 is the row kind and column 28 the product text used by the keep
                    ' rule.
                    Dim strDenName As String = dtBody.Rows(i)(29).ToString()
                    Dim strShoName As String = dtBody.Rows(i)(28).ToString()
                    ' Each alternative is anchored at both ends, so the whole cell must equal one
                    ' of the three words. 売上伝票合計 does not match ^売上$ and goes to the second test.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(strDenName, "^入金$|^売上$|^伝票消費税$") Then
                        ' The empty Then branch is the keep case for 売上伝票合計 rows; only the Else
                        ' removes.
                        If (System.Text.RegularExpressions.Regex.IsMatch(strDenName, "^売上伝票合計$") AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(strShoName, "^請求書発行にて計上")) Then

                        Else
                            ' Example: a 売上伝票合計 row whose column 28 begins with 請求書発行にて計上 is
                            ' removed, as is any row whose column 29 holds some other word.
                            dtBody.Rows.RemoveAt(i)
                        End If
                    End If

                Next
            End If

            Dim rptds As New LibCommon.Report.DsReport
            Dim rptdtHed As LibCommon.Report.DsReport.HedDataTable = rptds.Hed
            Dim rptdtTok As LibCommon.Report.DsReport.TokDataTable = rptds.Tok
            Dim rptdtBody As LibCommon.Report.DsReport.BodyDataTable = rptds.Body
            Dim dtDate As Date?
            Dim dec As Decimal
            Dim keyNo As Integer = 0
            Dim drBodys As DataRow()
            Dim drTok As DataRow()
            Dim drHed As DataRow
            Dim tmp As String
            ' The indexes here refer to the header table after the row removals above, not to
            ' lines of the file.
            For cnt = 0 To dtHed.Rows.Count - 1
                ' Progress counts rows left after the removals above.
                RaiseEvent CreateReportDataEvent(cnt + 1, dtHed.Rows.Count)

                drHed = dtHed.Rows(cnt)
                Dim errRecordList As New List(Of String)
                Dim rptrHed As LibCommon.Report.DsReport.HedRow = rptdtHed.NewHedRow()
                'ヘッダーは削除
                If cnt = 0 AndAlso _isFirstTitleHed Then
                    ' CreateReportData forces _isFirstTitleHed True for Bugyo, so on that path the
                    ' first row left after the removals is skipped.
                    Continue For
                End If
                keyNo += 1
                With rptrHed
                    .KeyNo = keyNo

                    tmp = drHed(_RelationHed.SeikyuNo.SelectField).ToString
                    tmp = Trim(tmp)
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "請求ヘッダ情報の請求書No"))
                    Else
                        .SeikyuNo = tmp
                        ' Duplicate check against headers already added, as in the generic format;
                        ' filtered-out headers do not count.
                        If (rptdtHed.Select(rptdtHed.SeikyuNoColumn.ColumnName & "='" & .SeikyuNo.Replace("'", "''") & "'").Length > 0) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataDuplicate, "請求ヘッダ情報の請求書No"))
                        Else
                            If (Tool.Character.GetBytes(tmp) > 8) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求ヘッダ情報の請求書No", "6", "12"))
                            End If
                        End If
                    End If

                    .SeikyuEdaNo = 1

                    tmp = drHed(_RelationHed.TokCd.SelectField).ToString
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "請求ヘッダ情報の得意先コード"))
                    Else
                        If (Tool.Character.GetBytes(tmp) > 14) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求ヘッダ情報の得意先コード", "7", "14"))
                        Else
                            .TokCd = tmp
                        End If
                    End If

                    ' Reset for every row: a local declared in a loop keeps the last row's value.
                    Dim chk As Boolean = False

                    If (_RelationHed.SeiShime.SelectField > -1) Then
                        tmp = drHed(_RelationHed.SeiShime.SelectField).ToString
                        ' Keeps only the text that starts two characters after the "～". That skips
                        ' the mark itself and the one character after it. Example: with "～" at
                        ' index 10, parsing starts at index 12. Values without "～" are used whole.
                        Dim cntStr As Integer = tmp.IndexOf("～")
                        ' IndexOf returns -1 when the mark is absent, which leaves the value
                        ' whole.
                        If cntStr <> -1 Then
                            tmp = tmp.Substring(cntStr + 2)
                        End If

                        ' A value that begins with a non-digit sets the ToDate flag to True. An
                        ' empty value never matches and is skipped below without error.
                        If System.Text.RegularExpressions.Regex.IsMatch(tmp, "^[^0-9]") Then
                            ' Example: a value starting with a letter sets chk True, while one
                            ' starting with the digit 1 leaves it False.
                            chk = True
                        End If

                        If Not String.IsNullOrEmpty(tmp) Then
                            ' Unlike Yayoi, the flag depends on the first character, not on the
                            ' length.
                            dtDate = Tool.Calendar.ToDate(tmp, chk)
                            If Not dtDate.HasValue Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseDate, "請求ヘッダ情報の請求締日"))
                            Else
                                .SeiShime = dtDate.Value
                            End If
                        End If
                    End If

                    If (_RelationHed.ZenSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZenSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の前回御請求額"))
                            Else
                                .ZenSeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.Nyukin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.Nyukin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御入金額"))
                            Else
                                .Nyukin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ChoseiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ChoseiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の調整額"))
                            Else
                                .ChoseiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KuriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KuriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の繰越金額"))
                            Else
                                .KuriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.UriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.UriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御買上額"))
                            Else
                                .UriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ZeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の消費税額"))
                            Else
                                .ZeiKin = dec
                            End If
                        End If
                    End If

                    ' Adds tax to sales only when Bugyo_ZeiKomi is explicitly True; Nothing or
                    ' False skips it. Example: UriKin 10000 plus ZeiKin 1000 gives 11000. A
                    ' missing UriKin starts from 0. This runs before the zero filters.
                    If _Bugyo_ZeiKomi AndAlso Not .IsZeiKinNull() Then
                        ' A null sales amount is set to 0 first, because reading a null column of
                        ' a typed row throws.
                        If .IsUriKinNull() Then
                            .UriKin = 0
                        End If
                        .UriKin += .ZeiKin
                    End If

                    If (_RelationHed.KonSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KonSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の今回御請求額"))
                            Else
                                .KonSeiKin = dec
                            End If
                        End If
                    End If

                    'すべて0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_AllZero Then
                        ' A null amount counts as zero. UriKin already includes any tax added
                        ' above.
                        If (.IsZenSeiKinNull OrElse .ZenSeiKin = 0) AndAlso _
                            (.IsNyukinNull OrElse .Nyukin = 0) AndAlso _
                            (.IsChoseiKinNull OrElse .ChoseiKin = 0) AndAlso _
                            (.IsKuriKinNull OrElse .KuriKin = 0) AndAlso _
                            (.IsUriKinNull OrElse .UriKin = 0) AndAlso _
                            (.IsZeiKinNull OrElse .ZeiKin = 0) AndAlso _
                            (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            'すべて0なのでレコードを作らない
                            Continue For
                        End If
                    End If

                    '今回御請求額0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Zero Then
                        If (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            Continue For
                        End If
                    End If

                    '今回御請求額マイナスのレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Minus Then
                        If Not .IsKonSeiKinNull AndAlso .KonSeiKin < 0 Then
                            Continue For
                        End If
                    End If
                End With
                'これ以降、ヘッダーレコードをRDS形式レコード追加　…①

                rptdtHed.AddHedRow(rptrHed)

                'RelationTok(0)を使えば良い。
                Dim tokCd As String = drHed(_RelationHed.TokCd.SelectField).ToString
                Dim colnameTok As String = dtTok.Columns(_RelationTok.TokCd.SelectField).ColumnName
                ' Customer lookup and copy follow the generic builder.
                drTok = dtTok.Select(colnameTok & "='" & tokCd.Replace("'", "''") & "'")

                If (drTok.Length = 0) Then
                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotRelation, "請求ヘッダ情報の得意先コード", "得意先情報"))
                Else
                    If ((rptdtTok.Select(rptdtTok.TokCdColumn.ColumnName & "='" & rptrHed.TokCd.Replace("'", "''") & "'")).Length <= 0) Then
                        Dim rptrTok As LibCommon.Report.DsReport.TokRow = rptdtTok.NewTokRow()
                        With rptrTok
                            .TokCd = drTok(0)(_RelationTok.TokCd.SelectField).ToString

                            tmp = drTok(0)(_RelationTok.TokNm1.SelectField).ToString
                            If (String.IsNullOrEmpty(tmp)) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "得意先情報の得意先名1"))
                            Else
                                .TokNm1 = tmp
                                If (Tool.Character.GetBytes(.TokNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokNm2.SelectField > -1) Then
                                .TokNm2 = drTok(0)(_RelationTok.TokNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名２", "20", "40"))
                                End If
                            End If


                            If (_RelationTok.TokBushoNm1.SelectField > -1) Then
                                .TokBushoNm1 = drTok(0)(_RelationTok.TokBushoNm1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokBushoNm2.SelectField > -1) Then
                                .TokBushoNm2 = drTok(0)(_RelationTok.TokBushoNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokYakuNm.SelectField > -1) Then
                                .TokYakuNm = drTok(0)(_RelationTok.TokYakuNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYakuNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の役職名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokTanNm.SelectField > -1) Then
                                .TokTanNm = drTok(0)(_RelationTok.TokTanNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokTanNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報のご担当者名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokYubin.SelectField > -1) Then
                                .TokYubin = drTok(0)(_RelationTok.TokYubin.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYubin) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLenHalf, "得意先情報の郵便番号", "8"))
                                End If
                            End If

                            If (_RelationTok.TokAddr1.SelectField > -1) Then
                                .TokAddr1 = drTok(0)(_RelationTok.TokAddr1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokAddr2.SelectField > -1) Then
                                .TokAddr2 = drTok(0)(_RelationTok.TokAddr2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.FurikomiKozaInfo.SelectField > -1) Then
                                .FurikomiKozaInfo = drTok(0)(_RelationTok.FurikomiKozaInfo.SelectField).ToString
                                If (Tool.Character.GetBytes(.FurikomiKozaInfo) > 50) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の振込先口座情報", "25", "50"))
                                End If
                            End If

                            If (_RelationTok.TokKeisho.SelectField > -1) Then
                                .TokKeisho = drTok(0)(_RelationTok.TokKeisho.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokKeisho) > 4) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先敬称", "2", "4"))
                                End If
                            Else
                                .TokKeisho = "様"
                            End If
                        End With

                        rptdtTok.AddTokRow(rptrTok)
                    End If
                End If

                ' A header or customer error leaves the header in the report with ErrorContent and
                ' no detail rows.
                If errRecordList.Count > 0 Then
                    rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                Else
                    'ボディレコードがない場合なにもしない
                    If dtBody Is Nothing Then
                        Continue For
                    End If

                    'ボディーレコードの Listを作る
                    Dim key As String = drHed(_RelationHed.Key.SelectField).ToString
                    ' The Key mapping comes from the saved settings, as in the Yayoi path. It must
                    ' name an existing detail column.
                    Dim colname As String = dtBody.Columns(_RelationBody.Key.SelectField).ColumnName
                    ' Only detail rows that survived the filtering above can match, so removed
                    ' rows never join to any header.
                    drBodys = dtBody.Select(colname & "='" & key.Replace("'", "''") & "'")

                    Dim bodyCnt As Integer
                    ' Declared with initializers inside the Else block, so page counting restarts
                    ' at 1 for each invoice.
                    Dim dataCnt As Integer = 1
                    Dim tmpKeyNo As Integer = rptrHed.SeikyuEdaNo
                    'ボディーレコードより、請求明細…②を作る
                    For bodyCnt = 0 To drBodys.Length - 1
                        ' Column 29 is a fixed position that decides the product name and the
                        ' amount source below.
                        Dim strBodyDenName As String = drBodys(bodyCnt)(29).ToString()

                        '行数オーバーで 枝番号を増やしながら、請求データレコード… ①…②…をセットで追加する)
                        If dataCnt > _LayoutNaiyo.MaxRowCnt Then
                            ' Same page split as in CreateReportDataFromHed. Every page of a split
                            ' invoice carries the warning, and each copy gets a new KeyNo and the
                            ' next branch number.
                            rptrHed.WarningContent = MsgText.Default.ErrCreateRptDataOverRow
                            dataCnt = 1
                            keyNo += 1
                            tmpKeyNo += 1
                            Dim item As Object() = rptrHed.ItemArray
                            rptrHed = rptdtHed.NewHedRow()
                            rptrHed.ItemArray = item
                            rptrHed.KeyNo = keyNo
                            rptrHed.SeikyuEdaNo = tmpKeyNo
                            rptdtHed.AddHedRow(rptrHed)
                        End If

                        Dim rptrBody As LibCommon.Report.DsReport.BodyRow = rptdtBody.NewBodyRow
                        With rptrBody
                            .KeyNo = keyNo
                            .GyoNo = bodyCnt + 1

                            ' Declared with an initializer inside the loop, so each line starts
                            ' with chk False.
                            Dim chk As Boolean = False

                            If (_RelationBody.DenDate.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.DenDate.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then

                                    ' A slip date that begins with a non-digit sets the ToDate
                                    ' flag to True.
                                    If System.Text.RegularExpressions.Regex.IsMatch(tmp, "^[^0-9]") Then
                                        chk = True
                                    End If

                                    ' As for the closing date, the ToDate flag follows the first
                                    ' character of the slip date.
                                    dtDate = Tool.Calendar.ToDate(tmp, chk)
                                    If Not dtDate.HasValue Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseDate, "請求明細情報の伝票日付"))
                                    Else
                                        .DenDate = dtDate.Value
                                    End If
                                End If
                            End If

                            If (_RelationBody.DenNo.SelectField > -1) Then
                                .DenNo = Trim(drBodys(bodyCnt)(_RelationBody.DenNo.SelectField).ToString)
                                If (Tool.Character.GetBytes(.DenNo) > 12) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の伝票番号", "6", "12"))
                                End If
                            End If

                            If (_RelationBody.ShoCd.SelectField > -1) Then
                                .ShoCd = drBodys(bodyCnt)(_RelationBody.ShoCd.SelectField).ToString
                                If (Tool.Character.GetBytes(.ShoCd) > 14) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品コード", "7", "14"))
                                End If
                            End If

                            ' The name depends on column 29. 伝票消費税 and 売上伝票合計 rows get fixed
                            ' labels, and 売上 rows are classified by their own product name. Fixed
                            ' labels skip the length check.
                            Select Case strBodyDenName
                                Case "伝票消費税"
                                    ' A fixed label replaces whatever the mapped product name
                                    ' holds, and skips the length check.
                                    .ShoNm = "【消費税】"
                                Case "売上伝票合計"
                                    .ShoNm = "【伝票計】"
                                Case "入金"
                                    ' 入金 rows get a label built around column 13, which is a fixed
                                    ' position.
                                    .ShoNm = String.Format("*御入金額[{0}]", drBodys(bodyCnt)(13).ToString())
                                Case "売上"
                                    ' The ShoNm column is read here without a -1 check, so ShoNm
                                    ' must be mapped whenever 売上 rows occur.
                                    Dim strShoNm As String = drBodys(bodyCnt)(_RelationBody.ShoNm.SelectField).ToString

                                    ' The 返還等 pattern must be tested before the shorter 一般売上
                                    ' pattern, because every name matching the first also matches
                                    ' the second. The 調整税額 pair below follows the same order.
                                    ' Those two patterns are not anchored to the start of the
                                    ' name.
                                    If System.Text.RegularExpressions.Regex.IsMatch(strShoNm, "^消費税一括税額\(一般売上の返還等") Then
                                        ' Example: 消費税一括税額(一般売上の返還等 at the start of the name gives
                                        ' 【消費税 値引･返品分】, while 消費税一括税額(一般売上) gives 【消費税】.
                                        .ShoNm = "【消費税 値引･返品分】"
                                    ElseIf System.Text.RegularExpressions.Regex.IsMatch(strShoNm, "^消費税一括税額\(一般売上") Then
                                        .ShoNm = "【消費税】"
                                    ElseIf System.Text.RegularExpressions.Regex.IsMatch(strShoNm, "消費税調整税額\(一般売上の返還等") Then
                                        .ShoNm = "【消費税調整税額 値引･返品分】"
                                    ElseIf System.Text.RegularExpressions.Regex.IsMatch(strShoNm, "消費税調整税額\(一般売上") Then
                                        .ShoNm = "【消費税調整税額】"
                                    Else
                                        ' Only ordinary sales lines keep their own name and get
                                        ' the 40 length check.
                                        If (_RelationBody.ShoNm.SelectField > -1) Then
                                            .ShoNm = drBodys(bodyCnt)(_RelationBody.ShoNm.SelectField).ToString
                                            If (Tool.Character.GetBytes(.ShoNm) > 40) Then
                                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品名", "20", "40"))
                                            End If
                                        End If
                                    End If
                            End Select

                            ' Color, size and the counts below are read the same way for every row
                            ' kind.
                            If (_RelationBody.ColorNm.SelectField > -1) Then
                                .ColorNm = drBodys(bodyCnt)(_RelationBody.ColorNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.ColorNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の色", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.SizeNm.SelectField > -1) Then
                                .SizeNm = drBodys(bodyCnt)(_RelationBody.SizeNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.SizeNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報のサイズ", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.IriSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.IriSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入り数"))
                                    Else
                                        .IriSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.CaseSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.CaseSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報のケース"))
                                    Else
                                        .CaseSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の数量"))
                                    Else
                                        .MeiSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiTani.SelectField > -1) Then
                                .MeiTani = drBodys(bodyCnt)(_RelationBody.MeiTani.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiTani) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の単位", "2", "4"))
                                End If
                            End If

                            If (_RelationBody.MeiTanka.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiTanka.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の単価"))
                                    Else
                                        .MeiTanka = dec
                                    End If
                                End If
                            End If

                            ' The amount source depends on column 29. 伝票消費税 uses fixed column 23,
                            ' and 売上伝票合計 uses the mapped amount column. 入金 matches no case, so tmp
                            ' stays empty and MeiKin stays null.
                            tmp = String.Empty
                            ' The same row kinds decide the amount source, and only the three
                            ' listed kinds can set tmp.
                            Select Case strBodyDenName
                                Case "伝票消費税"
                                    ' Example: a 伝票消費税 row with 800 in column 23 gets MeiKin 800,
                                    ' whatever its mapped amount holds.
                                    tmp = drBodys(bodyCnt)(23).ToString()
                                Case "売上伝票合計"
                                    ' The mapped MeiKin column is read here without a -1 check, so
                                    ' it must be mapped when 売上伝票合計 rows occur.
                                    tmp = drBodys(bodyCnt)(_RelationBody.MeiKin.SelectField).ToString()
                                Case "売上"
                                    Dim strShoNm As String = drBodys(bodyCnt)(_RelationBody.ShoNm.SelectField).ToString

                                    ' Tax lines, whether lump-sum or adjustment and including the
                                    ' 返還等 variants, take their amount from column 23.
                                    If System.Text.RegularExpressions.Regex.IsMatch(strShoNm, "^消費税一括税額\(一般売上|消費税調整税額\(一般売上") Then
                                        tmp = drBodys(bodyCnt)(23).ToString()
                                    Else
                                        ' Ordinary sales lines use the mapped amount and fall back
                                        ' to column 23 when that cell is empty or 0. Example:
                                        ' mapped cell "0" and column 23 "500" give MeiKin 500.
                                        tmp = drBodys(bodyCnt)(_RelationBody.MeiKin.SelectField).ToString()

                                        If String.IsNullOrEmpty(tmp) OrElse (Decimal.TryParse(tmp, dec) AndAlso dec = 0) Then
                                            ' If the mapped cell holds text that does not parse,
                                            ' there is no fallback, and the text is reported
                                            ' below.
                                            tmp = drBodys(bodyCnt)(23).ToString()
                                        End If
                                    End If
                            End Select
                            ' Empty text, from 入金 rows or from empty cells, leaves MeiKin null
                            ' without an error.
                            If Not String.IsNullOrEmpty(tmp) Then

                                If Not Decimal.TryParse(tmp, dec) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の金額"))
                                Else
                                    .MeiKin = dec
                                End If
                            End If

                            ' A deposit amount is stored only on 入金 rows. On any other row a
                            ' filled deposit cell is ignored.
                            If strBodyDenName = "入金" Then
                                If (_RelationBody.MeiNyuKin.SelectField > -1) Then
                                    tmp = drBodys(bodyCnt)(_RelationBody.MeiNyuKin.SelectField).ToString
                                    If Not String.IsNullOrEmpty(tmp) Then
                                        If Not Decimal.TryParse(tmp, dec) Then
                                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入金額"))
                                        Else
                                            ' A zero deposit is stored, but only non-zero 入金 rows
                                            ' are dropped under IsNotPrn_Meisai.
                                            .MeiNyuKin = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiBiko.SelectField > -1) Then
                                .MeiBiko = drBodys(bodyCnt)(_RelationBody.MeiBiko.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiBiko) > 250) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の明細備考", "125", "250"))
                                End If
                            End If
                            ' Lines with a non-zero deposit are dropped under IsNotPrn_Meisai and
                            ' do not count toward MaxRowCnt.
                            If _ReportSetting.IsNotPrn_Meisai Then
                                If Not .IsMeiNyuKinNull AndAlso .MeiNyuKin <> 0 Then
                                    Continue For
                                End If
                            End If

                            If errRecordList.Count > 0 Then
                                rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                                Exit For
                            End If
                            dataCnt += 1
                            rptdtBody.AddBodyRow(rptrBody)
                        End With
                    Next

                End If

            Next

            Return rptds
        End Function


        ''' <remarks>
        ''' 帳票データの作成に問題があれば例外をスローする(異常/警告)
        ''' </remarks>
        Private Function CreateReportDataFromHedForPCA() As LibCommon.Report.DsReport

            ' Unlike the other invoice builders, PCA numbers invoices itself, takes the closing
            ' date from the settings and matches details by fixed columns.
            Dim ds As DataSet = _UserData
            Dim dtTok As DataTable = ds.Tables("Tok")
            Dim dtHed As DataTable = ds.Tables("Hed")
            Dim dtBody As DataTable = ds.Tables("Body")
            Dim i As Integer

            For i = 0 To _RelationHed.ToArray.Length - 1
                If (_RelationHed(i).SelectField > -1) Then
                    If (_RelationHed(i).SelectField > dtHed.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求ヘッダ情報")
                    End If
                End If
            Next

            For i = 0 To _RelationTok.ToArray.Length - 1
                If (_RelationTok(i).SelectField > -1) Then
                    If (_RelationTok(i).SelectField > dtTok.Columns.Count - 1) Then
                        Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "得意先情報")
                    End If
                End If
            Next

            If Not dtBody Is Nothing Then
                For i = 0 To _RelationBody.ToArray.Length - 1
                    If (_RelationBody(i).SelectField > -1) Then
                        If (_RelationBody(i).SelectField > dtBody.Columns.Count - 1) Then
                            Throw New CsException.UserException(MsgText.Default.ErrCreateRptDataRelation, "請求明細情報")
                        End If
                    End If
                Next
            End If


            Dim rptds As New LibCommon.Report.DsReport
            Dim rptdtHed As LibCommon.Report.DsReport.HedDataTable = rptds.Hed
            Dim rptdtTok As LibCommon.Report.DsReport.TokDataTable = rptds.Tok
            Dim rptdtBody As LibCommon.Report.DsReport.BodyDataTable = rptds.Body
            Dim dtDate As Date?
            Dim dec As Decimal
            Dim keyNo As Integer = 0
            ' Counts every data header row, including ones filtered out later.
            Dim seikyuNo As Integer = 0
            Dim drBodys As DataRow()
            Dim drTok As DataRow()
            Dim drHed As DataRow
            Dim tmp As String
            Dim cnt, bodyCnt, tmpKeyNo, dataCnt As Integer
            For cnt = 0 To dtHed.Rows.Count - 1
                ' Progress includes the title row, as in the generic format.
                RaiseEvent CreateReportDataEvent(cnt + 1, dtHed.Rows.Count)

                drHed = dtHed.Rows(cnt)
                Dim errRecordList As New List(Of String)
                Dim rptrHed As LibCommon.Report.DsReport.HedRow = rptdtHed.NewHedRow()
                'ヘッダーは削除
                If cnt = 0 AndAlso _isFirstTitleHed Then
                    Continue For
                End If

                keyNo += 1
                ' The invoice number is a running counter, not a value from the file. It is
                ' incremented before the zero filters, so a skipped header still uses up a number.
                ' Example: if the second data row is filtered out, the printed numbers go 1, 3.
                ' The counter can never repeat, so no duplicate check is needed.
                seikyuNo += 1
                With rptrHed
                    .KeyNo = keyNo
                    ' Stored as text, so the first invoice is "1".
                    .SeikyuNo = seikyuNo.ToString()
                    .SeikyuEdaNo = 1

                    ' TokCd is read without a -1 check and must be mapped.
                    tmp = drHed(_RelationHed.TokCd.SelectField).ToString
                    If (String.IsNullOrEmpty(tmp)) Then
                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "請求ヘッダ情報の得意先コード"))
                    Else
                        If (Tool.Character.GetBytes(tmp) > 14) Then
                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求ヘッダ情報の得意先コード", "7", "14"))
                        Else
                            .TokCd = tmp
                        End If
                    End If

                    ' Every header gets the same closing date from Pca_SeiShimeDate, and any
                    ' SeiShime mapping is ignored.
                    .SeiShime = _Pca_SeiShimeDate

                    If (_RelationHed.ZenSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZenSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の前回御請求額"))
                            Else
                                .ZenSeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.Nyukin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.Nyukin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御入金額"))
                            Else
                                .Nyukin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ChoseiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ChoseiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の調整額"))
                            Else
                                .ChoseiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KuriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KuriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の繰越金額"))
                            Else
                                .KuriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.UriKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.UriKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の御買上額"))
                            Else
                                .UriKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.ZeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.ZeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の消費税額"))
                            Else
                                .ZeiKin = dec
                            End If
                        End If
                    End If

                    If (_RelationHed.KonSeiKin.SelectField > -1) Then
                        tmp = drHed(_RelationHed.KonSeiKin.SelectField).ToString
                        If Not String.IsNullOrEmpty(tmp) Then
                            If Not Decimal.TryParse(tmp, dec) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求ヘッダ情報の今回御請求額"))
                            Else
                                .KonSeiKin = dec
                            End If
                        End If
                    End If

                    'すべて0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_AllZero Then
                        ' A null amount counts as zero. The header's running invoice number has
                        ' already been used up at this point.
                        If (.IsZenSeiKinNull OrElse .ZenSeiKin = 0) AndAlso _
                            (.IsNyukinNull OrElse .Nyukin = 0) AndAlso _
                            (.IsChoseiKinNull OrElse .ChoseiKin = 0) AndAlso _
                            (.IsKuriKinNull OrElse .KuriKin = 0) AndAlso _
                            (.IsUriKinNull OrElse .UriKin = 0) AndAlso _
                            (.IsZeiKinNull OrElse .ZeiKin = 0) AndAlso _
                            (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            'すべて0なのでレコードを作らない
                            Continue For
                        End If
                    End If

                    '今回御請求額0のレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Zero Then
                        If (.IsKonSeiKinNull OrElse .KonSeiKin = 0) Then
                            Continue For
                        End If
                    End If

                    '今回御請求額マイナスのレコードのみを印刷しない場合の処理
                    If _ReportSetting.IsNotPrn_Minus Then
                        If Not .IsKonSeiKinNull AndAlso .KonSeiKin < 0 Then
                            Continue For
                        End If
                    End If
                End With
                'これ以降、ヘッダーレコードをRDS形式レコード追加　…①

                rptdtHed.AddHedRow(rptrHed)

                'RelationTok(0)を使えば良い。
                Dim tokCd As String = drHed(_RelationHed.TokCd.SelectField).ToString
                Dim colnameTok As String = dtTok.Columns(_RelationTok.TokCd.SelectField).ColumnName
                ' Customer lookup and copy follow the generic builder.
                drTok = dtTok.Select(colnameTok & "='" & tokCd.Replace("'", "''") & "'")
                If (drTok.Length = 0) Then
                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotRelation, "請求ヘッダ情報の得意先コード", "得意先情報"))
                Else
                    If ((rptdtTok.Select(rptdtTok.TokCdColumn.ColumnName & "='" & rptrHed.TokCd.Replace("'", "''") & "'")).Length <= 0) Then
                        Dim rptrTok As LibCommon.Report.DsReport.TokRow = rptdtTok.NewTokRow()
                        With rptrTok
                            .TokCd = drTok(0)(_RelationTok.TokCd.SelectField).ToString

                            tmp = drTok(0)(_RelationTok.TokNm1.SelectField).ToString
                            If (String.IsNullOrEmpty(tmp)) Then
                                errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotData, "得意先情報の得意先名1"))
                            Else
                                .TokNm1 = tmp
                                If (Tool.Character.GetBytes(.TokNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokNm2.SelectField > -1) Then
                                .TokNm2 = drTok(0)(_RelationTok.TokNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先名２", "20", "40"))
                                End If
                            End If


                            If (_RelationTok.TokBushoNm1.SelectField > -1) Then
                                .TokBushoNm1 = drTok(0)(_RelationTok.TokBushoNm1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokBushoNm2.SelectField > -1) Then
                                .TokBushoNm2 = drTok(0)(_RelationTok.TokBushoNm2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokBushoNm2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の部署名２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokYakuNm.SelectField > -1) Then
                                .TokYakuNm = drTok(0)(_RelationTok.TokYakuNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYakuNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の役職名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokTanNm.SelectField > -1) Then
                                .TokTanNm = drTok(0)(_RelationTok.TokTanNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokTanNm) > 20) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報のご担当者名", "10", "20"))
                                End If
                            End If

                            If (_RelationTok.TokYubin.SelectField > -1) Then
                                .TokYubin = drTok(0)(_RelationTok.TokYubin.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokYubin) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLenHalf, "得意先情報の郵便番号", "8"))
                                End If
                            End If

                            If (_RelationTok.TokAddr1.SelectField > -1) Then
                                .TokAddr1 = drTok(0)(_RelationTok.TokAddr1.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr1) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所１", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.TokAddr2.SelectField > -1) Then
                                .TokAddr2 = drTok(0)(_RelationTok.TokAddr2.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokAddr2) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の住所２", "20", "40"))
                                End If
                            End If

                            If (_RelationTok.FurikomiKozaInfo.SelectField > -1) Then
                                .FurikomiKozaInfo = drTok(0)(_RelationTok.FurikomiKozaInfo.SelectField).ToString
                                If (Tool.Character.GetBytes(.FurikomiKozaInfo) > 50) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の振込先口座情報", "25", "50"))
                                End If
                            End If

                            If (_RelationTok.TokKeisho.SelectField > -1) Then
                                .TokKeisho = drTok(0)(_RelationTok.TokKeisho.SelectField).ToString
                                If (Tool.Character.GetBytes(.TokKeisho) > 4) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "得意先情報の得意先敬称", "2", "4"))
                                End If
                            Else
                                .TokKeisho = "様"
                            End If
                        End With

                        rptdtTok.AddTokRow(rptrTok)
                    End If
                End If

                ' A header or customer error leaves the header in the report with ErrorContent and
                ' no detail rows.
                If errRecordList.Count > 0 Then
                    rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                Else
                    'ボディレコードがない場合なにもしない
                    If dtBody Is Nothing Then
                        Continue For
                    End If

                    ' Only the header side of the Key mapping is used here.
                    Dim key As String = drHed(_RelationHed.Key.SelectField).ToString
                    'ボディーレコードの Listを作る
                    Dim colname As String = dtBody.Columns(1).ColumnName
                    Dim denName As String = dtBody.Columns(0).ColumnName
                    ' Detail rows are matched by fixed positions, not by RelationBody.Key. Column
                    ' 1 must equal the header key and column 0 must equal 10. Example: key 1001
                    ' selects detail rows holding 1001 in column 1 and 10 in column 0, and rows
                    ' with any other value in column 0 are left out.
                    drBodys = dtBody.Select(colname & "='" & key.Replace("'", "''") & "' AND " & denName & "='10'")

                    dataCnt = 1
                    tmpKeyNo = rptrHed.SeikyuEdaNo

                    'ボディーレコードより、請求明細…②を作る
                    For bodyCnt = 0 To drBodys.Length - 1
                        '行数オーバーで 枝番号を増やしながら、請求データレコード… ①…②…をセットで追加する)
                        If dataCnt > _LayoutNaiyo.MaxRowCnt Then
                            ' Same page split as in CreateReportDataFromHed. Every page of a split
                            ' invoice carries the warning, and each copy gets a new KeyNo and the
                            ' next branch number.
                            rptrHed.WarningContent = MsgText.Default.ErrCreateRptDataOverRow
                            dataCnt = 1
                            keyNo += 1
                            tmpKeyNo += 1
                            Dim item As Object() = rptrHed.ItemArray
                            rptrHed = rptdtHed.NewHedRow()
                            rptrHed.ItemArray = item
                            rptrHed.KeyNo = keyNo
                            rptrHed.SeikyuEdaNo = tmpKeyNo
                            rptdtHed.AddHedRow(rptrHed)
                        End If

                        Dim rptrBody As LibCommon.Report.DsReport.BodyRow = rptdtBody.NewBodyRow
                        With rptrBody
                            .KeyNo = keyNo
                            .GyoNo = bodyCnt + 1

                            If (_RelationBody.DenDate.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.DenDate.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    ' PCA passes False to ToDate for every slip date.
                                    dtDate = Tool.Calendar.ToDate(tmp, False)
                                    If Not dtDate.HasValue Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseDate, "請求明細情報の伝票日付"))
                                    Else
                                        .DenDate = dtDate.Value
                                    End If
                                End If
                            End If

                            If (_RelationBody.DenNo.SelectField > -1) Then
                                .DenNo = Trim(drBodys(bodyCnt)(_RelationBody.DenNo.SelectField).ToString)
                                If (Tool.Character.GetBytes(.DenNo) > 12) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の伝票番号", "6", "12"))
                                End If
                            End If

                            If (_RelationBody.ShoCd.SelectField > -1) Then
                                .ShoCd = drBodys(bodyCnt)(_RelationBody.ShoCd.SelectField).ToString
                                If (Tool.Character.GetBytes(.ShoCd) > 14) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品コード", "7", "14"))
                                End If
                            End If

                            If (_RelationBody.ShoNm.SelectField > -1) Then
                                ' An empty or DBNull product name cell gives 伝票計.
                                If String.IsNullOrEmpty(drBodys(bodyCnt)(_RelationBody.ShoNm.SelectField).ToString) Then
                                    ' An empty product name becomes 伝票計 before the bracket test
                                    ' below. Such rows are therefore treated as not starting with
                                    ' "［".
                                    .ShoNm = "伝票計"
                                Else
                                    .ShoNm = drBodys(bodyCnt)(_RelationBody.ShoNm.SelectField).ToString
                                End If

                                ' The length check also runs on the substituted 伝票計 label.
                                If (Tool.Character.GetBytes(.ShoNm) > 40) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の商品名", "20", "40"))
                                End If
                            End If

                            If (_RelationBody.ColorNm.SelectField > -1) Then
                                .ColorNm = drBodys(bodyCnt)(_RelationBody.ColorNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.ColorNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の色", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.SizeNm.SelectField > -1) Then
                                .SizeNm = drBodys(bodyCnt)(_RelationBody.SizeNm.SelectField).ToString
                                If (Tool.Character.GetBytes(.SizeNm) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報のサイズ", "4", "8"))
                                End If
                            End If

                            If (_RelationBody.IriSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.IriSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入り数"))
                                    Else
                                        .IriSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.CaseSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.CaseSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報のケース"))
                                    Else
                                        .CaseSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiSuu.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiSuu.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の数量"))
                                    Else
                                        .MeiSuu = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiTani.SelectField > -1) Then
                                .MeiTani = drBodys(bodyCnt)(_RelationBody.MeiTani.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiTani) > 8) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の単位", "2", "4"))
                                End If
                            End If

                            If (_RelationBody.MeiTanka.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiTanka.SelectField).ToString
                                If Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の単価"))
                                    Else
                                        .MeiTanka = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiKin.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiKin.SelectField).ToString
                                ' Rows whose name starts with a full-width "［" get no amount, and
                                ' only those rows get a deposit. Reading .ShoNm while it is unset
                                ' throws, so ShoNm must be mapped whenever MeiKin or MeiNyuKin is.
                                If System.Text.RegularExpressions.Regex.IsMatch(.ShoNm, "^\［") = False Then
                                    ' Rows whose name starts with ［ get no amount, even when the
                                    ' amount cell is filled.
                                    If Not String.IsNullOrEmpty(tmp) Then
                                        If Not Decimal.TryParse(tmp, dec) Then
                                            errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の金額"))
                                        Else
                                            .MeiKin = dec
                                        End If
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiNyuKin.SelectField > -1) Then
                                tmp = drBodys(bodyCnt)(_RelationBody.MeiNyuKin.SelectField).ToString
                                ' Example: a row named ［入金］ with 5000 in the deposit cell stores
                                ' MeiNyuKin 5000 and no MeiKin, while a row named 商品A stores only
                                ' MeiKin.
                                If System.Text.RegularExpressions.Regex.IsMatch(.ShoNm, "^\［") AndAlso Not String.IsNullOrEmpty(tmp) Then
                                    If Not Decimal.TryParse(tmp, dec) Then
                                        errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataNotParseNum, "請求明細情報の入金額"))
                                    Else
                                        .MeiNyuKin = dec
                                    End If
                                End If
                            End If

                            If (_RelationBody.MeiBiko.SelectField > -1) Then
                                .MeiBiko = drBodys(bodyCnt)(_RelationBody.MeiBiko.SelectField).ToString
                                If (Tool.Character.GetBytes(.MeiBiko) > 250) Then
                                    errRecordList.Add(String.Format(MsgText.Default.ErrCreateRptDataOverLen, "請求明細情報の明細備考", "125", "250"))
                                End If
                            End If

                            ' Lines with a non-zero deposit are dropped under IsNotPrn_Meisai and
                            ' do not count toward MaxRowCnt.
                            If _ReportSetting.IsNotPrn_Meisai Then
                                If Not .IsMeiNyuKinNull AndAlso .MeiNyuKin <> 0 Then
                                    Continue For
                                End If
                            End If

                            If errRecordList.Count > 0 Then
                                rptrHed.ErrorContent = String.Join(",", errRecordList.ToArray())
                                Exit For
                            End If
                            dataCnt += 1

                            rptdtBody.AddBodyRow(rptrBody)
                        End With
                    Next

                End If

            Next

            ' Like the other builders, the result holds Hed, Tok and Body rows joined by KeyNo and
            ' TokCd.
            Return rptds
        End Function


    End Class

End Namespace
