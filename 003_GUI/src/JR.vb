' Fills missing encrypted SSN and licence-number columns in two tables, sets a per-contract risk
' score and category on an MVR report, geocodes vendor addresses, and gives helpers for picking
' combo box entries, parsing numbers and pausing the UI. The bulk routines share one pattern: a
' reader on one connection streams the candidate rows while a second connection runs a
' parameterised UPDATE for each row. The update command's parameters are created once and only
' their values change per row. Errors are shown in a message box, and the connections are closed
' in Finally.
Imports System.Data.SqlClient
Imports Logic

Module JR
    Public CAMSReportingSetup As ReportingClass.SetupClass
    ''' <summary>
    ''' Start time, in seconds since midnight, of the most recent wait call.
    ''' </summary>
    Private ti As Single

    Public Sub EncryptDriverTable()
        Dim cmdGetDrivers As New SqlCommand
        Dim cmdUpdateDrivers As New SqlCommand
        Dim SQL As String
        Dim cn As New SqlConnection(Database.ConnectionString)
        Dim cn2 As New SqlConnection(Database.ConnectionString)
        Dim drd As SqlDataReader
        Dim counter As Double = 0

        ' Two connections are needed because cn stays busy with the open reader while cn2 runs
        ' each UPDATE.
        Try
            Cursor.Current = Cursors.WaitCursor
            cmdGetDrivers.Connection = cn
            cn.Open()

            cmdUpdateDrivers.Connection = cn2
            cn2.Open()

            ' Picks rows where either encrypted column is empty, or where an encrypted column
            ' holds the fixed marker value while its plain column is not empty. ISNULL turns NULLs
            ' into empty strings so the comparisons below can test against "".
            SQL = "SELECT ID,ISNULL(SSN,'') AS SSN,ISNULL(SSNCrypt,'') AS SSNCrypt,ISNULL(DLNumber,'') AS DLNumber,ISNULL(DLNumberCrypt,'') AS DLNumberCrypt FROM Driver WHERE (ISNULL(SSNCrypt,'')='' OR ISNULL(DLNumberCrypt,'')='') OR (ISNULL(SSNCrypt,'')='PNeWRqfPxQFe6GH+8wEZnA==' AND ISNULL(SSN,'')<>'') OR (ISNULL(DLNumberCrypt,'')='PNeWRqfPxQFe6GH+8wEZnA==' AND ISNULL(DLNumber,'')<>'') ORDER BY ID"
            cmdGetDrivers.CommandText = SQL

            cmdUpdateDrivers.CommandText = "UPDATE DRIVER SET SSNCrypt=@SSNCrypt,DLNumberCrypt=@DLNumberCrypt WHERE ID=@ID"
            cmdUpdateDrivers.Parameters.Add(New SqlParameter("ID", SqlDbType.BigInt)).Value = 0
            cmdUpdateDrivers.Parameters.Add(New SqlParameter("SSNCrypt", SqlDbType.VarChar)).Value = ""
            cmdUpdateDrivers.Parameters.Add(New SqlParameter("DLNumberCrypt", SqlDbType.VarChar)).Value = ""

            drd = cmdGetDrivers.ExecuteReader()
            While drd.Read()
                ' Only an empty or marker column is re-encrypted from the plain value. A column
                ' already holding any other value is written back unchanged, because the UPDATE
                ' always sets both columns.
                If drd.Item("SSNCrypt") = "" Or drd.Item("SSNCrypt") = "PNeWRqfPxQFe6GH+8wEZnA==" Then
                    cmdUpdateDrivers.Parameters("SSNCrypt").Value = CStr(drd.Item("SSN")).passwordEncrypt(Database.EncryptionKey)
                Else
                    cmdUpdateDrivers.Parameters("SSNCrypt").Value = drd.Item("SSNCrypt")
                End If
                If drd.Item("DLNumberCrypt") = "" Or drd.Item("DLNumberCrypt") = "PNeWRqfPxQFe6GH+8wEZnA==" Then
                    cmdUpdateDrivers.Parameters("DLNumberCrypt").Value = CStr(drd.Item("DLNumber")).passwordEncrypt(Database.EncryptionKey)
                Else
                    cmdUpdateDrivers.Parameters("DLNumberCrypt").Value = drd.Item("DLNumberCrypt")
                End If
                cmdUpdateDrivers.Parameters("ID").Value = drd.Item("ID")
                cmdUpdateDrivers.ExecuteNonQuery()
            End While
            drd.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            cn.Close()
            cn2.Close()
        End Try
    End Sub
    Public Sub EncryptDrugRandomizerTable()
        Dim cmdGetDrivers As New SqlCommand
        Dim cmdUpdateDrivers As New SqlCommand
        Dim SQL As String
        Dim cn As New SqlConnection(Database.ConnectionString)
        Dim cn2 As New SqlConnection(Database.ConnectionString)
        Dim drd As SqlDataReader
        Dim counter As Double = 0

        Try
            Cursor.Current = Cursors.WaitCursor
            cmdGetDrivers.Connection = cn
            cn.Open()

            cmdUpdateDrivers.Connection = cn2
            cn2.Open()

            ' Same pass as EncryptDriverTable, but only empty encrypted columns are selected. The
            ' plain SSN comes from DriverSSN, aliased to SSN so the loop reads the same column
            ' names.
            SQL = "SELECT ID,ISNULL(DriverSSN,'') AS SSN,ISNULL(SSNCrypt,'') AS SSNCrypt,ISNULL(DLNumber,'') AS DLNumber,ISNULL(DLNumberCrypt,'') AS DLNumberCrypt FROM DrugRandomizerTestReportDetail WHERE (ISNULL(SSNCrypt,'')='' OR ISNULL(DLNumberCrypt,'')='') ORDER BY ID"
            cmdGetDrivers.CommandText = SQL

            cmdUpdateDrivers.CommandText = "UPDATE DrugRandomizerTestReportDetail SET SSNCrypt=@SSNCrypt,DLNumberCrypt=@DLNumberCrypt WHERE ID=@ID"
            cmdUpdateDrivers.Parameters.Add(New SqlParameter("ID", SqlDbType.BigInt)).Value = 0
            cmdUpdateDrivers.Parameters.Add(New SqlParameter("SSNCrypt", SqlDbType.VarChar)).Value = ""
            cmdUpdateDrivers.Parameters.Add(New SqlParameter("DLNumberCrypt", SqlDbType.VarChar)).Value = ""

            drd = cmdGetDrivers.ExecuteReader()
            While drd.Read()
                If drd.Item("SSNCrypt") = "" Then
                    cmdUpdateDrivers.Parameters("SSNCrypt").Value = CStr(drd.Item("SSN")).passwordEncrypt(Database.EncryptionKey)
                Else
                    cmdUpdateDrivers.Parameters("SSNCrypt").Value = drd.Item("SSNCrypt")
                End If
                If drd.Item("DLNumberCrypt") = "" Then
                    cmdUpdateDrivers.Parameters("DLNumberCrypt").Value = CStr(drd.Item("DLNumber")).passwordEncrypt(Database.EncryptionKey)
                Else
                    cmdUpdateDrivers.Parameters("DLNumberCrypt").Value = drd.Item("DLNumberCrypt")
                End If
                cmdUpdateDrivers.Parameters("ID").Value = drd.Item("ID")
                cmdUpdateDrivers.ExecuteNonQuery()
            End While
            drd.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            cn.Close()
            cn2.Close()
        End Try
    End Sub
    Public Function GetRiskPoints(ByVal ReportID As Long) As Double
        Dim cmdGetIncidents As New SqlCommand
        Dim cmdUpdateReport As New SqlCommand
        Dim SQL As String
        Dim cn As New SqlConnection(Database.ConnectionString)
        Dim cn2 As New SqlConnection(Database.ConnectionString)
        Dim drd As SqlDataReader
        Dim TotalPoints As Double = 0

        ' Only cn is opened; the report update reuses it after the reader is closed.
        Try
            Cursor.Current = Cursors.WaitCursor
            cmdGetIncidents.Connection = cn
            cn.Open()
            cmdUpdateReport.Connection = cn

            ' The aggregates have no GROUP BY, so the query returns one row totalling the points
            ' of every ACD Code attribute on the report. If the contract has any override rows,
            ' the assigned total is used; otherwise the default total is used.
            SQL = "SELECT --SuperVision_IncidentAttribute.Type,SuperVision_IncidentAttribute.Text,IncidentCodePoint.ID," & vbCrLf &
                "SUM(IncidentCodePoint.DefaultPoints) AS DefaultPoints,SUM(ISNULL(IncidentCodePointByContract.AssignedPoints,0)) AS AssignedPoints,ISNULL(COUNT(IncidentCodePointByContract.ID),0) AS ClientPointCount" & vbCrLf &
                "FROM SuperVision_MVRReport LEFT JOIN SuperVision_Incident ON SuperVision_MVRReport.ID=SuperVision_Incident.reportId LEFT JOIN SuperVision_IncidentAttribute ON SuperVision_Incident.ID=SuperVision_IncidentAttribute.incidentId AND SuperVision_IncidentAttribute.Type='ACD Code'" & vbCrLf &
                "LEFT JOIN ServiceContract ON SuperVision_MVRReport.contractId=ServiceContract.ID" & vbCrLf &
                "LEFT JOIN IncidentCodePoint ON SuperVision_IncidentAttribute.Text=IncidentCodePoint.CodeName" & vbCrLf &
                "LEFT JOIN IncidentCodePointByContract ON IncidentCodePoint.ID=IncidentCodePointByContract.IncidentID AND IncidentCodePointByContract.ContractID=ServiceContract.ID" & vbCrLf &
                "WHERE SuperVision_Incident.reportId=@ReportID"
            cmdGetIncidents.Parameters.Add(New SqlParameter("ReportID", SqlDbType.BigInt)).Value = ReportID
            cmdGetIncidents.CommandText = SQL

            drd = cmdGetIncidents.ExecuteReader()
            While drd.Read()
                ' ClientPointCount comes from COUNT and is never NULL. The summed columns can be
                ' NULL when nothing matches, and then TotalPoints stays 0.
                If GetValue(drd.Item("ClientPointCount")) > 0 Then
                    If drd.Item("AssignedPoints") IsNot DBNull.Value Then TotalPoints = GetValue(drd.Item("AssignedPoints"))
                Else
                    If drd.Item("DefaultPoints") IsNot DBNull.Value Then TotalPoints = GetValue(drd.Item("DefaultPoints"))
                End If
            End While
            drd.Close()

            cmdUpdateReport.CommandText = "UPDATE SuperVision_MVRReport SET ClientRiskPoints=@Points,ClientRiskCategory=@ClientRiskCategory WHERE ID=@ID"
            cmdUpdateReport.Parameters.Add(New SqlParameter("ID", SqlDbType.BigInt)).Value = ReportID
            cmdUpdateReport.Parameters.Add(New SqlParameter("Points", SqlDbType.Float)).Value = TotalPoints
            ' Score bands: 10 or more is High, 6 to under 10 is Medium, 1 to under 6 is Low, and
            ' below 1 is Clear. For example, 7 points gives Medium and 0.5 gives Clear.
            If TotalPoints >= 10 Then
                cmdUpdateReport.Parameters.Add(New SqlParameter("ClientRiskCategory", SqlDbType.VarChar)).Value = "High"
            ElseIf TotalPoints >= 6 Then
                cmdUpdateReport.Parameters.Add(New SqlParameter("ClientRiskCategory", SqlDbType.VarChar)).Value = "Medium"
            ElseIf TotalPoints >= 1 Then
                cmdUpdateReport.Parameters.Add(New SqlParameter("ClientRiskCategory", SqlDbType.VarChar)).Value = "Low"
            Else
                cmdUpdateReport.Parameters.Add(New SqlParameter("ClientRiskCategory", SqlDbType.VarChar)).Value = "Clear"
            End If
            cmdUpdateReport.ExecuteNonQuery()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' If an exception occurs, the value computed so far is still returned; that is 0 if the
        ' read failed.
        Return TotalPoints
    End Function

    ''' <summary>
    ''' Selects the first item whose ListItem value, as text, equals Data. If none matches and
    ''' AddAnyway is set, a placeholder item is appended but not selected. Data must convert to an
    ''' Integer for that append.
    ''' </summary>
    Public Sub LoadItemInCombo(ByRef cb As ComboBox, ByVal Data As String, Optional ByVal AddAnyway As Boolean = True)
        Dim _isLoaded As Boolean = False
        For i As Integer = 0 To cb.Items.Count - 1
            If CType(cb.Items(i), ListItem).Value.ToString = Data Then
                cb.SelectedIndex = i
                _isLoaded = True
                Exit For
            End If
        Next
        If Not _isLoaded And AddAnyway Then
            cb.Items.Add(New ListItem("ITEM NOT IN LIST", CInt(Data)))
        End If
    End Sub
    ''' <summary>
    ''' Same as LoadItemInCombo, but it matches on ListItem2.ID and stores Data as given, without
    ''' integer conversion.
    ''' </summary>
    Public Sub LoadItemInCombo2(ByRef cb As ComboBox, ByVal Data As String, Optional ByVal AddAnyway As Boolean = True)
        Dim _isLoaded As Boolean = False
        For i As Integer = 0 To cb.Items.Count - 1
            If CType(cb.Items(i), ListItem2).ID.ToString = Data Then
                cb.SelectedIndex = i
                _isLoaded = True
                Exit For
            End If
        Next
        If Not _isLoaded And AddAnyway Then
            cb.Items.Add(New ListItem2("ITEM NOT IN LIST", Data))
        End If
    End Sub
    ''' <summary>
    ''' Returns 0 for an empty or non-numeric string, so callers can sum or compare without checking
    ''' first.
    ''' </summary>
    Public Function GetValue(ByVal s As String) As Double
        Dim result As Double = 0

        If s <> "" Then
            If IsNumeric(s) Then
                result = CDbl(s)
            End If
        End If

        Return result
    End Function
    ''' <summary>
    ''' Busy-waits while pumping window messages, so the form stays responsive. Timer counts seconds
    ''' since midnight. When a wait crosses midnight, t drops by about a day, so 86400 is added. For
    ''' example, with ti = 86399 and seconds = 2, a reading of 0.5 is below 43199 and becomes
    ''' 86400.5, and the loop continues until 86401.
    ''' </summary>
    Public Sub wait(ByVal seconds As Single)
        ti = Microsoft.VisualBasic.Timer
        Dim t As Double = ti
        Do While t < ti + seconds
            System.Windows.Forms.Application.DoEvents()
            t = Microsoft.VisualBasic.Timer
            If t < ti - 43200 Then t += 86400
        Loop
    End Sub

    Public Sub UpdateVendorLatLong()
        Dim cmdGetVendors As New SqlCommand
        Dim cmdUpdateVendor As New SqlCommand
        Dim SQL As String
        Dim cn As New SqlConnection(Database.ConnectionString)
        Dim cn2 As New SqlConnection(Database.ConnectionString)
        Dim dr As SqlDataReader

        Try
            Cursor.Current = Cursors.WaitCursor
            cmdGetVendors.Connection = cn
            cn.Open()

            cmdUpdateVendor.Connection = cn2
            cn2.Open()
            cmdUpdateVendor.CommandText = "UPDATE Vendor SET Latitude=@lat,Longitude=@long WHERE ID=@ID"
            cmdUpdateVendor.Parameters.Add(New SqlParameter("ID", SqlDbType.BigInt)).Value = 0
            cmdUpdateVendor.Parameters.Add(New SqlParameter("lat", SqlDbType.Float)).Value = 0
            cmdUpdateVendor.Parameters.Add(New SqlParameter("long", SqlDbType.Float)).Value = 0

            ' Only vendors with a full address and a missing coordinate are geocoded.
            SQL = "select * from Vendor where isnull(address1,'')<>'' and isnull(city,'')<>'' and isnull(state,'')<>'' and ISNULL(zip,'')<>'' and (Latitude is null or Longitude is null)"
            cmdGetVendors.CommandText = SQL
            dr = cmdGetVendors.ExecuteReader
            While dr.Read
                Try
                    Dim gp As GoogleMap.GeoPosition = GoogleMap.GetLocation(CStr(dr("Address1")), CStr(dr("city")), CStr(dr("State")), CStr(dr("zip")), Nothing)
                    ' A NaN from the lookup is replaced by 360, which is outside any real latitude
                    ' or longitude. The row then no longer has a NULL coordinate, so later runs do
                    ' not select it again.
                    If Double.IsNaN(gp.Latitude) Then
                        gp.Latitude = 360
                    End If
                    If Double.IsNaN(gp.Longitude) Then
                        gp.Longitude = 360
                    End If
                    cmdUpdateVendor.Parameters("ID").Value = dr("ID")
                    cmdUpdateVendor.Parameters("lat").Value = gp.Latitude
                    cmdUpdateVendor.Parameters("long").Value = gp.Longitude
                    cmdUpdateVendor.ExecuteNonQuery()
                Catch ex As GoogleMap.QuotaExceededException

                End Try
            End While
            dr.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            cn.Close()
            cn2.Close()
        End Try
    End Sub

    'What report screens hand to ReportProcessQueue.SetReport_ReturnObjectType: the report shown in its window.
    Public Enum ReportReturnTypes
        ''' <summary>
        ''' Both members share the value 3, so comparing against either one gives the same result.
        ''' </summary>
        ToScreen = 3
        Form = 3
    End Enum
End Module
