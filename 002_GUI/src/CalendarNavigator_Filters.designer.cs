using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using Logic;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class CalendarNavigator_Filters : UserControl
    {
        private IContainer components;
        private Button _btnSelectNone_Items;
        private Button _btnSelectAll_Items;
        private Button _btnSelectNone_ContractManagers;
        private Button _btnSelectAll_ContractManagers;
        private Button _btnSelectNone_ServiceItems;
        private Button _btnSelectAll_ServiceItems;
        private Button _btnSelectNone_Contracts;
        private Button _btnSelectAll_Contracts;
        private Button _btnSave;

        public CalendarNavigator_Filters()
        {
            Load += new EventHandler(Me_Load);
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            GroupBox1 = new GroupBox();
            btnSelectNone_Contracts = new Button();
            btnSelectAll_Contracts = new Button();
            lstContracts = new CheckedListBox();
            FlowLayoutPanel1 = new FlowLayoutPanel();
            GroupBox2 = new GroupBox();
            btnSelectNone_Items = new Button();
            btnSelectAll_Items = new Button();
            lstItems = new CheckedListBox();
            GroupBox3 = new GroupBox();
            btnSelectNone_ContractManagers = new Button();
            btnSelectAll_ContractManagers = new Button();
            lstContractManagers = new CheckedListBox();
            GroupBox4 = new GroupBox();
            btnSelectNone_ServiceItems = new Button();
            btnSelectAll_ServiceItems = new Button();
            btnSave = new Button();
            lstServiceItems = new CheckedListBox();
            GroupBox1.SuspendLayout();
            FlowLayoutPanel1.SuspendLayout();
            GroupBox2.SuspendLayout();
            GroupBox3.SuspendLayout();
            GroupBox4.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(btnSelectNone_Contracts);
            GroupBox1.Controls.Add(btnSelectAll_Contracts);
            GroupBox1.Controls.Add(lstContracts);
            GroupBox1.Location = new System.Drawing.Point(3, 3);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(260, 512);
            GroupBox1.TabIndex = 0;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Contracts";
            // 
            // btnSelectNone_Contracts
            // 
            btnSelectNone_Contracts.Location = new System.Drawing.Point(179, 483);
            btnSelectNone_Contracts.Name = "btnSelectNone_Contracts";
            btnSelectNone_Contracts.Size = new System.Drawing.Size(75, 23);
            btnSelectNone_Contracts.TabIndex = 2;
            btnSelectNone_Contracts.Text = "Select None";
            btnSelectNone_Contracts.UseVisualStyleBackColor = true;
            // 
            // btnSelectAll_Contracts
            // 
            btnSelectAll_Contracts.Location = new System.Drawing.Point(6, 483);
            btnSelectAll_Contracts.Name = "btnSelectAll_Contracts";
            btnSelectAll_Contracts.Size = new System.Drawing.Size(75, 23);
            btnSelectAll_Contracts.TabIndex = 1;
            btnSelectAll_Contracts.Text = "Select All";
            btnSelectAll_Contracts.UseVisualStyleBackColor = true;
            // 
            // lstContracts
            // 
            lstContracts.CheckOnClick = true;
            lstContracts.FormattingEnabled = true;
            lstContracts.Location = new System.Drawing.Point(6, 19);
            lstContracts.Name = "lstContracts";
            lstContracts.Size = new System.Drawing.Size(248, 454);
            lstContracts.TabIndex = 0;
            // 
            // FlowLayoutPanel1
            // 
            FlowLayoutPanel1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            FlowLayoutPanel1.Controls.Add(GroupBox2);
            FlowLayoutPanel1.Controls.Add(GroupBox3);
            FlowLayoutPanel1.Controls.Add(GroupBox4);
            FlowLayoutPanel1.Controls.Add(btnSave);
            FlowLayoutPanel1.Location = new System.Drawing.Point(266, 0);
            FlowLayoutPanel1.Name = "FlowLayoutPanel1";
            FlowLayoutPanel1.Size = new System.Drawing.Size(532, 518);
            FlowLayoutPanel1.TabIndex = 1;
            // 
            // GroupBox2
            // 
            GroupBox2.Controls.Add(btnSelectNone_Items);
            GroupBox2.Controls.Add(btnSelectAll_Items);
            GroupBox2.Controls.Add(lstItems);
            GroupBox2.Location = new System.Drawing.Point(3, 3);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(260, 253);
            GroupBox2.TabIndex = 0;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Items";
            // 
            // btnSelectNone_Items
            // 
            btnSelectNone_Items.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnSelectNone_Items.Location = new System.Drawing.Point(179, 224);
            btnSelectNone_Items.Name = "btnSelectNone_Items";
            btnSelectNone_Items.Size = new System.Drawing.Size(75, 23);
            btnSelectNone_Items.TabIndex = 2;
            btnSelectNone_Items.Text = "Select None";
            btnSelectNone_Items.UseVisualStyleBackColor = true;
            // 
            // btnSelectAll_Items
            // 
            btnSelectAll_Items.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            btnSelectAll_Items.Location = new System.Drawing.Point(6, 224);
            btnSelectAll_Items.Name = "btnSelectAll_Items";
            btnSelectAll_Items.Size = new System.Drawing.Size(75, 23);
            btnSelectAll_Items.TabIndex = 1;
            btnSelectAll_Items.Text = "Select All";
            btnSelectAll_Items.UseVisualStyleBackColor = true;
            // 
            // lstItems
            // 
            lstItems.CheckOnClick = true;
            lstItems.FormattingEnabled = true;
            lstItems.Location = new System.Drawing.Point(6, 19);
            lstItems.Name = "lstItems";
            lstItems.Size = new System.Drawing.Size(248, 199);
            lstItems.TabIndex = 0;
            // 
            // GroupBox3
            // 
            GroupBox3.Controls.Add(btnSelectNone_ContractManagers);
            GroupBox3.Controls.Add(btnSelectAll_ContractManagers);
            GroupBox3.Controls.Add(lstContractManagers);
            GroupBox3.Location = new System.Drawing.Point(269, 3);
            GroupBox3.Name = "GroupBox3";
            GroupBox3.Size = new System.Drawing.Size(260, 253);
            GroupBox3.TabIndex = 1;
            GroupBox3.TabStop = false;
            GroupBox3.Text = "Contract Manager";
            // 
            // btnSelectNone_ContractManagers
            // 
            btnSelectNone_ContractManagers.Location = new System.Drawing.Point(179, 224);
            btnSelectNone_ContractManagers.Name = "btnSelectNone_ContractManagers";
            btnSelectNone_ContractManagers.Size = new System.Drawing.Size(75, 23);
            btnSelectNone_ContractManagers.TabIndex = 2;
            btnSelectNone_ContractManagers.Text = "Select None";
            btnSelectNone_ContractManagers.UseVisualStyleBackColor = true;
            // 
            // btnSelectAll_ContractManagers
            // 
            btnSelectAll_ContractManagers.Location = new System.Drawing.Point(6, 224);
            btnSelectAll_ContractManagers.Name = "btnSelectAll_ContractManagers";
            btnSelectAll_ContractManagers.Size = new System.Drawing.Size(75, 23);
            btnSelectAll_ContractManagers.TabIndex = 1;
            btnSelectAll_ContractManagers.Text = "Select All";
            btnSelectAll_ContractManagers.UseVisualStyleBackColor = true;
            // 
            // lstContractManagers
            // 
            lstContractManagers.CheckOnClick = true;
            lstContractManagers.FormattingEnabled = true;
            lstContractManagers.Location = new System.Drawing.Point(6, 19);
            lstContractManagers.Name = "lstContractManagers";
            lstContractManagers.Size = new System.Drawing.Size(248, 199);
            lstContractManagers.TabIndex = 0;
            // 
            // GroupBox4
            // 
            GroupBox4.Controls.Add(btnSelectNone_ServiceItems);
            GroupBox4.Controls.Add(btnSelectAll_ServiceItems);
            GroupBox4.Controls.Add(lstServiceItems);
            GroupBox4.Location = new System.Drawing.Point(3, 262);
            GroupBox4.Name = "GroupBox4";
            GroupBox4.Size = new System.Drawing.Size(260, 253);
            GroupBox4.TabIndex = 2;
            GroupBox4.TabStop = false;
            GroupBox4.Text = "Service Items";
            // 
            // btnSelectNone_ServiceItems
            // 
            btnSelectNone_ServiceItems.Location = new System.Drawing.Point(179, 224);
            btnSelectNone_ServiceItems.Name = "btnSelectNone_ServiceItems";
            btnSelectNone_ServiceItems.Size = new System.Drawing.Size(75, 23);
            btnSelectNone_ServiceItems.TabIndex = 2;
            btnSelectNone_ServiceItems.Text = "Select None";
            btnSelectNone_ServiceItems.UseVisualStyleBackColor = true;
            // 
            // btnSelectAll_ServiceItems
            // 
            btnSelectAll_ServiceItems.Location = new System.Drawing.Point(6, 224);
            btnSelectAll_ServiceItems.Name = "btnSelectAll_ServiceItems";
            btnSelectAll_ServiceItems.Size = new System.Drawing.Size(75, 23);
            btnSelectAll_ServiceItems.TabIndex = 1;
            btnSelectAll_ServiceItems.Text = "Select All";
            btnSelectAll_ServiceItems.UseVisualStyleBackColor = true;
            // 
            // btnSave
            // 
            btnSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnSave.Location = new System.Drawing.Point(269, 262);
            btnSave.Name = "btnSave";
            btnSave.Size = new System.Drawing.Size(75, 23);
            btnSave.TabIndex = 3;
            btnSave.Text = "Save Filter";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // lstServiceItems
            // 
            lstServiceItems.CheckOnClick = true;
            lstServiceItems.FormattingEnabled = true;
            lstServiceItems.Location = new System.Drawing.Point(6, 19);
            lstServiceItems.Name = "lstServiceItems";
            lstServiceItems.Size = new System.Drawing.Size(248, 199);
            lstServiceItems.TabIndex = 0;
            // 
            // CalendarNavigator_Filters
            // 
            AutoScaleMode = AutoScaleMode.None;
            Controls.Add(FlowLayoutPanel1);
            Controls.Add(GroupBox1);
            MinimumSize = new System.Drawing.Size(804, 518);
            Name = "CalendarNavigator_Filters";
            Size = new System.Drawing.Size(804, 518);
            GroupBox1.ResumeLayout(false);
            FlowLayoutPanel1.ResumeLayout(false);
            GroupBox2.ResumeLayout(false);
            GroupBox3.ResumeLayout(false);
            GroupBox4.ResumeLayout(false);
            ResumeLayout(false);
        }

        internal virtual GroupBox GroupBox1 { get; set; }

        internal virtual CheckedListBox lstContracts { get; set; }

        internal virtual FlowLayoutPanel FlowLayoutPanel1 { get; set; }

        internal virtual GroupBox GroupBox2 { get; set; }

        internal virtual Button btnSelectNone_Items
        {
            get
            {
                return _btnSelectNone_Items;
            }

            set
            {
                if (_btnSelectNone_Items != null)
                {
                    _btnSelectNone_Items.Click -= btnSelectNone_Items_Click;
                }

                _btnSelectNone_Items = value;
                if (_btnSelectNone_Items != null)
                {
                    _btnSelectNone_Items.Click += btnSelectNone_Items_Click;
                }
            }
        }

        internal virtual Button btnSelectAll_Items
        {
            get
            {
                return _btnSelectAll_Items;
            }

            set
            {
                if (_btnSelectAll_Items != null)
                {
                    _btnSelectAll_Items.Click -= btnSelectAll_Items_Click;
                }

                _btnSelectAll_Items = value;
                if (_btnSelectAll_Items != null)
                {
                    _btnSelectAll_Items.Click += btnSelectAll_Items_Click;
                }
            }
        }

        internal virtual CheckedListBox lstItems { get; set; }

        internal virtual GroupBox GroupBox3 { get; set; }

        internal virtual Button btnSelectNone_ContractManagers
        {
            get
            {
                return _btnSelectNone_ContractManagers;
            }

            set
            {
                if (_btnSelectNone_ContractManagers != null)
                {
                    _btnSelectNone_ContractManagers.Click -= btnSelectNone_ContractManagers_Click;
                }

                _btnSelectNone_ContractManagers = value;
                if (_btnSelectNone_ContractManagers != null)
                {
                    _btnSelectNone_ContractManagers.Click += btnSelectNone_ContractManagers_Click;
                }
            }
        }

        internal virtual Button btnSelectAll_ContractManagers
        {
            get
            {
                return _btnSelectAll_ContractManagers;
            }

            set
            {
                if (_btnSelectAll_ContractManagers != null)
                {
                    _btnSelectAll_ContractManagers.Click -= btnSelectAll_ContractManagers_Click;
                }

                _btnSelectAll_ContractManagers = value;
                if (_btnSelectAll_ContractManagers != null)
                {
                    _btnSelectAll_ContractManagers.Click += btnSelectAll_ContractManagers_Click;
                }
            }
        }

        internal virtual CheckedListBox lstContractManagers { get; set; }

        internal virtual GroupBox GroupBox4 { get; set; }

        internal virtual Button btnSelectNone_ServiceItems
        {
            get
            {
                return _btnSelectNone_ServiceItems;
            }

            set
            {
                if (_btnSelectNone_ServiceItems != null)
                {
                    _btnSelectNone_ServiceItems.Click -= btnSelectNone_ServiceItems_Click;
                }

                _btnSelectNone_ServiceItems = value;
                if (_btnSelectNone_ServiceItems != null)
                {
                    _btnSelectNone_ServiceItems.Click += btnSelectNone_ServiceItems_Click;
                }
            }
        }

        internal virtual Button btnSelectAll_ServiceItems
        {
            get
            {
                return _btnSelectAll_ServiceItems;
            }

            set
            {
                if (_btnSelectAll_ServiceItems != null)
                {
                    _btnSelectAll_ServiceItems.Click -= btnSelectAll_ServiceItems_Click;
                }

                _btnSelectAll_ServiceItems = value;
                if (_btnSelectAll_ServiceItems != null)
                {
                    _btnSelectAll_ServiceItems.Click += btnSelectAll_ServiceItems_Click;
                }
            }
        }

        internal virtual Button btnSelectNone_Contracts
        {
            get
            {
                return _btnSelectNone_Contracts;
            }

            set
            {
                if (_btnSelectNone_Contracts != null)
                {
                    _btnSelectNone_Contracts.Click -= btnSelectNone_Contracts_Click;
                }

                _btnSelectNone_Contracts = value;
                if (_btnSelectNone_Contracts != null)
                {
                    _btnSelectNone_Contracts.Click += btnSelectNone_Contracts_Click;
                }
            }
        }

        internal virtual Button btnSelectAll_Contracts
        {
            get
            {
                return _btnSelectAll_Contracts;
            }

            set
            {
                if (_btnSelectAll_Contracts != null)
                {
                    _btnSelectAll_Contracts.Click -= btnSelectAll_Contracts_Click;
                }

                _btnSelectAll_Contracts = value;
                if (_btnSelectAll_Contracts != null)
                {
                    _btnSelectAll_Contracts.Click += btnSelectAll_Contracts_Click;
                }
            }
        }

        internal virtual Button btnSave
        {
            get
            {
                return _btnSave;
            }

            set
            {
                if (_btnSave != null)
                {
                    _btnSave.Click -= btnSave_Click;
                }

                _btnSave = value;
                if (_btnSave != null)
                {
                    _btnSave.Click += btnSave_Click;
                }
            }
        }

        internal virtual CheckedListBox lstServiceItems { get; set; }

        private void Me_Load(object sender, EventArgs e)
        {
            if (DesignMode | LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;
                // This is a GUI Control... it is loaded into a form...
                // Loading Database info into control here might load things multiple times
            try
            {
                {
                    var withBlock = lstContracts.Items;
                    withBlock.AddRange((from contract in ServiceContract.ListActive() select new ListItem(contract.Value, contract.Key)).ToArray());
                }
                {
                    var withBlock = lstContractManagers.Items;
                    withBlock.AddRange((from mgr in Employee.ListContractManagers() select new ListItem(mgr.Value, mgr.Key)).ToArray());
                }
                {
                    var withBlock = lstItems.Items;
                    withBlock.AddRange((from item in CalendarItems.List() select new ListItem(item.Value, item.Key)).ToArray());
                }
                {
                    var withBlock = lstServiceItems.Items;
                    withBlock.AddRange((from mgr in ContractServiceItem.ListNonCategories() select new ListItem(mgr.Value, mgr.Key)).ToArray());
                }

                {
                    var withBlock = lstContracts;
                    withBlock.SelectIds(CalendarFilter.ListIdsForCurrentUser("Contracts"));

                }
                {
                    var withBlock = lstContractManagers;
                    withBlock.SelectIds(CalendarFilter.ListIdsForCurrentUser("Contract Manager"));

                }
                {
                    var withBlock = lstItems;
                    withBlock.SelectIds(CalendarFilter.ListIdsForCurrentUser("Items"));

                }
                {
                    var withBlock = lstServiceItems;
                    withBlock.SelectIds(CalendarFilter.ListIdsForCurrentUser("Service Items"));
                }
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading filters.", ex);
                ParentForm.Close();
            }
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            try
            {
                CalendarFilter.SaveIdsForCurrentUser("Contracts", lstContracts.SelectedIds());
                CalendarFilter.SaveIdsForCurrentUser("Contract Manager", lstContractManagers.SelectedIds());
                CalendarFilter.SaveIdsForCurrentUser("Items", lstItems.SelectedIds());
                CalendarFilter.SaveIdsForCurrentUser("Service Items", lstServiceItems.SelectedIds());
                My.MyProject.Forms.MessageSuccess.ShowDialog("Saved", "Your filter has been saved.");
                ((dynamic)ParentForm).RefreshData();
            }
            catch (Exception ex)
            {
                this.HandleException("Error saving filters.", ex);
            }
        }

        private void btnSelectAll_ContractManagers_Click(object sender, EventArgs e)
        {
            int tempForVarArrow = lstContractManagers.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow; i++)
                lstContractManagers.SetItemChecked(i, true);
        }

        private void btnSelectNone_ContractManagers_Click(object sender, EventArgs e)
        {
            int tempForVarArrow1 = lstContractManagers.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow1; i++)
                lstContractManagers.SetItemChecked(i, false);
        }

        private void btnSelectAll_Contracts_Click(object sender, EventArgs e)
        {
            int tempForVarArrow2 = lstContracts.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow2; i++)
                lstContracts.SetItemChecked(i, true);
        }

        private void btnSelectNone_Contracts_Click(object sender, EventArgs e)
        {
            int tempForVarArrow3 = lstContracts.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow3; i++)
                lstContracts.SetItemChecked(i, false);
        }

        private void btnSelectAll_Items_Click(object sender, EventArgs e)
        {
            int tempForVarArrow4 = lstItems.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow4; i++)
                lstItems.SetItemChecked(i, true);
        }

        private void btnSelectNone_Items_Click(object sender, EventArgs e)
        {
            int tempForVarArrow5 = lstItems.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow5; i++)
                lstItems.SetItemChecked(i, false);
        }

        private void btnSelectAll_ServiceItems_Click(object sender, EventArgs e)
        {
            int tempForVarArrow6 = lstServiceItems.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow6; i++)
                lstServiceItems.SetItemChecked(i, true);
        }

        private void btnSelectNone_ServiceItems_Click(object sender, EventArgs e)
        {
            int tempForVarArrow7 = lstServiceItems.Items.Count - 1;
            for (int i = 0; i <= tempForVarArrow7; i++)
                lstServiceItems.SetItemChecked(i, false);
        }

    }
}
