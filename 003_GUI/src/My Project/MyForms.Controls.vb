'My.Forms' default instances of the entry windows that GUI.Controls holds (the C# screens use them as types, so they
'sit below GUI.CSharp); the compiler makes these properties only for the forms of this assembly.
Namespace My
    Partial Friend Module MyProject
        Partial Friend NotInheritable Class MyForms
            Public m_DocumentManager As DocumentManager
            Public Property DocumentManager As DocumentManager
                Get
                    ' Create__Instance__ returns the stored form if it exists and is not disposed.
                    ' Otherwise it builds a new one with the parameterless constructor. Storing
                    ' the result back makes later reads return the same object, so a window that
                    ' was closed and disposed comes back as a fresh, empty instance on the next
                    ' read.
                    m_DocumentManager = Create__Instance__(m_DocumentManager)
                    Return m_DocumentManager
                End Get
                Set(value As DocumentManager)
                    ' Assigning the instance already held is a no-op, and so is assigning Nothing
                    ' when no form was ever created, so clearing twice does nothing.
                    If value Is m_DocumentManager Then Return
                    ' Only clearing is allowed. Any other object is rejected, even a second
                    ' DocumentManager, so no caller can swap its own instance in behind the shared
                    ' name.
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    ' Dispose__Instance__ disposes the held form and resets the field to Nothing,
                    ' so the next Get builds a new window instead of handing back the old one.
                    Dispose__Instance__(m_DocumentManager)
                End Set
            End Property

            Public m_AccidentEntry As AccidentEntry
            Public Property AccidentEntry As AccidentEntry
                Get
                    ' This follows the same lazy pattern. Reading AccidentEntry twice gives one
                    ' object, but reading it after the window was closed and disposed gives a new
                    ' form that holds none of the earlier input.
                    m_AccidentEntry = Create__Instance__(m_AccidentEntry)
                    Return m_AccidentEntry
                End Get
                Set(value As AccidentEntry)
                    If value Is m_AccidentEntry Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    ' Setting AccidentEntry to Nothing is the way to force a clean form for the
                    ' next read. The old window is disposed here, which also closes it if it is
                    ' still shown.
                    Dispose__Instance__(m_AccidentEntry)
                End Set
            End Property

            Public m_VendorSelection As VendorSelection
            Public Property VendorSelection As VendorSelection
                Get
                    m_VendorSelection = Create__Instance__(m_VendorSelection)
                    Return m_VendorSelection
                End Get
                Set(value As VendorSelection)
                    If value Is m_VendorSelection Then Return
                    ' For example, VendorSelection = New VendorSelection() throws here, while
                    ' VendorSelection = Nothing passes this check and reaches the disposal below.
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_VendorSelection)
                End Set
            End Property

            Public m_RoadsideInspectionEntry As RoadsideInspectionEntry
            Public Property RoadsideInspectionEntry As RoadsideInspectionEntry
                Get
                    ' Create__Instance__ also guards against a form whose constructor reads its
                    ' own default instance. It throws instead of recursing, so the
                    ' RoadsideInspectionEntry constructor must not touch this property.
                    m_RoadsideInspectionEntry = Create__Instance__(m_RoadsideInspectionEntry)
                    Return m_RoadsideInspectionEntry
                End Get
                Set(value As RoadsideInspectionEntry)
                    If value Is m_RoadsideInspectionEntry Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_RoadsideInspectionEntry)
                End Set
            End Property

            Public m_ServiceContractEntry_OBDAVIO As ServiceContractEntry_OBDAVIO
            Public Property ServiceContractEntry_OBDAVIO As ServiceContractEntry_OBDAVIO
                Get
                    ' Every caller that goes through this property shares one
                    ' ServiceContractEntry_OBDAVIO object. Values left in its controls are seen by
                    ' the next caller until the form is disposed or cleared.
                    m_ServiceContractEntry_OBDAVIO = Create__Instance__(m_ServiceContractEntry_OBDAVIO)
                    Return m_ServiceContractEntry_OBDAVIO
                End Get
                Set(value As ServiceContractEntry_OBDAVIO)
                    If value Is m_ServiceContractEntry_OBDAVIO Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ServiceContractEntry_OBDAVIO)
                End Set
            End Property
            Public m_MaintenanceScheduleEntry As MaintenanceScheduleEntry
            Public Property MaintenanceScheduleEntry As MaintenanceScheduleEntry
                Get
                    ' Reading this property from a form that is still loading returns the same
                    ' MaintenanceScheduleEntry object, not a second copy.
                    m_MaintenanceScheduleEntry = Create__Instance__(m_MaintenanceScheduleEntry)
                    Return m_MaintenanceScheduleEntry
                End Get
                Set(value As MaintenanceScheduleEntry)
                    If value Is m_MaintenanceScheduleEntry Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_MaintenanceScheduleEntry)
                End Set
            End Property
            Public m_VehicleEntry As VehicleEntry
            Public Property VehicleEntry As VehicleEntry
                Get
                    m_VehicleEntry = Create__Instance__(m_VehicleEntry)
                    Return m_VehicleEntry
                End Get
                Set(value As VehicleEntry)
                    ' Because of the identity check, VehicleEntry = VehicleEntry is accepted
                    ' silently and leaves the open window untouched.
                    If value Is m_VehicleEntry Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_VehicleEntry)
                End Set
            End Property
            Public m_DrugAndAlcoholTestEntry_OBDAVIO As DrugAndAlcoholTestEntry_OBDAVIO
            Public Property DrugAndAlcoholTestEntry_OBDAVIO As DrugAndAlcoholTestEntry_OBDAVIO
                Get
                    m_DrugAndAlcoholTestEntry_OBDAVIO = Create__Instance__(m_DrugAndAlcoholTestEntry_OBDAVIO)
                    Return m_DrugAndAlcoholTestEntry_OBDAVIO
                End Get
                Set(value As DrugAndAlcoholTestEntry_OBDAVIO)
                    If value Is m_DrugAndAlcoholTestEntry_OBDAVIO Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    ' After this call m_DrugAndAlcoholTestEntry_OBDAVIO is Nothing, so a later
                    ' read of the field alone, without the property, sees no form.
                    Dispose__Instance__(m_DrugAndAlcoholTestEntry_OBDAVIO)
                End Set
            End Property
            Public m_ProspectContactEntry As ProspectContactEntry
            Public Property ProspectContactEntry As ProspectContactEntry
                Get
                    ' Code that keeps its own reference to the returned ProspectContactEntry still
                    ' holds the old, disposed object after the property is cleared. Only reads
                    ' through the property pick up the new instance.
                    m_ProspectContactEntry = Create__Instance__(m_ProspectContactEntry)
                    Return m_ProspectContactEntry
                End Get
                Set(value As ProspectContactEntry)
                    If value Is m_ProspectContactEntry Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ProspectContactEntry)
                End Set
            End Property

            Public m_ContractCopyPrompt As ContractCopyPrompt
            Public Property ContractCopyPrompt As ContractCopyPrompt
                Get
                    ' The prompt keeps its previous state between showings unless it was disposed,
                    ' so any values left in it from the last use are still there when it is shown
                    ' again.
                    m_ContractCopyPrompt = Create__Instance__(m_ContractCopyPrompt)
                    Return m_ContractCopyPrompt
                End Get
                Set(value As ContractCopyPrompt)
                    If value Is m_ContractCopyPrompt Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ContractCopyPrompt)
                End Set
            End Property

            Public m_DriverEmploymentHistory As DriverEmploymentHistory
            Public Property DriverEmploymentHistory As DriverEmploymentHistory
                Get
                    m_DriverEmploymentHistory = Create__Instance__(m_DriverEmploymentHistory)
                    Return m_DriverEmploymentHistory
                End Get
                Set(value As DriverEmploymentHistory)
                    If value Is m_DriverEmploymentHistory Then Return
                    If value IsNot Nothing Then Throw New ArgumentException("Property can only be set to Nothing")
                    ' Clearing DriverEmploymentHistory disposes the form, and with it any data
                    ' still held only in its controls.
                    Dispose__Instance__(m_DriverEmploymentHistory)
                End Set
            End Property
        End Class
    End Module
End Namespace
