' Adds My.Forms default-instance properties for forms in the GUI namespace, following the pattern
' the compiler uses for the program's own forms. Each form gets a public backing field named m_
' plus the form's name and a property that reads or clears it. Reading the property passes the
' field to Create__Instance__, which hands back the live form or builds a new one, and stores the
' result back into the field. Setting the property accepts only Nothing or the same instance, and
' Nothing disposes the form through Dispose__Instance__. FormsRegistration's resolver finds these
' properties by name, and the MDI reads two of them.
Namespace My
    'My.Forms' default instances of the C# forms (another assembly, so the compiler does not make these itself).
    'Written by tools/gen_myforms.py.
    Partial Friend Module MyProject
        Partial Friend NotInheritable Class MyForms

            ''' <summary>
            ''' EditorBrowsable Never only hides the field from IntelliSense; it stays public, and
            ''' FormsRegistration's GetField lookup would return it for the name
            ''' m_BillingNavigator_LiveMVR.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_BillingNavigator_LiveMVR As Global.GUI.BillingNavigator_LiveMVR
            Public Property BillingNavigator_LiveMVR As Global.GUI.BillingNavigator_LiveMVR
                Get
                    ' While the navigator is alive, each read returns the same form; after it is
                    ' closed and disposed, the next read builds a new one and stores it here.
                    m_BillingNavigator_LiveMVR = Create__Instance__(m_BillingNavigator_LiveMVR)
                    Return m_BillingNavigator_LiveMVR
                End Get
                Set(value As Global.GUI.BillingNavigator_LiveMVR)
                    ' Assigning Nothing while the field is already Nothing returns here, so
                    ' clearing twice never disposes anything.
                    If value Is m_BillingNavigator_LiveMVR Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_BillingNavigator_LiveMVR)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_ClientEntry_OBDAVIO As Global.GUI.ClientEntry_OBDAVIO
            ''' <summary>
            ''' The MDI's client entry handler reads this twice, ShowNormal then LoadNew; the first
            ''' read creates the form if needed, and the second finds it alive and returns it
            ''' unchanged.
            ''' </summary>
            Public Property ClientEntry_OBDAVIO As Global.GUI.ClientEntry_OBDAVIO
                Get
                    m_ClientEntry_OBDAVIO = Create__Instance__(m_ClientEntry_OBDAVIO)
                    Return m_ClientEntry_OBDAVIO
                End Get
                Set(value As Global.GUI.ClientEntry_OBDAVIO)
                    If value Is m_ClientEntry_OBDAVIO Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ClientEntry_OBDAVIO)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_ClientLossReportScreen As Global.GUI.ClientLossReportScreen
            Public Property ClientLossReportScreen As Global.GUI.ClientLossReportScreen
                Get
                    ' Create__Instance__ builds the form with New, so ClientLossReportScreen must
                    ' keep a public parameterless constructor.
                    m_ClientLossReportScreen = Create__Instance__(m_ClientLossReportScreen)
                    Return m_ClientLossReportScreen
                End Get
                Set(value As Global.GUI.ClientLossReportScreen)
                    If value Is m_ClientLossReportScreen Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ClientLossReportScreen)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_ClientResidualServicesReportScreen As Global.GUI.ClientResidualServicesReportScreen
            Public Property ClientResidualServicesReportScreen As Global.GUI.ClientResidualServicesReportScreen
                Get
                    ' If the form's own constructor reads this property, Create__Instance__ throws
                    ' InvalidOperationException instead of recursing into a second construction.
                    m_ClientResidualServicesReportScreen = Create__Instance__(m_ClientResidualServicesReportScreen)
                    Return m_ClientResidualServicesReportScreen
                End Get
                Set(value As Global.GUI.ClientResidualServicesReportScreen)
                    If value Is m_ClientResidualServicesReportScreen Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ClientResidualServicesReportScreen)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_ClientValuationReportScreen As Global.GUI.ClientValuationReportScreen
            Public Property ClientValuationReportScreen As Global.GUI.ClientValuationReportScreen
                Get
                    m_ClientValuationReportScreen = Create__Instance__(m_ClientValuationReportScreen)
                    Return m_ClientValuationReportScreen
                End Get
                Set(value As Global.GUI.ClientValuationReportScreen)
                    ' A different, non-Nothing instance makes this throw ArgumentException before
                    ' any disposal, so the current form is left untouched.
                    If value Is m_ClientValuationReportScreen Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ClientValuationReportScreen)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DACHQueryFileImport As Global.GUI.DACHQueryFileImport
            Public Property DACHQueryFileImport As Global.GUI.DACHQueryFileImport
                Get
                    m_DACHQueryFileImport = Create__Instance__(m_DACHQueryFileImport)
                    Return m_DACHQueryFileImport
                End Get
                Set(value As Global.GUI.DACHQueryFileImport)
                    If value Is m_DACHQueryFileImport Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' Dispose__Instance__ takes the field ByRef, disposes the form and sets
                    ' m_DACHQueryFileImport to Nothing, so the next read builds a fresh import
                    ' form.
                    Dispose__Instance__(m_DACHQueryFileImport)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DocumentLogReportScreen As Global.GUI.DocumentLogReportScreen
            ''' <summary>
            ''' FormRegistry.Resolve("DocumentLogReportScreen") reaches this property before looking
            ''' for a field, so resolving by name creates the screen when none is alive.
            ''' </summary>
            Public Property DocumentLogReportScreen As Global.GUI.DocumentLogReportScreen
                Get
                    m_DocumentLogReportScreen = Create__Instance__(m_DocumentLogReportScreen)
                    Return m_DocumentLogReportScreen
                End Get
                Set(value As Global.GUI.DocumentLogReportScreen)
                    If value Is m_DocumentLogReportScreen Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_DocumentLogReportScreen)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DocumentsMoveFromOldTableToNew As Global.GUI.DocumentsMoveFromOldTableToNew
            Public Property DocumentsMoveFromOldTableToNew As Global.GUI.DocumentsMoveFromOldTableToNew
                Get
                    ' The first read only runs the constructor; the form is not shown until a
                    ' caller shows it.
                    m_DocumentsMoveFromOldTableToNew = Create__Instance__(m_DocumentsMoveFromOldTableToNew)
                    Return m_DocumentsMoveFromOldTableToNew
                End Get
                Set(value As Global.GUI.DocumentsMoveFromOldTableToNew)
                    If value Is m_DocumentsMoveFromOldTableToNew Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' Assigning Nothing to an open form disposes it, which also takes it off the
                    ' screen.
                    Dispose__Instance__(m_DocumentsMoveFromOldTableToNew)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DriverDetailReportScreen As Global.GUI.DriverDetailReportScreen
            Public Property DriverDetailReportScreen As Global.GUI.DriverDetailReportScreen
                Get
                    ' If the constructor throws, Create__Instance__ rethrows an
                    ' InvalidOperationException carrying the original error as InnerException, and
                    ' the field keeps its old value because the assignment never happens.
                    m_DriverDetailReportScreen = Create__Instance__(m_DriverDetailReportScreen)
                    Return m_DriverDetailReportScreen
                End Get
                Set(value As Global.GUI.DriverDetailReportScreen)
                    If value Is m_DriverDetailReportScreen Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_DriverDetailReportScreen)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DrugPoolEligibilityReportScreen As Global.GUI.DrugPoolEligibilityReportScreen
            Public Property DrugPoolEligibilityReportScreen As Global.GUI.DrugPoolEligibilityReportScreen
                Get
                    ' Writing the result back to the field is what lets the next read and the
                    ' setter's identity check see the form just created.
                    m_DrugPoolEligibilityReportScreen = Create__Instance__(m_DrugPoolEligibilityReportScreen)
                    Return m_DrugPoolEligibilityReportScreen
                End Get
                Set(value As Global.GUI.DrugPoolEligibilityReportScreen)
                    If value Is m_DrugPoolEligibilityReportScreen Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' After this disposal the field is Nothing, so a read that follows returns a
                    ' new screen rather than the disposed one.
                    Dispose__Instance__(m_DrugPoolEligibilityReportScreen)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DrugRandomizerNavigator As Global.GUI.DrugRandomizerNavigator
            Public Property DrugRandomizerNavigator As Global.GUI.DrugRandomizerNavigator
                Get
                    ' A navigator closed by the user is disposed, so a later read here builds a
                    ' new navigator with fresh state rather than reviving the old one.
                    m_DrugRandomizerNavigator = Create__Instance__(m_DrugRandomizerNavigator)
                    Return m_DrugRandomizerNavigator
                End Get
                Set(value As Global.GUI.DrugRandomizerNavigator)
                    If value Is m_DrugRandomizerNavigator Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_DrugRandomizerNavigator)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DrugSelectionTest As Global.GUI.DrugSelectionTest
            Public Property DrugSelectionTest As Global.GUI.DrugSelectionTest
                Get
                    m_DrugSelectionTest = Create__Instance__(m_DrugSelectionTest)
                    Return m_DrugSelectionTest
                End Get
                Set(value As Global.GUI.DrugSelectionTest)
                    ' Setting the property to the form it already holds returns at once; no
                    ' exception and no disposal.
                    If value Is m_DrugSelectionTest Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_DrugSelectionTest)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_EmployeeActivityReportScreen As Global.GUI.EmployeeActivityReportScreen
            Public Property EmployeeActivityReportScreen As Global.GUI.EmployeeActivityReportScreen
                Get
                    ' Each form type has its own entry in the creation guard, so building another
                    ' form inside this screen's constructor is allowed.
                    m_EmployeeActivityReportScreen = Create__Instance__(m_EmployeeActivityReportScreen)
                    Return m_EmployeeActivityReportScreen
                End Get
                Set(value As Global.GUI.EmployeeActivityReportScreen)
                    If value Is m_EmployeeActivityReportScreen Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_EmployeeActivityReportScreen)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_FMCSAAutoProcess As Global.GUI.FMCSAAutoProcess
            ''' <summary>
            ''' The name FMCSAAutoProcess is what FormsRegistration's resolver must be given; the m_
            ''' field name only matches its GetField fallback.
            ''' </summary>
            Public Property FMCSAAutoProcess As Global.GUI.FMCSAAutoProcess
                Get
                    m_FMCSAAutoProcess = Create__Instance__(m_FMCSAAutoProcess)
                    Return m_FMCSAAutoProcess
                End Get
                Set(value As Global.GUI.FMCSAAutoProcess)
                    If value Is m_FMCSAAutoProcess Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_FMCSAAutoProcess)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_FollowUpTestNavigator As Global.GUI.FollowUpTestNavigator
            Public Property FollowUpTestNavigator As Global.GUI.FollowUpTestNavigator
                Get
                    ' The form is built lazily on the first read, so nothing is constructed for
                    ' navigators the user never opens.
                    m_FollowUpTestNavigator = Create__Instance__(m_FollowUpTestNavigator)
                    Return m_FollowUpTestNavigator
                End Get
                Set(value As Global.GUI.FollowUpTestNavigator)
                    If value Is m_FollowUpTestNavigator Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_FollowUpTestNavigator)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_GoogleAPISync As Global.GUI.GoogleAPISync
            Public Property GoogleAPISync As Global.GUI.GoogleAPISync
                Get
                    m_GoogleAPISync = Create__Instance__(m_GoogleAPISync)
                    Return m_GoogleAPISync
                End Get
                Set(value As Global.GUI.GoogleAPISync)
                    If value Is m_GoogleAPISync Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_GoogleAPISync)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_GoogleCalendarSetup As Global.GUI.GoogleCalendarSetup
            Public Property GoogleCalendarSetup As Global.GUI.GoogleCalendarSetup
                Get
                    ' Reading this right after the setup form was disposed replaces it, so a
                    ' caller holding the old reference still has the disposed one.
                    m_GoogleCalendarSetup = Create__Instance__(m_GoogleCalendarSetup)
                    Return m_GoogleCalendarSetup
                End Get
                Set(value As Global.GUI.GoogleCalendarSetup)
                    If value Is m_GoogleCalendarSetup Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_GoogleCalendarSetup)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_HOSMassUpdate As Global.GUI.HOSMassUpdate
            Public Property HOSMassUpdate As Global.GUI.HOSMassUpdate
                Get
                    m_HOSMassUpdate = Create__Instance__(m_HOSMassUpdate)
                    Return m_HOSMassUpdate
                End Get
                Set(value As Global.GUI.HOSMassUpdate)
                    If value Is m_HOSMassUpdate Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' Assigning Nothing is the only way to drop the mass-update form from code; it
                    ' runs Dispose__Instance__, which also clears the field.
                    Dispose__Instance__(m_HOSMassUpdate)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_HoursOfService As Global.GUI.HoursOfService
            Public Property HoursOfService As Global.GUI.HoursOfService
                Get
                    ' Repeated reads during one session return a single HoursOfService window
                    ' until it is disposed.
                    m_HoursOfService = Create__Instance__(m_HoursOfService)
                    Return m_HoursOfService
                End Get
                Set(value As Global.GUI.HoursOfService)
                    If value Is m_HoursOfService Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_HoursOfService)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_MVRDACHNavigator As Global.GUI.MVRDACHNavigator
            Public Property MVRDACHNavigator As Global.GUI.MVRDACHNavigator
                Get
                    ' The property type is Global.GUI.MVRDACHNavigator, the C# assembly's class,
                    ' which is why the compiler does not generate this default instance itself.
                    m_MVRDACHNavigator = Create__Instance__(m_MVRDACHNavigator)
                    Return m_MVRDACHNavigator
                End Get
                Set(value As Global.GUI.MVRDACHNavigator)
                    If value Is m_MVRDACHNavigator Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_MVRDACHNavigator)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_MoveDriverPrompt As Global.GUI.MoveDriverPrompt
            Public Property MoveDriverPrompt As Global.GUI.MoveDriverPrompt
                Get
                    ' The prompt is reused across reads while alive, so values left on it from an
                    ' earlier use remain until it is disposed or cleared.
                    m_MoveDriverPrompt = Create__Instance__(m_MoveDriverPrompt)
                    Return m_MoveDriverPrompt
                End Get
                Set(value As Global.GUI.MoveDriverPrompt)
                    If value Is m_MoveDriverPrompt Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_MoveDriverPrompt)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_OnsiteContractReportTemplateEntry As Global.GUI.OnsiteContractReportTemplateEntry
            Public Property OnsiteContractReportTemplateEntry As Global.GUI.OnsiteContractReportTemplateEntry
                Get
                    ' The MDI opens this template form through My.Forms with ShowDefault; that
                    ' read creates the form when no live instance exists.
                    m_OnsiteContractReportTemplateEntry = Create__Instance__(m_OnsiteContractReportTemplateEntry)
                    Return m_OnsiteContractReportTemplateEntry
                End Get
                Set(value As Global.GUI.OnsiteContractReportTemplateEntry)
                    If value Is m_OnsiteContractReportTemplateEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_OnsiteContractReportTemplateEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_SearchNavigator As Global.GUI.SearchNavigator
            Public Property SearchNavigator As Global.GUI.SearchNavigator
                Get
                    ' A disposed search navigator fails the liveness check in Create__Instance__,
                    ' so reading again yields a new one.
                    m_SearchNavigator = Create__Instance__(m_SearchNavigator)
                    Return m_SearchNavigator
                End Get
                Set(value As Global.GUI.SearchNavigator)
                    If value Is m_SearchNavigator Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_SearchNavigator)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_SendEmailTest As Global.GUI.SendEmailTest
            Public Property SendEmailTest As Global.GUI.SendEmailTest
                Get
                    m_SendEmailTest = Create__Instance__(m_SendEmailTest)
                    Return m_SendEmailTest
                End Get
                Set(value As Global.GUI.SendEmailTest)
                    ' The identity test uses Is, so only the very same SendEmailTest instance
                    ' passes silently.
                    If value Is m_SendEmailTest Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_SendEmailTest)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_TrainingMassEntry As Global.GUI.TrainingMassEntry
            Public Property TrainingMassEntry As Global.GUI.TrainingMassEntry
                Get
                    ' Concurrent construction of the same type in one creation chain is refused by
                    ' the guard in Create__Instance__, throwing InvalidOperationException.
                    m_TrainingMassEntry = Create__Instance__(m_TrainingMassEntry)
                    Return m_TrainingMassEntry
                End Get
                Set(value As Global.GUI.TrainingMassEntry)
                    If value Is m_TrainingMassEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_TrainingMassEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_WebAppEntry As Global.GUI.WebAppEntry
            Public Property WebAppEntry As Global.GUI.WebAppEntry
                Get
                    ' Like the other getters, this both creates and caches; there is no separate
                    ' initialization step a caller must run first.
                    m_WebAppEntry = Create__Instance__(m_WebAppEntry)
                    Return m_WebAppEntry
                End Get
                Set(value As Global.GUI.WebAppEntry)
                    If value Is m_WebAppEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_WebAppEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_ServiceItemEntry As Global.GUI.ServiceItemEntry
            Public Property ServiceItemEntry As Global.GUI.ServiceItemEntry
                Get
                    m_ServiceItemEntry = Create__Instance__(m_ServiceItemEntry)
                    Return m_ServiceItemEntry
                End Get
                Set(value As Global.GUI.ServiceItemEntry)
                    If value Is m_ServiceItemEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' Disposal goes through the field, not the value argument, which is Nothing at
                    ' this point.
                    Dispose__Instance__(m_ServiceItemEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DriverFollowUpTestingEntry As Global.GUI.DriverFollowUpTestingEntry
            Public Property DriverFollowUpTestingEntry As Global.GUI.DriverFollowUpTestingEntry
                Get
                    ' One shared testing-entry form is returned to every caller while it lives, so
                    ' two callers opening it see and edit the same window.
                    m_DriverFollowUpTestingEntry = Create__Instance__(m_DriverFollowUpTestingEntry)
                    Return m_DriverFollowUpTestingEntry
                End Get
                Set(value As Global.GUI.DriverFollowUpTestingEntry)
                    If value Is m_DriverFollowUpTestingEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_DriverFollowUpTestingEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_SafetyScoreEntry As Global.GUI.SafetyScoreEntry
            Public Property SafetyScoreEntry As Global.GUI.SafetyScoreEntry
                Get
                    m_SafetyScoreEntry = Create__Instance__(m_SafetyScoreEntry)
                    Return m_SafetyScoreEntry
                End Get
                Set(value As Global.GUI.SafetyScoreEntry)
                    ' Setting the same SafetyScoreEntry that the field holds is a no-op, which
                    ' lets callers assign it back without triggering the Nothing-only rule.
                    If value Is m_SafetyScoreEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_SafetyScoreEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DriverAnnualReviewForm As Global.GUI.DriverAnnualReviewForm
            Public Property DriverAnnualReviewForm As Global.GUI.DriverAnnualReviewForm
                Get
                    ' The getter never returns Nothing: it returns either the stored live form or
                    ' a newly built one.
                    m_DriverAnnualReviewForm = Create__Instance__(m_DriverAnnualReviewForm)
                    Return m_DriverAnnualReviewForm
                End Get
                Set(value As Global.GUI.DriverAnnualReviewForm)
                    If value Is m_DriverAnnualReviewForm Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_DriverAnnualReviewForm)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_DriverEntry As Global.GUI.DriverEntry
            Public Property DriverEntry As Global.GUI.DriverEntry
                Get
                    ' DriverEntry follows the same reuse rule, so code reading
                    ' My.Forms.DriverEntry repeatedly acts on one window until it is disposed.
                    m_DriverEntry = Create__Instance__(m_DriverEntry)
                    Return m_DriverEntry
                End Get
                Set(value As Global.GUI.DriverEntry)
                    If value Is m_DriverEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_DriverEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_ClientContactEntry As Global.GUI.ClientContactEntry
            Public Property ClientContactEntry As Global.GUI.ClientContactEntry
                Get
                    ' Create__Instance__ returns the stored form unchanged when it is not
                    ' disposed, so this assignment rewrites the same reference on most reads.
                    m_ClientContactEntry = Create__Instance__(m_ClientContactEntry)
                    Return m_ClientContactEntry
                End Get
                Set(value As Global.GUI.ClientContactEntry)
                    If value Is m_ClientContactEntry Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ClientContactEntry)
                End Set
            End Property

            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)>
            Public m_MVRViewer As Global.GUI.MVRViewer
            Public Property MVRViewer As Global.GUI.MVRViewer
                Get
                    m_MVRViewer = Create__Instance__(m_MVRViewer)
                    Return m_MVRViewer
                End Get
                Set(value As Global.GUI.MVRViewer)
                    If value Is m_MVRViewer Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' Clearing the viewer disposes it and sets the field to Nothing; the next read
                    ' of MVRViewer constructs a new viewer.
                    Dispose__Instance__(m_MVRViewer)
                End Set
            End Property
        End Class
    End Module
End Namespace
