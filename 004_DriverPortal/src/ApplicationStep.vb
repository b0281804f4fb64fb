Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports Logic

''' <summary>
''' Base of the employment application's step pages on Application.Master. A step names its columns
''' of web_DriverApplication with Field and, when it keeps a list, its child table with Rows and the
''' columns of one row with RowField. The first request shows the saved answers and rows; a postback
''' whose answers pass the page's validators saves them and lets the master enable the next step, and
''' the master's Back/Next then move on. Add (validation group "add") stores one more row.
''' The master is reached late-bound (app, EnableNextPage), so a step needs only its markup.
''' </summary>
Public MustInherit Class ApplicationStep
    Inherits System.Web.UI.Page

    Private Const AppTable As String = "OBDAVIO_DriverPortal.dbo.web_DriverApplication"
    Private ReadOnly _fields As New List(Of Tuple(Of String, Control, SqlDbType))
    Private ReadOnly _rowFields As New List(Of Tuple(Of String, Control, SqlDbType))
    Private _rowTable As String
    Private _rowGrid As GridView

    ''' <summary>The application loaded by the master from ?appId.</summary>
    Protected ReadOnly Property App As Object
        Get
            Return CObj(MyBase.Master).app
        End Get
    End Property

    ''' <summary>Names the step's columns (Field, Rows, RowField); runs on every request.</summary>
    Protected MustOverride Sub MapFields()

    Protected Sub Field(column As String, ctl As Control, Optional type As SqlDbType = SqlDbType.VarChar)
        _fields.Add(Tuple.Create(column, ctl, type))
    End Sub

    Protected Sub Rows(table As String, grid As GridView)
        _rowTable = "OBDAVIO_DriverPortal.dbo." & table
        _rowGrid = grid
    End Sub

    Protected Sub RowField(column As String, ctl As Control, Optional type As SqlDbType = SqlDbType.VarChar)
        _rowFields.Add(Tuple.Create(column, ctl, type))
    End Sub

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            MapFields()
            If Not IsPostBack Then
                _LoadForm()
                _LoadRows()
            Else
                ' Only the step's own answers (default group) decide; the Add row fields have their group.
                Validate("")
                If IsValid Then
                    _SaveForm()
                    Saved()
                End If
            End If
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    ''' <summary>After a valid save: the master enables the next step.</summary>
    Protected Overridable Sub Saved()
        CObj(MyBase.Master).EnableNextPage()
    End Sub

    ''' <summary>Stores the Add fields as one more row of the step's table when they are valid.</summary>
    Protected Sub AddRow()
        If GetValidators("add").Cast(Of IValidator).Any(Function(v) Not v.IsValid) Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim names = String.Join(",", _rowFields.Select(Function(f) f.Item1))
            Dim values = String.Join(",", _rowFields.Select(Function(f, i) "@p" & i))
            Dim cm As New SqlCommand("INSERT INTO " & _rowTable & " (AppId," & names & ") VALUES (@appId," & values & ")", cn)
            cm.Parameters.AddWithValue("appId", App.id)
            For i = 0 To _rowFields.Count - 1
                cm.Parameters.Add("p" & i, _rowFields(i).Item3).Value = _Value(_rowFields(i).Item2, _rowFields(i).Item3)
                _Show(_rowFields(i).Item2, DBNull.Value)
            Next
            cm.ExecuteNonQuery()
        End Using
        _LoadRows()
    End Sub

    Private Sub _LoadForm()
        If _fields.Count = 0 Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cm As New SqlCommand("SELECT " & String.Join(",", _fields.Select(Function(f) f.Item1)) & " FROM " & AppTable & " WHERE id=@appId", cn)
            cm.Parameters.AddWithValue("appId", App.id)
            Using dr = cm.ExecuteReader
                If dr.Read Then
                    For i = 0 To _fields.Count - 1
                        _Show(_fields(i).Item2, dr(i))
                    Next
                End If
            End Using
        End Using
    End Sub

    Private Sub _LoadRows()
        If _rowGrid Is Nothing Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            Dim cm As New SqlCommand("SELECT " & String.Join(",", _rowFields.Select(Function(f) f.Item1)) & " FROM " & _rowTable & " WHERE AppId=@appId", cn)
            cm.Parameters.AddWithValue("appId", App.id)
            Using adapter As New SqlDataAdapter(cm), dt As New DataTable
                adapter.Fill(dt)
                _rowGrid.DataSource = dt
                _rowGrid.DataBind()
            End Using
        End Using
    End Sub

    Private Sub _SaveForm()
        If _fields.Count = 0 Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim sets = String.Join(",", _fields.Select(Function(f, i) f.Item1 & "=@p" & i))
            Dim cm As New SqlCommand("UPDATE " & AppTable & " SET " & sets & " WHERE id=@appId", cn)
            cm.Parameters.AddWithValue("appId", App.id)
            For i = 0 To _fields.Count - 1
                cm.Parameters.Add("p" & i, _fields(i).Item3).Value = _Value(_fields(i).Item2, _fields(i).Item3)
            Next
            cm.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub _Show(ctl As Control, value As Object)
        If TypeOf ctl Is TextBox Then
            CType(ctl, TextBox).Text = If(TypeOf value Is Date, CDate(value).ToString("MM/dd/yyyy"), Conversion.ToString(value))
        ElseIf TypeOf ctl Is YesNoPicker Then
            CType(ctl, YesNoPicker).Checked = Conversion.ToNullableBoolean(value)
        ElseIf TypeOf ctl Is CheckBox Then
            CType(ctl, CheckBox).Checked = Conversion.ToBoolean(value)
        End If
    End Sub

    Private Function _Value(ctl As Control, type As SqlDbType) As Object
        Dim value As Object = Nothing
        If TypeOf ctl Is TextBox Then
            Dim text = CType(ctl, TextBox).Text.Trim
            If text <> "" Then value = text
        ElseIf TypeOf ctl Is YesNoPicker Then
            value = CType(ctl, YesNoPicker).Checked
        ElseIf TypeOf ctl Is CheckBox Then
            value = CType(ctl, CheckBox).Checked
        End If
        If value Is Nothing Then Return DBNull.Value
        Select Case type
            Case SqlDbType.DateTime : Return CDate(value)
            Case SqlDbType.Int : Return Conversion.ToInteger(value)
            Case SqlDbType.Bit : Return CBool(value)
            Case SqlDbType.Float : Return CDbl(value)
        End Select
        Return value
    End Function

End Class
