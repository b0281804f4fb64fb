' Holds one per-user template row: it is read for whoever is signed in when the object is
' constructed, and Save writes it back as a full replacement. Save uses the UserID captured in the
' constructor, so the object stays tied to that user even if the current user changes later.
Imports System.Data.SqlClient

''' <summary>The current user's on-site contract report template (OnsiteContractTemplate: UserID, OutlookLocation, ReportData as RTF).</summary>
Public Class OnsiteContractTemplate
    Public Property UserID As Integer
    Public Property OutlookLocation As String = ""
    Public Property ReportData As String = ""

    ''' <summary>Loads the current user's template (empty when there is none).</summary>
    Public Sub New()
        ' With no current user, UserID 0 is used for both loading and saving.
        UserID = If(User.current IsNot Nothing, User.current.id, 0)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT OutlookLocation, ReportData FROM OnsiteContractTemplate WHERE UserID=@userId", connection)
                command.Parameters.AddWithValue("userId", UserID)
                Using reader = command.ExecuteReader()
                    ' Only the first row is read. With no row, both strings stay empty.
                    If reader.Read() Then
                        OutlookLocation = Conversion.ToString(reader(0))
                        ReportData = Conversion.ToString(reader(1))
                    End If
                End Using
            End Using
        End Using
    End Sub

    Public Sub Save()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' The delete removes every row for the user before the insert, so afterwards exactly
            ' one row remains.
            Using command As New SqlCommand("DELETE FROM OnsiteContractTemplate WHERE UserID=@userId; INSERT INTO OnsiteContractTemplate (UserID, OutlookLocation, ReportData) VALUES (@userId, @outlook, @data)", connection)
                command.Parameters.AddWithValue("userId", UserID)
                ' Properties set to Nothing are stored as empty strings.
                command.Parameters.AddWithValue("outlook", If(OutlookLocation, ""))
                command.Parameters.AddWithValue("data", If(ReportData, ""))
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
