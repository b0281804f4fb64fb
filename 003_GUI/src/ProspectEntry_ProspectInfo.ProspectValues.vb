' Loads and saves the Prospect columns and link rows that the prospect object itself does not
' carry, by direct SQL. The entry window calls Initialize once while it is built, so that the
' lists are filled before SetValues selects from them; it calls SetValues on each load and Save
' right after the Prospect row is saved. _Boxes maps column names to controls, and both the SELECT
' in SetValues and the second UPDATE in Save are built from that single map, so a column added
' there is read and written alike. The commodities and operation classifications are kept as
' link-table ids plus a comma-joined text of entries typed in.
Imports Logic

'The prospect page's code-behind (lost; the fields stand in ProspectEntry_ProspectInfo.vb): the Prospect columns the
'Sales Navigator and the prospect report read (status, sales stage and its date, assigned to, client and carrier type,
'address, phone, e-mail, contacts, fleet size), and the boxes no column of 01 held (_Boxes, the commodities hauled and the
'operation classifications: Database/07-prospect.sql). The name is the entry form's own field.
Partial Public Class ProspectEntry_ProspectInfo

    ''' <summary>
    ''' Must run before SetValues: SelectId and the state boxes can only show values whose items
    ''' already exist.
    ''' </summary>
    Public Sub Initialize(threadPool As ThreadPool)
        _threadPool = threadPool
        _Fill(ddlAssignedTo, Employee.ListOBDAVIOEmployees())
        _Fill(ddlNextAction, ProspectAction.List())
        _Fill(ddlClientType, CustomerClientType.List())
        ' Carrier types come straight from the CustomerType table as id and name pairs, in name
        ' order.
        _Fill(ddlCarrierType, GridScreen.Query("SELECT ID, Name FROM CustomerType ORDER BY Name").Rows.Cast(Of DataRow).
              Select(Function(r) New KeyValuePair(Of Integer, String)(Conversion.ToInteger(r(0)), Conversion.ToString(r(1)))))
        ddlBillingState.Items.AddRange(State.List().ToArray())
        ddlComplianceState.Items.AddRange(State.List().ToArray())
        ' The name is edited on the window's first page; SetValues only copies it here to be seen.
        txtCompanyName.ReadOnly = True
    End Sub

    Private Shared Sub _Fill(ddl As ComboBox, items As IEnumerable(Of KeyValuePair(Of Integer, String)))
        ' A blank item with id 0 goes first, so an id of 0 has an item to select and SelectedId
        ' can give 0 back when nothing is chosen.
        ddl.Items.Add(New ListItem("", 0))
        ddl.Items.AddRange(items.Select(Function(i) New ListItem(i.Value, i.Key)).ToArray())
    End Sub

    'The boxes the tab shows that no column above holds, by their Prospect column.
    Private Function _Boxes() As Dictionary(Of String, Control)
        ' Each key is used verbatim as a column name in the SELECT and as both the column and the
        ' parameter name in the UPDATE; a CheckBox is read and written through Checked, and every
        ' other control through Text.
        Return New Dictionary(Of String, Control) From {{"DbaName", txtDbaName}, {"Address2", txtBillingAddress2}, {"Website", txtWebsite},
            {"DOTNumber", txtDotNumber}, {"MCNumber", txtMcNumber}, {"EIN", txtEin}, {"SafetyRating", ddlSafetyRating}, {"CarrierOperation", ddlCarrierOperation},
            {"DriversNonCDL", txtNonCdlDrivers}, {"TrucksNonCDL", txtNonCdlPowerUnits}, {"IFTAApplicable", chkIftaApplicable}, {"HASMAT", chkHazmat},
            {"PassengerCarrier", chkPassengerCarrier}, {"Tanker", chkTanker}, {"HouseholdGoods", chkHouseholdGoods}, {"LogsRequired", chkLogsRequired},
            {"TimeSheetsRequired", chkTimeSheetsRequired}, {"SecondaryContactAddress", txtComplianceAddress}, {"SecondaryContactCity", txtComplianceCity},
            {"SecondaryContactState", ddlComplianceState}, {"SecondaryContactZip", txtComplianceZip}, {"SecondaryContactPhone1", txtCompliancePhone1},
            {"SecondaryContactPhone2", txtCompliancePhone2}, {"SecondaryContactFax", txtComplianceFax}, {"SecondaryContactPhone1Type", ddlCompliancePhone1},
            {"SecondaryContactPhone2Type", ddlCompliancePhone2}, {"SecondaryContactPhone3Type", ddlCompliancePhone3}, {"Notes", txtNotes}}
    End Function

    Public Sub SetValues(prospect As Prospect)
        _prospect = prospect
        _isLoading = True
        ' One query reads the fixed columns followed by every _Boxes column, so each key has to be
        ' an existing Prospect column or the whole load fails.
        Dim rows = GridScreen.Query("SELECT Status, NextActionID, ActionDate, AssignedToID, ClientTypeID, TypeID, Address1, City, State, Zip, Phone1, Email," &
                                    " PrimaryContact, SecondaryContact, Drivers, Trucks, Trailers, CommoditiesHauledOther, OperationClassificationOther, " &
                                    String.Join(", ", _Boxes().Keys) & " FROM Prospect WHERE ID=@id", New SqlParameter("id", prospect.id)).Rows
        ' With no row, every column reads as DBNull; the status then defaults to Active and the
        ' action date to today.
        Dim r = If(rows.Count > 0, rows(0), Nothing)
        Dim value = Function(column As String) If(r Is Nothing, DBNull.Value, r(column))
        txtId.Text = prospect.id
        txtCompanyName.Text = prospect.name
        ' User and date on one line, in M/d/yyyy h:mm tt; the date part is dropped when the record
        ' has the null date.
        txtEntered.Text = prospect.enteredBy & If(prospect.enteredDate = DateExtensions.NullDate, "", " " & prospect.enteredDate.ToString("M/d/yyyy h:mm tt"))
        txtEdited.Text = prospect.editedBy & If(prospect.editedDate = DateExtensions.NullDate, "", " " & prospect.editedDate.ToString("M/d/yyyy h:mm tt"))
        ddlStatus.Text = If(r Is Nothing, "Active", Conversion.ToString(value("Status")))
        ddlNextAction.SelectId(Conversion.ToInteger(value("NextActionID")))
        ' A NULL action date shows today, and Save will then write today's date unless it is
        ' changed.
        dtAction.Value = If(IsDBNull(value("ActionDate")), Today, CDate(value("ActionDate")))
        ddlAssignedTo.SelectId(Conversion.ToInteger(value("AssignedToID")))
        ddlClientType.SelectId(Conversion.ToInteger(value("ClientTypeID")))
        ddlCarrierType.SelectId(Conversion.ToInteger(value("TypeID")))
        txtBillingAddress1.Text = Conversion.ToString(value("Address1"))
        txtBillingCity.Text = Conversion.ToString(value("City"))
        ddlBillingState.Text = Conversion.ToString(value("State"))
        txtBillingZip.Text = Conversion.ToString(value("Zip"))
        txtPhone1.Text = Conversion.ToString(value("Phone1"))
        txtEmail.Text = Conversion.ToString(value("Email"))
        txtOwnerName.Text = Conversion.ToString(value("PrimaryContact"))
        txtComplianceName.Text = Conversion.ToString(value("SecondaryContact"))
        txtCdlDrivers.Value = Conversion.ToInteger(value("Drivers"))
        txtCdlPowerUnits.Value = Conversion.ToInteger(value("Trucks"))
        txtTrailers.Value = Conversion.ToInteger(value("Trailers"))
        For Each box In _Boxes()
            ' Check boxes take the column through ToBoolean; text boxes and combo boxes take it as
            ' text.
            If TypeOf box.Value Is CheckBox Then CType(box.Value, CheckBox).Checked = Conversion.ToBoolean(value(box.Key)) Else box.Value.Text = Conversion.ToString(value(box.Key))
        Next
        ctlCommodityHauled.SelectedIds = Record.LoadIds("SELECT CommodityHauledID FROM ProspectCommodityHauled WHERE ProspectID=@id", prospect.id)
        ' The typed-in entries live in one column joined by ", ": "Sand, Gravel" becomes two
        ' entries, and an empty or NULL column gives an empty list because of RemoveEmptyEntries.
        ctlCommodityHauled.SelectedOthers = Conversion.ToString(value("CommoditiesHauledOther")).Split({", "}, StringSplitOptions.RemoveEmptyEntries).ToList()
        ctlOperationClassification.SelectedIds = Record.LoadIds("SELECT OperationClassificationID FROM ProspectOperationClassification WHERE ProspectID=@id", prospect.id)
        ctlOperationClassification.SelectedOthers = Conversion.ToString(value("OperationClassificationOther")).Split({", "}, StringSplitOptions.RemoveEmptyEntries).ToList()
        ' Cleared only after every control has been set.
        _isLoading = False
    End Sub

    ''' <summary>Writes this page's columns of the saved prospect.</summary>
    Public Sub Save(prospectId As Integer)
        ' Updates by id only, so it needs the Prospect row to exist already; the action date keeps
        ' only its date part, and the three counts are sent as whole numbers.
        GridScreen.Query("UPDATE Prospect SET Status=@status, NextActionID=@action, ActionDate=@date, AssignedToID=@assigned, ClientTypeID=@clientType," &
                         " TypeID=@type, Address1=@address, City=@city, State=@state, Zip=@zip, Phone1=@phone, Email=@email, PrimaryContact=@primary," &
                         " SecondaryContact=@secondary, Drivers=@drivers, Trucks=@trucks, Trailers=@trailers WHERE ID=@id",
                         New SqlParameter("status", ddlStatus.Text), New SqlParameter("action", ddlNextAction.SelectedId), New SqlParameter("date", dtAction.Value.Date),
                         New SqlParameter("assigned", ddlAssignedTo.SelectedId), New SqlParameter("clientType", ddlClientType.SelectedId),
                         New SqlParameter("type", ddlCarrierType.SelectedId), New SqlParameter("address", txtBillingAddress1.Text), New SqlParameter("city", txtBillingCity.Text),
                         New SqlParameter("state", ddlBillingState.Text), New SqlParameter("zip", txtBillingZip.Text), New SqlParameter("phone", txtPhone1.Text),
                         New SqlParameter("email", txtEmail.Text), New SqlParameter("primary", txtOwnerName.Text), New SqlParameter("secondary", txtComplianceName.Text),
                         New SqlParameter("drivers", CInt(txtCdlDrivers.Value)), New SqlParameter("trucks", CInt(txtCdlPowerUnits.Value)),
                         New SqlParameter("trailers", CInt(txtTrailers.Value)), New SqlParameter("id", prospectId))
        Dim boxes = _Boxes()
        ' The SET list comes from the same keys as the parameters: the key "EIN" gives "EIN=@EIN"
        ' and a parameter named "EIN". CObj gives the If a common Object type, so a Boolean and a
        ' String can share it.
        GridScreen.Query("UPDATE Prospect SET CommoditiesHauledOther=@commodities, OperationClassificationOther=@operations, " & String.Join(", ", boxes.Keys.Select(Function(c) c & "=@" & c)) & " WHERE ID=@id",
                         boxes.Select(Function(b) New SqlParameter(b.Key, If(TypeOf b.Value Is CheckBox, CType(b.Value, CheckBox).Checked, CObj(b.Value.Text)))).
                         Concat({New SqlParameter("commodities", String.Join(", ", ctlCommodityHauled.SelectedOthers)),
                                 New SqlParameter("operations", String.Join(", ", ctlOperationClassification.SelectedOthers)), New SqlParameter("id", prospectId)}).ToArray())
        ' The link rows are saved on a connection of their own, with the table, the owner column,
        ' the id column, the prospect id and the chosen ids.
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Record.SaveIds("ProspectCommodityHauled", "ProspectID", "CommodityHauledID", prospectId, ctlCommodityHauled.SelectedIds, connection, Nothing)
            Record.SaveIds("ProspectOperationClassification", "ProspectID", "OperationClassificationID", prospectId, ctlOperationClassification.SelectedIds, connection, Nothing)
        End Using
    End Sub
End Class
