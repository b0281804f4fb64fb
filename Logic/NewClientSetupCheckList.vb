' Holds one contract's new-client setup checklist as is/date/by properties, three per step. It
' maps them to and from the NewClientSetupCheckList table by matching property names to column
' names through reflection. Loading reads the contract's row if there is one and otherwise keeps
' the defaults. Saving deletes the row and inserts a fresh one inside the caller's transaction. A
' column with no matching property is ignored on load and left out of the INSERT. A property with
' no matching column is neither loaded nor saved.
Imports System.Data.SqlClient

''' <summary>
''' The new-client setup checklist of a contract: for each step whether it is done, when and by whom
''' (one NewClientSetupCheckList row per contract, columns is*, date*, by*).
''' </summary>
Public Class NewClientSetupCheckList
    ''' <summary>
    ''' Each property name must equal its column name, because loading and saving match them by name
    ''' alone.
    ''' </summary>
    Public Property isSharefileAccountCreated As Boolean
    ''' <summary>
    ''' Dates start at DateExtensions.NullDate and names start as empty strings, which is also what
    ''' a contract with no saved row keeps.
    ''' </summary>
    Public Property dateSharefileAccountCreated As Date = DateExtensions.NullDate
    Public Property bySharefileAccountCreated As String = ""
    Public Property isServiceItemsChecked As Boolean
    Public Property dateServiceItemsChecked As Date = DateExtensions.NullDate
    Public Property byServiceItemsChecked As String = ""
    Public Property isMCS150_OnFile As Boolean
    Public Property dateMCS150_OnFile As Date = DateExtensions.NullDate
    Public Property byMCS150_OnFile As String = ""
    Public Property isMCS90_OnFile As Boolean
    Public Property dateMCS90_OnFile As Date = DateExtensions.NullDate
    Public Property byMCS90_OnFile As String = ""
    Public Property isFmcsaPortalAccess As Boolean
    Public Property dateFmcsaPortalAccess As Date = DateExtensions.NullDate
    Public Property byFmcsaPortalAccess As String = ""
    Public Property isDriversEntered As Boolean
    Public Property dateDriversEntered As Date = DateExtensions.NullDate
    Public Property byDriversEntered As String = ""
    Public Property isDriverFoldersCreated As Boolean
    Public Property dateDriverFoldersCreated As Date = DateExtensions.NullDate
    Public Property byDriverFoldersCreated As String = ""
    Public Property isVehiclesEntered As Boolean
    Public Property dateVehiclesEntered As Date = DateExtensions.NullDate
    Public Property byVehiclesEntered As String = ""
    Public Property isVehicleFoldersCreated As Boolean
    Public Property dateVehicleFoldersCreated As Date = DateExtensions.NullDate
    Public Property byVehicleFoldersCreated As String = ""
    Public Property isAccidentsEntered As Boolean
    Public Property dateAccidentsEntered As Date = DateExtensions.NullDate
    Public Property byAccidentsEntered As String = ""
    Public Property isAccidentRegisterCreated As Boolean
    Public Property dateAccidentRegisterCreated As Date = DateExtensions.NullDate
    Public Property byAccidentRegisterCreated As String = ""
    Public Property isRoadsideInspectionsEntered As Boolean
    Public Property dateRoadsideInspectionsEntered As Date = DateExtensions.NullDate
    Public Property byRoadsideInspectionsEntered As String = ""
    Public Property isSmsScoresEntered As Boolean
    Public Property dateSmsScoresEntered As Date = DateExtensions.NullDate
    Public Property bySmsScoresEntered As String = ""
    Public Property isHazmatRegistration As Boolean
    Public Property dateHazmatRegistration As Date = DateExtensions.NullDate
    Public Property byHazmatRegistration As String = ""
    Public Property isHazmatTrainingOnFile As Boolean
    Public Property dateHazmatTrainingOnFile As Date = DateExtensions.NullDate
    Public Property byHazmatTrainingOnFile As String = ""
    Public Property isCompanyPolieisGenerated As Boolean
    Public Property dateCompanyPolieisGenerated As Date = DateExtensions.NullDate
    Public Property byCompanyPolieisGenerated As String = ""
    Public Property isClientTrainingScheduled As Boolean
    Public Property dateClientTrainingScheduled As Date = DateExtensions.NullDate
    Public Property byClientTrainingScheduled As String = ""
    Public Property isDACCFFormsSent As Boolean
    Public Property dateDACCFFormsSent As Date = DateExtensions.NullDate
    Public Property byDACCFFormsSent As String = ""
    Public Property isDAClinicRelationshipsEstablished As Boolean
    Public Property dateDAClinicRelationshipsEstablished As Date = DateExtensions.NullDate
    Public Property byDAClinicRelationshipsEstablished As String = ""
    Public Property isDAConsortiumSetup As Boolean
    Public Property dateDAConsortiumSetup As Date = DateExtensions.NullDate
    Public Property byDAConsortiumSetup As String = ""
    Public Property isDAReasonableSuspicionTraining As Boolean
    Public Property dateDAReasonableSuspicionTraining As Date = DateExtensions.NullDate
    Public Property byDAReasonableSuspicionTraining As String = ""

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The ContractID column has no matching property, so the loop below skips it.
    ''' </summary>
    Public Sub New(contractId As Long)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT * FROM NewClientSetupCheckList WHERE ContractID=@id", connection)
                command.Parameters.AddWithValue("id", contractId)
                Using reader = command.ExecuteReader()
                    ' With no row for the contract, the object keeps the same defaults as the
                    ' empty constructor.
                    If Not reader.Read() Then Return
                    For i = 0 To reader.FieldCount - 1
                        ' IgnoreCase lets a column named IsDriversEntered fill isDriversEntered.
                        ' Record.FromDb is given the property's type to convert the raw value to.
                        Dim prop = GetType(NewClientSetupCheckList).GetProperty(reader.GetName(i), Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        If prop IsNot Nothing Then prop.SetValue(Me, Record.FromDb(reader.GetValue(i), prop.PropertyType))
                    Next
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>Writes the checklist row of the contract (replacing the old one).</summary>
    Friend Sub Save(contractId As Long, connection As SqlConnection, transaction As SqlTransaction)
        ' The column list is read through the caller's connection and transaction, so the whole
        ' save stays on that one connection.
        Dim columns = Record.Columns(connection, "NewClientSetupCheckList", transaction)
        ' Only properties that have a same-named column are written.
        Dim props = GetType(NewClientSetupCheckList).GetProperties().Where(Function(p) columns.Contains(p.Name)).ToList()
        ' Deleting and then inserting replaces the row whether or not one existed. Because both
        ' run in the caller's transaction, whether a failed insert also undoes the delete depends
        ' on the caller rolling back.
        Using command As New SqlCommand("DELETE FROM NewClientSetupCheckList WHERE ContractID=@id", connection, transaction)
            command.Parameters.AddWithValue("id", contractId)
            command.ExecuteNonQuery()
        End Using
        ' Column names and parameter names come from the same property list, so they line up. With
        ' properties A and B, the SQL is INSERT INTO NewClientSetupCheckList (ContractID, A, B)
        ' VALUES (@id, @A, @B).
        Using command As New SqlCommand("INSERT INTO NewClientSetupCheckList (ContractID" & String.Concat(props.Select(Function(p) ", " & p.Name)) & ") VALUES (@id" & String.Concat(props.Select(Function(p) ", @" & p.Name)) & ")", connection, transaction)
            command.Parameters.AddWithValue("id", contractId)
            For Each prop In props
                ' Each value passes through Record.ToDb before it becomes a parameter.
                command.Parameters.AddWithValue(prop.Name, Record.ToDb(prop.GetValue(Me)))
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
