' Compact bases for the typed DataSets and TableAdapters whose generated designer files are not in the repository:
' a typed table with its typed rows, and an adapter that fills a table from its T-SQL with the caller's values as
' parameters (connection from My.Settings.CS, as the generated adapters do).
Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Concrete subclasses add their own columns, since nothing here does. They also need a public
''' parameterless constructor, because CreateInstance builds copies for Clone and Copy through it.
''' </summary>
Public MustInherit Class ReportDataTable(Of TRow As DataRow)
    Inherits TypedTableBase(Of TRow)

    Protected Sub New(name As String)
        MyBase.New()
        TableName = name
    End Sub

    Default Public ReadOnly Property Item(index As Integer) As TRow
        Get
            Return CType(Rows(index), TRow)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return Rows.Count
        End Get
    End Property

    Public Function NewTypedRow() As TRow
        Return CType(NewRow(), TRow)
    End Function

    Protected Overrides Function GetRowType() As Type
        Return GetType(TRow)
    End Function

    Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
        ' The binding flags let TRow keep a Friend or Private constructor that takes the
        ' DataRowBuilder. A TRow without such a constructor makes every NewRow throw
        ' MissingMethodException, and so every fill.
        Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, New Object() {builder}, Nothing), DataRow)
    End Function

    Protected Overrides Function CreateInstance() As DataTable
        Return CType(Activator.CreateInstance(Me.GetType()), DataTable)
    End Function
End Class

Public MustInherit Class ReportTableAdapter
    Inherits System.ComponentModel.Component

    Private ReadOnly _sql As String
    Private ReadOnly _paramNames() As String
    Private _adapter As SqlDataAdapter
    Private _connection As SqlConnection
    Private _transaction As SqlTransaction

    ''' <summary>
    ''' The Adapter property later turns each name into a parameter called "@" plus the name, kept
    ''' in this order. FillTable assigns its values by position, so the names "From", "To" take
    ''' values(0) and values(1).
    ''' </summary>
    Protected Sub New(sql As String, ParamArray paramNames() As String)
        _sql = sql
        _paramNames = paramNames
        ClearBeforeFill = True
    End Sub

    Public Property ClearBeforeFill As Boolean
    Public Property SelectCommandTimeout As Integer = 30

    Public Property Connection As SqlConnection
        Get
            ' Created from the CS setting on first read and then kept. Nothing here opens it,
            ' because Fill opens a closed connection for the call and closes it afterwards.
            If _connection Is Nothing Then _connection = New SqlConnection(Global.ReportingClass.My.MySettings.Default.CS)
            Return _connection
        End Get
        Set(value As SqlConnection)
            _connection = value
        End Set
    End Property

    Public Property Transaction As SqlTransaction
        Get
            Return _transaction
        End Get
        Set(value As SqlTransaction)
            _transaction = value
        End Set
    End Property

    Public Sub SetConnection(connection As SqlConnection, transaction As SqlTransaction)
        Me.Connection = connection
        Me.Transaction = transaction
    End Sub

    ''' <summary>The adapter with its SELECT (callers may rewrite SelectCommand.CommandText before Fill).</summary>
    Public ReadOnly Property Adapter As SqlDataAdapter
        Get
            If _adapter Is Nothing Then
                ' Built once and cached, so a rewritten CommandText and the last parameter values
                ' stay in place for every later fill.
                _adapter = New SqlDataAdapter(New SqlCommand(_sql))
                For Each n In _paramNames
                    _adapter.SelectCommand.Parameters.Add(New SqlParameter("@" & n, DBNull.Value))
                Next
            End If
            Return _adapter
        End Get
    End Property

    Protected Function FillTable(table As DataTable, ParamArray values() As Object) As Integer
        Dim cmd = Adapter.SelectCommand
        cmd.Connection = Connection
        cmd.Transaction = Transaction
        cmd.CommandTimeout = SelectCommandTimeout
        For i = 0 To values.Length - 1
            ' A value of Nothing becomes DBNull. With fewer values than parameters, the rest keep
            ' the previous call's values. More values than parameters makes the index throw.
            cmd.Parameters(i).Value = If(values(i), DBNull.Value)
        Next
        ' With ClearBeforeFill off, rows are appended, or merged by primary key where the table
        ' has one. The result is the row count that Fill reports.
        If ClearBeforeFill Then table.Clear()
        Return Adapter.Fill(table)
    End Function
End Class
