' Attaches files that are waiting under ~/DocUploads to a contract, filing each under a category,
' an optional subcategory and an optional related record. Page_Load reads the contract, context
' and item from the query string. On the first request it resets the FileUpload session slots,
' builds the category list from the user's permissions and preselects a category. It then fills
' ddlSubCategory and ddlExtra, and ddlCategory_SelectedIndexChanged repeats that filling when the
' category changes. btnSave_Click reads the file names from the session slots and writes each file
' in three steps: a DocumentsNew metadata row, a Documents blob row and a DocumentsNewLog audit
' row. It then deletes the file from disk.
Imports Logic
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.UI
Imports Logic.DateExtensions
Imports System.Web.UI.WebControls
Imports System

Public Class DocumentsUploads
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Read from the "cid" query parameter on every request, including postbacks, and passed to
    ''' every Load* method and to the save.
    ''' </summary>
    Public Property contractId As Integer
    ''' <summary>
    ''' Read from the "ctx" query parameter; only used on the first request to choose which category
    ''' is preselected.
    ''' </summary>
    Public Property itemContext As String
    ''' <summary>
    ''' Read from the "itemid" query parameter; a nonzero value preselects that record in ddlExtra
    ''' on the first request.
    ''' </summary>
    Public Property itemId As Integer
    ''' <summary>
    ''' Upper bound for the session slot keys. The init, check and reset loops use 0 To FileCount,
    ''' so they cover 26 keys, FileUpload0 through FileUpload25.
    ''' </summary>
    Private FileCount As Int16 = 25

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
        ' Called before any contract data is read or shown, so every later query runs for a
        ' contract already passed through this check.
        Master.CurrentClient.VerifyContractAccess(contractId)
        itemContext = Logic.Conversion.ToString(Request.Params("ctx"))
        itemId = Logic.Conversion.ToInteger(Request.Params("itemid"))

        ' Slot reset and list building happen only on the first request, so file names stored in
        ' the slots during later postbacks survive until Save runs.
        If Not Page.IsPostBack Then
            ' Session.Add overwrites an existing key, so reopening the page drops any file names
            ' left in the slots from an earlier visit.
            System.Web.HttpContext.Current.Session.Add("FileUploadCount", 0)
            For i As Integer = 0 To FileCount
                System.Web.HttpContext.Current.Session.Add("FileUpload" & i, "")
            Next
            LoadCatagories()
            Select Case itemContext
                ' Each context maps to a fixed category ID from DocumentCatagoriesNew. For any
                ' other context the blank item (value 0) that LoadCatagories added first stays
                ' selected.
                Case "Driver" : ddlCategory.SelectedValue = 3
                Case "Accident" : ddlCategory.SelectedValue = 1
                Case "RoadsideInspection" : ddlCategory.SelectedValue = 7
                Case "Training" : ddlCategory.SelectedValue = 8
                Case "Vehicle" : ddlCategory.SelectedValue = 9
            End Select
            ' The blank item has value 0, so when no context matched, this block is skipped and
            ' both dependent lists stay unfilled.
            If ddlCategory.SelectedItem.Value > 0 Then
                LoadSubCategorys(ddlCategory.SelectedItem.Value)
                ' The related-record loader is chosen by the category's display text, not its ID,
                ' so these strings must match DocumentCatagoriesNew.Name exactly. A category with
                ' no case here gets subcategories but an ddlExtra that holds no records.
                Select Case ddlCategory.SelectedItem.Text
                    Case "Accident" : LoadAccidents(contractId)
                    Case "Driver" : LoadDrivers(contractId)
                    Case "Drug And Alcohol" : LoadDrugTest(contractId)
                    Case "Carrier Registration & Permits" : LoadRegistrationDocs(contractId)
                    Case "Roadside Inspection" : LoadRoadSideInspections(contractId)
                    Case "Training" : LoadTraining(contractId)
                    Case "Vehicle" : LoadVehicles(contractId)
                    Case "Client Contact" : LoadClientContact(contractId)
                    Case "Contract Note" : LoadContractNote(contractId)
                End Select
                ' Runs after the loader has filled ddlExtra, because the value can only be
                ' selected once the matching record is in the list.
                If itemId <> 0 Then ddlExtra.SelectedValue = itemId
            End If
        End If

        With Master.CurrentClient.Permissions
            ' Checked on every request, including postbacks, so a user without this permission
            ' gets HTTP 403 for every action on the page.
            If Not .Contains("View Document Upload Page") Then Throw New System.Web.HttpException(403, "Forbidden")
            If .Contains("Document Upload - Mark as Reviewed") Then
                phMarkDocumentsAsReviewed.Visible = True
            Else
                phMarkDocumentsAsReviewed.Visible = False
            End If
        End With

        ' On a postback the posted dropdown selection is already applied when Load runs, so the
        ' uploader follows the user's current choice. Index 0 is the blank entry, so it counts as
        ' no category chosen.
        If Me.ddlCategory.SelectedIndex > 0 Then
            phDocUploader.Visible = True
        Else
            phDocUploader.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds ddlCategory from scratch. The blank entry with value 0 always goes first, and a
    ''' category is added only when the user holds the matching upload permission. If the query
    ''' fails, the blank entry stays, the error label is set and no exception leaves the method.
    ''' </summary>
    Private Sub LoadCatagories()
        Dim objCmd As New SqlCommand
        Dim objCatagotyReader As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        With Master.CurrentClient.Permissions
            Try
                Me.ddlCategory.Items.Clear()
                Me.ddlCategory.Items.Add(New ListItem("", 0))
                objConn.Open()
                objCmd.Connection = objConn
                objCmd.CommandText = "SELECT id,Name FROM DocumentCatagoriesNew ORDER BY Name"
                objCatagotyReader = objCmd.ExecuteReader()
                While objCatagotyReader.Read
                    ' The permission name is built from the category name. For example, a row
                    ' named "Vehicle" is listed only if the user holds "Upload Documents -
                    ' Vehicle".
                    If .Contains("Upload Documents - " & objCatagotyReader("Name")) Then
                        ddlCategory.Items.Add(New ListItem(objCatagotyReader("Name"), objCatagotyReader("ID")))
                    End If
                End While
                objCatagotyReader.Close()
            Catch ex As Exception
                Me.lblError.Text = "Unable to load the document categories."
            Finally
                ' The Finally closes the connection whether the read succeeded or not. The reader
                ' has already been closed on the success path.
                objConn.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Fills ddlSubCategory with the subcategories whose CategoryId matches the argument, after a
    ''' blank entry with value 0. Callers pass the selected category's value, so the blank category
    ''' (0) usually yields only the blank entry.
    ''' </summary>
    Private Sub LoadSubCategorys(ByVal CatagoryId As Long)
        Dim objCmd As New SqlCommand
        Dim objSubCatagotyReader As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        ' This guard tests the dropdown's current selection, not the CatagoryId argument.
        If ddlCategory.SelectedItem.Value <> "" Then
            Try
                Me.ddlSubCategory.Items.Clear()
                objConn.Open()
                ' The blank subcategory lets the user save without picking one; its value 0 is
                ' what reaches @SubCategoryId.
                ddlSubCategory.Items.Add(New ListItem("", 0))
                objCmd.Connection = objConn
                objCmd.CommandText = "SELECT Id , Name FROM DocumentsSubCategory Where CategoryId = @CatagoryId ORDER BY Name,ID"
                objCmd.Parameters.Add(New SqlParameter("@CatagoryId", SqlDbType.BigInt)).Value = CatagoryId
                objSubCatagotyReader = objCmd.ExecuteReader()
                While objSubCatagotyReader.Read
                    Me.ddlSubCategory.Items.Add(New ListItem(objSubCatagotyReader("Name"), objSubCatagotyReader("ID")))
                End While

                objSubCatagotyReader.Close()
            Catch ex As Exception
                Me.lblError.Text = "Unable to load the subcategories."
            Finally
                objConn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Appends the contract's accidents, newest first, to ddlExtra, shown as "date, driver,
    ''' city/state" and keyed by Accident.ID. Like every Load* method it does not clear the list;
    ''' ddlCategory_SelectedIndexChanged clears ddlExtra before calling it.
    ''' </summary>
    Private Sub LoadAccidents(ByVal ContractID As Long)
        Dim objCmd As New SqlCommand
        Dim objDetailsReader As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Try
            ' The leading blank entry with value 0 lets a document be saved without a related
            ' record, giving ItemID 0.
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            objCmd.CommandText = "SELECT AccidentDate, DriverName,CityState,ID FROM Accident where ContractID = @ContractId   ORDER BY AccidentDate DESC,DriverName,ID"
            objCmd.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID
            objDetailsReader = objCmd.ExecuteReader()
            While objDetailsReader.Read()
                ' Format comes from Logic.DateExtensions. If any row fails to convert or
                ' concatenate, the Catch keeps the entries added so far and shows the generic
                ' message.
                Me.ddlExtra.Items.Add(New ListItem(CDate(objDetailsReader("AccidentDate")).Format("MM/dd/yyyy") + ", " + objDetailsReader("DriverName") + ", " + objDetailsReader("CityState"), objDetailsReader("ID")))
            End While
            objDetailsReader.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's drug and alcohol tests, newest first, as "date, driver, test type". The
    ''' LEFT JOIN keeps tests whose type ID has no DrugAlcoholTestType row.
    ''' </summary>
    Private Sub LoadDrugTest(ByVal ContractID As Long)
        Dim objCmd As New SqlCommand
        Dim objTestReader As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            ' Both tables have an ID column, so the test's ID is aliased as TestID, and the list
            ' value is read from that alias.
            objCmd.CommandText = "  SELECT TestDate ,DriverName , DrugAlcoholTestType.Name as TestTypeName, DrugAlcoholTest.ID as TestID FROM DrugAlcoholTest left join DrugAlcoholTestType on TestTypeID = DrugAlcoholTestType.ID where ContractID = @ContractId  ORDER BY TestDate DESC,DriverName,DrugAlcoholTest.ID"
            objCmd.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID
            objTestReader = objCmd.ExecuteReader()
            While objTestReader.Read()
                Me.ddlExtra.Items.Add(New ListItem(CDate(objTestReader("TestDate")).Format("MM/dd/yyyy") + ", " + objTestReader("DriverName") + ", " + objTestReader("TestTypeName"), objTestReader("TestID")))
            End While
            objTestReader.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's roadside inspections, newest first. The record ID is also placed in the
    ''' text, so inspections with the same date, driver and vehicle can still be told apart.
    ''' </summary>
    Private Sub LoadRoadSideInspections(ByVal ContractID As Long)
        Dim objCmd As New SqlCommand
        Dim objRoadsideInspection As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            objCmd.CommandText = "SELECT InspectionDate, DriverName , Vehicle1Desc , RoadsideInspection.ID as RoadSideInspectionID, Jurisdiction FROM RoadsideInspection where RoadsideInspection.ContractID = @ContractId ORDER BY InspectionDate DESC,DriverName,RoadsideInspection.ID"
            objCmd.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID
            objRoadsideInspection = objCmd.ExecuteReader()
            While objRoadsideInspection.Read()
                Me.ddlExtra.Items.Add(New ListItem(CDate(objRoadsideInspection("InspectionDate")).Format("MM/dd/yyyy") + ",  " + objRoadsideInspection("DriverName") + ", " + objRoadsideInspection("Vehicle1Desc") + ", " + objRoadsideInspection("RoadSideInspectionID").ToString + ", " + objRoadsideInspection("Jurisdiction"), objRoadsideInspection("RoadSideInspectionID")))
            End While
            objRoadsideInspection.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's registration and permit documents, ordered by type name, with text
    ''' "type name, ID" and value RegistrationDoc.ID.
    ''' </summary>
    Private Sub LoadRegistrationDocs(ByVal ContractID As Long)
        Dim objCmd As New SqlCommand
        Dim objRedistrationDoc As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            objCmd.CommandText = "  select RegistrationDoc.ID as RegistrationDocID, RegistrationDocType.Name as RegistrationDocName from RegistrationDoc left join RegistrationDocType on TypeID = RegistrationDocType.ID where ContractID = @ContractId ORDER BY RegistrationDocType.Name,RegistrationDoc.ID"
            objCmd.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID
            objRedistrationDoc = objCmd.ExecuteReader()
            While objRedistrationDoc.Read()
                ddlExtra.Items.Add(New ListItem(objRedistrationDoc("RegistrationDocName") + ", " + objRedistrationDoc("RegistrationDocID").ToString, objRedistrationDoc("RegistrationDocID")))
            End While
            objRedistrationDoc.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's drivers as "Last, First Middle", ordered by name and then ID.
    ''' </summary>
    Private Sub LoadDrivers(ByVal ContractId As Long)
        Dim objCmd As New SqlCommand
        Dim objDriverReader As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Dim strSQL As String = ""
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            ' When the active-only box is ticked, drivers are limited to those with Terminated =
            ' 0. ISNULL counts a NULL Terminated as not terminated.
            If chkActiveItemOnly.Checked Then
                strSQL = "SELECT ID, LastName, FirstName, MiddleName FROM Driver where ContractID = @contractID AND ISNULL(Driver.Terminated,0)=0 Order by LastName,FIrstName,MiddleName,Driver.ID"
            Else
                strSQL = "SELECT ID, LastName, FirstName, MiddleName FROM Driver where ContractID = @contractID Order by LastName,FIrstName,MiddleName,Driver.ID"
            End If
            objCmd.CommandText = strSQL
            objCmd.Parameters.Add(New SqlParameter("@contractID", SqlDbType.BigInt)).Value = ContractId
            objDriverReader = objCmd.ExecuteReader()
            While objDriverReader.Read
                ddlExtra.Items.Add(New ListItem(objDriverReader("LastName") + ", " + objDriverReader("FirstName") + " " + objDriverReader("MiddleName"), objDriverReader("ID")))
            End While
            objDriverReader.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's training records, ordered by topic and then driver, with text "topic -
    ''' driver - specific topic, date ID" and value Training.ID.
    ''' </summary>
    Private Sub LoadTraining(ByVal ContractId As Long)
        Dim objCmd As New SqlCommand
        Dim objTrainingReader As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            objCmd.CommandText = "  SELECT DriverName, TrainingTopic.Name as TrainingTopic, SpecificTopic , TrainingDate, Training.ID  FROM Training left join TrainingTopic on TopicID = TrainingTopic.ID where ContractID = @contractID ORDER BY TrainingTopic.Name,DriverName"
            objCmd.Parameters.Add(New SqlParameter("@contractID", SqlDbType.BigInt)).Value = ContractId
            objTrainingReader = objCmd.ExecuteReader()
            While objTrainingReader.Read
                ddlExtra.Items.Add(New ListItem(objTrainingReader("TrainingTopic") + " - " + objTrainingReader("DriverName") + " - " + objTrainingReader("SpecificTopic") + ", " + CDate(objTrainingReader("TrainingDate")).Format("MM/dd/yyyy") + " " + objTrainingReader("ID").ToString, objTrainingReader("ID")))
            End While
            objTrainingReader.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's vehicles ordered by Unit. The text shows unit, year, make and model;
    ''' the selected VIN and ContractID are not used.
    ''' </summary>
    Private Sub LoadVehicles(ByVal ContractId As Long)
        Dim objCmd As New SqlCommand
        Dim objVehicleReader As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Dim strSQL As String = ""
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            ' Active-only keeps vehicles whose NotInService is 0 or NULL, the same way as the
            ' driver filter.
            If chkActiveItemOnly.Checked Then
                strSQL = "SELECT ID ,ContractID ,Unit,UnitYear,Make,Model,VIN FROM Vehicle Where ContractID=@contractId AND ISNULL(Vehicle.NotInService,0)=0 ORDER BY Unit"
            Else
                strSQL = "SELECT ID ,ContractID ,Unit,UnitYear,Make,Model,VIN FROM Vehicle Where ContractID=@contractId ORDER BY Unit"
            End If
            objCmd.CommandText = strSQL
            objCmd.Parameters.Add(New SqlParameter("@contractID", SqlDbType.BigInt)).Value = ContractId
            objVehicleReader = objCmd.ExecuteReader()
            While objVehicleReader.Read
                ddlExtra.Items.Add(New ListItem(objVehicleReader("Unit") & " - " & objVehicleReader("UnitYear") & " (Make: " & objVehicleReader("Make") & ") (Model:" & objVehicleReader("Model") & ")", objVehicleReader("ID")))
            End While
            objVehicleReader.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's client contacts, ordered by contact type, start time, employee and ID,
    ''' with text "type - employee - start date - short description".
    ''' </summary>
    Private Sub LoadClientContact(ByVal ContractId As Long)
        Dim objCmd As New SqlCommand
        Dim objClientContact As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            ' The employee name is built in SQL with ISNULL, so a contact with no matching
            ' Employee row shows "," instead of failing.
            objCmd.CommandText = "SELECT CustomerContact.ID ,CustomerContact.ContractID,CustomerContactType.Name AS ContactType,ISNULL(Employee.LastName,'')+','+ISNULL(Employee.FirstName,'') AS EmployeeName,CustomerContact.StartTime,CustomerContact.EndTime,CustomerContact.ShortDescription FROM CustomerContact LEFT JOIN CustomerContactType ON CustomerContact.ContactTypeID=CustomerContactType.ID LEFT JOIN Employee ON CustomerContact.EmployeeID=Employee.ID Where ContractID=@contractId ORDER BY CustomerContactType.Name,CustomerContact.StartTime,ISNULL(Employee.LastName,'')+','+ISNULL(Employee.FirstName,''),CustomerContact.ID"
            objCmd.Parameters.Add(New SqlParameter("@contractID", SqlDbType.BigInt)).Value = ContractId
            objClientContact = objCmd.ExecuteReader()
            While objClientContact.Read
                ddlExtra.Items.Add(New ListItem(objClientContact("ContactType") & " - " & objClientContact("EmployeeName") & " - " & CDate(objClientContact("StartTime")).Format("MM/dd/yyyy") & " - " & objClientContact("ShortDescription"), objClientContact("ID")))
            End While
            objClientContact.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the contract's notes, oldest first, as "date - note text". The note is cast and
    ''' shortened in SQL so the dropdown text stays short.
    ''' </summary>
    Private Sub LoadContractNote(ByVal ContractId As Long)
        Dim objCmd As New SqlCommand
        Dim objContractNote As SqlDataReader
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Try
            ddlExtra.Items.Add(New ListItem("", 0))
            objConn.Open()
            objCmd.Connection = objConn
            objCmd.CommandText = "SELECT ContractNote.ID ,ContractNote.ContractID,NoteDate,LEFT(CAST(Note AS VARCHAR),50) AS Note FROM ContractNote Where ContractID=@contractId ORDER BY NoteDate,ID"
            objCmd.Parameters.Add(New SqlParameter("@contractID", SqlDbType.BigInt)).Value = ContractId
            objContractNote = objCmd.ExecuteReader()
            While objContractNote.Read
                ddlExtra.Items.Add(New ListItem(CDate(objContractNote("NoteDate")).Format("MM/dd/yyyy") & " - " & objContractNote("Note"), objContractNote("ID")))
            End While
            objContractNote.Close()
        Catch ex As Exception
            Me.lblError.Text = "Unable to load the related records."
        Finally
            objConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saves every waiting file from the session slots. Each file is saved in its own transaction
    ''' on the main connection, and its blob is written to a database chosen by category.
    ''' </summary>
    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        Dim objConn As New SqlConnection(Database.ConnectionString)
        Dim strSQL As String
        Dim strSQLInsert As String = ""
        Dim strSQLDocumentInsert As String = ""

        Dim objCommand As New SqlCommand
        Dim objCommandDocument As New SqlCommand
        Dim objCommandDocumentLog As New SqlCommand
        Dim bytes As Byte()
        Dim dataReader As SqlDataReader
        Dim strFileName As String = ""
        Dim strFileAndPath As String = ""
        Dim lngNewDocumentID As Long = 0
        Dim blnHasUpload As Boolean = False
        Dim objTrans As SqlTransaction = Nothing
        Try
            ' Disabled while the save runs; the outer Finally turns it back on, whether the save
            ' succeeded or failed.
            btnSave.Enabled = False

            ' Stops at the first non-empty slot; one pending file is enough to allow a save.
            For i As Integer = 0 To FileCount
                If System.Web.HttpContext.Current.Session("FileUpload" & i) <> "" Then
                    blnHasUpload = True
                    Exit For
                End If
            Next
            ' All three conditions are required: a contract, a non-blank category (index 0 is the
            ' blank entry), and at least one pending file. Otherwise only the message is shown.
            If contractId > 0 And ddlCategory.SelectedIndex > 0 And blnHasUpload = True Then
                objConn.Open()
                objCommand.Connection = objConn

                ' Both INSERT forms end with SELECT scope_identity(), so ExecuteScalar returns the
                ' new DocumentsNew ID. The reviewed form also sets the reviewed flag, date and
                ' reviewer, and the reviewer is the uploading user.
                If chkMarkDocumentAsReviewed.Checked = False Then
                    strSQL = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes) "
                    strSQL = strSQL + " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes);SELECT scope_identity();"
                Else
                    strSQL = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
                    strSQL = strSQL + " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
                End If
                objCommand.CommandText = strSQL
                objCommand.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = contractId
                objCommand.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = ddlCategory.SelectedItem.Value
                ' When no subcategory was picked, the blank entry at index 0 is selected, so
                ' @SubCategoryId gets 0 on that path as well.
                If ddlSubCategory.SelectedIndex >= 0 Then
                    objCommand.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = ddlSubCategory.SelectedItem.Value
                Else
                    objCommand.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 0
                End If
                If ddlExtra.SelectedIndex >= 0 Then
                    objCommand.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ddlExtra.SelectedItem.Value
                Else
                    objCommand.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0
                End If

                ' The parameters are created once with placeholder values, and the per-file loop
                ' overwrites only DocName, FileType and DocSize. Every file in one save shares the
                ' contract, category, subcategory, item and notes.
                objCommand.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = ""
                objCommand.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = ""
                objCommand.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = Master.CurrentClient.username
                objCommand.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = txtNotes.Text
                objCommand.Parameters.Add(New SqlParameter("@Deleted", SqlDbType.Bit)).Value = False
                objCommand.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0

                ' The blob command's parameters are created once here. Its connection and values
                ' are set for each file inside the loop.
                objCommandDocument.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = DBNull.Value
                objCommandDocument.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0
                objCommandDocument.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = 0
                objCommandDocument.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = ""

                Dim strSQLDocumentLogInsert As String = ""
                ' The log command uses the main connection so that it can join the same
                ' transaction as the metadata insert.
                objCommandDocumentLog.Connection = objConn
                strSQLDocumentLogInsert = "INSERT INTO DocumentsNewLog (ContractId,DocumentID,EditDate,EditBy,EditSource,EditAction,OrigCategory,OrigSubCategory,OrigItem,OrigNotes,OrigDocName) "
                strSQLDocumentLogInsert = strSQLDocumentLogInsert + " VALUES (@ContractId,@DocumentID,GETDATE(),@EditBy,@EditSource,@EditAction,@OrigCategory,@OrigSubCategory,@OrigItem,@OrigNotes,@OrigDocName)"
                objCommandDocumentLog.CommandText = strSQLDocumentLogInsert
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = contractId
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = 0
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@EditBy", SqlDbType.VarChar)).Value = Master.CurrentClient.username
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@EditSource", SqlDbType.VarChar)).Value = "PORTAL"
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@EditAction", SqlDbType.VarChar)).Value = "ADD"
                ' The log records the display texts of the category, subcategory and item, not
                ' their IDs, as they stood when the user saved.
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@OrigCategory", SqlDbType.VarChar)).Value = ddlCategory.SelectedItem.Text
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@OrigSubCategory", SqlDbType.VarChar)).Value = ddlSubCategory.SelectedItem.Text
                If ddlExtra.SelectedItem Is Nothing Then
                    objCommandDocumentLog.Parameters.Add(New SqlParameter("@OrigItem", SqlDbType.VarChar)).Value = ""
                Else
                    objCommandDocumentLog.Parameters.Add(New SqlParameter("@OrigItem", SqlDbType.VarChar)).Value = ddlExtra.SelectedItem.Text
                End If
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@OrigNotes", SqlDbType.VarChar)).Value = txtNotes.Text
                objCommandDocumentLog.Parameters.Add(New SqlParameter("@OrigDocName", SqlDbType.VarChar)).Value = ""

                ' Walks the slots from 0 through FileCount - 1.
                For SqlDocumentsIndex As Int32 = 0 To FileCount - 1
                    strFileName = System.Web.HttpContext.Current.Session("FileUpload" & SqlDocumentsIndex)
                    ' The file type is the text after the last dot, for example "pdf" for
                    ' "a.b.pdf". A name with no dot gives the whole name as its type.
                    Dim myFileArray() As String = Split(strFileName, ".")
                    ' An empty slot maps to the DocUploads folder itself, and File.Exists returns
                    ' False for a folder, so empty slots are skipped here.
                    If File.Exists(System.Web.HttpContext.Current.Server.MapPath("~/DocUploads/" + strFileName)) Then

                        If strFileName <> "" Then
                            objCommand.Parameters("@DocName").Value = strFileName
                            objCommand.Parameters("@FileType").Value = myFileArray(UBound(myFileArray))
                            strFileAndPath = System.Web.HttpContext.Current.Server.MapPath("~/DocUploads/" + strFileName)
                            ' The whole file is read into memory; its byte count becomes DocSize
                            ' for both the metadata row and the blob row.
                            Dim reader As New BinaryReader(File.OpenRead(strFileAndPath))
                            bytes = reader.ReadBytes(reader.BaseStream.Length)
                            Dim memoryStream As New MemoryStream(bytes, 0, bytes.Length)
                            memoryStream.Write(bytes, 0, bytes.Length)
                            objCommand.Parameters("@DocSize").Value = bytes.Length
                            memoryStream.Close()
                            reader.Close()
                            memoryStream = Nothing
                            reader = Nothing


                            ' A new transaction is opened for each file. Only the DocumentsNew and
                            ' DocumentsNewLog inserts are enlisted in it; the Documents insert
                            ' below runs on its own connection and commits on its own.
                            objTrans = objConn.BeginTransaction()
                            objCommand.Transaction = objTrans
                            objCommandDocumentLog.Transaction = objTrans
                            ' The scalar from scope_identity is converted to Long. It links the
                            ' blob row and the log row to this metadata row.
                            lngNewDocumentID = objCommand.ExecuteScalar()

                            Dim objDocumentConn As SqlConnection
                            ' The blob database's connection string is chosen by the category's
                            ' display text, so files in different categories can end up in
                            ' different databases.
                            objDocumentConn = New SqlConnection(Database.DocumentMannagerConnectionString(ddlCategory.SelectedItem.Text))
                            objDocumentConn.Open()
                            ' The inner Finally closes the blob connection even if the insert
                            ' throws. The exception still reaches the outer Catch, which rolls
                            ' back the open metadata transaction.
                            Try
                            objCommandDocument.Connection = objDocumentConn
                            objCommandDocument.Parameters("@DocBlob").Value = bytes
                            objCommandDocument.Parameters("@DocSize").Value = bytes.Length
                            objCommandDocument.Parameters("@DocumentID").Value = lngNewDocumentID
                            objCommandDocument.Parameters("@FileType").Value = myFileArray(UBound(myFileArray))
                            strSQLDocumentInsert = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
                            objCommandDocument.CommandText = strSQLDocumentInsert
                            objCommandDocument.ExecuteNonQuery()
                            Finally
                            objDocumentConn.Close()
                            End Try
                            bytes = Nothing

                            objCommandDocumentLog.Parameters("@DocumentID").Value = lngNewDocumentID
                            objCommandDocumentLog.Parameters("@OrigDocName").Value = strFileName
                            objCommandDocumentLog.ExecuteNonQuery()
                            ' Each file is committed as soon as it is saved, so files already
                            ' saved stay saved if a later file fails.
                            objTrans.Commit()
                            ' Clearing the reference keeps the outer Catch from calling Rollback
                            ' on a transaction that has already been committed.
                            objTrans = Nothing
                        End If

                        ' The disk copy is removed only after the commit. A committed file
                        ' therefore fails the File.Exists check on a retry and is not saved twice.
                        If File.Exists(strFileAndPath) Then
                            File.Delete(strFileAndPath)
                        End If
                    End If
                Next
                ' The slots are cleared only when every file has been processed. After an
                ' exception the Catch skips this step, so uncommitted files stay in their slots
                ' and on disk for another Save.
                System.Web.HttpContext.Current.Session("FileUploadCount") = 0
                For i As Integer = 0 To FileCount
                    System.Web.HttpContext.Current.Session("FileUpload" & i) = ""
                Next

                ' The form is reset after a successful save: no category, empty dependent lists,
                ' empty notes and the reviewed box unticked.
                Me.ddlCategory.SelectedIndex = -1
                Me.ddlSubCategory.Items.Clear()
                Me.ddlExtra.Items.Clear()
                Me.txtNotes.Text = ""
                Me.lblError.Text = ""
                chkMarkDocumentAsReviewed.Checked = False
            Else
                Me.lblError.Text = "You have a Contract Selected, Category Selected, and 1 or more files selected before saving."
            End If
        Catch ex As Exception
            Me.lblError.Text = "The documents could not be saved. Please try again."
            ' Rollback runs only for a transaction that is still open. A completed SqlTransaction
            ' has a null Connection, and a committed one has already been set to Nothing.
            If objTrans IsNot Nothing AndAlso objTrans.Connection IsNot Nothing Then objTrans.Rollback()
        Finally
            ' Closing a connection that never opened, when validation failed, is harmless.
            objConn.Close()
            btnSave.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds ddlSubCategory and ddlExtra for the newly chosen category, using the same
    ''' name-based dispatch as Page_Load. Unlike Page_Load, it does not apply the itemid
    ''' preselection.
    ''' </summary>
    Private Sub ddlCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlCategory.SelectedIndexChanged
        ddlExtra.SelectedIndex = -1
        ' ddlExtra is cleared here because every Load* method only appends to it.
        ddlExtra.Items.Clear()
        ' The blank entry at index 0 also passes this test. Its value 0 is passed to
        ' LoadSubCategorys, and no loader runs because its text matches no case.
        If ddlCategory.SelectedIndex >= 0 Then
            LoadSubCategorys(ddlCategory.SelectedItem.Value)
            Select Case ddlCategory.SelectedItem.Text
                Case "Accident" : LoadAccidents(contractId)
                Case "Driver" : LoadDrivers(contractId)
                Case "Drug And Alcohol" : LoadDrugTest(contractId)
                Case "Carrier Registration & Permits" : LoadRegistrationDocs(contractId)
                Case "Roadside Inspection" : LoadRoadSideInspections(contractId)
                Case "Training" : LoadTraining(contractId)
                Case "Vehicle" : LoadVehicles(contractId)
                Case "Client Contact" : LoadClientContact(contractId)
                Case "Contract Note" : LoadContractNote(contractId)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens DocumentsNew.aspx in its "uncat" context for the same contract, with id 0.
    ''' </summary>
    Protected Sub btnUncategorizedDocs_Click(sender As Object, e As EventArgs) Handles btnUncategorizedDocs.Click
        Response.Redirect("DocumentsNew.aspx?ctx=uncat&id=0&cid=" & contractId)
    End Sub

    ''' <summary>
    ''' Same redirect as btnUncategorizedDocs_Click, but with the "other" context.
    ''' </summary>
    Protected Sub btnOtherDocs_Click(sender As Object, e As EventArgs) Handles btnOtherDocs.Click
        Response.Redirect("DocumentsNew.aspx?ctx=other&id=0&cid=" & contractId)
    End Sub

End Class
