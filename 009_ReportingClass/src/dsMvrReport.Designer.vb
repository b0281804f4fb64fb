'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsMvrReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsMvrReport
    Inherits Global.System.Data.DataSet
    
    Private tableMvrReport As MvrReportDataTable
    
    Private tableSuperVision_AdditionalAlert As SuperVision_AdditionalAlertDataTable
    
    Private tableSuperVision_AdditionalAlertAttribute As SuperVision_AdditionalAlertAttributeDataTable
    
    Private tableSuperVision_Class As SuperVision_ClassDataTable
    
    Private tableSuperVision_Endorsement As SuperVision_EndorsementDataTable
    
    Private tableSuperVision_Incident As SuperVision_IncidentDataTable
    
    Private tableSuperVision_IncidentAttribute As SuperVision_IncidentAttributeDataTable
    
    Private tableSuperVision_LicenseComment As SuperVision_LicenseCommentDataTable
    
    Private tableSuperVision_MedicalCertificate As SuperVision_MedicalCertificateDataTable
    
    Private tableSuperVision_Restriction As SuperVision_RestrictionDataTable
    
    Private tableIncidentPointsDataTable As IncidentPointsDataTableDataTable
    
    Private relationFK_SuperVision_AdditionalAlert_SuperVision_MVRReport As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_AdditionalAlertAttribute_SuperVision_AdditionalAlert As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_Class_SuperVision_MVRReport As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_Endorsement_SuperVision_Class As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_Incident_SuperVision_MVRReport As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_IncidentAttribute_SuperVision_Incident As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_LicenseComment_SuperVision_MVRReport As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_MedicalCertificate_SuperVision_MVRReport As Global.System.Data.DataRelation
    
    Private relationFK_SuperVision_Restriction_SuperVision_Class As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("MvrReport")) Is Nothing) Then
                MyBase.Tables.Add(New MvrReportDataTable(ds.Tables("MvrReport")))
            End If
            If (Not (ds.Tables("SuperVision_AdditionalAlert")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_AdditionalAlertDataTable(ds.Tables("SuperVision_AdditionalAlert")))
            End If
            If (Not (ds.Tables("SuperVision_AdditionalAlertAttribute")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_AdditionalAlertAttributeDataTable(ds.Tables("SuperVision_AdditionalAlertAttribute")))
            End If
            If (Not (ds.Tables("SuperVision_Class")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_ClassDataTable(ds.Tables("SuperVision_Class")))
            End If
            If (Not (ds.Tables("SuperVision_Endorsement")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_EndorsementDataTable(ds.Tables("SuperVision_Endorsement")))
            End If
            If (Not (ds.Tables("SuperVision_Incident")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_IncidentDataTable(ds.Tables("SuperVision_Incident")))
            End If
            If (Not (ds.Tables("SuperVision_IncidentAttribute")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_IncidentAttributeDataTable(ds.Tables("SuperVision_IncidentAttribute")))
            End If
            If (Not (ds.Tables("SuperVision_LicenseComment")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_LicenseCommentDataTable(ds.Tables("SuperVision_LicenseComment")))
            End If
            If (Not (ds.Tables("SuperVision_MedicalCertificate")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_MedicalCertificateDataTable(ds.Tables("SuperVision_MedicalCertificate")))
            End If
            If (Not (ds.Tables("SuperVision_Restriction")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_RestrictionDataTable(ds.Tables("SuperVision_Restriction")))
            End If
            If (Not (ds.Tables("IncidentPointsDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New IncidentPointsDataTableDataTable(ds.Tables("IncidentPointsDataTable")))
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
    Public ReadOnly Property MvrReport() As MvrReportDataTable
        Get
            Return Me.tableMvrReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_AdditionalAlert() As SuperVision_AdditionalAlertDataTable
        Get
            Return Me.tableSuperVision_AdditionalAlert
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_AdditionalAlertAttribute() As SuperVision_AdditionalAlertAttributeDataTable
        Get
            Return Me.tableSuperVision_AdditionalAlertAttribute
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_Class() As SuperVision_ClassDataTable
        Get
            Return Me.tableSuperVision_Class
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_Endorsement() As SuperVision_EndorsementDataTable
        Get
            Return Me.tableSuperVision_Endorsement
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_Incident() As SuperVision_IncidentDataTable
        Get
            Return Me.tableSuperVision_Incident
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_IncidentAttribute() As SuperVision_IncidentAttributeDataTable
        Get
            Return Me.tableSuperVision_IncidentAttribute
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_LicenseComment() As SuperVision_LicenseCommentDataTable
        Get
            Return Me.tableSuperVision_LicenseComment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_MedicalCertificate() As SuperVision_MedicalCertificateDataTable
        Get
            Return Me.tableSuperVision_MedicalCertificate
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuperVision_Restriction() As SuperVision_RestrictionDataTable
        Get
            Return Me.tableSuperVision_Restriction
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IncidentPointsDataTable() As IncidentPointsDataTableDataTable
        Get
            Return Me.tableIncidentPointsDataTable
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
        Dim cln As dsMvrReport = CType(MyBase.Clone,dsMvrReport)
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
            If (Not (ds.Tables("MvrReport")) Is Nothing) Then
                MyBase.Tables.Add(New MvrReportDataTable(ds.Tables("MvrReport")))
            End If
            If (Not (ds.Tables("SuperVision_AdditionalAlert")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_AdditionalAlertDataTable(ds.Tables("SuperVision_AdditionalAlert")))
            End If
            If (Not (ds.Tables("SuperVision_AdditionalAlertAttribute")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_AdditionalAlertAttributeDataTable(ds.Tables("SuperVision_AdditionalAlertAttribute")))
            End If
            If (Not (ds.Tables("SuperVision_Class")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_ClassDataTable(ds.Tables("SuperVision_Class")))
            End If
            If (Not (ds.Tables("SuperVision_Endorsement")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_EndorsementDataTable(ds.Tables("SuperVision_Endorsement")))
            End If
            If (Not (ds.Tables("SuperVision_Incident")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_IncidentDataTable(ds.Tables("SuperVision_Incident")))
            End If
            If (Not (ds.Tables("SuperVision_IncidentAttribute")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_IncidentAttributeDataTable(ds.Tables("SuperVision_IncidentAttribute")))
            End If
            If (Not (ds.Tables("SuperVision_LicenseComment")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_LicenseCommentDataTable(ds.Tables("SuperVision_LicenseComment")))
            End If
            If (Not (ds.Tables("SuperVision_MedicalCertificate")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_MedicalCertificateDataTable(ds.Tables("SuperVision_MedicalCertificate")))
            End If
            If (Not (ds.Tables("SuperVision_Restriction")) Is Nothing) Then
                MyBase.Tables.Add(New SuperVision_RestrictionDataTable(ds.Tables("SuperVision_Restriction")))
            End If
            If (Not (ds.Tables("IncidentPointsDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New IncidentPointsDataTableDataTable(ds.Tables("IncidentPointsDataTable")))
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
        Me.tableMvrReport = CType(MyBase.Tables("MvrReport"),MvrReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMvrReport) Is Nothing) Then
                Me.tableMvrReport.InitVars
            End If
        End If
        Me.tableSuperVision_AdditionalAlert = CType(MyBase.Tables("SuperVision_AdditionalAlert"),SuperVision_AdditionalAlertDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_AdditionalAlert) Is Nothing) Then
                Me.tableSuperVision_AdditionalAlert.InitVars
            End If
        End If
        Me.tableSuperVision_AdditionalAlertAttribute = CType(MyBase.Tables("SuperVision_AdditionalAlertAttribute"),SuperVision_AdditionalAlertAttributeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_AdditionalAlertAttribute) Is Nothing) Then
                Me.tableSuperVision_AdditionalAlertAttribute.InitVars
            End If
        End If
        Me.tableSuperVision_Class = CType(MyBase.Tables("SuperVision_Class"),SuperVision_ClassDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_Class) Is Nothing) Then
                Me.tableSuperVision_Class.InitVars
            End If
        End If
        Me.tableSuperVision_Endorsement = CType(MyBase.Tables("SuperVision_Endorsement"),SuperVision_EndorsementDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_Endorsement) Is Nothing) Then
                Me.tableSuperVision_Endorsement.InitVars
            End If
        End If
        Me.tableSuperVision_Incident = CType(MyBase.Tables("SuperVision_Incident"),SuperVision_IncidentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_Incident) Is Nothing) Then
                Me.tableSuperVision_Incident.InitVars
            End If
        End If
        Me.tableSuperVision_IncidentAttribute = CType(MyBase.Tables("SuperVision_IncidentAttribute"),SuperVision_IncidentAttributeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_IncidentAttribute) Is Nothing) Then
                Me.tableSuperVision_IncidentAttribute.InitVars
            End If
        End If
        Me.tableSuperVision_LicenseComment = CType(MyBase.Tables("SuperVision_LicenseComment"),SuperVision_LicenseCommentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_LicenseComment) Is Nothing) Then
                Me.tableSuperVision_LicenseComment.InitVars
            End If
        End If
        Me.tableSuperVision_MedicalCertificate = CType(MyBase.Tables("SuperVision_MedicalCertificate"),SuperVision_MedicalCertificateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_MedicalCertificate) Is Nothing) Then
                Me.tableSuperVision_MedicalCertificate.InitVars
            End If
        End If
        Me.tableSuperVision_Restriction = CType(MyBase.Tables("SuperVision_Restriction"),SuperVision_RestrictionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuperVision_Restriction) Is Nothing) Then
                Me.tableSuperVision_Restriction.InitVars
            End If
        End If
        Me.tableIncidentPointsDataTable = CType(MyBase.Tables("IncidentPointsDataTable"),IncidentPointsDataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIncidentPointsDataTable) Is Nothing) Then
                Me.tableIncidentPointsDataTable.InitVars
            End If
        End If
        Me.relationFK_SuperVision_AdditionalAlert_SuperVision_MVRReport = Me.Relations("FK_SuperVision_AdditionalAlert_SuperVision_MVRReport")
        Me.relationFK_SuperVision_AdditionalAlertAttribute_SuperVision_AdditionalAlert = Me.Relations("FK_SuperVision_AdditionalAlertAttribute_SuperVision_AdditionalAlert")
        Me.relationFK_SuperVision_Class_SuperVision_MVRReport = Me.Relations("FK_SuperVision_Class_SuperVision_MVRReport")
        Me.relationFK_SuperVision_Endorsement_SuperVision_Class = Me.Relations("FK_SuperVision_Endorsement_SuperVision_Class")
        Me.relationFK_SuperVision_Incident_SuperVision_MVRReport = Me.Relations("FK_SuperVision_Incident_SuperVision_MVRReport")
        Me.relationFK_SuperVision_IncidentAttribute_SuperVision_Incident = Me.Relations("FK_SuperVision_IncidentAttribute_SuperVision_Incident")
        Me.relationFK_SuperVision_LicenseComment_SuperVision_MVRReport = Me.Relations("FK_SuperVision_LicenseComment_SuperVision_MVRReport")
        Me.relationFK_SuperVision_MedicalCertificate_SuperVision_MVRReport = Me.Relations("FK_SuperVision_MedicalCertificate_SuperVision_MVRReport")
        Me.relationFK_SuperVision_Restriction_SuperVision_Class = Me.Relations("FK_SuperVision_Restriction_SuperVision_Class")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsMvrReport"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsMvrReport.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableMvrReport = New MvrReportDataTable()
        MyBase.Tables.Add(Me.tableMvrReport)
        Me.tableSuperVision_AdditionalAlert = New SuperVision_AdditionalAlertDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_AdditionalAlert)
        Me.tableSuperVision_AdditionalAlertAttribute = New SuperVision_AdditionalAlertAttributeDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_AdditionalAlertAttribute)
        Me.tableSuperVision_Class = New SuperVision_ClassDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_Class)
        Me.tableSuperVision_Endorsement = New SuperVision_EndorsementDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_Endorsement)
        Me.tableSuperVision_Incident = New SuperVision_IncidentDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_Incident)
        Me.tableSuperVision_IncidentAttribute = New SuperVision_IncidentAttributeDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_IncidentAttribute)
        Me.tableSuperVision_LicenseComment = New SuperVision_LicenseCommentDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_LicenseComment)
        Me.tableSuperVision_MedicalCertificate = New SuperVision_MedicalCertificateDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_MedicalCertificate)
        Me.tableSuperVision_Restriction = New SuperVision_RestrictionDataTable()
        MyBase.Tables.Add(Me.tableSuperVision_Restriction)
        Me.tableIncidentPointsDataTable = New IncidentPointsDataTableDataTable()
        MyBase.Tables.Add(Me.tableIncidentPointsDataTable)
        Me.relationFK_SuperVision_AdditionalAlert_SuperVision_MVRReport = New Global.System.Data.DataRelation("FK_SuperVision_AdditionalAlert_SuperVision_MVRReport", New Global.System.Data.DataColumn() {Me.tableMvrReport.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_AdditionalAlert.reportIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_AdditionalAlert_SuperVision_MVRReport)
        Me.relationFK_SuperVision_AdditionalAlertAttribute_SuperVision_AdditionalAlert = New Global.System.Data.DataRelation("FK_SuperVision_AdditionalAlertAttribute_SuperVision_AdditionalAlert", New Global.System.Data.DataColumn() {Me.tableSuperVision_AdditionalAlert.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_AdditionalAlertAttribute_SuperVision_AdditionalAlert)
        Me.relationFK_SuperVision_Class_SuperVision_MVRReport = New Global.System.Data.DataRelation("FK_SuperVision_Class_SuperVision_MVRReport", New Global.System.Data.DataColumn() {Me.tableMvrReport.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_Class.reportIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_Class_SuperVision_MVRReport)
        Me.relationFK_SuperVision_Endorsement_SuperVision_Class = New Global.System.Data.DataRelation("FK_SuperVision_Endorsement_SuperVision_Class", New Global.System.Data.DataColumn() {Me.tableSuperVision_Class.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_Endorsement.classIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_Endorsement_SuperVision_Class)
        Me.relationFK_SuperVision_Incident_SuperVision_MVRReport = New Global.System.Data.DataRelation("FK_SuperVision_Incident_SuperVision_MVRReport", New Global.System.Data.DataColumn() {Me.tableMvrReport.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_Incident.reportIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_Incident_SuperVision_MVRReport)
        Me.relationFK_SuperVision_IncidentAttribute_SuperVision_Incident = New Global.System.Data.DataRelation("FK_SuperVision_IncidentAttribute_SuperVision_Incident", New Global.System.Data.DataColumn() {Me.tableSuperVision_Incident.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_IncidentAttribute.incidentIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_IncidentAttribute_SuperVision_Incident)
        Me.relationFK_SuperVision_LicenseComment_SuperVision_MVRReport = New Global.System.Data.DataRelation("FK_SuperVision_LicenseComment_SuperVision_MVRReport", New Global.System.Data.DataColumn() {Me.tableMvrReport.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_LicenseComment.reportIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_LicenseComment_SuperVision_MVRReport)
        Me.relationFK_SuperVision_MedicalCertificate_SuperVision_MVRReport = New Global.System.Data.DataRelation("FK_SuperVision_MedicalCertificate_SuperVision_MVRReport", New Global.System.Data.DataColumn() {Me.tableMvrReport.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_MedicalCertificate.reportIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_MedicalCertificate_SuperVision_MVRReport)
        Me.relationFK_SuperVision_Restriction_SuperVision_Class = New Global.System.Data.DataRelation("FK_SuperVision_Restriction_SuperVision_Class", New Global.System.Data.DataColumn() {Me.tableSuperVision_Class.idColumn}, New Global.System.Data.DataColumn() {Me.tableSuperVision_Restriction.classIdColumn}, false)
        Me.Relations.Add(Me.relationFK_SuperVision_Restriction_SuperVision_Class)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMvrReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSuperVision_AdditionalAlert() As Boolean
        Return false
    End Function
    
End Class
