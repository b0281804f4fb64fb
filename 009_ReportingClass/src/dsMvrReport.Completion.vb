' Completes the typed DataSet dsMvrReport whose generated designer file is only partly in the repository: the members
' its pieces lack (DataSet body, table constructors, column fields and properties, row change events), in the same form.
Option Strict Off
Option Explicit On

Partial Public Class dsMvrReport
    Partial Public Class IncidentPointsDataTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of IncidentPointsDataTableRow)
        Public Sub New()
            Me.TableName = "IncidentPointsDataTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As IncidentPointsDataTableRow
            Get
                Return CType(Me.Rows(index),IncidentPointsDataTableRow)
            End Get
        End Property
        Public Event IncidentPointsDataTableRowChanging As IncidentPointsDataTableRowChangeEventHandler
        Public Event IncidentPointsDataTableRowChanged As IncidentPointsDataTableRowChangeEventHandler
        Public Event IncidentPointsDataTableRowDeleting As IncidentPointsDataTableRowChangeEventHandler
        Public Event IncidentPointsDataTableRowDeleted As IncidentPointsDataTableRowChangeEventHandler
        Public Overloads Sub AddIncidentPointsDataTableRow(ByVal row As IncidentPointsDataTableRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IncidentPointsDataTableDataTable = CType(MyBase.Clone,IncidentPointsDataTableDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IncidentPointsDataTableDataTable()
        End Function
        Friend Sub InitVars()
        End Sub
        Private Sub InitClass()
        End Sub
        Public Function NewIncidentPointsDataTableRow() As IncidentPointsDataTableRow
            Return CType(Me.NewRow,IncidentPointsDataTableRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IncidentPointsDataTableRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IncidentPointsDataTableRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent IncidentPointsDataTableRowChanged(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent IncidentPointsDataTableRowChanging(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent IncidentPointsDataTableRowDeleted(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent IncidentPointsDataTableRowDeleting(Me, New IncidentPointsDataTableRowChangeEvent(CType(e.Row,IncidentPointsDataTableRow), e.Action))
        End Sub
    End Class
    Partial Public Class IncidentPointsDataTableRow
        Inherits Global.System.Data.DataRow
        Private tableIncidentPointsDataTable As IncidentPointsDataTableDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIncidentPointsDataTable = CType(Me.Table,IncidentPointsDataTableDataTable)
        End Sub
    End Class
    Partial Public Class IncidentPointsDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As IncidentPointsDataTableRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As IncidentPointsDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As IncidentPointsDataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub IncidentPointsDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As IncidentPointsDataTableRowChangeEvent)
    Partial Public Class MvrReportDataTable
        Inherits Global.System.Data.TypedTableBase(Of MvrReportRow)
        Private columnid As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "MvrReport"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As MvrReportRow
            Get
                Return CType(Me.Rows(index),MvrReportRow)
            End Get
        End Property
        Public Event MvrReportRowChanging As MvrReportRowChangeEventHandler
        Public Event MvrReportRowChanged As MvrReportRowChangeEventHandler
        Public Event MvrReportRowDeleting As MvrReportRowChangeEventHandler
        Public Event MvrReportRowDeleted As MvrReportRowChangeEventHandler
        Public Overloads Sub AddMvrReportRow(ByVal row As MvrReportRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MvrReportDataTable = CType(MyBase.Clone,MvrReportDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MvrReportDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
        End Sub
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        Public Function NewMvrReportRow() As MvrReportRow
            Return CType(Me.NewRow,MvrReportRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MvrReportRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MvrReportRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MvrReportRowChanged(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MvrReportRowChanging(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MvrReportRowDeleted(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MvrReportRowDeleting(Me, New MvrReportRowChangeEvent(CType(e.Row,MvrReportRow), e.Action))
        End Sub
    End Class
    Partial Public Class MvrReportRow
        Inherits Global.System.Data.DataRow
        Private tableMvrReport As MvrReportDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMvrReport = CType(Me.Table,MvrReportDataTable)
        End Sub
        Public Property id() As Object
            Get
                Return CType(Me(Me.tableMvrReport.idColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableMvrReport.idColumn) = value
            End Set
        End Property
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableMvrReport.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableMvrReport.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class MvrReportRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As MvrReportRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As MvrReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As MvrReportRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub MvrReportRowChangeEventHandler(ByVal sender As Object, ByVal e As MvrReportRowChangeEvent)
    Partial Public Class SuperVision_AdditionalAlertAttributeDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_AdditionalAlertAttributeRow)
        Private columnalertId As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_AdditionalAlertAttribute"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property alertIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalertId
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_AdditionalAlertAttributeRow
            Get
                Return CType(Me.Rows(index),SuperVision_AdditionalAlertAttributeRow)
            End Get
        End Property
        Public Event SuperVision_AdditionalAlertAttributeRowChanging As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertAttributeRowChanged As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertAttributeRowDeleting As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertAttributeRowDeleted As SuperVision_AdditionalAlertAttributeRowChangeEventHandler
        Public Overloads Sub AddSuperVision_AdditionalAlertAttributeRow(ByVal row As SuperVision_AdditionalAlertAttributeRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_AdditionalAlertAttributeDataTable = CType(MyBase.Clone,SuperVision_AdditionalAlertAttributeDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_AdditionalAlertAttributeDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnalertId = MyBase.Columns("alertId")
        End Sub
        Private Sub InitClass()
            Me.columnalertId = New Global.System.Data.DataColumn("alertId", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalertId)
        End Sub
        Public Function NewSuperVision_AdditionalAlertAttributeRow() As SuperVision_AdditionalAlertAttributeRow
            Return CType(Me.NewRow,SuperVision_AdditionalAlertAttributeRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_AdditionalAlertAttributeRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_AdditionalAlertAttributeRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowChanged(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowChanging(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowDeleted(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_AdditionalAlertAttributeRowDeleting(Me, New SuperVision_AdditionalAlertAttributeRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertAttributeRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertAttributeRow
        Inherits Global.System.Data.DataRow
        Private tableSuperVision_AdditionalAlertAttribute As SuperVision_AdditionalAlertAttributeDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_AdditionalAlertAttribute = CType(Me.Table,SuperVision_AdditionalAlertAttributeDataTable)
        End Sub
        Public Property alertId() As Object
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn) = value
            End Set
        End Property
        Public Function IsalertIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn)
        End Function
        Public Sub SetalertIdNull()
            Me(Me.tableSuperVision_AdditionalAlertAttribute.alertIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertAttributeRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_AdditionalAlertAttributeRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_AdditionalAlertAttributeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_AdditionalAlertAttributeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_AdditionalAlertAttributeRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_AdditionalAlertAttributeRowChangeEvent)
    Partial Public Class SuperVision_AdditionalAlertDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_AdditionalAlertRow)
        Private columnreportId As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_AdditionalAlert"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_AdditionalAlertRow
            Get
                Return CType(Me.Rows(index),SuperVision_AdditionalAlertRow)
            End Get
        End Property
        Public Event SuperVision_AdditionalAlertRowChanging As SuperVision_AdditionalAlertRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertRowChanged As SuperVision_AdditionalAlertRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertRowDeleting As SuperVision_AdditionalAlertRowChangeEventHandler
        Public Event SuperVision_AdditionalAlertRowDeleted As SuperVision_AdditionalAlertRowChangeEventHandler
        Public Overloads Sub AddSuperVision_AdditionalAlertRow(ByVal row As SuperVision_AdditionalAlertRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_AdditionalAlertDataTable = CType(MyBase.Clone,SuperVision_AdditionalAlertDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_AdditionalAlertDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnid = MyBase.Columns("id")
        End Sub
        Private Sub InitClass()
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        Public Function NewSuperVision_AdditionalAlertRow() As SuperVision_AdditionalAlertRow
            Return CType(Me.NewRow,SuperVision_AdditionalAlertRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_AdditionalAlertRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_AdditionalAlertRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_AdditionalAlertRowChanged(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_AdditionalAlertRowChanging(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_AdditionalAlertRowDeleted(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_AdditionalAlertRowDeleting(Me, New SuperVision_AdditionalAlertRowChangeEvent(CType(e.Row,SuperVision_AdditionalAlertRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertRow
        Inherits Global.System.Data.DataRow
        Private tableSuperVision_AdditionalAlert As SuperVision_AdditionalAlertDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_AdditionalAlert = CType(Me.Table,SuperVision_AdditionalAlertDataTable)
        End Sub
        Public Property reportId() As Object
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.reportIdColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableSuperVision_AdditionalAlert.reportIdColumn) = value
            End Set
        End Property
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_AdditionalAlert.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Property id() As Object
            Get
                Return CType(Me(Me.tableSuperVision_AdditionalAlert.idColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableSuperVision_AdditionalAlert.idColumn) = value
            End Set
        End Property
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_AdditionalAlert.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableSuperVision_AdditionalAlert.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_AdditionalAlertRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_AdditionalAlertRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_AdditionalAlertRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_AdditionalAlertRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_AdditionalAlertRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_AdditionalAlertRowChangeEvent)
    Partial Public Class SuperVision_ClassDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_ClassRow)
        Private columnCode As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnStatus As Global.System.Data.DataColumn
        Private columnIssueDate As Global.System.Data.DataColumn
        Private columnExpirationDate As Global.System.Data.DataColumn
        Private columnOriginalIssueDate As Global.System.Data.DataColumn
        Private columnEndorsements As Global.System.Data.DataColumn
        Private columnRestrictions As Global.System.Data.DataColumn
        Private columnreportId As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_Class"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode
            End Get
        End Property
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        Public ReadOnly Property IssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssueDate
            End Get
        End Property
        Public ReadOnly Property ExpirationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpirationDate
            End Get
        End Property
        Public ReadOnly Property OriginalIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginalIssueDate
            End Get
        End Property
        Public ReadOnly Property EndorsementsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndorsements
            End Get
        End Property
        Public ReadOnly Property RestrictionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictions
            End Get
        End Property
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_ClassRow
            Get
                Return CType(Me.Rows(index),SuperVision_ClassRow)
            End Get
        End Property
        Public Event SuperVision_ClassRowChanging As SuperVision_ClassRowChangeEventHandler
        Public Event SuperVision_ClassRowChanged As SuperVision_ClassRowChangeEventHandler
        Public Event SuperVision_ClassRowDeleting As SuperVision_ClassRowChangeEventHandler
        Public Event SuperVision_ClassRowDeleted As SuperVision_ClassRowChangeEventHandler
        Public Overloads Sub AddSuperVision_ClassRow(ByVal row As SuperVision_ClassRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_ClassDataTable = CType(MyBase.Clone,SuperVision_ClassDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_ClassDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnCode = MyBase.Columns("Code")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnType = MyBase.Columns("Type")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnIssueDate = MyBase.Columns("IssueDate")
            Me.columnExpirationDate = MyBase.Columns("ExpirationDate")
            Me.columnOriginalIssueDate = MyBase.Columns("OriginalIssueDate")
            Me.columnEndorsements = MyBase.Columns("Endorsements")
            Me.columnRestrictions = MyBase.Columns("Restrictions")
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnid = MyBase.Columns("id")
        End Sub
        Private Sub InitClass()
            Me.columnCode = New Global.System.Data.DataColumn("Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnIssueDate = New Global.System.Data.DataColumn("IssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueDate)
            Me.columnExpirationDate = New Global.System.Data.DataColumn("ExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationDate)
            Me.columnOriginalIssueDate = New Global.System.Data.DataColumn("OriginalIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginalIssueDate)
            Me.columnEndorsements = New Global.System.Data.DataColumn("Endorsements", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndorsements)
            Me.columnRestrictions = New Global.System.Data.DataColumn("Restrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictions)
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        Public Function NewSuperVision_ClassRow() As SuperVision_ClassRow
            Return CType(Me.NewRow,SuperVision_ClassRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_ClassRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_ClassRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_ClassRowChanged(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_ClassRowChanging(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_ClassRowDeleted(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_ClassRowDeleting(Me, New SuperVision_ClassRowChangeEvent(CType(e.Row,SuperVision_ClassRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_ClassRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_Class = CType(Me.Table,SuperVision_ClassDataTable)
        End Sub
        Public Property reportId() As Object
            Get
                Return CType(Me(Me.tableSuperVision_Class.reportIdColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableSuperVision_Class.reportIdColumn) = value
            End Set
        End Property
        Public Property id() As Object
            Get
                Return CType(Me(Me.tableSuperVision_Class.idColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableSuperVision_Class.idColumn) = value
            End Set
        End Property
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Class.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableSuperVision_Class.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_ClassRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_ClassRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_ClassRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_ClassRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_ClassRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_ClassRowChangeEvent)
    Partial Public Class SuperVision_EndorsementDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_EndorsementRow)
        Private columnclassId As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_Endorsement"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property classIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclassId
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_EndorsementRow
            Get
                Return CType(Me.Rows(index),SuperVision_EndorsementRow)
            End Get
        End Property
        Public Event SuperVision_EndorsementRowChanging As SuperVision_EndorsementRowChangeEventHandler
        Public Event SuperVision_EndorsementRowChanged As SuperVision_EndorsementRowChangeEventHandler
        Public Event SuperVision_EndorsementRowDeleting As SuperVision_EndorsementRowChangeEventHandler
        Public Event SuperVision_EndorsementRowDeleted As SuperVision_EndorsementRowChangeEventHandler
        Public Overloads Sub AddSuperVision_EndorsementRow(ByVal row As SuperVision_EndorsementRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_EndorsementDataTable = CType(MyBase.Clone,SuperVision_EndorsementDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_EndorsementDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnclassId = MyBase.Columns("classId")
            Me.columnText = MyBase.Columns("Text")
            Me.columnid = MyBase.Columns("id")
        End Sub
        Private Sub InitClass()
            Me.columnclassId = New Global.System.Data.DataColumn("classId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassId)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        Public Function NewSuperVision_EndorsementRow() As SuperVision_EndorsementRow
            Return CType(Me.NewRow,SuperVision_EndorsementRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_EndorsementRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_EndorsementRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_EndorsementRowChanged(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_EndorsementRowChanging(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_EndorsementRowDeleted(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_EndorsementRowDeleting(Me, New SuperVision_EndorsementRowChangeEvent(CType(e.Row,SuperVision_EndorsementRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_EndorsementRow
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Endorsement.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableSuperVision_Endorsement.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_EndorsementRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_EndorsementRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_EndorsementRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_EndorsementRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_EndorsementRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_EndorsementRowChangeEvent)
    Partial Public Class SuperVision_IncidentAttributeDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_IncidentAttributeRow)
        Private columnType As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        Private columnincidentId As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_IncidentAttribute"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        Public ReadOnly Property incidentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnincidentId
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_IncidentAttributeRow
            Get
                Return CType(Me.Rows(index),SuperVision_IncidentAttributeRow)
            End Get
        End Property
        Public Event SuperVision_IncidentAttributeRowChanging As SuperVision_IncidentAttributeRowChangeEventHandler
        Public Event SuperVision_IncidentAttributeRowChanged As SuperVision_IncidentAttributeRowChangeEventHandler
        Public Event SuperVision_IncidentAttributeRowDeleting As SuperVision_IncidentAttributeRowChangeEventHandler
        Public Event SuperVision_IncidentAttributeRowDeleted As SuperVision_IncidentAttributeRowChangeEventHandler
        Public Overloads Sub AddSuperVision_IncidentAttributeRow(ByVal row As SuperVision_IncidentAttributeRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_IncidentAttributeDataTable = CType(MyBase.Clone,SuperVision_IncidentAttributeDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_IncidentAttributeDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnType = MyBase.Columns("Type")
            Me.columnText = MyBase.Columns("Text")
            Me.columnincidentId = MyBase.Columns("incidentId")
        End Sub
        Private Sub InitClass()
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
            Me.columnincidentId = New Global.System.Data.DataColumn("incidentId", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnincidentId)
        End Sub
        Public Function NewSuperVision_IncidentAttributeRow() As SuperVision_IncidentAttributeRow
            Return CType(Me.NewRow,SuperVision_IncidentAttributeRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_IncidentAttributeRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_IncidentAttributeRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_IncidentAttributeRowChanged(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_IncidentAttributeRowChanging(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_IncidentAttributeRowDeleted(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_IncidentAttributeRowDeleting(Me, New SuperVision_IncidentAttributeRowChangeEvent(CType(e.Row,SuperVision_IncidentAttributeRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentAttributeRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_IncidentAttribute = CType(Me.Table,SuperVision_IncidentAttributeDataTable)
        End Sub
        Public Property incidentId() As Object
            Get
                Return CType(Me(Me.tableSuperVision_IncidentAttribute.incidentIdColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableSuperVision_IncidentAttribute.incidentIdColumn) = value
            End Set
        End Property
        Public Function IsincidentIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_IncidentAttribute.incidentIdColumn)
        End Function
        Public Sub SetincidentIdNull()
            Me(Me.tableSuperVision_IncidentAttribute.incidentIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentAttributeRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_IncidentAttributeRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_IncidentAttributeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_IncidentAttributeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_IncidentAttributeRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_IncidentAttributeRowChangeEvent)
    Partial Public Class SuperVision_IncidentDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_IncidentRow)
        Private columnid As Global.System.Data.DataColumn
        Private columnreportId As Global.System.Data.DataColumn
        Private columnType As Global.System.Data.DataColumn
        Private columnViolSusDate As Global.System.Data.DataColumn
        Private columnConvReinsDate As Global.System.Data.DataColumn
        Private columnStateCode As Global.System.Data.DataColumn
        Private columnStateDescription As Global.System.Data.DataColumn
        Private columnStatePoints As Global.System.Data.DataColumn
        Private columnCommercialIncident As Global.System.Data.DataColumn
        Private columnAcknowledgementDate As Global.System.Data.DataColumn
        Private columnAcknowledgedByFirstName As Global.System.Data.DataColumn
        Private columnAcknowledgedByLastName As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_Incident"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        Public ReadOnly Property ViolSusDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViolSusDate
            End Get
        End Property
        Public ReadOnly Property ConvReinsDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConvReinsDate
            End Get
        End Property
        Public ReadOnly Property StateCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateCode
            End Get
        End Property
        Public ReadOnly Property StateDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateDescription
            End Get
        End Property
        Public ReadOnly Property StatePointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatePoints
            End Get
        End Property
        Public ReadOnly Property CommercialIncidentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommercialIncident
            End Get
        End Property
        Public ReadOnly Property AcknowledgementDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgementDate
            End Get
        End Property
        Public ReadOnly Property AcknowledgedByFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgedByFirstName
            End Get
        End Property
        Public ReadOnly Property AcknowledgedByLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcknowledgedByLastName
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_IncidentRow
            Get
                Return CType(Me.Rows(index),SuperVision_IncidentRow)
            End Get
        End Property
        Public Event SuperVision_IncidentRowChanging As SuperVision_IncidentRowChangeEventHandler
        Public Event SuperVision_IncidentRowChanged As SuperVision_IncidentRowChangeEventHandler
        Public Event SuperVision_IncidentRowDeleting As SuperVision_IncidentRowChangeEventHandler
        Public Event SuperVision_IncidentRowDeleted As SuperVision_IncidentRowChangeEventHandler
        Public Overloads Sub AddSuperVision_IncidentRow(ByVal row As SuperVision_IncidentRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_IncidentDataTable = CType(MyBase.Clone,SuperVision_IncidentDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_IncidentDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnType = MyBase.Columns("Type")
            Me.columnViolSusDate = MyBase.Columns("ViolSusDate")
            Me.columnConvReinsDate = MyBase.Columns("ConvReinsDate")
            Me.columnStateCode = MyBase.Columns("StateCode")
            Me.columnStateDescription = MyBase.Columns("StateDescription")
            Me.columnStatePoints = MyBase.Columns("StatePoints")
            Me.columnCommercialIncident = MyBase.Columns("CommercialIncident")
            Me.columnAcknowledgementDate = MyBase.Columns("AcknowledgementDate")
            Me.columnAcknowledgedByFirstName = MyBase.Columns("AcknowledgedByFirstName")
            Me.columnAcknowledgedByLastName = MyBase.Columns("AcknowledgedByLastName")
        End Sub
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnViolSusDate = New Global.System.Data.DataColumn("ViolSusDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnViolSusDate)
            Me.columnConvReinsDate = New Global.System.Data.DataColumn("ConvReinsDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConvReinsDate)
            Me.columnStateCode = New Global.System.Data.DataColumn("StateCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateCode)
            Me.columnStateDescription = New Global.System.Data.DataColumn("StateDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateDescription)
            Me.columnStatePoints = New Global.System.Data.DataColumn("StatePoints", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatePoints)
            Me.columnCommercialIncident = New Global.System.Data.DataColumn("CommercialIncident", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommercialIncident)
            Me.columnAcknowledgementDate = New Global.System.Data.DataColumn("AcknowledgementDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgementDate)
            Me.columnAcknowledgedByFirstName = New Global.System.Data.DataColumn("AcknowledgedByFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgedByFirstName)
            Me.columnAcknowledgedByLastName = New Global.System.Data.DataColumn("AcknowledgedByLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcknowledgedByLastName)
        End Sub
        Public Function NewSuperVision_IncidentRow() As SuperVision_IncidentRow
            Return CType(Me.NewRow,SuperVision_IncidentRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_IncidentRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_IncidentRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_IncidentRowChanged(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_IncidentRowChanging(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_IncidentRowDeleted(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_IncidentRowDeleting(Me, New SuperVision_IncidentRowChangeEvent(CType(e.Row,SuperVision_IncidentRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentRow
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableSuperVision_Incident.idColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_Incident.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.TypeColumn)
        End Function
        Public Sub SetTypeNull()
            Me(Me.tableSuperVision_Incident.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsViolSusDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.ViolSusDateColumn)
        End Function
        Public Sub SetViolSusDateNull()
            Me(Me.tableSuperVision_Incident.ViolSusDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsConvReinsDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.ConvReinsDateColumn)
        End Function
        Public Sub SetConvReinsDateNull()
            Me(Me.tableSuperVision_Incident.ConvReinsDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStateCodeNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.StateCodeColumn)
        End Function
        Public Sub SetStateCodeNull()
            Me(Me.tableSuperVision_Incident.StateCodeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStateDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.StateDescriptionColumn)
        End Function
        Public Sub SetStateDescriptionNull()
            Me(Me.tableSuperVision_Incident.StateDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStatePointsNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.StatePointsColumn)
        End Function
        Public Sub SetStatePointsNull()
            Me(Me.tableSuperVision_Incident.StatePointsColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCommercialIncidentNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.CommercialIncidentColumn)
        End Function
        Public Sub SetCommercialIncidentNull()
            Me(Me.tableSuperVision_Incident.CommercialIncidentColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsAcknowledgementDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.AcknowledgementDateColumn)
        End Function
        Public Sub SetAcknowledgementDateNull()
            Me(Me.tableSuperVision_Incident.AcknowledgementDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsAcknowledgedByFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.AcknowledgedByFirstNameColumn)
        End Function
        Public Sub SetAcknowledgedByFirstNameNull()
            Me(Me.tableSuperVision_Incident.AcknowledgedByFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsAcknowledgedByLastNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Incident.AcknowledgedByLastNameColumn)
        End Function
        Public Sub SetAcknowledgedByLastNameNull()
            Me(Me.tableSuperVision_Incident.AcknowledgedByLastNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_IncidentRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_IncidentRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_IncidentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_IncidentRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_IncidentRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_IncidentRowChangeEvent)
    Partial Public Class SuperVision_LicenseCommentDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_LicenseCommentRow)
        Private columnreportId As Global.System.Data.DataColumn
        Private columnText As Global.System.Data.DataColumn
        Private columnid As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_LicenseComment"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_LicenseCommentRow
            Get
                Return CType(Me.Rows(index),SuperVision_LicenseCommentRow)
            End Get
        End Property
        Public Event SuperVision_LicenseCommentRowChanging As SuperVision_LicenseCommentRowChangeEventHandler
        Public Event SuperVision_LicenseCommentRowChanged As SuperVision_LicenseCommentRowChangeEventHandler
        Public Event SuperVision_LicenseCommentRowDeleting As SuperVision_LicenseCommentRowChangeEventHandler
        Public Event SuperVision_LicenseCommentRowDeleted As SuperVision_LicenseCommentRowChangeEventHandler
        Public Overloads Sub AddSuperVision_LicenseCommentRow(ByVal row As SuperVision_LicenseCommentRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_LicenseCommentDataTable = CType(MyBase.Clone,SuperVision_LicenseCommentDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_LicenseCommentDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnText = MyBase.Columns("Text")
            Me.columnid = MyBase.Columns("id")
        End Sub
        Private Sub InitClass()
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnText = New Global.System.Data.DataColumn("Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        Public Function NewSuperVision_LicenseCommentRow() As SuperVision_LicenseCommentRow
            Return CType(Me.NewRow,SuperVision_LicenseCommentRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_LicenseCommentRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_LicenseCommentRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_LicenseCommentRowChanged(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_LicenseCommentRowChanging(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_LicenseCommentRowDeleted(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_LicenseCommentRowDeleting(Me, New SuperVision_LicenseCommentRowChangeEvent(CType(e.Row,SuperVision_LicenseCommentRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_LicenseCommentRow
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_LicenseComment.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_LicenseComment.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTextNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_LicenseComment.TextColumn)
        End Function
        Public Sub SetTextNull()
            Me(Me.tableSuperVision_LicenseComment.TextColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_LicenseComment.idColumn)
        End Function
        Public Sub SetidNull()
            Me(Me.tableSuperVision_LicenseComment.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_LicenseCommentRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_LicenseCommentRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_LicenseCommentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_LicenseCommentRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_LicenseCommentRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_LicenseCommentRowChangeEvent)
    Partial Public Class SuperVision_MedicalCertificateDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_MedicalCertificateRow)
        Private columnreportId As Global.System.Data.DataColumn
        Private columnExpirationDate As Global.System.Data.DataColumn
        Private columnStatus As Global.System.Data.DataColumn
        Private columnSelfCertificate As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnIssueDate As Global.System.Data.DataColumn
        Private columnSelfCertifDate As Global.System.Data.DataColumn
        Private columnCommercialType As Global.System.Data.DataColumn
        Private columnDateOnRecord As Global.System.Data.DataColumn
        Private columnLocation As Global.System.Data.DataColumn
        Private columnVarianceIssueDate As Global.System.Data.DataColumn
        Private columnVarianceExpDate As Global.System.Data.DataColumn
        Private columnVarianceRescindedDate As Global.System.Data.DataColumn
        Private columnWaiverIssueDate As Global.System.Data.DataColumn
        Private columnWaiverExpDate As Global.System.Data.DataColumn
        Private columnSkillPerfEvalIssueDate As Global.System.Data.DataColumn
        Private columnSkillPerfEvalExpDate As Global.System.Data.DataColumn
        Private columnRestrictions As Global.System.Data.DataColumn
        Private columnMedicalCertificateSourceID As Global.System.Data.DataColumn
        Private columnExaminerFirstName As Global.System.Data.DataColumn
        Private columnExaminerMiddleName As Global.System.Data.DataColumn
        Private columnExaminerLastName As Global.System.Data.DataColumn
        Private columnExaminerSuffix As Global.System.Data.DataColumn
        Private columnExaminerMDLicenseNo As Global.System.Data.DataColumn
        Private columnExaminerMDLicJurisd As Global.System.Data.DataColumn
        Private columnExaminerSpecialty As Global.System.Data.DataColumn
        Private columnExaminerMDRegistryNo As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_MedicalCertificate"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property reportIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreportId
            End Get
        End Property
        Public ReadOnly Property ExpirationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpirationDate
            End Get
        End Property
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        Public ReadOnly Property SelfCertificateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelfCertificate
            End Get
        End Property
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        Public ReadOnly Property IssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssueDate
            End Get
        End Property
        Public ReadOnly Property SelfCertifDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelfCertifDate
            End Get
        End Property
        Public ReadOnly Property CommercialTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommercialType
            End Get
        End Property
        Public ReadOnly Property DateOnRecordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOnRecord
            End Get
        End Property
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        Public ReadOnly Property VarianceIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVarianceIssueDate
            End Get
        End Property
        Public ReadOnly Property VarianceExpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVarianceExpDate
            End Get
        End Property
        Public ReadOnly Property VarianceRescindedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVarianceRescindedDate
            End Get
        End Property
        Public ReadOnly Property WaiverIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWaiverIssueDate
            End Get
        End Property
        Public ReadOnly Property WaiverExpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWaiverExpDate
            End Get
        End Property
        Public ReadOnly Property SkillPerfEvalIssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkillPerfEvalIssueDate
            End Get
        End Property
        Public ReadOnly Property SkillPerfEvalExpDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkillPerfEvalExpDate
            End Get
        End Property
        Public ReadOnly Property RestrictionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictions
            End Get
        End Property
        Public ReadOnly Property MedicalCertificateSourceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedicalCertificateSourceID
            End Get
        End Property
        Public ReadOnly Property ExaminerFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerFirstName
            End Get
        End Property
        Public ReadOnly Property ExaminerMiddleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMiddleName
            End Get
        End Property
        Public ReadOnly Property ExaminerLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerLastName
            End Get
        End Property
        Public ReadOnly Property ExaminerSuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerSuffix
            End Get
        End Property
        Public ReadOnly Property ExaminerMDLicenseNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMDLicenseNo
            End Get
        End Property
        Public ReadOnly Property ExaminerMDLicJurisdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMDLicJurisd
            End Get
        End Property
        Public ReadOnly Property ExaminerSpecialtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerSpecialty
            End Get
        End Property
        Public ReadOnly Property ExaminerMDRegistryNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExaminerMDRegistryNo
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_MedicalCertificateRow
            Get
                Return CType(Me.Rows(index),SuperVision_MedicalCertificateRow)
            End Get
        End Property
        Public Event SuperVision_MedicalCertificateRowChanging As SuperVision_MedicalCertificateRowChangeEventHandler
        Public Event SuperVision_MedicalCertificateRowChanged As SuperVision_MedicalCertificateRowChangeEventHandler
        Public Event SuperVision_MedicalCertificateRowDeleting As SuperVision_MedicalCertificateRowChangeEventHandler
        Public Event SuperVision_MedicalCertificateRowDeleted As SuperVision_MedicalCertificateRowChangeEventHandler
        Public Overloads Sub AddSuperVision_MedicalCertificateRow(ByVal row As SuperVision_MedicalCertificateRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_MedicalCertificateDataTable = CType(MyBase.Clone,SuperVision_MedicalCertificateDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_MedicalCertificateDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnreportId = MyBase.Columns("reportId")
            Me.columnExpirationDate = MyBase.Columns("ExpirationDate")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnSelfCertificate = MyBase.Columns("SelfCertificate")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnIssueDate = MyBase.Columns("IssueDate")
            Me.columnSelfCertifDate = MyBase.Columns("SelfCertifDate")
            Me.columnCommercialType = MyBase.Columns("CommercialType")
            Me.columnDateOnRecord = MyBase.Columns("DateOnRecord")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnVarianceIssueDate = MyBase.Columns("VarianceIssueDate")
            Me.columnVarianceExpDate = MyBase.Columns("VarianceExpDate")
            Me.columnVarianceRescindedDate = MyBase.Columns("VarianceRescindedDate")
            Me.columnWaiverIssueDate = MyBase.Columns("WaiverIssueDate")
            Me.columnWaiverExpDate = MyBase.Columns("WaiverExpDate")
            Me.columnSkillPerfEvalIssueDate = MyBase.Columns("SkillPerfEvalIssueDate")
            Me.columnSkillPerfEvalExpDate = MyBase.Columns("SkillPerfEvalExpDate")
            Me.columnRestrictions = MyBase.Columns("Restrictions")
            Me.columnMedicalCertificateSourceID = MyBase.Columns("MedicalCertificateSourceID")
            Me.columnExaminerFirstName = MyBase.Columns("ExaminerFirstName")
            Me.columnExaminerMiddleName = MyBase.Columns("ExaminerMiddleName")
            Me.columnExaminerLastName = MyBase.Columns("ExaminerLastName")
            Me.columnExaminerSuffix = MyBase.Columns("ExaminerSuffix")
            Me.columnExaminerMDLicenseNo = MyBase.Columns("ExaminerMDLicenseNo")
            Me.columnExaminerMDLicJurisd = MyBase.Columns("ExaminerMDLicJurisd")
            Me.columnExaminerSpecialty = MyBase.Columns("ExaminerSpecialty")
            Me.columnExaminerMDRegistryNo = MyBase.Columns("ExaminerMDRegistryNo")
        End Sub
        Private Sub InitClass()
            Me.columnreportId = New Global.System.Data.DataColumn("reportId", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreportId)
            Me.columnExpirationDate = New Global.System.Data.DataColumn("ExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationDate)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnSelfCertificate = New Global.System.Data.DataColumn("SelfCertificate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelfCertificate)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnIssueDate = New Global.System.Data.DataColumn("IssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueDate)
            Me.columnSelfCertifDate = New Global.System.Data.DataColumn("SelfCertifDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelfCertifDate)
            Me.columnCommercialType = New Global.System.Data.DataColumn("CommercialType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommercialType)
            Me.columnDateOnRecord = New Global.System.Data.DataColumn("DateOnRecord", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOnRecord)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnVarianceIssueDate = New Global.System.Data.DataColumn("VarianceIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVarianceIssueDate)
            Me.columnVarianceExpDate = New Global.System.Data.DataColumn("VarianceExpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVarianceExpDate)
            Me.columnVarianceRescindedDate = New Global.System.Data.DataColumn("VarianceRescindedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVarianceRescindedDate)
            Me.columnWaiverIssueDate = New Global.System.Data.DataColumn("WaiverIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWaiverIssueDate)
            Me.columnWaiverExpDate = New Global.System.Data.DataColumn("WaiverExpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWaiverExpDate)
            Me.columnSkillPerfEvalIssueDate = New Global.System.Data.DataColumn("SkillPerfEvalIssueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkillPerfEvalIssueDate)
            Me.columnSkillPerfEvalExpDate = New Global.System.Data.DataColumn("SkillPerfEvalExpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkillPerfEvalExpDate)
            Me.columnRestrictions = New Global.System.Data.DataColumn("Restrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictions)
            Me.columnMedicalCertificateSourceID = New Global.System.Data.DataColumn("MedicalCertificateSourceID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicalCertificateSourceID)
            Me.columnExaminerFirstName = New Global.System.Data.DataColumn("ExaminerFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerFirstName)
            Me.columnExaminerMiddleName = New Global.System.Data.DataColumn("ExaminerMiddleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMiddleName)
            Me.columnExaminerLastName = New Global.System.Data.DataColumn("ExaminerLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerLastName)
            Me.columnExaminerSuffix = New Global.System.Data.DataColumn("ExaminerSuffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerSuffix)
            Me.columnExaminerMDLicenseNo = New Global.System.Data.DataColumn("ExaminerMDLicenseNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMDLicenseNo)
            Me.columnExaminerMDLicJurisd = New Global.System.Data.DataColumn("ExaminerMDLicJurisd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMDLicJurisd)
            Me.columnExaminerSpecialty = New Global.System.Data.DataColumn("ExaminerSpecialty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerSpecialty)
            Me.columnExaminerMDRegistryNo = New Global.System.Data.DataColumn("ExaminerMDRegistryNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExaminerMDRegistryNo)
        End Sub
        Public Function NewSuperVision_MedicalCertificateRow() As SuperVision_MedicalCertificateRow
            Return CType(Me.NewRow,SuperVision_MedicalCertificateRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_MedicalCertificateRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_MedicalCertificateRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_MedicalCertificateRowChanged(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_MedicalCertificateRowChanging(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_MedicalCertificateRowDeleted(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_MedicalCertificateRowDeleting(Me, New SuperVision_MedicalCertificateRowChangeEvent(CType(e.Row,SuperVision_MedicalCertificateRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_MedicalCertificateRow
        Public Function IsreportIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.reportIdColumn)
        End Function
        Public Sub SetreportIdNull()
            Me(Me.tableSuperVision_MedicalCertificate.reportIdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExpirationDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExpirationDateColumn)
        End Function
        Public Sub SetExpirationDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExpirationDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.StatusColumn)
        End Function
        Public Sub SetStatusNull()
            Me(Me.tableSuperVision_MedicalCertificate.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSelfCertificateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SelfCertificateColumn)
        End Function
        Public Sub SetSelfCertificateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SelfCertificateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.DescriptionColumn)
        End Function
        Public Sub SetDescriptionNull()
            Me(Me.tableSuperVision_MedicalCertificate.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.IssueDateColumn)
        End Function
        Public Sub SetIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.IssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSelfCertifDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SelfCertifDateColumn)
        End Function
        Public Sub SetSelfCertifDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SelfCertifDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsCommercialTypeNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.CommercialTypeColumn)
        End Function
        Public Sub SetCommercialTypeNull()
            Me(Me.tableSuperVision_MedicalCertificate.CommercialTypeColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDateOnRecordNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.DateOnRecordColumn)
        End Function
        Public Sub SetDateOnRecordNull()
            Me(Me.tableSuperVision_MedicalCertificate.DateOnRecordColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.LocationColumn)
        End Function
        Public Sub SetLocationNull()
            Me(Me.tableSuperVision_MedicalCertificate.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsVarianceIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.VarianceIssueDateColumn)
        End Function
        Public Sub SetVarianceIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.VarianceIssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsVarianceExpDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.VarianceExpDateColumn)
        End Function
        Public Sub SetVarianceExpDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.VarianceExpDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsVarianceRescindedDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.VarianceRescindedDateColumn)
        End Function
        Public Sub SetVarianceRescindedDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.VarianceRescindedDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsWaiverIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.WaiverIssueDateColumn)
        End Function
        Public Sub SetWaiverIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.WaiverIssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsWaiverExpDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.WaiverExpDateColumn)
        End Function
        Public Sub SetWaiverExpDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.WaiverExpDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSkillPerfEvalIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalIssueDateColumn)
        End Function
        Public Sub SetSkillPerfEvalIssueDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalIssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSkillPerfEvalExpDateNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalExpDateColumn)
        End Function
        Public Sub SetSkillPerfEvalExpDateNull()
            Me(Me.tableSuperVision_MedicalCertificate.SkillPerfEvalExpDateColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsRestrictionsNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.RestrictionsColumn)
        End Function
        Public Sub SetRestrictionsNull()
            Me(Me.tableSuperVision_MedicalCertificate.RestrictionsColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsMedicalCertificateSourceIDNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.MedicalCertificateSourceIDColumn)
        End Function
        Public Sub SetMedicalCertificateSourceIDNull()
            Me(Me.tableSuperVision_MedicalCertificate.MedicalCertificateSourceIDColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerFirstNameColumn)
        End Function
        Public Sub SetExaminerFirstNameNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMiddleNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMiddleNameColumn)
        End Function
        Public Sub SetExaminerMiddleNameNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMiddleNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerLastNameNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerLastNameColumn)
        End Function
        Public Sub SetExaminerLastNameNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerLastNameColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerSuffixNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerSuffixColumn)
        End Function
        Public Sub SetExaminerSuffixNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerSuffixColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMDLicenseNoNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicenseNoColumn)
        End Function
        Public Sub SetExaminerMDLicenseNoNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicenseNoColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMDLicJurisdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicJurisdColumn)
        End Function
        Public Sub SetExaminerMDLicJurisdNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDLicJurisdColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerSpecialtyNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerSpecialtyColumn)
        End Function
        Public Sub SetExaminerSpecialtyNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerSpecialtyColumn) = Global.System.Convert.DBNull
        End Sub
        Public Function IsExaminerMDRegistryNoNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_MedicalCertificate.ExaminerMDRegistryNoColumn)
        End Function
        Public Sub SetExaminerMDRegistryNoNull()
            Me(Me.tableSuperVision_MedicalCertificate.ExaminerMDRegistryNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_MedicalCertificateRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_MedicalCertificateRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_MedicalCertificateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_MedicalCertificateRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_MedicalCertificateRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_MedicalCertificateRowChangeEvent)
    Partial Public Class SuperVision_RestrictionDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuperVision_RestrictionRow)
        Private columnclassId As Global.System.Data.DataColumn
        Public Sub New()
            Me.TableName = "SuperVision_Restriction"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            Me.InitVars()
        End Sub
        Public ReadOnly Property classIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclassId
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As SuperVision_RestrictionRow
            Get
                Return CType(Me.Rows(index),SuperVision_RestrictionRow)
            End Get
        End Property
        Public Event SuperVision_RestrictionRowChanging As SuperVision_RestrictionRowChangeEventHandler
        Public Event SuperVision_RestrictionRowChanged As SuperVision_RestrictionRowChangeEventHandler
        Public Event SuperVision_RestrictionRowDeleting As SuperVision_RestrictionRowChangeEventHandler
        Public Event SuperVision_RestrictionRowDeleted As SuperVision_RestrictionRowChangeEventHandler
        Public Overloads Sub AddSuperVision_RestrictionRow(ByVal row As SuperVision_RestrictionRow)
            Me.Rows.Add(row)
        End Sub
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuperVision_RestrictionDataTable = CType(MyBase.Clone,SuperVision_RestrictionDataTable)
            cln.InitVars()
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuperVision_RestrictionDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnclassId = MyBase.Columns("classId")
        End Sub
        Private Sub InitClass()
            Me.columnclassId = New Global.System.Data.DataColumn("classId", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassId)
        End Sub
        Public Function NewSuperVision_RestrictionRow() As SuperVision_RestrictionRow
            Return CType(Me.NewRow,SuperVision_RestrictionRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SuperVision_RestrictionRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SuperVision_RestrictionRow)
        End Function
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SuperVision_RestrictionRowChanged(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SuperVision_RestrictionRowChanging(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SuperVision_RestrictionRowDeleted(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SuperVision_RestrictionRowDeleting(Me, New SuperVision_RestrictionRowChangeEvent(CType(e.Row,SuperVision_RestrictionRow), e.Action))
        End Sub
    End Class
    Partial Public Class SuperVision_RestrictionRow
        Inherits Global.System.Data.DataRow
        Private tableSuperVision_Restriction As SuperVision_RestrictionDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSuperVision_Restriction = CType(Me.Table,SuperVision_RestrictionDataTable)
        End Sub
        Public Property classId() As Object
            Get
                Return CType(Me(Me.tableSuperVision_Restriction.classIdColumn),Object)
            End Get
            Set(ByVal value As Object)
                Me(Me.tableSuperVision_Restriction.classIdColumn) = value
            End Set
        End Property
        Public Function IsclassIdNull() As Boolean
            Return Me.IsNull(Me.tableSuperVision_Restriction.classIdColumn)
        End Function
        Public Sub SetclassIdNull()
            Me(Me.tableSuperVision_Restriction.classIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    Partial Public Class SuperVision_RestrictionRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As SuperVision_RestrictionRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As SuperVision_RestrictionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As SuperVision_RestrictionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    Public Delegate Sub SuperVision_RestrictionRowChangeEventHandler(ByVal sender As Object, ByVal e As SuperVision_RestrictionRowChangeEvent)
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub
End Class
