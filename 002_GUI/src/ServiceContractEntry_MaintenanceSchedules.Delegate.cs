// The piece of ServiceContractEntry_MaintenanceSchedules that went missing: the delegate its grid refresh
// marshals to the UI thread with Invoke.
namespace GUI
{
    public partial class ServiceContractEntry_MaintenanceSchedules
    {
        private delegate void del();
    }
}
