' Builds Crystal Reports documents for contract audit prep, customer pricing, GARVINEX vendor
' audits, drug pool profiles and eligibility, and several driver status lists. The first three
' fill typed datasets through TableAdapters connected with Setup.CS. The rest run inline SQL over
' Database.ConnectionString into typed DataTable1DataTable tables, and some of them replace SSN
' and license numbers with decrypted values before binding. Every method ends with the same
' ReturnObject dispatch: 0 prints unless Preview is set, 1 returns the data, 2 returns the report,
' 3 returns a ReportViewer, and anything else throws ArgumentException. The driver reports also
' fill header text from SetupClass and the current user.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Logic

Partial Public Class Reporting
    ''' <summary>
    ''' Fills the audit prep form for one contract and binds it. This method sets no logo, header
    ''' text or section suppression.
    ''' </summary>
    Public Shared Function ContractAuditPrepFormReportPrint(ByRef Setup As SetupClass,
                                                            ByVal ReturnObject As Integer,
                                                            ByVal ContractID As Long,
                                                            ByVal Preview As Boolean,
                                                            Optional ByVal Export As Boolean = False) As Object
        Dim ds As New dsContractAuditPrepForm
        Dim dt As New dsContractAuditPrepFormTableAdapters.AuditPrepTableAdapter
        Dim rpt As New crptContractAuditPrepFormReport

        ds.EnforceConstraints = False
        dt.Connection.ConnectionString = Setup.CS

        dt.Fill(ds.AuditPrepDataTable, ContractID)

        rpt.SetDataSource(ds)

        ' With ReturnObject 0 and Preview True, none of the branches match, so the call ends in
        ' the ArgumentException below rather than in a preview.
        If ReturnObject = 0 And Not Preview Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim frm As New ReportViewer
            frm.CrystalReportViewer1.ReportSource = rpt
            Return frm
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If



    End Function
    ''' <summary>
    ''' Loads pricing for every customer. Fill receives only the table, so the adapter's query alone
    ''' decides which rows appear.
    ''' </summary>
    Public Shared Function CustomerPricingReportPrint(ByRef Setup As SetupClass,
                                                      ByVal ReturnObject As Integer,
                                                      ByVal Preview As Boolean,
                                                      Optional ByVal Export As Boolean = False) As Object
        Dim ds As New dsCustomerPricingReport
        Dim dt As New dsCustomerPricingReportTableAdapters.CustomerPricingTableAdapter
        Dim rpt As New crptCustomerPricingReport

        ds.EnforceConstraints = False
        dt.Connection.ConnectionString = Setup.CS

        dt.Fill(ds.CustomerPricingDataTable)

        rpt.SetDataSource(ds)

        If ReturnObject = 0 And Not Preview Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim frm As New ReportViewer
            frm.CrystalReportViewer1.ReportSource = rpt
            Return frm
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Builds the GARVINEX vendor audit for one user name over a date window. When Export is true,
    ''' Section8 and Section7 are suppressed.
    ''' </summary>
    Public Shared Function GARVINEXVendorAuditReport(ByRef Setup As SetupClass,
                                          ByVal ReturnObject As Integer,
                                          ByVal UserName As String,
                                          ByVal StartDate As Date,
                                          ByVal EndDate As Date,
                                          ByVal Preview As Boolean,
                                          Optional ByVal Export As Boolean = False
                                          ) As Object
        Dim rpt As New crptGARVINEXVendorAuditReport
        Dim ds As New dsGARVINEXVendorAuditReport
        Dim dt As New dsGARVINEXVendorAuditReportTableAdapters.GARVINEXVendorAuditTableAdapter
        ds.EnforceConstraints = False
        dt.Connection.ConnectionString = Setup.CS

        ' The adapter takes StartDate, EndDate, UserName in that order, which differs from this
        ' method's parameter order.
        dt.Fill(ds.GARVINEXVendorAuditDataTable, StartDate, EndDate, UserName)

        rpt.SetDataSource(ds)

        If Export Then
            rpt.Section8.SectionFormat.EnableSuppress = True
            rpt.Section7.SectionFormat.EnableSuppress = True
        Else
            rpt.Section8.SectionFormat.EnableSuppress = False
            rpt.Section7.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Not Preview Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim frm As New ReportViewer
            frm.CrystalReportViewer1.ReportSource = rpt
            Return frm
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function


    ''' <summary>
    ''' Lists drug randomizer profiles. There is no Export parameter, so no section is toggled and
    ''' no logo or header is set.
    ''' </summary>
    Public Shared Function DrugPoolProfileListingReport(ByRef Setup As SetupClass,
                                                        ByVal ReturnObject As Integer,
                                                        ByVal Preview As Boolean) As Object
        Dim rpt As New crptDrugPoolProfileListingReport
        Dim sqlStatement As String

        ' The aliases D and A join DrugAlcoholTestType twice so that the drug and alcohol test
        ' type IDs each resolve to their own name. A profile whose type ID has no match keeps its
        ' row with a NULL name.
        sqlStatement = "SELECT DrugRandomizerProfile.ID,DrugRandomizerProfile.Name,DrugRandomizerProfile.Occurence,DrugRandomizerProfile.NextOccurence,DrugRandomizerProfile.DrugSelectionRate,DrugRandomizerProfile.DrugAlternates,D.Name AS DrugTestName,DrugRandomizerProfile.AlcoholSelectionRate,DrugRandomizerProfile.AlcoholAlternates,A.Name AS AlcoholTestName"
        sqlStatement += " FROM DrugRandomizerProfile LEFT JOIN DrugAlcoholTestType D ON DrugRandomizerProfile.DrugTestTypeID=D.ID LEFT JOIN DrugAlcoholTestType A ON DrugRandomizerProfile.AlcoholTestTypeID=A.ID"
        ' Only profiles with Inactive equal to 0 pass; a NULL Inactive fails the comparison and
        ' the profile is left out.
        sqlStatement += " WHERE DrugRandomizerProfile.Inactive=0 ORDER BY DrugRandomizerProfile.Name"


        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sqlStatement, cn)

            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New dsDrugPoolProfileListingReport.DataTable1DataTable

            da.Fill(dt)

            rpt.SetDataSource(dt)
            rpt.ReadRecords()

            If ReturnObject = 0 And Not Preview Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return dt
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim frm As New ReportViewer
                frm.CrystalReportViewer1.ReportSource = rpt
                Return frm
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function
    ''' <summary>
    ''' Lists drivers who are not terminated and whose CDL is suspended, grouped under their Active
    ''' service contracts.
    ''' </summary>
    Public Shared Function DriverCDLSuspendedReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False) As Object
        Dim rpt As New crptDriverCDLSuspendedReport
        Dim sqlStatement As String

        ' SSN is the output of dbo.MaskSocial, computed on the server. The two Crypt columns have
        ' NULL replaced by '', so the decryption loop receives a string rather than DBNull.
        sqlStatement = "SELECT SC.ID AS ContractID, C.Name,SC.Address1,SC.Address2,SC.City,SC.State,SC.Zip,SC.Phone1,SC.Phone2,SC.Fax,SC.Email,C.Website,SC.PrimaryContact,SC.PrimaryContactPhone1,SC.PrimaryContactEmail,"
        sqlStatement += " D.ID,D.FirstName,D.MiddleName,D.LastName,D.Suffix,D.Address1 AS DAddress1,D.Address2 AS DAddress2,D.City AS DCity,D.State AS DState,D.Zip AS DZip,D.Phone1 AS DPhone1,D.Phone2 AS DPhone2,D.Email AS DEmail,D.DOB,dbo.MaskSocial(D.SSN) AS SSN,D.PassportNo,D.PassportExpiration,D.DLNumber,D.DLState,D.DLClass,"
        sqlStatement += " D.DLExpire,D.MCExpire,D.COVExpire,D.PreEmp,D.HireDate,D.Terminated,D.TermDate,D.TerminatedReason,D.Suspended,D.Notes,D.EnteredBy,D.EnteredDate,D.EditedBy,D.EditedDate,D.MVRExpire,D.CDL,D.CDLSuspended"
        sqlStatement += " ,ISNULL(D.SSNCrypt,'') AS SSNCrypt,ISNULL(D.DLNumberCrypt,'') AS DLNumberCrypt"
        sqlStatement += " FROM ServiceContract SC LEFT JOIN Customer C ON SC.CustomerID = C.ID LEFT JOIN Driver D ON SC.ID = D.ContractID"
        ' The LEFT JOIN keeps contracts that have no drivers, with all driver columns NULL. Such a
        ' row passes ISNULL(D.Terminated,0)=0 but fails ISNULL(D.CDLSuspended,0)=1, so only
        ' contracts with a suspended driver produce rows.
        sqlStatement += " WHERE ISNULL(D.Terminated,0)=0 AND ISNULL(D.CDLSuspended,0)=1 AND SC.Status='Active'"
        ' D.SSN here refers to the stored column, not the masked SSN output column, so the sort
        ' uses the stored values.
        sqlStatement += " ORDER BY C.Name,SC.ID,D.LastName,D.FirstName,D.MiddleName,D.Suffix,D.SSN"

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sqlStatement, cn)

            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New dsDriverCDLSuspendedReport.DataTable1DataTable

            da.Fill(dt)

            ' When EncryptionLive is True, each row's SSN becomes the masked decryption of
            ' SSNCrypt, and DLNumber becomes the decryption of DLNumberCrypt, both using
            ' Database.EncryptionKey. When it is False, the values from the query stay. This runs
            ' before SetDataSource, so the report binds the replaced values.
            If Database.EncryptionLive Then
                For Each r As DataRow In dt.Rows
                    r("SSN") = Logic.StringExtensions.MaskSocial(StringExtensions.passwordDecrypt(r("SSNCrypt"), Database.EncryptionKey))
                    r("DLNumber") = Logic.StringExtensions.passwordDecrypt(r("DLNumberCrypt"), Database.EncryptionKey)
                Next
            End If

            rpt.SetDataSource(dt)
            rpt.ReadRecords()
            ' 3240 + 1620 evaluates to 4860. This report's logo formula field is txtLogoPath.
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects.Item("Picture1"), rpt.DataDefinition.FormulaFields("txtLogoPath"), 3240 + 1620)

            Dim txt As TextObject

            txt = rpt.ReportDefinition.ReportObjects.Item("Company")
            txt.Text = Setup.Header1

            txt = rpt.ReportDefinition.ReportObjects.Item("Address")
            txt.Text = Setup.Header2

            txt = rpt.ReportDefinition.ReportObjects.Item("CityStateZip")
            txt.Text = Setup.Header3

            txt = rpt.ReportDefinition.ReportObjects.Item("PrintDateTime")
            txt.Text = User.current.username & " - " & Now

            ' Section8 and Section7 are the parts switched off when Export is true.
            If Export Then
                rpt.Section8.SectionFormat.EnableSuppress = True
                rpt.Section7.SectionFormat.EnableSuppress = True
            Else
                rpt.Section8.SectionFormat.EnableSuppress = False
                rpt.Section7.SectionFormat.EnableSuppress = False
            End If

            If ReturnObject = 0 And Not Preview Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return dt
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim frm As New ReportViewer
                frm.CrystalReportViewer1.ReportSource = rpt
                Return frm
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function
    ''' <summary>
    ''' Lists drivers on Active contracts who are flagged for prequalification and are neither
    ''' terminated nor suspended.
    ''' </summary>
    Public Shared Function DriverPrequalificationReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False) As Object
        Dim rpt As New crptDriverPrequalificationReport
        Dim sqlStatement As String

        ' A contract without drivers has a NULL PreQual, which ISNULL turns into 0, so the row
        ' fails the PreQual test and drops out. NULL Terminated and Suspended values count as 0
        ' and pass.
        sqlStatement = "SELECT SC.ID AS ContractID, C.Name,SC.Address1,SC.Address2,SC.City,SC.State,SC.Zip,SC.Phone1,SC.Phone2,SC.Fax,SC.Email,C.Website,SC.PrimaryContact,SC.PrimaryContactPhone1,SC.PrimaryContactEmail,
             D.ID,D.FirstName,D.MiddleName,D.LastName,D.Suffix,D.Address1 AS DAddress1,D.Address2 AS DAddress2,D.City AS DCity,D.State AS DState,D.Zip AS DZip,D.Phone1 AS DPhone1,D.Phone2 AS DPhone2,D.Email AS DEmail,D.DOB,dbo.MaskSocial(D.SSN) AS SSN,D.PassportNo,D.PassportExpiration,D.DLNumber,D.DLState,D.DLClass,
             D.DLExpire,D.MCExpire,D.COVExpire,D.PreEmp,D.HireDate,D.Terminated,D.TermDate,D.TerminatedReason,D.Suspended,D.Notes,D.EnteredBy,D.EnteredDate,D.EditedBy,D.EditedDate,D.MVRExpire,D.CDL
            ,ISNULL(D.SSNCrypt,'') AS SSNCrypt,ISNULL(D.DLNumberCrypt,'') AS DLNumberCrypt
             FROM ServiceContract SC LEFT JOIN Customer C ON SC.CustomerID = C.ID LEFT JOIN Driver D ON SC.ID = D.ContractID
             WHERE ISNULL(D.Terminated,0)=0 AND ISNULL(D.Suspended,0)=0 AND ISNULL(D.PreQual,0)=1 AND SC.Status='Active'
             ORDER BY C.Name,SC.ID,D.LastName,D.FirstName,D.MiddleName,D.Suffix,D.SSN"

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sqlStatement, cn)

            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New dsDriverPrequalificationReport.DataTable1DataTable

            da.Fill(dt)

            ' Writing to a read-only column of a row already in the table throws
            ' ReadOnlyException, so this must come before the decryption loop. The flag is cleared
            ' whether or not encryption is live.
            dt.Columns("SSN").ReadOnly = False
            If Database.EncryptionLive Then
                For Each r As DataRow In dt.Rows
                    r("SSN") = Logic.StringExtensions.MaskSocial(StringExtensions.passwordDecrypt(r("SSNCrypt"), Database.EncryptionKey))
                    r("DLNumber") = Logic.StringExtensions.passwordDecrypt(r("DLNumberCrypt"), Database.EncryptionKey)
                Next
            End If
            rpt.SetDataSource(dt)
            rpt.ReadRecords()
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects.Item("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 3240 + 1620)

            Dim txt As TextObject

            txt = rpt.ReportDefinition.ReportObjects.Item("Company")
            txt.Text = Setup.Header1

            txt = rpt.ReportDefinition.ReportObjects.Item("Address")
            txt.Text = Setup.Header2

            txt = rpt.ReportDefinition.ReportObjects.Item("CityStateZip")
            txt.Text = Setup.Header3

            txt = rpt.ReportDefinition.ReportObjects.Item("PrintDateTime")
            txt.Text = User.current.username & " - " & Now

            If Export Then
                rpt.Section8.SectionFormat.EnableSuppress = True
                rpt.Section7.SectionFormat.EnableSuppress = True
            Else
                rpt.Section8.SectionFormat.EnableSuppress = False
                rpt.Section7.SectionFormat.EnableSuppress = False
            End If

            If ReturnObject = 0 And Not Preview Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return dt
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim frm As New ReportViewer
                frm.CrystalReportViewer1.ReportSource = rpt
                Return frm
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function

    ''' <summary>
    ''' Lists driver prequalification checklist progress. NewDriver flips both the row filter and
    ''' the title text.
    ''' </summary>
    Public Shared Function DriverPreQualStatusReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal NewDriver As Boolean, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False) As Object
        Dim rpt As New crptDriverPreQualStatusReport
        Dim sqlStatement As String

        ' In T-SQL, | is a bitwise OR, so the output DPQComplete is 1 when either completion flag
        ' is 1, with NULL counted as 0. Example: DPQComplete NULL and DPQComplete_NoEmail 1 gives
        ' 0|1 = 1.
        sqlStatement = "SELECT SC.ID AS ContractID, C.Name,
            D.ID,D.FirstName,D.MiddleName,D.LastName,D.Suffix,D.Address1 AS DAddress1,D.Address2 AS DAddress2,D.City AS DCity,D.State AS DState,D.Zip AS DZip,
            D.Phone1 AS DPhone1,D.Phone2 AS DPhone2,D.Email AS DEmail,D.DOB,dbo.MaskSocial(D.SSN) AS SSN,D.PassportNo,D.PassportExpiration,D.DLNumber,D.DLState,D.DLClass,
            D.DLExpire,D.MCExpire,D.COVExpire,D.PreEmp,D.HireDate,D.Terminated,D.TermDate,D.TerminatedReason,D.Suspended,D.Notes,
            D.EnteredBy,D.EnteredDate,D.EditedBy,D.EditedDate,D.MVRExpire,D.CDL,C.DOTNumber,D.H,D.T,D.N,D.X,D.P,D.S,D.Restrictions
            ,D.DPQRequestMade, D.DPQMVRCompleted, D.DPQMVRCompletedDate, D.DPQMVRCompletedBy, D.DPQPSPCompleted, D.DPQPSPCompletedDate, D.DPQPSPCompletedBy, 
            D.DPQCriminalBackgroundCheckCompleted, D.DPQCriminalBackgroundCheckCompletedDate, D.DPQCriminalBackgroundCheckCompletedBy,
            D.DPQDrugTestResultsReceived, D.DPQDrugTestResultsReceivedDate, D.DPQDrugTestResultsReceivedBy, 
            D.DPQInitialReviewSent, D.DPQInitialReviewSentDate, D.DPQInitialReviewSentBy, D.DPQShareFile, D.DPQShareFileDate, D.DPQShareFileBy, 
            D.DPQSPH1, D.DPQSPHDate1, D.DPQSPHBy1, D.DPQSPH2, D.DPQSPHDate2, D.DPQSPHBy2,
            d.DPQSPH3 , d.DPQSPHDate3, d.DPQSPHBy3, (ISNULL(d.DPQComplete,0) | ISNULL(d.DPQComplete_NoEmail,0)) DPQComplete, d.DPQCompleteDate, d.DPQCompleteBy
            ,d.ssn,ISNULL(d.DPQDACHStatus,'') AS DPQDACHStatus
            FROM ServiceContract SC LEFT JOIN Customer C ON SC.CustomerID = C.ID LEFT JOIN Driver D ON SC.ID = D.ContractID"

        ' Not NewDriver selects PreQual=1 drivers whose combined completion is 0. NewDriver
        ' selects PreQual=0 drivers whose combined completion is 1. Both branches exclude
        ' ApplicantOnly and DAOnly drivers and require an Active contract. Terminated and PreQual
        ' are compared without ISNULL, so a NULL in either drops the row.
        If Not NewDriver Then
            sqlStatement &= " Where d.Terminated = 0 And IsNull(d.ApplicantOnly, 0) = 0 And IsNull(d.DAOnly, 0) = 0 And d.PreQual = 1 And (IsNull(d.DPQComplete,0)|IsNull(d.DPQComplete_NoEmail,0)) = 0 AND SC.Status='Active'"
        Else
            sqlStatement &= " Where d.Terminated = 0 And IsNull(d.ApplicantOnly, 0) = 0 And IsNull(d.DAOnly, 0) = 0 And d.PreQual = 0 And (IsNull(d.DPQComplete,0)|IsNull(d.DPQComplete_NoEmail,0)) = 1 AND SC.Status='Active'"
        End If
        ' The ORDER BY is appended after whichever WHERE clause was chosen, so both branches sort
        ' the same way.
        sqlStatement &= " ORDER BY C.Name,SC.ID,D.LastName,D.FirstName,D.MiddleName,D.Suffix,D.SSN"

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sqlStatement, cn)

            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New dsDriverPreQualStatusReport.DataTable1DataTable

            da.Fill(dt)

            rpt.SetDataSource(dt)
            rpt.ReadRecords()
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects.Item("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 3240 + 1620)

            Dim txt As TextObject

            txt = rpt.ReportDefinition.ReportObjects.Item("Company")
            txt.Text = Setup.Header1

            txt = rpt.ReportDefinition.ReportObjects.Item("Address")
            txt.Text = Setup.Header2

            txt = rpt.ReportDefinition.ReportObjects.Item("CityStateZip")
            txt.Text = Setup.Header3

            txt = rpt.ReportDefinition.ReportObjects.Item("PrintDateTime")
            txt.Text = User.current.username & " - " & Now

            ' The title follows NewDriver, so the printed heading matches the filter that was
            ' applied.
            txt = rpt.ReportDefinition.ReportObjects.Item("txtTitle")
            txt.Text = If(NewDriver, "New Driver - PreQual Status Report", "Driver PreQual Status Report")

            If Export Then
                rpt.Section8.SectionFormat.EnableSuppress = True
                rpt.Section7.SectionFormat.EnableSuppress = True
            Else
                rpt.Section8.SectionFormat.EnableSuppress = False
                rpt.Section7.SectionFormat.EnableSuppress = False
            End If

            If ReturnObject = 0 And Not Preview Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return dt
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim frm As New ReportViewer
                frm.CrystalReportViewer1.ReportSource = rpt
                Return frm
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function

    ''' <summary>
    ''' Lists the drivers mapped to ProfileID who were eligible on AsOf. ProfileName is used only
    ''' for display in txtProfile.
    ''' </summary>
    Public Shared Function DrugPoolEligibilityReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ProfileID As Integer, ByVal ProfileName As String, ByVal AsOf As DateTime, ByVal Preview As Boolean) As Object
        Dim rpt As New crptDrugPoolEligibilityReport
        Dim sqlStatement As String

        ' A driver counts if not terminated, or if terminated with a TermDate on or after AsOf.
        ' Example: a driver terminated one day after AsOf is listed, while one terminated a day
        ' before is not. HireDate and EnteredDate must both be on or before AsOf, and a NULL in
        ' either fails the comparison. A map row with no matching driver is therefore dropped as
        ' well.
        sqlStatement = "SELECT Customer.Name CustomerName, ServiceContract.ID ContractID,
	            Driver.ID DriverID,Driver.LastName,Driver.FirstName,Driver.MiddleName,Driver.Suffix,dbo.MaskSocial(Driver.SSN) SSN,Driver.DOB,Driver.DLNumber,Driver.DLState,Driver.HireDate,Driver.Terminated,Driver.TermDate
            FROM DriverProfileMap map
            LEFT JOIN Driver ON map.driverId=Driver.ID
            LEFT JOIN ServiceContract ON ServiceContract.ID=Driver.ContractID
            LEFT JOIN Customer ON Customer.ID=ServiceContract.CustomerID
            WHERE map.profileId=@ProfileID
              AND (ISNULL(Driver.Terminated,0)=0 OR (Driver.Terminated=1 AND Driver.TermDate>=@AsOf))
              AND Driver.HireDate <= @AsOf
              AND Driver.EnteredDate<= @AsOf
            ORDER BY Customer.Name,ServiceContract.ID,Driver.LastName,Driver.FirstName,Driver.MiddleName"


        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sqlStatement, cn)
            ' AddWithValue infers the SQL type from the .NET value: int for ProfileID and datetime
            ' for AsOf.
            cmd.Parameters.AddWithValue("@ProfileID", ProfileID)
            cmd.Parameters.AddWithValue("@AsOf", AsOf)

            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New dsDrugPoolEligibilityReport.DataTable1DataTable

            da.Fill(dt)

            rpt.SetDataSource(dt)
            rpt.ReadRecords()
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects.Item("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 3240 + 1620)

            Dim txt As TextObject

            txt = rpt.ReportDefinition.ReportObjects.Item("Company")
            txt.Text = Setup.Header1

            txt = rpt.ReportDefinition.ReportObjects.Item("Address")
            txt.Text = Setup.Header2

            txt = rpt.ReportDefinition.ReportObjects.Item("CityStateZip")
            txt.Text = Setup.Header3

            txt = rpt.ReportDefinition.ReportObjects.Item("PrintDateTime")
            txt.Text = User.current.username & " - " & Now

            txt = rpt.ReportDefinition.ReportObjects.Item("txtProfile")
            ' AsOf is concatenated as text, so its format follows the current culture's default
            ' date-time conversion.
            txt.Text = ProfileName & " - " & AsOf


            If ReturnObject = 0 And Not Preview Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return dt
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim frm As New ReportViewer
                frm.CrystalReportViewer1.ReportSource = rpt
                Return frm
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function
End Class
