/*
 * Hosts three child tab editors alongside a checklist of contract specialists and a read-only grid
 * of web accounts linked to the contract. Initialize hands the shared thread pool to each child
 * and fills the specialist list on a background thread, then marshals the items onto the UI
 * thread. SetValues stores the contract, forwards it to the children, ticks its specialists and
 * reloads the web accounts synchronously. Saving writes only the ticked specialist IDs, inside a
 * single transaction.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using GUI.My;
using Logic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI;

public partial class ServiceContractEntry_ServiceItems_OBDAVIO
{
    /// <summary>
    /// Set by SetValues; the background loader in Initialize also reads it, so it may still be null
    /// when the specialist list arrives.
    /// </summary>
    private Logic.ServiceContract _contract;

    public ServiceContractEntry_ServiceItems_OBDAVIO()
    {
        InitializeComponent();
    }

    public void GetUserEdits(ServiceContractSpecialistIds serviceContractSpecialist)
    {
        serviceContractSpecialist.specialistIds = cblContractSpecialist.SelectedIds();
    }

    public void Initialize(ThreadPool threadPool)
    {
        tabContractServiceItems_Contents.Initialize(threadPool);
        tabNewClientSetup_Contents.Initialize(threadPool);
        tabClientCancellation_Contents.Initialize(threadPool);

        threadPool.Enqueue(() =>
        {
            // Each ListItem is built from the pair's Value and Key, so the list's selectable IDs
            // come from the dictionary keys.
            var specialists = Employee.ListContractSpecialists().Select(specialist => new ListItem(specialist.Value, specialist.Key))
                .ToArray();
            Invoke(() =>
            {
                cblContractSpecialist.Items.AddRange(specialists);
                // Re-applies the selection because SetValues may have run before the items
                // existed, when SelectIds had nothing to tick.
                if (_contract != null) cblContractSpecialist.SelectIds(_contract.specialistIds);
            });
        });
    }

    public void SetValues(Logic.ServiceContract contract)
    {
        _contract = contract;
        // An id of -1 marks an unsaved contract, and the whole control stays disabled until it has
        // a real id.
        var isNew = _contract.id == -1;
        Enabled = !isNew;

        tabContractServiceItems_Contents.SetValues(contract);
        tabNewClientSetup_Contents.SetValues(contract);
        tabClientCancellation_Contents.SetValues(contract);
        cblContractSpecialist.SelectIds(_contract.specialistIds);

        _LoadWebAccounts();
    }

    public void UpdatePerPermissions(Func<string, bool> permFunc)
    {
        tabContractServiceItems_Contents.UpdatePerPermissions(permFunc);
        tabNewClientSetup_Contents.UpdatePerPermissions(permFunc);
        tabClientCancellation_Contents.UpdatePerPermissions(permFunc);
        // Admins can always edit specialists; for anyone else, granting the lockdown permission
        // disables the list.
        var editSpecialists = User.current.userType == "Admin" ||
                              !permFunc("Contract Client Info Tab Lockdown");
        cblContractSpecialist.Enabled = editSpecialists;
    }

    private void _LoadWebAccounts()
    {
        gvWebUsers.Rows.Clear();
        using var conn = new SqlConnection(Database.ConnectionString);
        conn.Open();
        var cmd = new SqlCommand(@"SELECT acct.id, acct.username, acct.nameFirst, acct.nameLast, acct.dateLastLogin
                FROM web_ClientContractsMap map LEFT JOIN web_ClientAccount acct ON map.clientId=acct.id
                WHERE map.contractId=@contractId", conn);
        cmd.Parameters.AddWithValue("contractId", _contract.id);
        // Values are added by position, so the SELECT order must match the grid columns: Id,
        // Username, First Name, Last Name, Last Login.
        var reader = cmd.ExecuteReader();
        while (reader.Read()) gvWebUsers.Rows.Add(reader[0], reader[1], reader[2], reader[3], reader[4]);
    }

    private void gvWebUsers_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
    {
        // A RowIndex of -1 is the column header row.
        if (e.RowIndex < 0) return;
        try
        {
            var row = gvWebUsers.Rows[e.RowIndex];
            // Cell 0 is the hidden colId column, which holds the account id.
            var clientId = Conversions.ToInteger(row.Cells[0].Value);
            ((Form)MyProject.Forms.ClientWebAccountEntry).ShowNormal();
            MyProject.Forms.ClientWebAccountEntry.LoadById(clientId);
        }
        catch (Exception ex)
        {
            this.HandleException("Error loading account.", ex);
        }
    }

    private void btnSave_Click(object sender, EventArgs e)
    {
        var serviceContractSpecialist = new ServiceContractSpecialistIds();
        GetUserEdits(serviceContractSpecialist);
        using (var conn = new SqlConnection(Database.ConnectionString))
        {
            conn.Open();
            using var tran = conn.BeginTransaction();
            // Saves under ServiceContractEntry_OBDAVIO._ContractId, not _contract.id, so the two must
            // refer to the same contract.
            serviceContractSpecialist._Save(ServiceContractEntry_OBDAVIO._ContractId, User.current.username, conn, tran);
            tran.Commit();
        }

        // Runs only after the commit succeeds; an exception thrown during the save skips the
        // signal.
        var saveMonitor = new SaveMonitor(ParentForm, null);
        saveMonitor.SignalSave(btnSave);
    }

    private void tabContractServiceItems_Contents_Load(object sender, EventArgs e)
    {
    }
}
