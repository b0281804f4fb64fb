' A form for creating, viewing, editing, copying and moving one driver record. LoadById and
' LoadNew both go through _FillData, which keeps the Driver in _driver, copies its ids into the
' shared fields, shows the latest matching drug test date, and passes the driver to every tab's
' SetValues. Saving goes the other way: each tab's GetUserEdits runs, then checks and yes/no
' prompts decide whether Driver.Save is called, after which the record is reloaded and onChange is
' raised. Permissions are applied in the constructor, and validation from the driver info tab
' enables or disables Copy and Save.
Imports Logic
Imports GUI.Toolkit

Public Class DriverEntry
  ''' <summary>
  ''' Shared across all instances and overwritten by every _FillData call, so they hold the ids of
  ''' whichever driver was loaded last in any open form.
  ''' </summary>
  Public Shared _ContractId As Long
  Public Shared _DriverId As Long

  Delegate Sub OnChangeDelegate()
  ''' <summary>
  ''' Invoked after a successful save and after a completed move, so the caller can refresh its own
  ''' view.
  ''' </summary>
  Public Property onChange As OnChangeDelegate

  Private _driver As Driver
  Private _monitor As SaveMonitor


  Public Sub New()
    ' This call is required by the designer.
    InitializeComponent()
    ' Add any initialization after the InitializeComponent() call.

    If Me.DesignMode Or System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then Return

    ' The DPQ2 tab's enabled state follows the pre-qual checkbox.
    AddHandler tabDriverInfo_Contents.chkPreQual.CheckedChanged, Sub(sender, e)
                                                                   tabDPQ2_Contents.WantsEnabled(sender.Checked)

                                                                 End Sub

    tabDriverInfo_Contents.onValidation =
    Sub(isValid As Boolean)
      ' The error is shown on the tab page itself, and the buttons check the whole validator, so
      ' an error anywhere else also keeps them disabled.
      validator.SetError(Me.tabDriverInfo, If(isValid, Nothing, "required"))
      btnCopy.Enabled = Not validator.HasErrors()
      btnSave.Enabled = Not validator.HasErrors()
    End Sub

    ' Runs before any driver is loaded; without the basic entry permission the form closes from
    ' inside its own constructor.
    UpdatePerPermissions(User.current.GeneratePermissionFunc)


    _monitor = New SaveMonitor(Me, Nothing)
  End Sub

  Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopy.Click

    If Not _Validate() Then Return

    Try
      ' The callback is set before ShowModal so it is in place when the user confirms; after the
      ' copy the form reloads with the new id and shows the copy, not the original.
      ContractCopyPrompt.onOkay = Sub(contractId As Integer)
                                    Try
                                      Dim newDriverId = _driver.CopyToContract(contractId, User.current.username, User.current.id)
                                      LoadById(newDriverId)
                                      MessageSuccess.ShowDialog("Driver Copied", "The driver has been copied to the other contract.")
                                    Catch ex As Exception
                                      Me.HandleException("Error copying driver to contract.", ex)
                                    End Try
                                  End Sub
      ContractCopyPrompt.ShowModal("Copy Driver", Me)
    Catch ex As Exception
      Me.HandleException("Error opening contracts.", ex)
    End Try

  End Sub

  Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click

    Me.Close()

  End Sub

  Private Sub btnMove_Click() Handles btnMove.Click
    Try
      My.Forms.MoveDriverPrompt.ShowModal(Me)
      My.Forms.MoveDriverPrompt.LoadDriver(Me._driver.id, GUI.MoveDriverPrompt.MoveDriverTypeEnum.ContractDriver)
      My.Forms.MoveDriverPrompt.OnMoveComplete =
        Sub()
          ' The form closes before onChange fires.
          Close()
          onChange?.Invoke()
        End Sub
    Catch ex As Exception
      Me.HandleException("Error opening Move Driver prompt.", ex)
    End Try
  End Sub


  Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click

    ' The new driver stays on the current contract.
    LoadNew(Me._driver.contractID)

  End Sub

  Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click

    Try
      If Not _Validate() Then Return
      ' Read before the tabs apply their edits, so a changed licence expiry can be detected below.
      Dim prevDLExp = _driver.dlExpire
      tabDriverInfo_Contents.GetUserEdits()
      tabContactInfo_Contents.GetUserEdits()
      tabDPQ2_Contents.GetUserEdits()
      tabGARVINEX_Contents.GetUserEdits()

      ' The extra confirmation prompts only apply to drivers that have never been saved (id 0).
      If _driver.id = 0 AndAlso Not _NewDrivercheck() Then Return

      ' DateDiff counts days from the hire date to today, so a value below -30 means the hire date
      ' is more than 30 days in the future; for example, a hire date 45 days ahead gives -45 and
      ' blocks the save, while one 10 days back gives 10 and passes. Terminated or pre-qual
      ' drivers skip this check.
      If Not _driver.terminated And Not _driver.preQual And (DateDiff(DateInterval.Day, _driver.hireDate, Now.Date) < -30) Then
        MessageError.ShowDialog("Check Hire Date", "If Driver is not PreQual and/or terminated, hire date must be within 30 days of current date. Driver has not been saved.")
        Return
      ElseIf _driver.id <> 0 And (_driver.dlExpire <> prevDLExp) AndAlso (_driver.clientHazmat Or _driver.clientTanker Or _driver.clientPassenger) Then
        MessageError.ShowDialog("Check Endorsements", "You have updated a driver's license that requires a special CDL endorsement for this client. Please ensure that the required endorsements are still valid.")
      End If

      'check if driver is marked ineligible
      If _driver.dpqDACHStatus = "DACH Completed - Driver Prohibited" Then
        YesNoPrompt.ShowDialog("DACH Completed", "Are you sure the driver is prohibited in the Drug & Alcohol Clearinghouse?", Nothing)
      End If

      ' When the status is prohibited, the prompt was just shown, so choice holds that answer.
      ' Otherwise the second operand alone allows the save.
      If YesNoPrompt.choice Or _driver.dpqDACHStatus <> "DACH Completed - Driver Prohibited" Then
        _driver.Save(User.current.username, User.current.id)
        _monitor.SignalSave(btnSave)
        ' Replaces _driver with a freshly loaded instance, so the billable test and duplicate
        ' checks below read the reloaded record.
        LoadById(_driver.id)
        onChange?.Invoke()

        If _driver.preQual Then
          Dim billableTestMessage = _driver.billableDrugTest
          If Not String.IsNullOrEmpty(billableTestMessage) Then
            MessageBox.Show(billableTestMessage, "Billable Drug Test")
          End If
        End If
        If _driver.IsDuplicateForContract() Then
          MessageInformation.ShowDialog("Duplicate Driver", "This driver may be duplicated for this contract.")
        End If

      End If
    Catch ex As Exception
      Me.HandleException("Error saving driver.", ex)
    End Try

  End Sub

  Public Sub LoadById(ByVal driverId As Integer)

    ' The tabs stay enabled as they are, and New and Training are enabled because the driver
    ' exists.
    _FillData(New Driver(driverId))
    btnNew.Enabled = True
    tabTraining.Enabled = True

  End Sub

  Public Sub LoadNew(ByVal contractId As Integer)

    ' New and Training stay disabled until the driver is saved and reloaded through LoadById.
    _FillData(New Driver With {.contractID = contractId})
    btnNew.Enabled = False
    tabTraining.Enabled = False

  End Sub

  Public Sub UpdatePerPermissions(ByVal permFunc As Func(Of String, Boolean))

    ' Each string is a permission name passed to permFunc; every tab then applies its own
    ' permissions.
    If Not permFunc.Invoke("Driver Entry/Edit") Then
      Me.Close()
      Return
    End If

    btnMove.HasPermission = permFunc.Invoke("Move Driver to Contract")

    If Not permFunc.Invoke("Edit Contract Drug Pools") Then
      tabControls.TabPages.Remove(tabGARVINEX)
    End If

    tabDriverInfo_Contents.UpdatePerPermissions(permFunc)
    tabNotes_Contents.UpdatePerPermissions(permFunc)
    tabContactInfo_Contents.UpdatePerPermissions(permFunc)
    tabEditHistory_Contents.UpdatePerPermissions(permFunc)
    tabDPQ2_Contents.UpdatePerPermissions(permFunc)
    tabTraining_Contents.UpdatePerPermissions(permFunc)
    tabMVRs_Contents.UpdatePerPermissions(permFunc)
    tabGARVINEX_Contents.UpdatePerPermissions(permFunc)
    tabEmploymentHistory_Contents.UpdatePerPermissions(permFunc)

  End Sub

  Private Sub _FillData(ByVal driver As Driver)

    Me._driver = driver

    txtContractID.Text = Me._driver.contractID
    _ContractId = _driver.contractID
    _DriverId = _driver.id
    ' The drug test lookup only runs for saved drivers; for a new driver txtDrugPositive keeps
    ' whatever visibility it already had.
    If _driver.id <> 0 Then
      'use sqlclient because we don't want to bother with vb class for this
      Using con As New SqlClient.SqlConnection(Database.ConnectionString)
        con.Open()

        Dim cmd As New SqlClient.SqlCommand("
                    SELECT MAX(TestDate) AS TestDate FROM DrugAlcoholTest LEFT JOIN DrugAlcoholTestResult ON DrugAlcoholTest.TestResultID=DrugAlcoholTestResult.ID
                    WHERE DriverId=@DriverId AND DrugAlcoholTestResult.ID IN (3,4,5,18)
                    ", con)
        cmd.Parameters.AddWithValue("DriverId", _driver.id)
        Dim res = cmd.ExecuteScalar
        ' MAX over no matching rows still returns one row holding NULL, which arrives as DBNull
        ' and hides the field.
        If TypeOf res Is DBNull Then
          txtDrugPositive.Visible = False
        Else
          txtDrugPositive.Visible = True
          txtDrugPositive.Text = CDate(res).ToString("MM/dd/yyyy")
        End If
      End Using
    End If


    tabDriverInfo_Contents.SetValues(_driver)
    tabNotes_Contents.SetValues(_driver)
    tabContactInfo_Contents.SetValues(_driver)
    tabEditHistory_Contents.SetValues(_driver)
    tabDPQ2_Contents.SetValues(_driver)
    tabEmploymentHistory_Contents.SetValues(_driver)
    tabTraining_Contents.SetValues(_driver)
    tabMVRs_Contents.SetValues(_driver)
    tabGARVINEX_Contents.SetValues(_driver)


  End Sub

  ''' <summary>
  ''' Syncs the Copy and Save buttons with the validator and returns whether there are no errors.
  ''' </summary>
  Private Function _Validate() As Boolean
    btnCopy.Enabled = Not validator.HasErrors()
    btnSave.Enabled = Not validator.HasErrors()

    Return Not validator.HasErrors()
  End Function

  ''' <summary>
  ''' Each prompt that the user declines returns False, so the save stops at the first refusal; True
  ''' means every applicable prompt was accepted or none applied.
  ''' </summary>
  Private Function _NewDrivercheck() As Boolean
    Dim prof As Boolean
    Dim pool As Boolean
    prof = _driver.profileIds.Count > 0
    pool = tabGARVINEX_Contents.lstProfiles.Items.Count > 0
    ' Prompts when the driver has no profile ids but the GARVINEX tab's profile list has items.
    If Not prof And pool Then

      YesNoPrompt.ShowDialog("Confirm Save", "Are you sure that this driver is not required to be enrolled in random testing? If no, please select random pool under GARVINEX.", Nothing)
      If Not YesNoPrompt.choice Then
        Return False
      End If
    End If

    If _driver.clientHazmat And Not _driver.h Then
      YesNoPrompt.ShowDialog("Confirm Save", "This client requires an H (HAZMAT) endorsement and the required endorsement was not selected. Please confirm with the client before proceeding.", Nothing)
      If Not YesNoPrompt.choice Then
        Return False
      End If
    End If

    If _driver.clientTanker And Not _driver.n Then
      YesNoPrompt.ShowDialog("Confirm Save", "This client requires an N (Tank) endorsement and the required endorsement was not selected. Please confirm with the client before proceeding.", Nothing)
      If Not YesNoPrompt.choice Then
        Return False
      End If
    End If

    If _driver.clientPassenger And Not _driver.p Then
      YesNoPrompt.ShowDialog("Confirm Save", "This client requires a P (Passenger) endorsement and the required endorsement was not selected. Please confirm with the client before proceeding.", Nothing)
      If Not YesNoPrompt.choice Then
        Return False
      End If
    End If
    Return True

  End Function

  Private Sub DriverEntry_Load(sender As Object, e As EventArgs) Handles Me.Load
  End Sub

  Private Sub DriverEntry_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
    ' The employment history grid is only refreshed when its tab is the one showing as the form
    ' regains focus.
    If tabControls.SelectedTab.Name = "tabEmploymentHistory" Then
      tabEmploymentHistory_Contents.RefreshGrid()
    End If
  End Sub

  Private Sub tabNotes_Contents_Load(sender As Object, e As EventArgs) Handles tabNotes_Contents.Load

  End Sub

  Private Sub btnMove_Click(sender As Object, e As EventArgs) Handles btnMove.Click

  End Sub
End Class
