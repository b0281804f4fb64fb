' Loads a driver application through the Record base class, then on the same connection reads the
' contract's optional-step flags and finds the latest transfer that is not complete. The base
' class fills the mapped columns and calls FillExtra with the row, which builds the applicant
' name. Update stamps the submitted date and the edit flag before SaveRecord, either on its own
' connection or on a caller's connection and transaction. Delete removes the PDFs, the transfers
' and then the application in one transaction, and logs the deletion only after the commit.
Imports System.Data.SqlClient

''' <summary>
''' A driver's employment application (table web_DriverApplication) with what its wizard needs: the applicant's name,
''' the contract's optional steps (ServiceContract AppIncludePSP, UsesCBC, AppIncludeDACH, AppIncludeControlledSubstance)
''' and an open transfer (web_DriverMoveApplication).
''' </summary>
Public Class DriverApplicationSummary
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "web_DriverApplication"

    ''' <summary>
    ''' The stored column is clientId; DriverMoveApplicationSummary reads the same column as
    ''' app.clientId.
    ''' </summary>
    <Column("clientId")>
    Public Property contractId As Integer
    Public Property driverAccountId As Integer
    Public Property status As String = ""
    Public Property dateSubmitted As Date?
    Public Property canDriverEdit As Boolean
    Public Property currentFile As String = ""

    Private _applicantName As String = ""
    Private _transferId As Integer
    ''' <summary>
    ''' Stays True when no contract row is found or the contract has no AppIncludeDACH column.
    ''' </summary>
    Private _includeDach As Boolean = True
    Private _includeCBC As Boolean
    Private _includePSP As Boolean
    ''' <summary>
    ''' Same default rule as _includeDach, for the AppIncludeControlledSubstance column.
    ''' </summary>
    Private _includeControlledSubstance As Boolean = True

    Public ReadOnly Property applicantName As String
        Get
            Return _applicantName
        End Get
    End Property

    ''' <summary>The open transfer (web_DriverMoveApplication) of this application, 0 when none.</summary>
    Public ReadOnly Property transferId As Integer
        Get
            Return _transferId
        End Get
    End Property

    Public ReadOnly Property includeDach As Boolean
        Get
            Return _includeDach
        End Get
    End Property

    Public ReadOnly Property includeCBC As Boolean
        Get
            Return _includeCBC
        End Get
    End Property

    Public ReadOnly Property includePSP As Boolean
        Get
            Return _includePSP
        End Get
    End Property

    Public ReadOnly Property includeControlledSubstance As Boolean
        Get
            Return _includeControlledSubstance
        End Get
    End Property

    ''' <summary>Loads an application; an unknown id throws ArgumentOutOfRangeException.</summary>
    Public Sub New(id As Object)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Load(Conversion.ToInteger(id), cn)
            ' Me.id stays 0 after Load when no row matches, which is how an unknown id is
            ' detected.
            If Me.id = 0 Then Throw New ArgumentOutOfRangeException(NameOf(id), "No application " & Conversion.ToString(id))
            Using cmd As New SqlCommand("SELECT * FROM ServiceContract WHERE ID=@id", cn)
                cmd.Parameters.AddWithValue("id", contractId)
                Using r = cmd.ExecuteReader()
                    If r.Read() Then
                        ' The column list lets each flag fall back to its default when the column
                        ' does not exist, instead of throwing; the name match ignores case.
                        Dim names = Enumerable.Range(0, r.FieldCount).Select(Function(i) r.GetName(i)).ToList()
                        Dim flag = Function(column As String, fallback As Boolean) _
                            If(names.Contains(column, StringComparer.OrdinalIgnoreCase), Conversion.ToBoolean(r(column)), fallback)
                        ' With no AppIncludePSP column, includePSP stays False; with no
                        ' AppIncludeDACH column, includeDach stays True.
                        _includePSP = flag("AppIncludePSP", False)
                        _includeCBC = flag("UsesCBC", False)
                        _includeDach = flag("AppIncludeDACH", True)
                        _includeControlledSubstance = flag("AppIncludeControlledSubstance", True)
                    End If
                End Using
            End Using
            ' Only transfers without a transferCompleteDate count, and the highest id wins; with
            ' none, ExecuteScalar returns nothing and transferId is taken as 0.
            Using cmd As New SqlCommand("SELECT TOP 1 id FROM web_DriverMoveApplication WHERE appId=@id AND transferCompleteDate IS NULL ORDER BY id DESC", cn)
                cmd.Parameters.AddWithValue("id", Me.id)
                _transferId = Conversion.ToInteger(cmd.ExecuteScalar())
            End Using
        End Using
    End Sub

    Protected Overrides Sub FillExtra(reader As IDataRecord)
        ' Trim removes the joining space when a part is empty: "Ann" and "" give "Ann".
        _applicantName = (Conversion.ToString(reader("applicantNameFirst")) & " " & Conversion.ToString(reader("applicantNameLast"))).Trim()
    End Sub

    ''' <summary>Saves the application; submitted stamps dateSubmitted, driverCanEdit sets whether the driver may still edit it.</summary>
    Public Sub Update(editBy As String, submitted As Boolean, Optional driverCanEdit As Boolean? = Nothing)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Update(editBy, cn, Nothing, submitted, driverCanEdit)
        End Using
    End Sub

    ''' <summary>
    ''' A caller's transaction lets the save join a larger unit of work; the other overload passes
    ''' Nothing and its own connection.
    ''' </summary>
    Public Sub Update(editBy As String, connection As SqlConnection, transaction As SqlTransaction, submitted As Boolean, Optional driverCanEdit As Boolean? = Nothing)
        ' Each submitted call sets the current time again, replacing any earlier dateSubmitted.
        If submitted Then dateSubmitted = Date.Now
        ' Nothing leaves canDriverEdit as loaded.
        If driverCanEdit.HasValue Then canDriverEdit = driverCanEdit.Value
        SaveRecord(editBy, connection, transaction)
    End Sub

    ''' <summary>Deletes the application with its pages, PDFs and transfers, logging who did it.</summary>
    Public Sub Delete(editBy As String)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using tx = cn.BeginTransaction()
                ' The application row is removed last, after its dependent rows; all three
                ' statements commit together or not at all.
                For Each statement In {"DELETE FROM web_DriverApplicationPdf WHERE appId=@id",
                                 "DELETE FROM web_DriverMoveApplication WHERE appId=@id",
                                 "DELETE FROM web_DriverApplication WHERE id=@id"}
                    Using cmd As New SqlCommand(statement, cn, tx)
                        cmd.Parameters.AddWithValue("id", id)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                tx.Commit()
            End Using
        End Using
        ' The log entry is written only after the commit, so a failed delete is not logged; it
        ' records the applicant name as the old value.
        Using logger As New EditLogger(editBy, "web_DriverApplication", id)
            logger.LogChange("Deleted", applicantName, "")
        End Using
    End Sub
End Class
