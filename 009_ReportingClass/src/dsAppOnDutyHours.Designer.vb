Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAppOnDutyHours"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsAppOnDutyHours
    Inherits Global.System.Data.DataSet
    
    Private tableAppOnDutyHours As AppOnDutyHoursDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("AppOnDutyHours")) Is Nothing) Then
                MyBase.Tables.Add(New AppOnDutyHoursDataTable(ds.Tables("AppOnDutyHours")))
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
    Public ReadOnly Property AppOnDutyHours() As AppOnDutyHoursDataTable
        Get
            Return Me.tableAppOnDutyHours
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
        Dim cln As dsAppOnDutyHours = CType(MyBase.Clone,dsAppOnDutyHours)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("AppOnDutyHours")) Is Nothing) Then
                MyBase.Tables.Add(New AppOnDutyHoursDataTable(ds.Tables("AppOnDutyHours")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
        Me.tableAppOnDutyHours = CType(MyBase.Tables("AppOnDutyHours"),AppOnDutyHoursDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAppOnDutyHours) Is Nothing) Then
                Me.tableAppOnDutyHours.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsAppOnDutyHours"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsAppOnDutyHours.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAppOnDutyHours = New AppOnDutyHoursDataTable()
        MyBase.Tables.Add(Me.tableAppOnDutyHours)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAppOnDutyHours() As Boolean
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
        Dim ds As dsAppOnDutyHours = New dsAppOnDutyHours()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub AppOnDutyHoursRowChangeEventHandler(ByVal sender As Object, ByVal e As AppOnDutyHoursRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AppOnDutyHoursDataTable
        Inherits Global.System.Data.TypedTableBase(Of AppOnDutyHoursRow)
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnZip As Global.System.Data.DataColumn
        
        Private columnDOTNumber As Global.System.Data.DataColumn
        
        Private columnapplicantName As Global.System.Data.DataColumn
        
        Private columnapplicantSocial As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursLicenseNumber As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursLicenseState As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursLicenseClass As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursLicenseEndorsements As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursLicenseRestrictions As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkDate1 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkDate2 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkDate3 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkDate4 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkDate5 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkDate6 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkDate7 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHours1 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHours2 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHours3 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHours4 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHours5 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHours6 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHours7 As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursWorkHoursTotal As Global.System.Data.DataColumn
        
        Private columnOnDutyHoursRelievedDate As Global.System.Data.DataColumn
        
        Private columnCurrentlyEmployed As Global.System.Data.DataColumn
        
        Private columnMoonlightingIntended As Global.System.Data.DataColumn
        
        Private columnsigOnDutyHoursId As Global.System.Data.DataColumn
        
        Private columndateSignedOnDutyHours As Global.System.Data.DataColumn
        
        Private columnsigCompensatedWorkId As Global.System.Data.DataColumn
        
        Private columndateSignedCompensatedWork As Global.System.Data.DataColumn
        
        Private columnapplicantNameLast As Global.System.Data.DataColumn
        
        Private columnapplicantNameFirst As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AppOnDutyHours"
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
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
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
        Public ReadOnly Property applicantNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapplicantName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property applicantSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapplicantSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursLicenseNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursLicenseNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursLicenseStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursLicenseState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursLicenseClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursLicenseClass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursLicenseEndorsementsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursLicenseEndorsements
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursLicenseRestrictionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursLicenseRestrictions
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkDate1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkDate1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkDate2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkDate2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkDate3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkDate3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkDate4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkDate4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkDate5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkDate5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkDate6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkDate6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkDate7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkDate7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHours1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHours1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHours2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHours2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHours3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHours3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHours4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHours4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHours5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHours5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHours6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHours6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHours7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHours7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursWorkHoursTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursWorkHoursTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OnDutyHoursRelievedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnDutyHoursRelievedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CurrentlyEmployedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentlyEmployed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MoonlightingIntendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMoonlightingIntended
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sigOnDutyHoursIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsigOnDutyHoursId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dateSignedOnDutyHoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateSignedOnDutyHours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sigCompensatedWorkIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsigCompensatedWorkId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dateSignedCompensatedWorkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateSignedCompensatedWork
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property applicantNameLastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapplicantNameLast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property applicantNameFirstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapplicantNameFirst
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AppOnDutyHoursRow
            Get
                Return CType(Me.Rows(index),AppOnDutyHoursRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AppOnDutyHoursRowChanging As AppOnDutyHoursRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AppOnDutyHoursRowChanged As AppOnDutyHoursRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AppOnDutyHoursRowDeleting As AppOnDutyHoursRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AppOnDutyHoursRowDeleted As AppOnDutyHoursRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddAppOnDutyHoursRow(ByVal row As AppOnDutyHoursRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddAppOnDutyHoursRow(ByVal Name As String, ByVal Address1 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal DOTNumber As String, ByVal applicantName As String, ByVal applicantSocial As String, ByVal OnDutyHoursLicenseNumber As String, ByVal OnDutyHoursLicenseState As String, ByVal OnDutyHoursLicenseClass As String, ByVal OnDutyHoursLicenseEndorsements As String, ByVal OnDutyHoursLicenseRestrictions As String, ByVal OnDutyHoursWorkDate1 As Date, ByVal OnDutyHoursWorkDate2 As Date, ByVal OnDutyHoursWorkDate3 As Date, ByVal OnDutyHoursWorkDate4 As Date, ByVal OnDutyHoursWorkDate5 As Date, ByVal OnDutyHoursWorkDate6 As Date, ByVal OnDutyHoursWorkDate7 As Date, ByVal OnDutyHoursWorkHours1 As Double, ByVal OnDutyHoursWorkHours2 As Double, ByVal OnDutyHoursWorkHours3 As Double, ByVal OnDutyHoursWorkHours4 As Double, ByVal OnDutyHoursWorkHours5 As Double, ByVal OnDutyHoursWorkHours6 As Double, ByVal OnDutyHoursWorkHours7 As Double, ByVal OnDutyHoursWorkHoursTotal As Double, ByVal OnDutyHoursRelievedDate As Date, ByVal CurrentlyEmployed As Boolean, ByVal MoonlightingIntended As Boolean, ByVal sigOnDutyHoursId As Long, ByVal dateSignedOnDutyHours As Date, ByVal sigCompensatedWorkId As Long, ByVal dateSignedCompensatedWork As Date, ByVal applicantNameLast As String, ByVal applicantNameFirst As String) As AppOnDutyHoursRow
            Dim rowAppOnDutyHoursRow As AppOnDutyHoursRow = CType(Me.NewRow,AppOnDutyHoursRow)
            Dim columnValuesArray() As Object = New Object() {Name, Address1, City, State, Zip, DOTNumber, applicantName, applicantSocial, OnDutyHoursLicenseNumber, OnDutyHoursLicenseState, OnDutyHoursLicenseClass, OnDutyHoursLicenseEndorsements, OnDutyHoursLicenseRestrictions, OnDutyHoursWorkDate1, OnDutyHoursWorkDate2, OnDutyHoursWorkDate3, OnDutyHoursWorkDate4, OnDutyHoursWorkDate5, OnDutyHoursWorkDate6, OnDutyHoursWorkDate7, OnDutyHoursWorkHours1, OnDutyHoursWorkHours2, OnDutyHoursWorkHours3, OnDutyHoursWorkHours4, OnDutyHoursWorkHours5, OnDutyHoursWorkHours6, OnDutyHoursWorkHours7, OnDutyHoursWorkHoursTotal, OnDutyHoursRelievedDate, CurrentlyEmployed, MoonlightingIntended, sigOnDutyHoursId, dateSignedOnDutyHours, sigCompensatedWorkId, dateSignedCompensatedWork, applicantNameLast, applicantNameFirst}
            rowAppOnDutyHoursRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAppOnDutyHoursRow)
            Return rowAppOnDutyHoursRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AppOnDutyHoursDataTable = CType(MyBase.Clone,AppOnDutyHoursDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AppOnDutyHoursDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnDOTNumber = MyBase.Columns("DOTNumber")
            Me.columnapplicantName = MyBase.Columns("applicantName")
            Me.columnapplicantSocial = MyBase.Columns("applicantSocial")
            Me.columnOnDutyHoursLicenseNumber = MyBase.Columns("OnDutyHoursLicenseNumber")
            Me.columnOnDutyHoursLicenseState = MyBase.Columns("OnDutyHoursLicenseState")
            Me.columnOnDutyHoursLicenseClass = MyBase.Columns("OnDutyHoursLicenseClass")
            Me.columnOnDutyHoursLicenseEndorsements = MyBase.Columns("OnDutyHoursLicenseEndorsements")
            Me.columnOnDutyHoursLicenseRestrictions = MyBase.Columns("OnDutyHoursLicenseRestrictions")
            Me.columnOnDutyHoursWorkDate1 = MyBase.Columns("OnDutyHoursWorkDate1")
            Me.columnOnDutyHoursWorkDate2 = MyBase.Columns("OnDutyHoursWorkDate2")
            Me.columnOnDutyHoursWorkDate3 = MyBase.Columns("OnDutyHoursWorkDate3")
            Me.columnOnDutyHoursWorkDate4 = MyBase.Columns("OnDutyHoursWorkDate4")
            Me.columnOnDutyHoursWorkDate5 = MyBase.Columns("OnDutyHoursWorkDate5")
            Me.columnOnDutyHoursWorkDate6 = MyBase.Columns("OnDutyHoursWorkDate6")
            Me.columnOnDutyHoursWorkDate7 = MyBase.Columns("OnDutyHoursWorkDate7")
            Me.columnOnDutyHoursWorkHours1 = MyBase.Columns("OnDutyHoursWorkHours1")
            Me.columnOnDutyHoursWorkHours2 = MyBase.Columns("OnDutyHoursWorkHours2")
            Me.columnOnDutyHoursWorkHours3 = MyBase.Columns("OnDutyHoursWorkHours3")
            Me.columnOnDutyHoursWorkHours4 = MyBase.Columns("OnDutyHoursWorkHours4")
            Me.columnOnDutyHoursWorkHours5 = MyBase.Columns("OnDutyHoursWorkHours5")
            Me.columnOnDutyHoursWorkHours6 = MyBase.Columns("OnDutyHoursWorkHours6")
            Me.columnOnDutyHoursWorkHours7 = MyBase.Columns("OnDutyHoursWorkHours7")
            Me.columnOnDutyHoursWorkHoursTotal = MyBase.Columns("OnDutyHoursWorkHoursTotal")
            Me.columnOnDutyHoursRelievedDate = MyBase.Columns("OnDutyHoursRelievedDate")
            Me.columnCurrentlyEmployed = MyBase.Columns("CurrentlyEmployed")
            Me.columnMoonlightingIntended = MyBase.Columns("MoonlightingIntended")
            Me.columnsigOnDutyHoursId = MyBase.Columns("sigOnDutyHoursId")
            Me.columndateSignedOnDutyHours = MyBase.Columns("dateSignedOnDutyHours")
            Me.columnsigCompensatedWorkId = MyBase.Columns("sigCompensatedWorkId")
            Me.columndateSignedCompensatedWork = MyBase.Columns("dateSignedCompensatedWork")
            Me.columnapplicantNameLast = MyBase.Columns("applicantNameLast")
            Me.columnapplicantNameFirst = MyBase.Columns("applicantNameFirst")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnDOTNumber = New Global.System.Data.DataColumn("DOTNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOTNumber)
            Me.columnapplicantName = New Global.System.Data.DataColumn("applicantName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapplicantName)
            Me.columnapplicantSocial = New Global.System.Data.DataColumn("applicantSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapplicantSocial)
            Me.columnOnDutyHoursLicenseNumber = New Global.System.Data.DataColumn("OnDutyHoursLicenseNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursLicenseNumber)
            Me.columnOnDutyHoursLicenseState = New Global.System.Data.DataColumn("OnDutyHoursLicenseState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursLicenseState)
            Me.columnOnDutyHoursLicenseClass = New Global.System.Data.DataColumn("OnDutyHoursLicenseClass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursLicenseClass)
            Me.columnOnDutyHoursLicenseEndorsements = New Global.System.Data.DataColumn("OnDutyHoursLicenseEndorsements", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursLicenseEndorsements)
            Me.columnOnDutyHoursLicenseRestrictions = New Global.System.Data.DataColumn("OnDutyHoursLicenseRestrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursLicenseRestrictions)
            Me.columnOnDutyHoursWorkDate1 = New Global.System.Data.DataColumn("OnDutyHoursWorkDate1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkDate1)
            Me.columnOnDutyHoursWorkDate2 = New Global.System.Data.DataColumn("OnDutyHoursWorkDate2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkDate2)
            Me.columnOnDutyHoursWorkDate3 = New Global.System.Data.DataColumn("OnDutyHoursWorkDate3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkDate3)
            Me.columnOnDutyHoursWorkDate4 = New Global.System.Data.DataColumn("OnDutyHoursWorkDate4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkDate4)
            Me.columnOnDutyHoursWorkDate5 = New Global.System.Data.DataColumn("OnDutyHoursWorkDate5", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkDate5)
            Me.columnOnDutyHoursWorkDate6 = New Global.System.Data.DataColumn("OnDutyHoursWorkDate6", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkDate6)
            Me.columnOnDutyHoursWorkDate7 = New Global.System.Data.DataColumn("OnDutyHoursWorkDate7", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkDate7)
            Me.columnOnDutyHoursWorkHours1 = New Global.System.Data.DataColumn("OnDutyHoursWorkHours1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHours1)
            Me.columnOnDutyHoursWorkHours2 = New Global.System.Data.DataColumn("OnDutyHoursWorkHours2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHours2)
            Me.columnOnDutyHoursWorkHours3 = New Global.System.Data.DataColumn("OnDutyHoursWorkHours3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHours3)
            Me.columnOnDutyHoursWorkHours4 = New Global.System.Data.DataColumn("OnDutyHoursWorkHours4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHours4)
            Me.columnOnDutyHoursWorkHours5 = New Global.System.Data.DataColumn("OnDutyHoursWorkHours5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHours5)
            Me.columnOnDutyHoursWorkHours6 = New Global.System.Data.DataColumn("OnDutyHoursWorkHours6", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHours6)
            Me.columnOnDutyHoursWorkHours7 = New Global.System.Data.DataColumn("OnDutyHoursWorkHours7", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHours7)
            Me.columnOnDutyHoursWorkHoursTotal = New Global.System.Data.DataColumn("OnDutyHoursWorkHoursTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursWorkHoursTotal)
            Me.columnOnDutyHoursRelievedDate = New Global.System.Data.DataColumn("OnDutyHoursRelievedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnDutyHoursRelievedDate)
            Me.columnCurrentlyEmployed = New Global.System.Data.DataColumn("CurrentlyEmployed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentlyEmployed)
            Me.columnMoonlightingIntended = New Global.System.Data.DataColumn("MoonlightingIntended", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMoonlightingIntended)
            Me.columnsigOnDutyHoursId = New Global.System.Data.DataColumn("sigOnDutyHoursId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsigOnDutyHoursId)
            Me.columndateSignedOnDutyHours = New Global.System.Data.DataColumn("dateSignedOnDutyHours", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateSignedOnDutyHours)
            Me.columnsigCompensatedWorkId = New Global.System.Data.DataColumn("sigCompensatedWorkId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsigCompensatedWorkId)
            Me.columndateSignedCompensatedWork = New Global.System.Data.DataColumn("dateSignedCompensatedWork", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateSignedCompensatedWork)
            Me.columnapplicantNameLast = New Global.System.Data.DataColumn("applicantNameLast", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapplicantNameLast)
            Me.columnapplicantNameFirst = New Global.System.Data.DataColumn("applicantNameFirst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapplicantNameFirst)
            Me.columnName.MaxLength = 200
            Me.columnAddress1.MaxLength = 100
            Me.columnCity.MaxLength = 100
            Me.columnState.MaxLength = 50
            Me.columnZip.MaxLength = 50
            Me.columnDOTNumber.MaxLength = 50
            Me.columnapplicantName.ReadOnly = true
            Me.columnapplicantName.MaxLength = 205
            Me.columnapplicantSocial.MaxLength = 50
            Me.columnOnDutyHoursLicenseNumber.MaxLength = 128
            Me.columnOnDutyHoursLicenseState.MaxLength = 50
            Me.columnOnDutyHoursLicenseClass.MaxLength = 128
            Me.columnOnDutyHoursLicenseEndorsements.MaxLength = 128
            Me.columnOnDutyHoursLicenseRestrictions.MaxLength = 128
            Me.columnapplicantNameLast.MaxLength = 50
            Me.columnapplicantNameFirst.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewAppOnDutyHoursRow() As AppOnDutyHoursRow
            Return CType(Me.NewRow,AppOnDutyHoursRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AppOnDutyHoursRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AppOnDutyHoursRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AppOnDutyHoursRowChanged(Me, New AppOnDutyHoursRowChangeEvent(CType(e.Row,AppOnDutyHoursRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AppOnDutyHoursRowChanging(Me, New AppOnDutyHoursRowChangeEvent(CType(e.Row,AppOnDutyHoursRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AppOnDutyHoursRowDeleted(Me, New AppOnDutyHoursRowChangeEvent(CType(e.Row,AppOnDutyHoursRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AppOnDutyHoursRowDeleting(Me, New AppOnDutyHoursRowChangeEvent(CType(e.Row,AppOnDutyHoursRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveAppOnDutyHoursRow(ByVal row As AppOnDutyHoursRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAppOnDutyHours = New dsAppOnDutyHours()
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
            attribute2.FixedValue = "AppOnDutyHoursDataTable"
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
    Public Class AppOnDutyHoursRow
        Inherits Global.System.Data.DataRow
        
        Private tableAppOnDutyHours As AppOnDutyHoursDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAppOnDutyHours = CType(Me.Table,AppOnDutyHoursDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Address1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.Address1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address1' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property City() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property State() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.StateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.ZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DOTNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.DOTNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DOTNumber' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.DOTNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property applicantName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.applicantNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'applicantName' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.applicantNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property applicantSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.applicantSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'applicantSocial' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.applicantSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursLicenseNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursLicenseNumber' in table 'AppOnDutyHours' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursLicenseState() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursLicenseState' in table 'AppOnDutyHours' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursLicenseClass() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursLicenseClass' in table 'AppOnDutyHours' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursLicenseEndorsements() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseEndorsementsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursLicenseEndorsements' in table 'AppOnDutyHours' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseEndorsementsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursLicenseRestrictions() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseRestrictionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursLicenseRestrictions' in table 'AppOnDutyHours' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseRestrictionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkDate1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkDate1' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkDate2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkDate2' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkDate3() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkDate3' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkDate4() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkDate4' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkDate5() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkDate5' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkDate6() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate6Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkDate6' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkDate7() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate7Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkDate7' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHours1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHours1' in table 'AppOnDutyHours' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHours2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHours2' in table 'AppOnDutyHours' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHours3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHours3' in table 'AppOnDutyHours' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHours4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHours4' in table 'AppOnDutyHours' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHours5() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHours5' in table 'AppOnDutyHours' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHours6() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours6Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHours6' in table 'AppOnDutyHours' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHours7() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours7Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHours7' in table 'AppOnDutyHours' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursWorkHoursTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHoursTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursWorkHoursTotal' in table 'AppOnDutyHours' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHoursTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OnDutyHoursRelievedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.OnDutyHoursRelievedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnDutyHoursRelievedDate' in table 'AppOnDutyHours' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.OnDutyHoursRelievedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrentlyEmployed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.CurrentlyEmployedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentlyEmployed' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.CurrentlyEmployedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MoonlightingIntended() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.MoonlightingIntendedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MoonlightingIntended' in table 'AppOnDutyHours' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.MoonlightingIntendedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sigOnDutyHoursId() As Long
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.sigOnDutyHoursIdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sigOnDutyHoursId' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.sigOnDutyHoursIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateSignedOnDutyHours() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.dateSignedOnDutyHoursColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateSignedOnDutyHours' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.dateSignedOnDutyHoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sigCompensatedWorkId() As Long
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.sigCompensatedWorkIdColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sigCompensatedWorkId' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.sigCompensatedWorkIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateSignedCompensatedWork() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.dateSignedCompensatedWorkColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateSignedCompensatedWork' in table 'AppOnDutyHours' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.dateSignedCompensatedWorkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property applicantNameLast() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.applicantNameLastColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'applicantNameLast' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.applicantNameLastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property applicantNameFirst() As String
            Get
                Try 
                    Return CType(Me(Me.tableAppOnDutyHours.applicantNameFirstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'applicantNameFirst' in table 'AppOnDutyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAppOnDutyHours.applicantNameFirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNameNull()
            Me(Me.tableAppOnDutyHours.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.Address1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAddress1Null()
            Me(Me.tableAppOnDutyHours.Address1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCityNull()
            Me(Me.tableAppOnDutyHours.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.StateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetStateNull()
            Me(Me.tableAppOnDutyHours.StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.ZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZipNull()
            Me(Me.tableAppOnDutyHours.ZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDOTNumberNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.DOTNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDOTNumberNull()
            Me(Me.tableAppOnDutyHours.DOTNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsapplicantNameNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.applicantNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetapplicantNameNull()
            Me(Me.tableAppOnDutyHours.applicantNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsapplicantSocialNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.applicantSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetapplicantSocialNull()
            Me(Me.tableAppOnDutyHours.applicantSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursLicenseNumberNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursLicenseNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursLicenseNumberNull()
            Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursLicenseStateNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursLicenseStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursLicenseStateNull()
            Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursLicenseClassNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursLicenseClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursLicenseClassNull()
            Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursLicenseEndorsementsNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursLicenseEndorsementsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursLicenseEndorsementsNull()
            Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseEndorsementsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursLicenseRestrictionsNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursLicenseRestrictionsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursLicenseRestrictionsNull()
            Me(Me.tableAppOnDutyHours.OnDutyHoursLicenseRestrictionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkDate1Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkDate1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkDate1Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkDate2Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkDate2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkDate2Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkDate3Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkDate3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkDate3Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkDate4Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkDate4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkDate4Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkDate5Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkDate5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkDate5Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkDate6Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkDate6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkDate6Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkDate7Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkDate7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkDate7Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkDate7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHours1Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHours1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHours1Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHours2Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHours2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHours2Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHours3Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHours3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHours3Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHours4Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHours4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHours4Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHours5Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHours5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHours5Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHours6Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHours6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHours6Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHours7Null() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHours7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHours7Null()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHours7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursWorkHoursTotalNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursWorkHoursTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursWorkHoursTotalNull()
            Me(Me.tableAppOnDutyHours.OnDutyHoursWorkHoursTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOnDutyHoursRelievedDateNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.OnDutyHoursRelievedDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOnDutyHoursRelievedDateNull()
            Me(Me.tableAppOnDutyHours.OnDutyHoursRelievedDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCurrentlyEmployedNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.CurrentlyEmployedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCurrentlyEmployedNull()
            Me(Me.tableAppOnDutyHours.CurrentlyEmployedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMoonlightingIntendedNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.MoonlightingIntendedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMoonlightingIntendedNull()
            Me(Me.tableAppOnDutyHours.MoonlightingIntendedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssigOnDutyHoursIdNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.sigOnDutyHoursIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsigOnDutyHoursIdNull()
            Me(Me.tableAppOnDutyHours.sigOnDutyHoursIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdateSignedOnDutyHoursNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.dateSignedOnDutyHoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdateSignedOnDutyHoursNull()
            Me(Me.tableAppOnDutyHours.dateSignedOnDutyHoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssigCompensatedWorkIdNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.sigCompensatedWorkIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsigCompensatedWorkIdNull()
            Me(Me.tableAppOnDutyHours.sigCompensatedWorkIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdateSignedCompensatedWorkNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.dateSignedCompensatedWorkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdateSignedCompensatedWorkNull()
            Me(Me.tableAppOnDutyHours.dateSignedCompensatedWorkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsapplicantNameLastNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.applicantNameLastColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetapplicantNameLastNull()
            Me(Me.tableAppOnDutyHours.applicantNameLastColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsapplicantNameFirstNull() As Boolean
            Return Me.IsNull(Me.tableAppOnDutyHours.applicantNameFirstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetapplicantNameFirstNull()
            Me(Me.tableAppOnDutyHours.applicantNameFirstColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class AppOnDutyHoursRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AppOnDutyHoursRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As AppOnDutyHoursRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As AppOnDutyHoursRow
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
