/*
 * Lets a user edit a service contract's service item checklist and four contract fields, save them
 * in one database transaction, and queue notification emails when the checked items changed.
 * SetValues loads a contract into the controls and keeps its service items as a baseline.
 * btnSave_Click collects the edits through GetUserEdits and compares them with that baseline in
 * _CheckServiceChange; on a change it asks the user through a prompt form, then saves and calls
 * _SendServiceChangeEmail. That method works out the added and removed item names, and
 * _FormatServiceList groups them by category into text. SetValues must run before any save, since
 * the baseline list and _contract are set only there.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using GUI.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ServiceContractEntry_ContractServiceItems_OBDAVIO : UserControl
    {

        public ServiceContractEntry_ContractServiceItems_OBDAVIO() : base()
        {
            // The Load handler is attached before InitializeComponent builds the controls.
            Load += ServiceContractEntry_ContractServiceItems_OBDAVIO_Load;
            // This call is required by the designer.
            InitializeComponent();
            // Add any initialization after the InitializeComponent() call
        }

        /// <summary>
        /// The contract last passed to SetValues; the email code reads its id, customer, contacts
        /// and manager from it.
        /// </summary>
        private Logic.ServiceContract _contract;
        /// <summary>
        /// Baseline of the contract's service items taken in SetValues, against which both change
        /// detection and the added/removed email lists are computed.
        /// </summary>
        private List<Logic.ServiceContract.ServiceItemData> _oldServiceItems;

        /// <summary>
        /// Returns true as soon as an edited item either has an id absent from the baseline or
        /// shares an id with a baseline item whose Checked flag differs. Example: baseline {1
        /// checked, 2 unchecked}, edited {1 checked, 2 checked} gives true at item 2; identical
        /// flags for the same ids give false.
        /// </summary>
        private bool _CheckServiceChange(Logic.ServiceContractServiceItems ContractServiceItems)
        {
            bool result = default;
            foreach (var newItem in ContractServiceItems._serviceItems)
            {
                // see if there is a matching item in the old thing
                bool foundMatchingItem = false;
                foreach (var origItem in _oldServiceItems)
                {
                    if (newItem.id == origItem.id)
                    {
                        foundMatchingItem = true;
                        if (newItem.Checked != origItem.Checked)
                        {
                            // the checked items changed! No need to look further; we can bail now
                            result = true;
                            break;
                        }
                    }
                }

                // The inner break only leaves the baseline loop, so this second break is needed to
                // stop the outer loop too.
                if (result)
                    break;

                if (!foundMatchingItem)
                {
                    // there wasn't an item with the same ID in the older set; this means the user
                    // must have added an item, which counts as a change
                    result = true;
                    break;
                }
            }

            return result;
        }

        public void GetUserEdits(Logic.ServiceContractServiceItems ContractServiceItems)
        {
            // Rebuilds the item list from the list control, turning each EditedDate into text;
            // SetValues turns that text back into a date with Conversions.ToDate.
            ContractServiceItems.serviceItems = lstServiceItems.Items.Select(item => new Logic.ServiceContractServiceItems.ServiceItemData() { id = item.Id, EditedBy = item.EditedBy, EditedDate = Conversions.ToString(item.EditedDate), Checked = item.Checked }).ToList();
            var withBlock = ContractServiceItems;
            // Combo boxes are read through Text, so the blank " " choice is passed on as is.
            withBlock.overnightNeeded = ddlOvernightNeeded.Text;
            withBlock.overnightBillable = ddlOvernightBillable.Text;
            withBlock.SuperVisionClientId = txtSuperVisionClientId.Text;
            withBlock.GoogleAnalyticsTag = txtGTag.Text;
        }

        public void Initialize(Logic.ThreadPool threadPool)
        {
        }

        /// <summary>
        /// Only items checked on one side count. Example: baseline checked {1, 2}, edited checked
        /// {2, 3} gives added [name of 3] and removed [name of 1]. The last flag decides whether
        /// the main notification is created; the review copy is created in either case.
        /// </summary>
        private void _SendServiceChangeEmail(Logic.ServiceContractServiceItems ContractServiceItems, SqlConnection connection, SqlTransaction transaction, bool onlyToBrian)
        {
            // lookup mapping of service item ID => name
            var idToNameMap = new Dictionary<int, string>();
            // Builds names as "Category/Item" when the item has a parent row and as the bare name
            // otherwise; _FormatServiceList later splits on that slash.
            var cmd = new SqlCommand(@"SELECT item.ID, ISNULL(cat.Name + '/', '') + item.Name
            FROM ContractServiceItems item
            LEFT JOIN ContractServiceItems cat ON cat.ID=item.CategoryID", connection, transaction);
            // The reader is closed by the using block before the same command object is reused for
            // the employee email query.
            using (var dataReader = cmd.ExecuteReader())
            {
                while (dataReader.Read())
                    idToNameMap.Add(Conversions.ToInteger(dataReader[0]), Conversions.ToString(dataReader[1]));
            }

            // first identify added service items
            var addedServiceItems = new List<string>();
            foreach (var newItem in ContractServiceItems._serviceItems)
            {
                if (!newItem.Checked)
                {
                    continue;
                }

                bool addedItem = true;
                foreach (var origItem in _oldServiceItems)
                {
                    if (!origItem.Checked)
                    {
                        continue;
                    }

                    if (origItem.id == newItem.id)
                    {
                        addedItem = false;
                        break;
                    }
                }

                // The dictionary indexer throws if an id was not returned by the query above.
                if (addedItem)
                    addedServiceItems.Add(idToNameMap[newItem.id]);
            }

            // next, identify removed service items
            var removedServiceItems = new List<string>();
            foreach (var origItem in _oldServiceItems)
            {
                if (!origItem.Checked)
                {
                    continue;
                }

                bool removedItem = true;
                foreach (var newItem in ContractServiceItems._serviceItems)
                {
                    if (!newItem.Checked)
                    {
                        continue;
                    }

                    if (origItem.id == newItem.id)
                    {
                        removedItem = false;
                        break;
                    }
                }

                if (removedItem)
                    removedServiceItems.Add(idToNameMap[origItem.id]);
            }

            var companySettings = Logic.CompanySettings.LoadCached();
            int emailFromId = companySettings.emailContractServicesChangedFromId;

            // set up email
            string emailTo = Logic.ServiceContract.GetServiceItemChangesEmailForId(_contract.id);
            string emailSubject = companySettings.emailContractServicesChangedSubject;
            string emailBody = companySettings.emailContractServicesChangedBody;

            // perform replacement in subject and body
            // the spaces and parentheses in the replace with section are so that if the field replacement results in an empty string,
            // we don't have empty parentheses or two spaces together because of how the template was set up
            var replaceWith = new Dictionary<string, string>()
            {
                { "CONTRACTID", Conversions.ToString(_contract.id) },
                { "CUSTOMERNAME", _contract.customer.name },
                { "MANAGERNAME", _contract.secondaryContact },
                { "ENDDATECHANGE", "" },
                { "BMSCHANGE", "" },
                { "ADDEDITEMS", _FormatServiceList(addedServiceItems, '+') },
                { "REMOVEDITEMS", _FormatServiceList(removedServiceItems, '-') }
            };

            foreach (var replacement in replaceWith)
            {
                // Tokens in the templates are written as #KEY#; for example #CONTRACTID# with
                // contract id 42 becomes "42", and the two change tokens are always replaced with
                // an empty string.
                emailSubject = emailSubject.Replace("#" + replacement.Key + "#", replacement.Value);
                emailBody = emailBody.Replace("#" + replacement.Key + "#", replacement.Value);
            }

            // single quotes are stripped from the subject and body
            emailSubject = emailSubject.Replace("'", "");
            // This runs after replacement, so quotes inside the customer or manager names are
            // removed too.
            emailBody = emailBody.Replace("'", "");

            // Always CC management, accounting and the contract manager
            string added_cc = "management@company.example;accounting@company.example;";
            cmd.CommandText = "SELECT Email FROM Employee WHERE ID=@employeeId";
            cmd.Parameters.AddWithValue("employeeId", _contract.contractManagerID);
            // Appends the contract manager's address from the Employee table to the fixed CC list.
            added_cc += Logic.Conversion.ToString(cmd.ExecuteScalar());

            // create the email
            if (!onlyToBrian)
            {
                new Logic.AutomationServer_EmailsSent()
                {
                    EmailFromId = emailFromId,
                    EmailTo = emailTo + ";" + added_cc,
                    EmailSubject = emailSubject,
                    KeepSubject = true,
                    EmailBody = emailBody
                }.Create(connection, transaction);
            }

            // The review copy wraps the final notification body; format slot 3 reads "NOT SENT"
            // when the main email was skipped, and the indentation of the verbatim string's lines
            // is kept in the body.
            new Logic.AutomationServer_EmailsSent()
            {
                EmailFromId = emailFromId,
                EmailTo = "reviewer@company.example",
                EmailSubject = emailSubject,
                KeepSubject = true,
                EmailBody = string.Format(@"The Service Contract information for '{1}' was changed by {2}.{0}
                The following notification email was {3}.{0}
                ----------{0}
                {4}", "\r\n", _contract.customer.name, Logic.User.current.username, onlyToBrian ? "NOT SENT" : "sent", emailBody)
            }.Create(connection, transaction);
        }

        /// <summary>
        /// Sorts the list in place, which reorders the caller's list. Example with '+':
        /// ["Web/Hosting", "Backup", "Web/Email"] yields " + Backup", " • Web", "     + Email", "
        /// + Hosting", each ending in CRLF.
        /// </summary>
        private string _FormatServiceList(List<string> entries, char actionBullet = '•')
        {
            entries.Sort();
            var result = new StringBuilder();
            object lastCategory = null;
            foreach (var entry in entries)
            {
                // split into category and subservice items
                string[] parts = entry.Split('/');
                Debug.Assert(parts.Length <= 2);
                string category = parts[0];
                // if 2 parts, index 1 is the service item; <null> otherwise
                string subitem = parts.Length > 1 ? parts[1] : null;
                // if we have a new category, print the category line
                if (Operators.ConditionalCompareObjectNotEqual(lastCategory, category, false))
                {
                    // A bare category entry gets the action bullet; a category line that only
                    // heads sub-items gets the plain bullet.
                    result.AppendFormat(" {0} {1}{2}", subitem is null ? actionBullet : '•', category, "\r\n");
                    lastCategory = category;
                }

                // Sorting keeps entries of one category next to each other, so each category line
                // is printed once before its sub-items.
                if (subitem is not null)
                {
                    // print the subitem
                    result.AppendFormat("     {0} {1}{2}", actionBullet, subitem, "\r\n");
                }
            }

            return result.ToString();
        }

        public void SetValues(Logic.ServiceContract contract)
        {
            _contract = contract;
            // An id of -1 marks a contract not yet saved; the whole control is disabled for it.
            var isNewContract = _contract.id == -1;
            Enabled = !isNewContract;
            lstServiceItems.Items = contract.serviceItems.Select(item => new ServiceItemsList.ServiceItemData() { Id = item.id, EditedBy = item.EditedBy, EditedDate = Conversions.ToDate(item.EditedDate), Checked = item.Checked }).ToList();
            var withBlock = _contract;
            ddlOvernightNeeded.Text = withBlock.overnightNeeded;
            ddlOvernightBillable.Text = withBlock.overnightBillable;
            txtSuperVisionClientId.Text = withBlock.SuperVisionClientId;
            txtGTag.Text = withBlock.GoogleAnalyticsTag;
            // The baseline is taken here, after the controls are filled.
            _oldServiceItems = new List<Logic.ServiceContract.ServiceItemData>(_contract.serviceItems);
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {

        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            var ContractServiceItems = new Logic.ServiceContractServiceItems();
            GetUserEdits(ContractServiceItems);
            bool serviceItemsChanged = _CheckServiceChange(ContractServiceItems);
            bool sendEmailToManagement = false;
            if (serviceItemsChanged)
            {
                MyProject.Forms.ServicesChangedPrompt.ShowDialog();
                // Any choice other than true, including null, cancels the save entirely.
                if (MyProject.Forms.ServicesChangedPrompt.choice != true)
                    return;
                // When the user chose the override, the management email is skipped but the review
                // copy is still created.
                sendEmailToManagement = MyProject.Forms.ServicesChangedPrompt.@override != true;
            }

            using (var connection = new SqlConnection(Logic.Database.ConnectionString))
            {
                connection.Open();
                using (var transaction = connection.BeginTransaction())
                {
                    // The save uses the contract id held by ServiceContractEntry_OBDAVIO rather
                    // than _contract.id.
                    ContractServiceItems._SaveServiceItems(ServiceContractEntry_OBDAVIO._ContractId, Logic.User.current.username, connection, transaction);
                    transaction.Commit();
                    if (sendEmailToManagement)
                        _SendServiceChangeEmail(ContractServiceItems, connection, transaction, false);
                    else if (serviceItemsChanged)
                        _SendServiceChangeEmail(ContractServiceItems, connection, transaction, true);
                }
            }

            // Signals the parent form that a save happened, with the Save button as the source.
            var saveMonitor = new SaveMonitor(ParentForm, null);
            saveMonitor.SignalSave(btnSave);
        }

        private void ServiceContractEntry_ContractServiceItems_OBDAVIO_Load(object sender, EventArgs e)
        {
        }
    }
}
