// The My.MyProject that the VB compiler generated for these classes when they were built in one VB assembly with the
// forms of the VB program. The C# half is now its own assembly below the VB program, so My.Forms hands out the
// program's default form instances (FormRegistry, filled by the program): late-bound for the VB forms, typed for the
// C# forms; Application, Computer and DataSources as in VB. (GUI.Ext has a smaller one for the extension classes.)
using System;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.Devices;

namespace GUI.My
{
    // My.Settings of the program (its MySettings), as the VB compiler's My.MySettingsProperty.Settings named it.
    internal static class MySettingsProperty
    {
        public static dynamic Settings => FormRegistry.Get("Settings");
    }

    internal static class MyProject
    {
        public static readonly ApplicationBase Application = new ApplicationBase();
        public static readonly Computer Computer = new Computer();

        internal static class Forms
        {
            // The field behind My.Forms.MDI: the main window once it exists, without creating it.
            public static dynamic m_MDI => FormRegistry.Get("m_MDI");
            public static dynamic MDI => FormRegistry.Get("MDI");
            public static dynamic DocumentManagerMain_OBDAVIO => FormRegistry.Get("DocumentManagerMain_OBDAVIO");
            public static dynamic YesNoPrompt => FormRegistry.Get("YesNoPrompt");
            public static dynamic MessageError => FormRegistry.Get("MessageError");
            public static ProspectContactEntry ProspectContactEntry => (ProspectContactEntry)FormRegistry.Get("ProspectContactEntry");
            public static ServiceItemEntry ServiceItemEntry => (ServiceItemEntry)FormRegistry.Get("ServiceItemEntry");
            public static MaintenanceScheduleEntry MaintenanceScheduleEntry => (MaintenanceScheduleEntry)FormRegistry.Get("MaintenanceScheduleEntry");
            public static dynamic VendorEntry => FormRegistry.Get("VendorEntry");
            public static dynamic ServiceContractEntry_OBDAVIO => FormRegistry.Get("ServiceContractEntry_OBDAVIO");
            public static dynamic MessageSuccess => FormRegistry.Get("MessageSuccess");
            public static DriverEntry DriverEntry => (DriverEntry)FormRegistry.Get("DriverEntry");
            public static dynamic ProspectEntry => FormRegistry.Get("ProspectEntry");
            public static dynamic DrugAndAlcoholTestEntry_OBDAVIO => FormRegistry.Get("DrugAndAlcoholTestEntry_OBDAVIO");
            public static dynamic DriverFollowUpTestingEntry => FormRegistry.Get("DriverFollowUpTestingEntry");
            public static MoveDriverPrompt MoveDriverPrompt => (MoveDriverPrompt)FormRegistry.Get("MoveDriverPrompt");
            public static dynamic MessageInformation => FormRegistry.Get("MessageInformation");
            public static dynamic VehicleEntry => FormRegistry.Get("VehicleEntry");
            public static dynamic RegistrationDocumentEntry => FormRegistry.Get("RegistrationDocumentEntry");
            public static dynamic IssueEntry => FormRegistry.Get("IssueEntry");
            public static dynamic DocumentManager => FormRegistry.Get("DocumentManager");
            public static ClientContactEntry ClientContactEntry => (ClientContactEntry)FormRegistry.Get("ClientContactEntry");
            public static VendorSelection VendorSelection => (VendorSelection)FormRegistry.Get("VendorSelection");
            public static dynamic ServicesChangedPrompt => FormRegistry.Get("ServicesChangedPrompt");
            public static SafetyScoreEntry SafetyScoreEntry => (SafetyScoreEntry)FormRegistry.Get("SafetyScoreEntry");
            public static dynamic RoadsideInspectionEntry => FormRegistry.Get("RoadsideInspectionEntry");
            public static dynamic MVREmailClientStaff => FormRegistry.Get("MVREmailClientStaff");
            public static dynamic EmployeeTimeEntry => FormRegistry.Get("EmployeeTimeEntry");
            public static DriverAnnualReviewForm DriverAnnualReviewForm => (DriverAnnualReviewForm)FormRegistry.Get("DriverAnnualReviewForm");
            public static dynamic ContractNotesEntry => FormRegistry.Get("ContractNotesEntry");
            public static dynamic ClientWebAccountEntry => FormRegistry.Get("ClientWebAccountEntry");
            public static dynamic ClientStaffEntry => FormRegistry.Get("ClientStaffEntry");
            public static dynamic CalendarReportScreen => FormRegistry.Get("CalendarReportScreen");
            public static dynamic CalendarEventEntry => FormRegistry.Get("CalendarEventEntry");
            public static dynamic AccidentEntry => FormRegistry.Get("AccidentEntry");
            public static ContractCopyPrompt ContractCopyPrompt => (ContractCopyPrompt)FormRegistry.Get("ContractCopyPrompt");
        }

        internal static class DataSources
        {
            public static SetupClass CAMSReportingSetup => JR.CAMSReportingSetup;
        }
    }
}
