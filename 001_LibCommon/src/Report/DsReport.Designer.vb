Namespace Report
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsReport
    Inherits Global.System.Data.DataSet
    
    Private tableHed As HedDataTable
    
    Private tableTok As TokDataTable
    
    Private tableBody As BodyDataTable
    
    Private relationHed_Tok As Global.System.Data.DataRelation
    
    Private relationHed_Body As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Hed")) Is Nothing) Then
                MyBase.Tables.Add(New HedDataTable(ds.Tables("Hed")))
            End If
            If (Not (ds.Tables("Tok")) Is Nothing) Then
                MyBase.Tables.Add(New TokDataTable(ds.Tables("Tok")))
            End If
            If (Not (ds.Tables("Body")) Is Nothing) Then
                MyBase.Tables.Add(New BodyDataTable(ds.Tables("Body")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Hed() As HedDataTable
        Get
            Return Me.tableHed
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tok() As TokDataTable
        Get
            Return Me.tableTok
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Body() As BodyDataTable
        Get
            Return Me.tableBody
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsReport = CType(MyBase.Clone,DsReport)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Hed")) Is Nothing) Then
                MyBase.Tables.Add(New HedDataTable(ds.Tables("Hed")))
            End If
            If (Not (ds.Tables("Tok")) Is Nothing) Then
                MyBase.Tables.Add(New TokDataTable(ds.Tables("Tok")))
            End If
            If (Not (ds.Tables("Body")) Is Nothing) Then
                MyBase.Tables.Add(New BodyDataTable(ds.Tables("Body")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableHed = CType(MyBase.Tables("Hed"),HedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHed) Is Nothing) Then
                Me.tableHed.InitVars
            End If
        End If
        Me.tableTok = CType(MyBase.Tables("Tok"),TokDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTok) Is Nothing) Then
                Me.tableTok.InitVars
            End If
        End If
        Me.tableBody = CType(MyBase.Tables("Body"),BodyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBody) Is Nothing) Then
                Me.tableBody.InitVars
            End If
        End If
        Me.relationHed_Tok = Me.Relations("Hed_Tok")
        Me.relationHed_Body = Me.Relations("Hed_Body")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsReport"
        Me.Prefix = ""
        Me.Namespace = "http://Report/DsReport.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableHed = New HedDataTable()
        MyBase.Tables.Add(Me.tableHed)
        Me.tableTok = New TokDataTable()
        MyBase.Tables.Add(Me.tableTok)
        Me.tableBody = New BodyDataTable()
        MyBase.Tables.Add(Me.tableBody)
        Me.relationHed_Tok = New Global.System.Data.DataRelation("Hed_Tok", New Global.System.Data.DataColumn() {Me.tableHed.TokCdColumn}, New Global.System.Data.DataColumn() {Me.tableTok.TokCdColumn}, false)
        Me.Relations.Add(Me.relationHed_Tok)
        Me.relationHed_Body = New Global.System.Data.DataRelation("Hed_Body", New Global.System.Data.DataColumn() {Me.tableHed.KeyNoColumn}, New Global.System.Data.DataColumn() {Me.tableBody.KeyNoColumn}, false)
        Me.Relations.Add(Me.relationHed_Body)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHed() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTok() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBody() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsReport = New DsReport()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub HedRowChangeEventHandler(ByVal sender As Object, ByVal e As HedRowChangeEvent)
    
    Public Delegate Sub TokRowChangeEventHandler(ByVal sender As Object, ByVal e As TokRowChangeEvent)
    
    Public Delegate Sub BodyRowChangeEventHandler(ByVal sender As Object, ByVal e As BodyRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class HedDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnKeyNo As Global.System.Data.DataColumn
        
        Private columnSeikyuNo As Global.System.Data.DataColumn
        
        Private columnSeikyuEdaNo As Global.System.Data.DataColumn
        
        Private columnTokCd As Global.System.Data.DataColumn
        
        Private columnSeiShime As Global.System.Data.DataColumn
        
        Private columnZenSeiKin As Global.System.Data.DataColumn
        
        Private columnNyukin As Global.System.Data.DataColumn
        
        Private columnChoseiKin As Global.System.Data.DataColumn
        
        Private columnKuriKin As Global.System.Data.DataColumn
        
        Private columnUriKin As Global.System.Data.DataColumn
        
        Private columnZeiKin As Global.System.Data.DataColumn
        
        Private columnKonSeiKin As Global.System.Data.DataColumn
        
        Private columnTsujoKin As Global.System.Data.DataColumn
        
        Private columnTsujoZeiKin As Global.System.Data.DataColumn
        
        Private columnKeigenKin As Global.System.Data.DataColumn
        
        Private columnKeigenZeiKin As Global.System.Data.DataColumn
        
        Private columnIsPrint As Global.System.Data.DataColumn
        
        Private columnErrorContent As Global.System.Data.DataColumn
        
        Private columnWarningContent As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Hed"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeyNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeikyuNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeikyuNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeikyuEdaNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeikyuEdaNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeiShimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeiShime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZenSeiKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZenSeiKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NyukinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNyukin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChoseiKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChoseiKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KuriKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKuriKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UriKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUriKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZeiKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeiKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KonSeiKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKonSeiKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TsujoKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTsujoKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TsujoZeiKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTsujoZeiKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeigenKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeigenKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeigenZeiKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeigenZeiKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsPrintColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsPrint
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ErrorContentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorContent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WarningContentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWarningContent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As HedRow
            Get
                Return CType(Me.Rows(index),HedRow)
            End Get
        End Property
        
        Public Event HedRowChanging As HedRowChangeEventHandler
        
        Public Event HedRowChanged As HedRowChangeEventHandler
        
        Public Event HedRowDeleting As HedRowChangeEventHandler
        
        Public Event HedRowDeleted As HedRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddHedRow(ByVal row As HedRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddHedRow(ByVal KeyNo As Integer, ByVal SeikyuNo As String, ByVal SeikyuEdaNo As Integer, ByVal TokCd As String, ByVal SeiShime As Date, ByVal ZenSeiKin As Decimal, ByVal Nyukin As Decimal, ByVal ChoseiKin As Decimal, ByVal KuriKin As Decimal, ByVal UriKin As Decimal, ByVal ZeiKin As Decimal, ByVal KonSeiKin As Decimal, ByVal TsujoKin As Decimal, ByVal TsujoZeiKin As Decimal, ByVal KeigenKin As Decimal, ByVal KeigenZeiKin As Decimal, ByVal IsPrint As Boolean, ByVal ErrorContent As String, ByVal WarningContent As String) As HedRow
            Dim rowHedRow As HedRow = CType(Me.NewRow,HedRow)
            Dim columnValuesArray() As Object = New Object() {KeyNo, SeikyuNo, SeikyuEdaNo, TokCd, SeiShime, ZenSeiKin, Nyukin, ChoseiKin, KuriKin, UriKin, ZeiKin, KonSeiKin, TsujoKin, TsujoZeiKin, KeigenKin, KeigenZeiKin, IsPrint, ErrorContent, WarningContent}
            rowHedRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHedRow)
            Return rowHedRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByKeyNo(ByVal KeyNo As Integer) As HedRow
            Return CType(Me.Rows.Find(New Object() {KeyNo}),HedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HedDataTable = CType(MyBase.Clone,HedDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HedDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnKeyNo = MyBase.Columns("KeyNo")
            Me.columnSeikyuNo = MyBase.Columns("SeikyuNo")
            Me.columnSeikyuEdaNo = MyBase.Columns("SeikyuEdaNo")
            Me.columnTokCd = MyBase.Columns("TokCd")
            Me.columnSeiShime = MyBase.Columns("SeiShime")
            Me.columnZenSeiKin = MyBase.Columns("ZenSeiKin")
            Me.columnNyukin = MyBase.Columns("Nyukin")
            Me.columnChoseiKin = MyBase.Columns("ChoseiKin")
            Me.columnKuriKin = MyBase.Columns("KuriKin")
            Me.columnUriKin = MyBase.Columns("UriKin")
            Me.columnZeiKin = MyBase.Columns("ZeiKin")
            Me.columnKonSeiKin = MyBase.Columns("KonSeiKin")
            Me.columnTsujoKin = MyBase.Columns("TsujoKin")
            Me.columnTsujoZeiKin = MyBase.Columns("TsujoZeiKin")
            Me.columnKeigenKin = MyBase.Columns("KeigenKin")
            Me.columnKeigenZeiKin = MyBase.Columns("KeigenZeiKin")
            Me.columnIsPrint = MyBase.Columns("IsPrint")
            Me.columnErrorContent = MyBase.Columns("ErrorContent")
            Me.columnWarningContent = MyBase.Columns("WarningContent")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnKeyNo = New Global.System.Data.DataColumn("KeyNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyNo)
            Me.columnSeikyuNo = New Global.System.Data.DataColumn("SeikyuNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuNo)
            Me.columnSeikyuEdaNo = New Global.System.Data.DataColumn("SeikyuEdaNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeikyuEdaNo)
            Me.columnTokCd = New Global.System.Data.DataColumn("TokCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokCd)
            Me.columnSeiShime = New Global.System.Data.DataColumn("SeiShime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeiShime)
            Me.columnZenSeiKin = New Global.System.Data.DataColumn("ZenSeiKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZenSeiKin)
            Me.columnNyukin = New Global.System.Data.DataColumn("Nyukin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNyukin)
            Me.columnChoseiKin = New Global.System.Data.DataColumn("ChoseiKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChoseiKin)
            Me.columnKuriKin = New Global.System.Data.DataColumn("KuriKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKuriKin)
            Me.columnUriKin = New Global.System.Data.DataColumn("UriKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUriKin)
            Me.columnZeiKin = New Global.System.Data.DataColumn("ZeiKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeiKin)
            Me.columnKonSeiKin = New Global.System.Data.DataColumn("KonSeiKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKonSeiKin)
            Me.columnTsujoKin = New Global.System.Data.DataColumn("TsujoKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTsujoKin)
            Me.columnTsujoZeiKin = New Global.System.Data.DataColumn("TsujoZeiKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTsujoZeiKin)
            Me.columnKeigenKin = New Global.System.Data.DataColumn("KeigenKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeigenKin)
            Me.columnKeigenZeiKin = New Global.System.Data.DataColumn("KeigenZeiKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeigenZeiKin)
            Me.columnIsPrint = New Global.System.Data.DataColumn("IsPrint", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsPrint)
            Me.columnErrorContent = New Global.System.Data.DataColumn("ErrorContent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorContent)
            Me.columnWarningContent = New Global.System.Data.DataColumn("WarningContent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarningContent)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnKeyNo}, true))
            Me.columnKeyNo.AllowDBNull = false
            Me.columnKeyNo.Unique = true
            Me.columnSeikyuNo.Caption = "請求金額"
            Me.columnTokCd.Caption = "得意先コード"
            Me.columnSeiShime.Caption = "得意先郵便番号"
            Me.columnZenSeiKin.Caption = "得意先住所１"
            Me.columnNyukin.Caption = "得意先住所２"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewHedRow() As HedRow
            Return CType(Me.NewRow,HedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HedRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.HedRowChangedEvent) Is Nothing) Then
                RaiseEvent HedRowChanged(Me, New HedRowChangeEvent(CType(e.Row,HedRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.HedRowChangingEvent) Is Nothing) Then
                RaiseEvent HedRowChanging(Me, New HedRowChangeEvent(CType(e.Row,HedRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.HedRowDeletedEvent) Is Nothing) Then
                RaiseEvent HedRowDeleted(Me, New HedRowChangeEvent(CType(e.Row,HedRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.HedRowDeletingEvent) Is Nothing) Then
                RaiseEvent HedRowDeleting(Me, New HedRowChangeEvent(CType(e.Row,HedRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHedRow(ByVal row As HedRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsReport = New DsReport()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "HedDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TokDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTokCd As Global.System.Data.DataColumn
        
        Private columnTokNm1 As Global.System.Data.DataColumn
        
        Private columnTokNm2 As Global.System.Data.DataColumn
        
        Private columnTokBushoNm1 As Global.System.Data.DataColumn
        
        Private columnTokBushoNm2 As Global.System.Data.DataColumn
        
        Private columnTokYakuNm As Global.System.Data.DataColumn
        
        Private columnTokTanNm As Global.System.Data.DataColumn
        
        Private columnTokYubin As Global.System.Data.DataColumn
        
        Private columnTokAddr1 As Global.System.Data.DataColumn
        
        Private columnTokAddr2 As Global.System.Data.DataColumn
        
        Private columnFurikomiKozaInfo As Global.System.Data.DataColumn
        
        Private columnTokKeisho As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Tok"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokNm1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokNm1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokNm2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokNm2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokBushoNm1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokBushoNm1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokBushoNm2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokBushoNm2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokYakuNmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokYakuNm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokTanNmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokTanNm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokYubinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokYubin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokAddr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokAddr1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokAddr2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokAddr2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FurikomiKozaInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFurikomiKozaInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TokKeishoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTokKeisho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TokRow
            Get
                Return CType(Me.Rows(index),TokRow)
            End Get
        End Property
        
        Public Event TokRowChanging As TokRowChangeEventHandler
        
        Public Event TokRowChanged As TokRowChangeEventHandler
        
        Public Event TokRowDeleting As TokRowChangeEventHandler
        
        Public Event TokRowDeleted As TokRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTokRow(ByVal row As TokRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTokRow(ByVal parentHedRowByHed_Tok As HedRow, ByVal TokNm1 As String, ByVal TokNm2 As String, ByVal TokBushoNm1 As String, ByVal TokBushoNm2 As String, ByVal TokYakuNm As String, ByVal TokTanNm As String, ByVal TokYubin As String, ByVal TokAddr1 As String, ByVal TokAddr2 As String, ByVal FurikomiKozaInfo As String, ByVal TokKeisho As String) As TokRow
            Dim rowTokRow As TokRow = CType(Me.NewRow,TokRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, TokNm1, TokNm2, TokBushoNm1, TokBushoNm2, TokYakuNm, TokTanNm, TokYubin, TokAddr1, TokAddr2, FurikomiKozaInfo, TokKeisho}
            If (Not (parentHedRowByHed_Tok) Is Nothing) Then
                columnValuesArray(0) = parentHedRowByHed_Tok(3)
            End If
            rowTokRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTokRow)
            Return rowTokRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TokDataTable = CType(MyBase.Clone,TokDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TokDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTokCd = MyBase.Columns("TokCd")
            Me.columnTokNm1 = MyBase.Columns("TokNm1")
            Me.columnTokNm2 = MyBase.Columns("TokNm2")
            Me.columnTokBushoNm1 = MyBase.Columns("TokBushoNm1")
            Me.columnTokBushoNm2 = MyBase.Columns("TokBushoNm2")
            Me.columnTokYakuNm = MyBase.Columns("TokYakuNm")
            Me.columnTokTanNm = MyBase.Columns("TokTanNm")
            Me.columnTokYubin = MyBase.Columns("TokYubin")
            Me.columnTokAddr1 = MyBase.Columns("TokAddr1")
            Me.columnTokAddr2 = MyBase.Columns("TokAddr2")
            Me.columnFurikomiKozaInfo = MyBase.Columns("FurikomiKozaInfo")
            Me.columnTokKeisho = MyBase.Columns("TokKeisho")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTokCd = New Global.System.Data.DataColumn("TokCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokCd)
            Me.columnTokNm1 = New Global.System.Data.DataColumn("TokNm1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokNm1)
            Me.columnTokNm2 = New Global.System.Data.DataColumn("TokNm2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokNm2)
            Me.columnTokBushoNm1 = New Global.System.Data.DataColumn("TokBushoNm1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokBushoNm1)
            Me.columnTokBushoNm2 = New Global.System.Data.DataColumn("TokBushoNm2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokBushoNm2)
            Me.columnTokYakuNm = New Global.System.Data.DataColumn("TokYakuNm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokYakuNm)
            Me.columnTokTanNm = New Global.System.Data.DataColumn("TokTanNm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokTanNm)
            Me.columnTokYubin = New Global.System.Data.DataColumn("TokYubin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokYubin)
            Me.columnTokAddr1 = New Global.System.Data.DataColumn("TokAddr1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokAddr1)
            Me.columnTokAddr2 = New Global.System.Data.DataColumn("TokAddr2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokAddr2)
            Me.columnFurikomiKozaInfo = New Global.System.Data.DataColumn("FurikomiKozaInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFurikomiKozaInfo)
            Me.columnTokKeisho = New Global.System.Data.DataColumn("TokKeisho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTokKeisho)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("TokKey1", New Global.System.Data.DataColumn() {Me.columnTokCd}, false))
            Me.columnTokCd.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTokRow() As TokRow
            Return CType(Me.NewRow,TokRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TokRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TokRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TokRowChangedEvent) Is Nothing) Then
                RaiseEvent TokRowChanged(Me, New TokRowChangeEvent(CType(e.Row,TokRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TokRowChangingEvent) Is Nothing) Then
                RaiseEvent TokRowChanging(Me, New TokRowChangeEvent(CType(e.Row,TokRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TokRowDeletedEvent) Is Nothing) Then
                RaiseEvent TokRowDeleted(Me, New TokRowChangeEvent(CType(e.Row,TokRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TokRowDeletingEvent) Is Nothing) Then
                RaiseEvent TokRowDeleting(Me, New TokRowChangeEvent(CType(e.Row,TokRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTokRow(ByVal row As TokRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsReport = New DsReport()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TokDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BodyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnKeyNo As Global.System.Data.DataColumn
        
        Private columnDenDate As Global.System.Data.DataColumn
        
        Private columnDenNo As Global.System.Data.DataColumn
        
        Private columnGyoNo As Global.System.Data.DataColumn
        
        Private columnShoCd As Global.System.Data.DataColumn
        
        Private columnShoNm As Global.System.Data.DataColumn
        
        Private columnColorNm As Global.System.Data.DataColumn
        
        Private columnSizeNm As Global.System.Data.DataColumn
        
        Private columnIriSuu As Global.System.Data.DataColumn
        
        Private columnCaseSuu As Global.System.Data.DataColumn
        
        Private columnMeiSuu As Global.System.Data.DataColumn
        
        Private columnMeiTani As Global.System.Data.DataColumn
        
        Private columnMeiTanka As Global.System.Data.DataColumn
        
        Private columnMeiKin As Global.System.Data.DataColumn
        
        Private columnMeiNyuKin As Global.System.Data.DataColumn
        
        Private columnMeiBiko As Global.System.Data.DataColumn
        
        Private columnShoZeiKazeiFlg As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Body"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeyNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeyNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DenDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DenNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GyoNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGyoNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShoCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShoCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShoNmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShoNm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ColorNmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorNm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SizeNmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSizeNm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IriSuuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIriSuu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaseSuuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaseSuu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MeiSuuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeiSuu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MeiTaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeiTani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MeiTankaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeiTanka
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MeiKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeiKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MeiNyuKinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeiNyuKin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MeiBikoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeiBiko
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShoZeiKazeiFlgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShoZeiKazeiFlg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BodyRow
            Get
                Return CType(Me.Rows(index),BodyRow)
            End Get
        End Property
        
        Public Event BodyRowChanging As BodyRowChangeEventHandler
        
        Public Event BodyRowChanged As BodyRowChangeEventHandler
        
        Public Event BodyRowDeleting As BodyRowChangeEventHandler
        
        Public Event BodyRowDeleted As BodyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBodyRow(ByVal row As BodyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBodyRow(ByVal parentHedRowByHed_Body As HedRow, ByVal DenDate As Date, ByVal DenNo As String, ByVal GyoNo As Integer, ByVal ShoCd As String, ByVal ShoNm As String, ByVal ColorNm As String, ByVal SizeNm As String, ByVal IriSuu As Decimal, ByVal CaseSuu As Decimal, ByVal MeiSuu As Decimal, ByVal MeiTani As String, ByVal MeiTanka As Decimal, ByVal MeiKin As Decimal, ByVal MeiNyuKin As Decimal, ByVal MeiBiko As String, ByVal ShoZeiKazeiFlg As Integer) As BodyRow
            Dim rowBodyRow As BodyRow = CType(Me.NewRow,BodyRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, DenDate, DenNo, GyoNo, ShoCd, ShoNm, ColorNm, SizeNm, IriSuu, CaseSuu, MeiSuu, MeiTani, MeiTanka, MeiKin, MeiNyuKin, MeiBiko, ShoZeiKazeiFlg}
            If (Not (parentHedRowByHed_Body) Is Nothing) Then
                columnValuesArray(0) = parentHedRowByHed_Body(0)
            End If
            rowBodyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBodyRow)
            Return rowBodyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByGyoNoKeyNo(ByVal GyoNo As Integer, ByVal KeyNo As Integer) As BodyRow
            Return CType(Me.Rows.Find(New Object() {GyoNo, KeyNo}),BodyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BodyDataTable = CType(MyBase.Clone,BodyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BodyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnKeyNo = MyBase.Columns("KeyNo")
            Me.columnDenDate = MyBase.Columns("DenDate")
            Me.columnDenNo = MyBase.Columns("DenNo")
            Me.columnGyoNo = MyBase.Columns("GyoNo")
            Me.columnShoCd = MyBase.Columns("ShoCd")
            Me.columnShoNm = MyBase.Columns("ShoNm")
            Me.columnColorNm = MyBase.Columns("ColorNm")
            Me.columnSizeNm = MyBase.Columns("SizeNm")
            Me.columnIriSuu = MyBase.Columns("IriSuu")
            Me.columnCaseSuu = MyBase.Columns("CaseSuu")
            Me.columnMeiSuu = MyBase.Columns("MeiSuu")
            Me.columnMeiTani = MyBase.Columns("MeiTani")
            Me.columnMeiTanka = MyBase.Columns("MeiTanka")
            Me.columnMeiKin = MyBase.Columns("MeiKin")
            Me.columnMeiNyuKin = MyBase.Columns("MeiNyuKin")
            Me.columnMeiBiko = MyBase.Columns("MeiBiko")
            Me.columnShoZeiKazeiFlg = MyBase.Columns("ShoZeiKazeiFlg")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnKeyNo = New Global.System.Data.DataColumn("KeyNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyNo)
            Me.columnDenDate = New Global.System.Data.DataColumn("DenDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenDate)
            Me.columnDenNo = New Global.System.Data.DataColumn("DenNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenNo)
            Me.columnGyoNo = New Global.System.Data.DataColumn("GyoNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGyoNo)
            Me.columnShoCd = New Global.System.Data.DataColumn("ShoCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShoCd)
            Me.columnShoNm = New Global.System.Data.DataColumn("ShoNm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShoNm)
            Me.columnColorNm = New Global.System.Data.DataColumn("ColorNm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorNm)
            Me.columnSizeNm = New Global.System.Data.DataColumn("SizeNm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSizeNm)
            Me.columnIriSuu = New Global.System.Data.DataColumn("IriSuu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIriSuu)
            Me.columnCaseSuu = New Global.System.Data.DataColumn("CaseSuu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaseSuu)
            Me.columnMeiSuu = New Global.System.Data.DataColumn("MeiSuu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeiSuu)
            Me.columnMeiTani = New Global.System.Data.DataColumn("MeiTani", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeiTani)
            Me.columnMeiTanka = New Global.System.Data.DataColumn("MeiTanka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeiTanka)
            Me.columnMeiKin = New Global.System.Data.DataColumn("MeiKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeiKin)
            Me.columnMeiNyuKin = New Global.System.Data.DataColumn("MeiNyuKin", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeiNyuKin)
            Me.columnMeiBiko = New Global.System.Data.DataColumn("MeiBiko", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeiBiko)
            Me.columnShoZeiKazeiFlg = New Global.System.Data.DataColumn("ShoZeiKazeiFlg", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShoZeiKazeiFlg)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGyoNo, Me.columnKeyNo}, true))
            Me.columnKeyNo.AllowDBNull = false
            Me.columnGyoNo.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBodyRow() As BodyRow
            Return CType(Me.NewRow,BodyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BodyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BodyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BodyRowChangedEvent) Is Nothing) Then
                RaiseEvent BodyRowChanged(Me, New BodyRowChangeEvent(CType(e.Row,BodyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BodyRowChangingEvent) Is Nothing) Then
                RaiseEvent BodyRowChanging(Me, New BodyRowChangeEvent(CType(e.Row,BodyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BodyRowDeletedEvent) Is Nothing) Then
                RaiseEvent BodyRowDeleted(Me, New BodyRowChangeEvent(CType(e.Row,BodyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BodyRowDeletingEvent) Is Nothing) Then
                RaiseEvent BodyRowDeleting(Me, New BodyRowChangeEvent(CType(e.Row,BodyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBodyRow(ByVal row As BodyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsReport = New DsReport()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BodyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HedRow
        Inherits Global.System.Data.DataRow
        
        Private tableHed As HedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHed = CType(Me.Table,HedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeyNo() As Integer
            Get
                Return CType(Me(Me.tableHed.KeyNoColumn),Integer)
            End Get
            Set
                Me(Me.tableHed.KeyNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SeikyuNo() As String
            Get
                If Me.IsSeikyuNoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableHed.SeikyuNoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableHed.SeikyuNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SeikyuEdaNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHed.SeikyuEdaNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'SeikyuEdaNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.SeikyuEdaNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokCd() As String
            Get
                If Me.IsTokCdNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableHed.TokCdColumn),String)
                End If
            End Get
            Set
                Me(Me.tableHed.TokCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SeiShime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHed.SeiShimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'SeiShime' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.SeiShimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZenSeiKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.ZenSeiKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'ZenSeiKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.ZenSeiKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nyukin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.NyukinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'Nyukin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.NyukinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChoseiKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.ChoseiKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'ChoseiKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.ChoseiKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KuriKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.KuriKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'KuriKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.KuriKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UriKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.UriKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'UriKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.UriKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZeiKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.ZeiKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'ZeiKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.ZeiKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KonSeiKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.KonSeiKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'KonSeiKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.KonSeiKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TsujoKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.TsujoKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'TsujoKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.TsujoKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TsujoZeiKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.TsujoZeiKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'TsujoZeiKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.TsujoZeiKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeigenKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.KeigenKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'KeigenKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.KeigenKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeigenZeiKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHed.KeigenZeiKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'KeigenZeiKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.KeigenZeiKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsPrint() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableHed.IsPrintColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Hed' にある列 'IsPrint' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHed.IsPrintColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ErrorContent() As String
            Get
                If Me.IsErrorContentNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableHed.ErrorContentColumn),String)
                End If
            End Get
            Set
                Me(Me.tableHed.ErrorContentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WarningContent() As String
            Get
                If Me.IsWarningContentNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableHed.WarningContentColumn),String)
                End If
            End Get
            Set
                Me(Me.tableHed.WarningContentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeikyuNoNull() As Boolean
            Return Me.IsNull(Me.tableHed.SeikyuNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeikyuNoNull()
            Me(Me.tableHed.SeikyuNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeikyuEdaNoNull() As Boolean
            Return Me.IsNull(Me.tableHed.SeikyuEdaNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeikyuEdaNoNull()
            Me(Me.tableHed.SeikyuEdaNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokCdNull() As Boolean
            Return Me.IsNull(Me.tableHed.TokCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokCdNull()
            Me(Me.tableHed.TokCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeiShimeNull() As Boolean
            Return Me.IsNull(Me.tableHed.SeiShimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeiShimeNull()
            Me(Me.tableHed.SeiShimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZenSeiKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.ZenSeiKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZenSeiKinNull()
            Me(Me.tableHed.ZenSeiKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNyukinNull() As Boolean
            Return Me.IsNull(Me.tableHed.NyukinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNyukinNull()
            Me(Me.tableHed.NyukinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChoseiKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.ChoseiKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChoseiKinNull()
            Me(Me.tableHed.ChoseiKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKuriKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.KuriKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKuriKinNull()
            Me(Me.tableHed.KuriKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUriKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.UriKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUriKinNull()
            Me(Me.tableHed.UriKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZeiKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.ZeiKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZeiKinNull()
            Me(Me.tableHed.ZeiKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKonSeiKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.KonSeiKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKonSeiKinNull()
            Me(Me.tableHed.KonSeiKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTsujoKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.TsujoKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTsujoKinNull()
            Me(Me.tableHed.TsujoKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTsujoZeiKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.TsujoZeiKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTsujoZeiKinNull()
            Me(Me.tableHed.TsujoZeiKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKeigenKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.KeigenKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKeigenKinNull()
            Me(Me.tableHed.KeigenKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKeigenZeiKinNull() As Boolean
            Return Me.IsNull(Me.tableHed.KeigenZeiKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKeigenZeiKinNull()
            Me(Me.tableHed.KeigenZeiKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsPrintNull() As Boolean
            Return Me.IsNull(Me.tableHed.IsPrintColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsPrintNull()
            Me(Me.tableHed.IsPrintColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsErrorContentNull() As Boolean
            Return Me.IsNull(Me.tableHed.ErrorContentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetErrorContentNull()
            Me(Me.tableHed.ErrorContentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWarningContentNull() As Boolean
            Return Me.IsNull(Me.tableHed.WarningContentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWarningContentNull()
            Me(Me.tableHed.WarningContentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTokRows() As TokRow()
            If (Me.Table.ChildRelations("Hed_Tok") Is Nothing) Then
                Return New TokRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Hed_Tok")),TokRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBodyRows() As BodyRow()
            If (Me.Table.ChildRelations("Hed_Body") Is Nothing) Then
                Return New BodyRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Hed_Body")),BodyRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TokRow
        Inherits Global.System.Data.DataRow
        
        Private tableTok As TokDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTok = CType(Me.Table,TokDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableTok.TokCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Tok' にある列 'TokCd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTok.TokCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokNm1() As String
            Get
                If Me.IsTokNm1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokNm1Column),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokNm1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokNm2() As String
            Get
                If Me.IsTokNm2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokNm2Column),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokNm2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokBushoNm1() As String
            Get
                If Me.IsTokBushoNm1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokBushoNm1Column),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokBushoNm1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokBushoNm2() As String
            Get
                If Me.IsTokBushoNm2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokBushoNm2Column),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokBushoNm2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokYakuNm() As String
            Get
                If Me.IsTokYakuNmNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokYakuNmColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokYakuNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokTanNm() As String
            Get
                If Me.IsTokTanNmNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokTanNmColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokTanNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokYubin() As String
            Get
                If Me.IsTokYubinNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokYubinColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokYubinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokAddr1() As String
            Get
                If Me.IsTokAddr1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokAddr1Column),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokAddr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokAddr2() As String
            Get
                If Me.IsTokAddr2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokAddr2Column),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokAddr2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FurikomiKozaInfo() As String
            Get
                If Me.IsFurikomiKozaInfoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.FurikomiKozaInfoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTok.FurikomiKozaInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TokKeisho() As String
            Get
                If Me.IsTokKeishoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTok.TokKeishoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTok.TokKeishoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HedRow() As HedRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Hed_Tok")),HedRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Hed_Tok"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokCdNull() As Boolean
            Return Me.IsNull(Me.tableTok.TokCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokCdNull()
            Me(Me.tableTok.TokCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokNm1Null() As Boolean
            Return Me.IsNull(Me.tableTok.TokNm1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokNm1Null()
            Me(Me.tableTok.TokNm1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokNm2Null() As Boolean
            Return Me.IsNull(Me.tableTok.TokNm2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokNm2Null()
            Me(Me.tableTok.TokNm2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokBushoNm1Null() As Boolean
            Return Me.IsNull(Me.tableTok.TokBushoNm1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokBushoNm1Null()
            Me(Me.tableTok.TokBushoNm1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokBushoNm2Null() As Boolean
            Return Me.IsNull(Me.tableTok.TokBushoNm2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokBushoNm2Null()
            Me(Me.tableTok.TokBushoNm2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokYakuNmNull() As Boolean
            Return Me.IsNull(Me.tableTok.TokYakuNmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokYakuNmNull()
            Me(Me.tableTok.TokYakuNmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokTanNmNull() As Boolean
            Return Me.IsNull(Me.tableTok.TokTanNmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokTanNmNull()
            Me(Me.tableTok.TokTanNmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokYubinNull() As Boolean
            Return Me.IsNull(Me.tableTok.TokYubinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokYubinNull()
            Me(Me.tableTok.TokYubinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokAddr1Null() As Boolean
            Return Me.IsNull(Me.tableTok.TokAddr1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokAddr1Null()
            Me(Me.tableTok.TokAddr1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokAddr2Null() As Boolean
            Return Me.IsNull(Me.tableTok.TokAddr2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokAddr2Null()
            Me(Me.tableTok.TokAddr2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFurikomiKozaInfoNull() As Boolean
            Return Me.IsNull(Me.tableTok.FurikomiKozaInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFurikomiKozaInfoNull()
            Me(Me.tableTok.FurikomiKozaInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTokKeishoNull() As Boolean
            Return Me.IsNull(Me.tableTok.TokKeishoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTokKeishoNull()
            Me(Me.tableTok.TokKeishoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BodyRow
        Inherits Global.System.Data.DataRow
        
        Private tableBody As BodyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBody = CType(Me.Table,BodyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeyNo() As Integer
            Get
                Return CType(Me(Me.tableBody.KeyNoColumn),Integer)
            End Get
            Set
                Me(Me.tableBody.KeyNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DenDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBody.DenDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'DenDate' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.DenDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DenNo() As String
            Get
                If Me.IsDenNoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBody.DenNoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBody.DenNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GyoNo() As Integer
            Get
                Return CType(Me(Me.tableBody.GyoNoColumn),Integer)
            End Get
            Set
                Me(Me.tableBody.GyoNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShoCd() As String
            Get
                If Me.IsShoCdNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBody.ShoCdColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBody.ShoCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShoNm() As String
            Get
                If Me.IsShoNmNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBody.ShoNmColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBody.ShoNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ColorNm() As String
            Get
                If Me.IsColorNmNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBody.ColorNmColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBody.ColorNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SizeNm() As String
            Get
                If Me.IsSizeNmNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBody.SizeNmColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBody.SizeNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IriSuu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBody.IriSuuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'IriSuu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.IriSuuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaseSuu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBody.CaseSuuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'CaseSuu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.CaseSuuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MeiSuu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBody.MeiSuuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'MeiSuu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.MeiSuuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MeiTani() As String
            Get
                If Me.IsMeiTaniNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBody.MeiTaniColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBody.MeiTaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MeiTanka() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBody.MeiTankaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'MeiTanka' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.MeiTankaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MeiKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBody.MeiKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'MeiKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.MeiKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MeiNyuKin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBody.MeiNyuKinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'MeiNyuKin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.MeiNyuKinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MeiBiko() As String
            Get
                If Me.IsMeiBikoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBody.MeiBikoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBody.MeiBikoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShoZeiKazeiFlg() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBody.ShoZeiKazeiFlgColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Body' にある列 'ShoZeiKazeiFlg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBody.ShoZeiKazeiFlgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HedRow() As HedRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Hed_Body")),HedRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Hed_Body"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDenDateNull() As Boolean
            Return Me.IsNull(Me.tableBody.DenDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDenDateNull()
            Me(Me.tableBody.DenDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDenNoNull() As Boolean
            Return Me.IsNull(Me.tableBody.DenNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDenNoNull()
            Me(Me.tableBody.DenNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShoCdNull() As Boolean
            Return Me.IsNull(Me.tableBody.ShoCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShoCdNull()
            Me(Me.tableBody.ShoCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShoNmNull() As Boolean
            Return Me.IsNull(Me.tableBody.ShoNmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShoNmNull()
            Me(Me.tableBody.ShoNmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColorNmNull() As Boolean
            Return Me.IsNull(Me.tableBody.ColorNmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColorNmNull()
            Me(Me.tableBody.ColorNmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSizeNmNull() As Boolean
            Return Me.IsNull(Me.tableBody.SizeNmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSizeNmNull()
            Me(Me.tableBody.SizeNmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIriSuuNull() As Boolean
            Return Me.IsNull(Me.tableBody.IriSuuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIriSuuNull()
            Me(Me.tableBody.IriSuuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaseSuuNull() As Boolean
            Return Me.IsNull(Me.tableBody.CaseSuuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaseSuuNull()
            Me(Me.tableBody.CaseSuuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMeiSuuNull() As Boolean
            Return Me.IsNull(Me.tableBody.MeiSuuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMeiSuuNull()
            Me(Me.tableBody.MeiSuuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMeiTaniNull() As Boolean
            Return Me.IsNull(Me.tableBody.MeiTaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMeiTaniNull()
            Me(Me.tableBody.MeiTaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMeiTankaNull() As Boolean
            Return Me.IsNull(Me.tableBody.MeiTankaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMeiTankaNull()
            Me(Me.tableBody.MeiTankaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMeiKinNull() As Boolean
            Return Me.IsNull(Me.tableBody.MeiKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMeiKinNull()
            Me(Me.tableBody.MeiKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMeiNyuKinNull() As Boolean
            Return Me.IsNull(Me.tableBody.MeiNyuKinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMeiNyuKinNull()
            Me(Me.tableBody.MeiNyuKinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMeiBikoNull() As Boolean
            Return Me.IsNull(Me.tableBody.MeiBikoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMeiBikoNull()
            Me(Me.tableBody.MeiBikoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShoZeiKazeiFlgNull() As Boolean
            Return Me.IsNull(Me.tableBody.ShoZeiKazeiFlgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShoZeiKazeiFlgNull()
            Me(Me.tableBody.ShoZeiKazeiFlgColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HedRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As HedRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As HedRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As HedRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TokRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TokRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TokRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TokRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BodyRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BodyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BodyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BodyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
