Imports System.Data.SqlClient

''' <summary>What the application window (WebAppEntry) shows beside the application's own columns.</summary>
Partial Public Class DriverApplicationSummary

    ''' <summary>The driver made from this application (Driver.webAppID), 0 while none is.</summary>
    Public ReadOnly Property DriverID As Long
        Get
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Using cmd As New SqlCommand("SELECT ID FROM Driver WHERE webAppID=@id", cn)
                    cmd.Parameters.AddWithValue("id", id)
                    Return Conversion.ToInteger(cmd.ExecuteScalar())
                End Using
            End Using
        End Get
    End Property

    ''' <summary>Who acts next on an application of its status: the driver while it is open to them, the client once it is decided.</summary>
    Public ReadOnly Property responsible As String
        Get
            Select Case status
                Case "incomplete", "transfer pending" : Return "Driver"
                Case "submitted", "in review" : Return "OBDAVIO"
                Case "prequal", "hired", "rejected" : Return "Client"
                Case Else : Return ""
            End Select
        End Get
    End Property

    Public ReadOnly Property dateStarted As Date
        Get
            Return enteredDate
        End Get
    End Property

    Public ReadOnly Property dateUpdated As Date
        Get
            Return editedDate
        End Get
    End Property
End Class
