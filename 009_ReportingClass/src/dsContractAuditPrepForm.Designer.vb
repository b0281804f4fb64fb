Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsContractAuditPrepForm"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsContractAuditPrepForm
    Inherits Global.System.Data.DataSet
    
    Private tableAuditPrepDataTable As AuditPrepDataTableDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("AuditPrepDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AuditPrepDataTableDataTable(ds.Tables("AuditPrepDataTable")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AuditPrepDataTable() As AuditPrepDataTableDataTable
        Get
            Return Me.tableAuditPrepDataTable
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsContractAuditPrepForm = CType(MyBase.Clone,dsContractAuditPrepForm)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("AuditPrepDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AuditPrepDataTableDataTable(ds.Tables("AuditPrepDataTable")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableAuditPrepDataTable = CType(MyBase.Tables("AuditPrepDataTable"),AuditPrepDataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAuditPrepDataTable) Is Nothing) Then
                Me.tableAuditPrepDataTable.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsContractAuditPrepForm"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsContractAuditPrepForm.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAuditPrepDataTable = New AuditPrepDataTableDataTable
        MyBase.Tables.Add(Me.tableAuditPrepDataTable)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAuditPrepDataTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsContractAuditPrepForm = New dsContractAuditPrepForm
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub AuditPrepDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As AuditPrepDataTableRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AuditPrepDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of AuditPrepDataTableRow)
        
        Private columnLegalName As Global.System.Data.DataColumn
        
        Private columnMailingAddress1 As Global.System.Data.DataColumn
        
        Private columnMailingAddress2 As Global.System.Data.DataColumn
        
        Private columnMailingAddress3 As Global.System.Data.DataColumn
        
        Private columnMailingCity As Global.System.Data.DataColumn
        
        Private columnMailingState As Global.System.Data.DataColumn
        
        Private columnMailingZip As Global.System.Data.DataColumn
        
        Private columnPhysicalAddress1 As Global.System.Data.DataColumn
        
        Private columnPhysicalCity As Global.System.Data.DataColumn
        
        Private columnPhysicalState As Global.System.Data.DataColumn
        
        Private columnPhysicalZip As Global.System.Data.DataColumn
        
        Private columnPhone As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnDOTNumber As Global.System.Data.DataColumn
        
        Private columnMCNumber As Global.System.Data.DataColumn
        
        Private columnEIN As Global.System.Data.DataColumn
        
        Private columnOwnerName As Global.System.Data.DataColumn
        
        Private columnSafetyDirector As Global.System.Data.DataColumn
        
        Private columnGrossRevenue As Global.System.Data.DataColumn
        
        Private columnGrossRevenueDate As Global.System.Data.DataColumn
        
        Private columnAnnualMileage As Global.System.Data.DataColumn
        
        Private columnAnnualMileageDate As Global.System.Data.DataColumn
        
        Private columnTractorsOwned As Global.System.Data.DataColumn
        
        Private columnTrailersOwned As Global.System.Data.DataColumn
        
        Private columnTankTrucksOwned As Global.System.Data.DataColumn
        
        Private columnTankTrailersOwned As Global.System.Data.DataColumn
        
        Private columnBobtailsOwned As Global.System.Data.DataColumn
        
        Private columnTractorsLeased As Global.System.Data.DataColumn
        
        Private columnTrailersLeased As Global.System.Data.DataColumn
        
        Private columnTankTrucksLeased As Global.System.Data.DataColumn
        
        Private columnTankTrailersLeased As Global.System.Data.DataColumn
        
        Private columnBobtailsLeased As Global.System.Data.DataColumn
        
        Private columnCDLWithin100Inter As Global.System.Data.DataColumn
        
        Private columnCDLWithin100Intra As Global.System.Data.DataColumn
        
        Private columnCDLNotWithin100Inter As Global.System.Data.DataColumn
        
        Private columnCDLNotWithin100Intra As Global.System.Data.DataColumn
        
        Private columnNonCDLWithin100Inter As Global.System.Data.DataColumn
        
        Private columnNonCDLWithin100Intra As Global.System.Data.DataColumn
        
        Private columnNonCDLNotWithin100Inter As Global.System.Data.DataColumn
        
        Private columnNonCDLNotWithin100Intra As Global.System.Data.DataColumn
        
        Private columnCommodityHauled As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AuditPrepDataTable"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LegalNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLegalName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MailingAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailingAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MailingAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailingAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MailingAddress3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailingAddress3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MailingCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailingCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MailingStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailingState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MailingZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailingZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhysicalAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhysicalCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhysicalStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhysicalZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DOTNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOTNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MCNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMCNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OwnerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwnerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SafetyDirectorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSafetyDirector
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GrossRevenueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossRevenue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GrossRevenueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossRevenueDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AnnualMileageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualMileage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AnnualMileageDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualMileageDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TractorsOwnedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTractorsOwned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TrailersOwnedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrailersOwned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankTrucksOwnedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankTrucksOwned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankTrailersOwnedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankTrailersOwned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BobtailsOwnedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBobtailsOwned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TractorsLeasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTractorsLeased
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TrailersLeasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrailersLeased
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankTrucksLeasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankTrucksLeased
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TankTrailersLeasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTankTrailersLeased
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BobtailsLeasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBobtailsLeased
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CDLWithin100InterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDLWithin100Inter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CDLWithin100IntraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDLWithin100Intra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CDLNotWithin100InterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDLNotWithin100Inter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CDLNotWithin100IntraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDLNotWithin100Intra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NonCDLWithin100InterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonCDLWithin100Inter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NonCDLWithin100IntraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonCDLWithin100Intra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NonCDLNotWithin100InterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonCDLNotWithin100Inter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NonCDLNotWithin100IntraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonCDLNotWithin100Intra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CommodityHauledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommodityHauled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AuditPrepDataTableRow
            Get
                Return CType(Me.Rows(index),AuditPrepDataTableRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AuditPrepDataTableRowChanging As AuditPrepDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AuditPrepDataTableRowChanged As AuditPrepDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AuditPrepDataTableRowDeleting As AuditPrepDataTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AuditPrepDataTableRowDeleted As AuditPrepDataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddAuditPrepDataTableRow(ByVal row As AuditPrepDataTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddAuditPrepDataTableRow( _
                    ByVal LegalName As String,  _
                    ByVal MailingAddress1 As String,  _
                    ByVal MailingAddress2 As String,  _
                    ByVal MailingAddress3 As String,  _
                    ByVal MailingCity As String,  _
                    ByVal MailingState As String,  _
                    ByVal MailingZip As String,  _
                    ByVal PhysicalAddress1 As String,  _
                    ByVal PhysicalCity As String,  _
                    ByVal PhysicalState As String,  _
                    ByVal PhysicalZip As String,  _
                    ByVal Phone As String,  _
                    ByVal Fax As String,  _
                    ByVal DOTNumber As String,  _
                    ByVal MCNumber As String,  _
                    ByVal EIN As String,  _
                    ByVal OwnerName As String,  _
                    ByVal SafetyDirector As String,  _
                    ByVal GrossRevenue As Double,  _
                    ByVal GrossRevenueDate As Date,  _
                    ByVal AnnualMileage As Double,  _
                    ByVal AnnualMileageDate As Date,  _
                    ByVal TractorsOwned As Integer,  _
                    ByVal TrailersOwned As Integer,  _
                    ByVal TankTrucksOwned As Integer,  _
                    ByVal TankTrailersOwned As Integer,  _
                    ByVal BobtailsOwned As Integer,  _
                    ByVal TractorsLeased As Integer,  _
                    ByVal TrailersLeased As Integer,  _
                    ByVal TankTrucksLeased As Integer,  _
                    ByVal TankTrailersLeased As Integer,  _
                    ByVal BobtailsLeased As Integer,  _
                    ByVal CDLWithin100Inter As Integer,  _
                    ByVal CDLWithin100Intra As Integer,  _
                    ByVal CDLNotWithin100Inter As Integer,  _
                    ByVal CDLNotWithin100Intra As Integer,  _
                    ByVal NonCDLWithin100Inter As Integer,  _
                    ByVal NonCDLWithin100Intra As Integer,  _
                    ByVal NonCDLNotWithin100Inter As Integer,  _
                    ByVal NonCDLNotWithin100Intra As Integer,  _
                    ByVal CommodityHauled As String) As AuditPrepDataTableRow
            Dim rowAuditPrepDataTableRow As AuditPrepDataTableRow = CType(Me.NewRow,AuditPrepDataTableRow)
            Dim columnValuesArray() As Object = New Object() {LegalName, MailingAddress1, MailingAddress2, MailingAddress3, MailingCity, MailingState, MailingZip, PhysicalAddress1, PhysicalCity, PhysicalState, PhysicalZip, Phone, Fax, DOTNumber, MCNumber, EIN, OwnerName, SafetyDirector, GrossRevenue, GrossRevenueDate, AnnualMileage, AnnualMileageDate, TractorsOwned, TrailersOwned, TankTrucksOwned, TankTrailersOwned, BobtailsOwned, TractorsLeased, TrailersLeased, TankTrucksLeased, TankTrailersLeased, BobtailsLeased, CDLWithin100Inter, CDLWithin100Intra, CDLNotWithin100Inter, CDLNotWithin100Intra, NonCDLWithin100Inter, NonCDLWithin100Intra, NonCDLNotWithin100Inter, NonCDLNotWithin100Intra, CommodityHauled}
            rowAuditPrepDataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAuditPrepDataTableRow)
            Return rowAuditPrepDataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AuditPrepDataTableDataTable = CType(MyBase.Clone,AuditPrepDataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AuditPrepDataTableDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnLegalName = MyBase.Columns("LegalName")
            Me.columnMailingAddress1 = MyBase.Columns("MailingAddress1")
            Me.columnMailingAddress2 = MyBase.Columns("MailingAddress2")
            Me.columnMailingAddress3 = MyBase.Columns("MailingAddress3")
            Me.columnMailingCity = MyBase.Columns("MailingCity")
            Me.columnMailingState = MyBase.Columns("MailingState")
            Me.columnMailingZip = MyBase.Columns("MailingZip")
            Me.columnPhysicalAddress1 = MyBase.Columns("PhysicalAddress1")
            Me.columnPhysicalCity = MyBase.Columns("PhysicalCity")
            Me.columnPhysicalState = MyBase.Columns("PhysicalState")
            Me.columnPhysicalZip = MyBase.Columns("PhysicalZip")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnDOTNumber = MyBase.Columns("DOTNumber")
            Me.columnMCNumber = MyBase.Columns("MCNumber")
            Me.columnEIN = MyBase.Columns("EIN")
            Me.columnOwnerName = MyBase.Columns("OwnerName")
            Me.columnSafetyDirector = MyBase.Columns("SafetyDirector")
            Me.columnGrossRevenue = MyBase.Columns("GrossRevenue")
            Me.columnGrossRevenueDate = MyBase.Columns("GrossRevenueDate")
            Me.columnAnnualMileage = MyBase.Columns("AnnualMileage")
            Me.columnAnnualMileageDate = MyBase.Columns("AnnualMileageDate")
            Me.columnTractorsOwned = MyBase.Columns("TractorsOwned")
            Me.columnTrailersOwned = MyBase.Columns("TrailersOwned")
            Me.columnTankTrucksOwned = MyBase.Columns("TankTrucksOwned")
            Me.columnTankTrailersOwned = MyBase.Columns("TankTrailersOwned")
            Me.columnBobtailsOwned = MyBase.Columns("BobtailsOwned")
            Me.columnTractorsLeased = MyBase.Columns("TractorsLeased")
            Me.columnTrailersLeased = MyBase.Columns("TrailersLeased")
            Me.columnTankTrucksLeased = MyBase.Columns("TankTrucksLeased")
            Me.columnTankTrailersLeased = MyBase.Columns("TankTrailersLeased")
            Me.columnBobtailsLeased = MyBase.Columns("BobtailsLeased")
            Me.columnCDLWithin100Inter = MyBase.Columns("CDLWithin100Inter")
            Me.columnCDLWithin100Intra = MyBase.Columns("CDLWithin100Intra")
            Me.columnCDLNotWithin100Inter = MyBase.Columns("CDLNotWithin100Inter")
            Me.columnCDLNotWithin100Intra = MyBase.Columns("CDLNotWithin100Intra")
            Me.columnNonCDLWithin100Inter = MyBase.Columns("NonCDLWithin100Inter")
            Me.columnNonCDLWithin100Intra = MyBase.Columns("NonCDLWithin100Intra")
            Me.columnNonCDLNotWithin100Inter = MyBase.Columns("NonCDLNotWithin100Inter")
            Me.columnNonCDLNotWithin100Intra = MyBase.Columns("NonCDLNotWithin100Intra")
            Me.columnCommodityHauled = MyBase.Columns("CommodityHauled")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnLegalName = New Global.System.Data.DataColumn("LegalName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLegalName)
            Me.columnMailingAddress1 = New Global.System.Data.DataColumn("MailingAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailingAddress1)
            Me.columnMailingAddress2 = New Global.System.Data.DataColumn("MailingAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailingAddress2)
            Me.columnMailingAddress3 = New Global.System.Data.DataColumn("MailingAddress3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailingAddress3)
            Me.columnMailingCity = New Global.System.Data.DataColumn("MailingCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailingCity)
            Me.columnMailingState = New Global.System.Data.DataColumn("MailingState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailingState)
            Me.columnMailingZip = New Global.System.Data.DataColumn("MailingZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailingZip)
            Me.columnPhysicalAddress1 = New Global.System.Data.DataColumn("PhysicalAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalAddress1)
            Me.columnPhysicalCity = New Global.System.Data.DataColumn("PhysicalCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalCity)
            Me.columnPhysicalState = New Global.System.Data.DataColumn("PhysicalState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalState)
            Me.columnPhysicalZip = New Global.System.Data.DataColumn("PhysicalZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalZip)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnDOTNumber = New Global.System.Data.DataColumn("DOTNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOTNumber)
            Me.columnMCNumber = New Global.System.Data.DataColumn("MCNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCNumber)
            Me.columnEIN = New Global.System.Data.DataColumn("EIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEIN)
            Me.columnOwnerName = New Global.System.Data.DataColumn("OwnerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwnerName)
            Me.columnSafetyDirector = New Global.System.Data.DataColumn("SafetyDirector", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSafetyDirector)
            Me.columnGrossRevenue = New Global.System.Data.DataColumn("GrossRevenue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossRevenue)
            Me.columnGrossRevenueDate = New Global.System.Data.DataColumn("GrossRevenueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossRevenueDate)
            Me.columnAnnualMileage = New Global.System.Data.DataColumn("AnnualMileage", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnualMileage)
            Me.columnAnnualMileageDate = New Global.System.Data.DataColumn("AnnualMileageDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnualMileageDate)
            Me.columnTractorsOwned = New Global.System.Data.DataColumn("TractorsOwned", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTractorsOwned)
            Me.columnTrailersOwned = New Global.System.Data.DataColumn("TrailersOwned", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrailersOwned)
            Me.columnTankTrucksOwned = New Global.System.Data.DataColumn("TankTrucksOwned", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankTrucksOwned)
            Me.columnTankTrailersOwned = New Global.System.Data.DataColumn("TankTrailersOwned", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankTrailersOwned)
            Me.columnBobtailsOwned = New Global.System.Data.DataColumn("BobtailsOwned", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBobtailsOwned)
            Me.columnTractorsLeased = New Global.System.Data.DataColumn("TractorsLeased", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTractorsLeased)
            Me.columnTrailersLeased = New Global.System.Data.DataColumn("TrailersLeased", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrailersLeased)
            Me.columnTankTrucksLeased = New Global.System.Data.DataColumn("TankTrucksLeased", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankTrucksLeased)
            Me.columnTankTrailersLeased = New Global.System.Data.DataColumn("TankTrailersLeased", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTankTrailersLeased)
            Me.columnBobtailsLeased = New Global.System.Data.DataColumn("BobtailsLeased", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBobtailsLeased)
            Me.columnCDLWithin100Inter = New Global.System.Data.DataColumn("CDLWithin100Inter", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDLWithin100Inter)
            Me.columnCDLWithin100Intra = New Global.System.Data.DataColumn("CDLWithin100Intra", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDLWithin100Intra)
            Me.columnCDLNotWithin100Inter = New Global.System.Data.DataColumn("CDLNotWithin100Inter", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDLNotWithin100Inter)
            Me.columnCDLNotWithin100Intra = New Global.System.Data.DataColumn("CDLNotWithin100Intra", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDLNotWithin100Intra)
            Me.columnNonCDLWithin100Inter = New Global.System.Data.DataColumn("NonCDLWithin100Inter", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonCDLWithin100Inter)
            Me.columnNonCDLWithin100Intra = New Global.System.Data.DataColumn("NonCDLWithin100Intra", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonCDLWithin100Intra)
            Me.columnNonCDLNotWithin100Inter = New Global.System.Data.DataColumn("NonCDLNotWithin100Inter", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonCDLNotWithin100Inter)
            Me.columnNonCDLNotWithin100Intra = New Global.System.Data.DataColumn("NonCDLNotWithin100Intra", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonCDLNotWithin100Intra)
            Me.columnCommodityHauled = New Global.System.Data.DataColumn("CommodityHauled", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommodityHauled)
            Me.columnLegalName.MaxLength = 200
            Me.columnMailingAddress1.MaxLength = 200
            Me.columnMailingAddress2.MaxLength = 100
            Me.columnMailingAddress3.MaxLength = 100
            Me.columnMailingCity.MaxLength = 100
            Me.columnMailingState.MaxLength = 50
            Me.columnMailingZip.MaxLength = 50
            Me.columnPhysicalAddress1.MaxLength = 100
            Me.columnPhysicalCity.MaxLength = 100
            Me.columnPhysicalState.MaxLength = 50
            Me.columnPhysicalZip.MaxLength = 50
            Me.columnPhone.MaxLength = 100
            Me.columnFax.MaxLength = 100
            Me.columnDOTNumber.MaxLength = 50
            Me.columnMCNumber.MaxLength = 50
            Me.columnEIN.MaxLength = 50
            Me.columnOwnerName.MaxLength = 100
            Me.columnSafetyDirector.MaxLength = 100
            Me.columnTractorsOwned.ReadOnly = true
            Me.columnTrailersOwned.ReadOnly = true
            Me.columnTankTrucksOwned.ReadOnly = true
            Me.columnTankTrailersOwned.ReadOnly = true
            Me.columnBobtailsOwned.ReadOnly = true
            Me.columnTractorsLeased.ReadOnly = true
            Me.columnTrailersLeased.ReadOnly = true
            Me.columnTankTrucksLeased.ReadOnly = true
            Me.columnTankTrailersLeased.ReadOnly = true
            Me.columnBobtailsLeased.ReadOnly = true
            Me.columnCDLWithin100Inter.ReadOnly = true
            Me.columnCDLWithin100Intra.ReadOnly = true
            Me.columnCDLNotWithin100Inter.ReadOnly = true
            Me.columnCDLNotWithin100Intra.ReadOnly = true
            Me.columnNonCDLWithin100Inter.ReadOnly = true
            Me.columnNonCDLWithin100Intra.ReadOnly = true
            Me.columnNonCDLNotWithin100Inter.ReadOnly = true
            Me.columnNonCDLNotWithin100Intra.ReadOnly = true
            Me.columnCommodityHauled.ReadOnly = true
            Me.columnCommodityHauled.MaxLength = 1024
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewAuditPrepDataTableRow() As AuditPrepDataTableRow
            Return CType(Me.NewRow,AuditPrepDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AuditPrepDataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AuditPrepDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AuditPrepDataTableRowChangedEvent) Is Nothing) Then
                RaiseEvent AuditPrepDataTableRowChanged(Me, New AuditPrepDataTableRowChangeEvent(CType(e.Row,AuditPrepDataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AuditPrepDataTableRowChangingEvent) Is Nothing) Then
                RaiseEvent AuditPrepDataTableRowChanging(Me, New AuditPrepDataTableRowChangeEvent(CType(e.Row,AuditPrepDataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AuditPrepDataTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent AuditPrepDataTableRowDeleted(Me, New AuditPrepDataTableRowChangeEvent(CType(e.Row,AuditPrepDataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AuditPrepDataTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent AuditPrepDataTableRowDeleting(Me, New AuditPrepDataTableRowChangeEvent(CType(e.Row,AuditPrepDataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveAuditPrepDataTableRow(ByVal row As AuditPrepDataTableRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsContractAuditPrepForm = New dsContractAuditPrepForm
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AuditPrepDataTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class AuditPrepDataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableAuditPrepDataTable As AuditPrepDataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAuditPrepDataTable = CType(Me.Table,AuditPrepDataTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LegalName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.LegalNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LegalName' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.LegalNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MailingAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.MailingAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailingAddress1' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.MailingAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MailingAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.MailingAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailingAddress2' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.MailingAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MailingAddress3() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.MailingAddress3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailingAddress3' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.MailingAddress3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MailingCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.MailingCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailingCity' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.MailingCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MailingState() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.MailingStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailingState' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.MailingStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MailingZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.MailingZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailingZip' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.MailingZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PhysicalAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.PhysicalAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalAddress1' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.PhysicalAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PhysicalCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.PhysicalCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalCity' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.PhysicalCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PhysicalState() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.PhysicalStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalState' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.PhysicalStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PhysicalZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.PhysicalZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalZip' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.PhysicalZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.PhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fax' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DOTNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.DOTNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DOTNumber' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.DOTNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MCNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.MCNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCNumber' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.MCNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.EINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EIN' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.EINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OwnerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.OwnerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OwnerName' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.OwnerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SafetyDirector() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.SafetyDirectorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SafetyDirector' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.SafetyDirectorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrossRevenue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.GrossRevenueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossRevenue' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.GrossRevenueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GrossRevenueDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.GrossRevenueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossRevenueDate' in table 'AuditPrepDataTable' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.GrossRevenueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AnnualMileage() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.AnnualMileageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualMileage' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.AnnualMileageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AnnualMileageDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.AnnualMileageDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualMileageDate' in table 'AuditPrepDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.AnnualMileageDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TractorsOwned() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TractorsOwnedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TractorsOwned' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TractorsOwnedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TrailersOwned() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TrailersOwnedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TrailersOwned' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TrailersOwnedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TankTrucksOwned() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TankTrucksOwnedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TankTrucksOwned' in table 'AuditPrepDataTable' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TankTrucksOwnedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TankTrailersOwned() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TankTrailersOwnedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TankTrailersOwned' in table 'AuditPrepDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TankTrailersOwnedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BobtailsOwned() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.BobtailsOwnedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BobtailsOwned' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.BobtailsOwnedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TractorsLeased() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TractorsLeasedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TractorsLeased' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TractorsLeasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TrailersLeased() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TrailersLeasedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TrailersLeased' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TrailersLeasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TankTrucksLeased() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TankTrucksLeasedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TankTrucksLeased' in table 'AuditPrepDataTable' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TankTrucksLeasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TankTrailersLeased() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.TankTrailersLeasedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TankTrailersLeased' in table 'AuditPrepDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.TankTrailersLeasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BobtailsLeased() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.BobtailsLeasedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BobtailsLeased' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.BobtailsLeasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDLWithin100Inter() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.CDLWithin100InterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDLWithin100Inter' in table 'AuditPrepDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.CDLWithin100InterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDLWithin100Intra() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.CDLWithin100IntraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDLWithin100Intra' in table 'AuditPrepDataTable' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.CDLWithin100IntraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDLNotWithin100Inter() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.CDLNotWithin100InterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDLNotWithin100Inter' in table 'AuditPrepDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.CDLNotWithin100InterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDLNotWithin100Intra() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.CDLNotWithin100IntraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDLNotWithin100Intra' in table 'AuditPrepDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.CDLNotWithin100IntraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NonCDLWithin100Inter() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.NonCDLWithin100InterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonCDLWithin100Inter' in table 'AuditPrepDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.NonCDLWithin100InterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NonCDLWithin100Intra() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.NonCDLWithin100IntraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonCDLWithin100Intra' in table 'AuditPrepDataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.NonCDLWithin100IntraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NonCDLNotWithin100Inter() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.NonCDLNotWithin100InterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonCDLNotWithin100Inter' in table 'AuditPrepDataTable' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.NonCDLNotWithin100InterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NonCDLNotWithin100Intra() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.NonCDLNotWithin100IntraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonCDLNotWithin100Intra' in table 'AuditPrepDataTable' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.NonCDLNotWithin100IntraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CommodityHauled() As String
            Get
                Try 
                    Return CType(Me(Me.tableAuditPrepDataTable.CommodityHauledColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommodityHauled' in table 'AuditPrepDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAuditPrepDataTable.CommodityHauledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLegalNameNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.LegalNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLegalNameNull()
            Me(Me.tableAuditPrepDataTable.LegalNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMailingAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.MailingAddress1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMailingAddress1Null()
            Me(Me.tableAuditPrepDataTable.MailingAddress1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMailingAddress2Null() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.MailingAddress2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMailingAddress2Null()
            Me(Me.tableAuditPrepDataTable.MailingAddress2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMailingAddress3Null() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.MailingAddress3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMailingAddress3Null()
            Me(Me.tableAuditPrepDataTable.MailingAddress3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMailingCityNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.MailingCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMailingCityNull()
            Me(Me.tableAuditPrepDataTable.MailingCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMailingStateNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.MailingStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMailingStateNull()
            Me(Me.tableAuditPrepDataTable.MailingStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMailingZipNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.MailingZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMailingZipNull()
            Me(Me.tableAuditPrepDataTable.MailingZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPhysicalAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.PhysicalAddress1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPhysicalAddress1Null()
            Me(Me.tableAuditPrepDataTable.PhysicalAddress1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPhysicalCityNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.PhysicalCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPhysicalCityNull()
            Me(Me.tableAuditPrepDataTable.PhysicalCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPhysicalStateNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.PhysicalStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPhysicalStateNull()
            Me(Me.tableAuditPrepDataTable.PhysicalStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPhysicalZipNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.PhysicalZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPhysicalZipNull()
            Me(Me.tableAuditPrepDataTable.PhysicalZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.PhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPhoneNull()
            Me(Me.tableAuditPrepDataTable.PhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.FaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFaxNull()
            Me(Me.tableAuditPrepDataTable.FaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDOTNumberNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.DOTNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDOTNumberNull()
            Me(Me.tableAuditPrepDataTable.DOTNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMCNumberNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.MCNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMCNumberNull()
            Me(Me.tableAuditPrepDataTable.MCNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEINNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.EINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEINNull()
            Me(Me.tableAuditPrepDataTable.EINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOwnerNameNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.OwnerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOwnerNameNull()
            Me(Me.tableAuditPrepDataTable.OwnerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSafetyDirectorNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.SafetyDirectorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSafetyDirectorNull()
            Me(Me.tableAuditPrepDataTable.SafetyDirectorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGrossRevenueNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.GrossRevenueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGrossRevenueNull()
            Me(Me.tableAuditPrepDataTable.GrossRevenueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGrossRevenueDateNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.GrossRevenueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGrossRevenueDateNull()
            Me(Me.tableAuditPrepDataTable.GrossRevenueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAnnualMileageNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.AnnualMileageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAnnualMileageNull()
            Me(Me.tableAuditPrepDataTable.AnnualMileageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAnnualMileageDateNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.AnnualMileageDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAnnualMileageDateNull()
            Me(Me.tableAuditPrepDataTable.AnnualMileageDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTractorsOwnedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TractorsOwnedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTractorsOwnedNull()
            Me(Me.tableAuditPrepDataTable.TractorsOwnedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTrailersOwnedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TrailersOwnedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTrailersOwnedNull()
            Me(Me.tableAuditPrepDataTable.TrailersOwnedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTankTrucksOwnedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TankTrucksOwnedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTankTrucksOwnedNull()
            Me(Me.tableAuditPrepDataTable.TankTrucksOwnedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTankTrailersOwnedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TankTrailersOwnedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTankTrailersOwnedNull()
            Me(Me.tableAuditPrepDataTable.TankTrailersOwnedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBobtailsOwnedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.BobtailsOwnedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBobtailsOwnedNull()
            Me(Me.tableAuditPrepDataTable.BobtailsOwnedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTractorsLeasedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TractorsLeasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTractorsLeasedNull()
            Me(Me.tableAuditPrepDataTable.TractorsLeasedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTrailersLeasedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TrailersLeasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTrailersLeasedNull()
            Me(Me.tableAuditPrepDataTable.TrailersLeasedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTankTrucksLeasedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TankTrucksLeasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTankTrucksLeasedNull()
            Me(Me.tableAuditPrepDataTable.TankTrucksLeasedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTankTrailersLeasedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.TankTrailersLeasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTankTrailersLeasedNull()
            Me(Me.tableAuditPrepDataTable.TankTrailersLeasedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBobtailsLeasedNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.BobtailsLeasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBobtailsLeasedNull()
            Me(Me.tableAuditPrepDataTable.BobtailsLeasedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCDLWithin100InterNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.CDLWithin100InterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCDLWithin100InterNull()
            Me(Me.tableAuditPrepDataTable.CDLWithin100InterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCDLWithin100IntraNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.CDLWithin100IntraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCDLWithin100IntraNull()
            Me(Me.tableAuditPrepDataTable.CDLWithin100IntraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCDLNotWithin100InterNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.CDLNotWithin100InterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCDLNotWithin100InterNull()
            Me(Me.tableAuditPrepDataTable.CDLNotWithin100InterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCDLNotWithin100IntraNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.CDLNotWithin100IntraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCDLNotWithin100IntraNull()
            Me(Me.tableAuditPrepDataTable.CDLNotWithin100IntraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNonCDLWithin100InterNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.NonCDLWithin100InterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNonCDLWithin100InterNull()
            Me(Me.tableAuditPrepDataTable.NonCDLWithin100InterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNonCDLWithin100IntraNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.NonCDLWithin100IntraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNonCDLWithin100IntraNull()
            Me(Me.tableAuditPrepDataTable.NonCDLWithin100IntraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNonCDLNotWithin100InterNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.NonCDLNotWithin100InterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNonCDLNotWithin100InterNull()
            Me(Me.tableAuditPrepDataTable.NonCDLNotWithin100InterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNonCDLNotWithin100IntraNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.NonCDLNotWithin100IntraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNonCDLNotWithin100IntraNull()
            Me(Me.tableAuditPrepDataTable.NonCDLNotWithin100IntraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCommodityHauledNull() As Boolean
            Return Me.IsNull(Me.tableAuditPrepDataTable.CommodityHauledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCommodityHauledNull()
            Me(Me.tableAuditPrepDataTable.CommodityHauledColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class AuditPrepDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AuditPrepDataTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As AuditPrepDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As AuditPrepDataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
