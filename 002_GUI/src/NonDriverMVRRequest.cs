/*
 * Collects a person's name, date of birth, licence number, licence state, CDL flag and, for state
 * "LA" only, licence class, then inserts one row into SuperVision_MVRRequest. The state list is
 * filled on Load with a blank first entry, and choosing a state turns the class box on or off.
 * Clicking Request validates the fields, writes the row with a parameterized INSERT that also
 * stores the current user's name, email and id, calls the onSubmit callback, and closes the form.
 * LoadForContractId sets the contract id that the insert stores; if it is not called first, the
 * stored value is 0.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [DesignerGenerated()]
    public class NonDriverMVRRequest : Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // The designer container is disposed only when managed cleanup was asked for and
                // it exists. The base form is disposed in the finally, so it runs even if
                // disposing the container throws.
                if (disposing && components is object)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// These backing fields sit behind the properties below that attach and detach event
        /// handlers.
        /// </summary>
        private HintedComboBox _ddlState;
        private Button _btnCancel;
        private Button _btnRequest;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(NonDriverMVRRequest));
            validator = new Validator();
            txtFirstName = new TextBox();
            txtLastName = new TextBox();
            dtDOB = new DateTimePicker();
            txtDLNumber = new TextBox();
            ddlState = new HintedComboBox();
            Label1 = new Label();
            Label2 = new Label();
            Label3 = new Label();
            Label4 = new Label();
            Label5 = new Label();
            chkCDL = new CheckBox();
            Label6 = new Label();
            Panel1 = new Panel();
            btnCancel = new Button();
            btnRequest = new Button();
            Label7 = new Label();
            txtDlClass = new TextBox();
            ((System.ComponentModel.ISupportInitialize)validator).BeginInit();
            Panel1.SuspendLayout();
            SuspendLayout();
            // 
            // validator
            // 
            validator.ContainerControl = this;
            validator.Enabled = true;
            // 
            // txtFirstName
            // 
            txtFirstName.Location = new System.Drawing.Point(78, 3);
            txtFirstName.MaxLength = 50;
            txtFirstName.Name = "txtFirstName";
            txtFirstName.Size = new System.Drawing.Size(240, 20);
            txtFirstName.TabIndex = 0;
            // 
            // txtLastName
            // 
            txtLastName.Location = new System.Drawing.Point(78, 29);
            txtLastName.MaxLength = 50;
            txtLastName.Name = "txtLastName";
            txtLastName.Size = new System.Drawing.Size(240, 20);
            txtLastName.TabIndex = 1;
            // 
            // dtDOB
            // 
            dtDOB.Format = DateTimePickerFormat.Short;
            dtDOB.Location = new System.Drawing.Point(78, 55);
            dtDOB.Name = "dtDOB";
            dtDOB.Size = new System.Drawing.Size(100, 20);
            dtDOB.TabIndex = 2;
            dtDOB.Value = new DateTime(9998, 9, 9, 0, 0, 0, 0);
            // 
            // txtDLNumber
            // 
            txtDLNumber.Location = new System.Drawing.Point(78, 81);
            txtDLNumber.MaxLength = 50;
            txtDLNumber.Name = "txtDLNumber";
            txtDLNumber.Size = new System.Drawing.Size(240, 20);
            txtDLNumber.TabIndex = 3;
            // 
            // ddlState
            // 
            ddlState.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlState.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlState.FormattingEnabled = true;
            ddlState.Location = new System.Drawing.Point(78, 107);
            ddlState.Name = "ddlState";
            ddlState.Size = new System.Drawing.Size(121, 21);
            ddlState.Strict = true;
            ddlState.TabIndex = 4;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 6);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(60, 13);
            Label1.TabIndex = 5;
            Label1.Text = "First Name:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(11, 32);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(61, 13);
            Label2.TabIndex = 6;
            Label2.Text = "Last Name:";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(39, 58);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(33, 13);
            Label3.TabIndex = 7;
            Label3.Text = "DOB:";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(28, 84);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(44, 13);
            Label4.TabIndex = 8;
            Label4.Text = "DL No.:";
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(20, 110);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(52, 13);
            Label5.TabIndex = 9;
            Label5.Text = "DL State:";
            // 
            // chkCDL
            // 
            chkCDL.AutoSize = true;
            chkCDL.Location = new System.Drawing.Point(78, 135);
            chkCDL.Name = "chkCDL";
            chkCDL.Size = new System.Drawing.Size(15, 14);
            chkCDL.TabIndex = 6;
            chkCDL.UseVisualStyleBackColor = true;
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(41, 135);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(31, 13);
            Label6.TabIndex = 11;
            Label6.Text = "CDL:";
            // 
            // Panel1
            // 
            Panel1.Anchor = AnchorStyles.None;
            Panel1.Controls.Add(txtDlClass);
            Panel1.Controls.Add(Label7);
            Panel1.Controls.Add(btnCancel);
            Panel1.Controls.Add(btnRequest);
            Panel1.Controls.Add(txtFirstName);
            Panel1.Controls.Add(Label6);
            Panel1.Controls.Add(txtLastName);
            Panel1.Controls.Add(chkCDL);
            Panel1.Controls.Add(dtDOB);
            Panel1.Controls.Add(Label5);
            Panel1.Controls.Add(txtDLNumber);
            Panel1.Controls.Add(Label4);
            Panel1.Controls.Add(ddlState);
            Panel1.Controls.Add(Label3);
            Panel1.Controls.Add(Label1);
            Panel1.Controls.Add(Label2);
            Panel1.Location = new System.Drawing.Point(1, 9);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(329, 187);
            Panel1.TabIndex = 12;
            // 
            // btnCancel
            // 
            btnCancel.Location = new System.Drawing.Point(243, 161);
            btnCancel.Name = "btnCancel";
            btnCancel.Size = new System.Drawing.Size(75, 23);
            btnCancel.TabIndex = 13;
            btnCancel.Text = "Cancel";
            btnCancel.UseVisualStyleBackColor = true;
            // 
            // btnRequest
            // 
            btnRequest.Location = new System.Drawing.Point(162, 161);
            btnRequest.Name = "btnRequest";
            btnRequest.Size = new System.Drawing.Size(75, 23);
            btnRequest.TabIndex = 12;
            btnRequest.Text = "Request";
            btnRequest.UseVisualStyleBackColor = true;
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(205, 110);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(35, 13);
            Label7.TabIndex = 14;
            Label7.Text = "Class:";
            // 
            // txtDlClass
            // 
            txtDlClass.Enabled = false;
            txtDlClass.Location = new System.Drawing.Point(246, 107);
            txtDlClass.MaxLength = 10;
            txtDlClass.Name = "txtDlClass";
            txtDlClass.Size = new System.Drawing.Size(72, 20);
            txtDlClass.TabIndex = 5;
            // 
            // NonDriverMVRRequest
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(331, 205);
            Controls.Add(Panel1);
            Icon = (Icon)resources.GetObject("$this.Icon");
            Name = "NonDriverMVRRequest";
            Text = "MVR Request";
            ((System.ComponentModel.ISupportInitialize)validator).EndInit();
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            ResumeLayout(false);
        }

        internal virtual Validator validator { get; set; }
        /// <summary>
        /// The designer sets this picker to 9998-09-09, and _Validate treats that year as "no date
        /// chosen".
        /// </summary>
        internal virtual DateTimePicker dtDOB { get; set; }
        internal virtual TextBox txtLastName { get; set; }
        internal virtual TextBox txtFirstName { get; set; }
        internal virtual Label Label4 { get; set; }
        internal virtual Label Label3 { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual Label Label1 { get; set; }
        /// <summary>
        /// The setter removes the handler from the old combo before it attaches the handler to the
        /// new one, so swapping the control leaves no handler on the old combo and attaches it only
        /// once to the new one.
        /// </summary>
        internal virtual HintedComboBox ddlState
        {
            get
            {
                return _ddlState;
            }

            set
            {
                if (_ddlState != null)
                {
                    _ddlState.SelectedIndexChanged -= ddlState_SelectedIndexChanged;
                }

                _ddlState = value;
                if (_ddlState != null)
                {
                    _ddlState.SelectedIndexChanged += ddlState_SelectedIndexChanged;
                }
            }
        }

        internal virtual TextBox txtDLNumber { get; set; }
        internal virtual Label Label6 { get; set; }
        internal virtual CheckBox chkCDL { get; set; }
        internal virtual Label Label5 { get; set; }
        internal virtual Panel Panel1 { get; set; }

        /// <summary>
        /// Handler wiring follows the same detach-then-attach pattern as ddlState.
        /// </summary>
        internal virtual Button btnCancel
        {
            get
            {
                return _btnCancel;
            }

            set
            {
                if (_btnCancel != null)
                {
                    _btnCancel.Click -= btnCancel_Click;
                }

                _btnCancel = value;
                if (_btnCancel != null)
                {
                    _btnCancel.Click += btnCancel_Click;
                }
            }
        }

        internal virtual Button btnRequest
        {
            get
            {
                return _btnRequest;
            }

            set
            {
                if (_btnRequest != null)
                {
                    _btnRequest.Click -= btnRequest_Click;
                }

                _btnRequest = value;
                if (_btnRequest != null)
                {
                    _btnRequest.Click += btnRequest_Click;
                }
            }
        }

        internal virtual TextBox txtDlClass { get; set; }
        internal virtual Label Label7 { get; set; }
        public delegate void OnSubmitDelegate();
        private OnSubmitDelegate _onSubmit;

        /// <summary>
        /// This is an optional callback that runs only after a successful insert. If it is null,
        /// nothing is called.
        /// </summary>
        public OnSubmitDelegate onSubmit
        {
            get
            {
                return _onSubmit;
            }

            set
            {
                _onSubmit = value;
            }
        }

        /// <summary>
        /// The contract id stays 0 until LoadForContractId is called.
        /// </summary>
        private int _contractId;

        public NonDriverMVRRequest()
        {
            Load += NonDriverMVRRequest_Load;

            _contractId = 0;

            InitializeComponent();
        }

        public void LoadForContractId(int contractId)
        {
            _contractId = contractId;
        }

        private void NonDriverMVRRequest_Load(object sender, EventArgs e)
        {
            try
            {
                {
                    var withBlock = ddlState;
                    // A leading empty string is put before the states so the list starts blank,
                    // and a blank choice fails the "required" check. The items are added each time
                    // Load fires.
                    withBlock.Items.AddRange(new[] { "" }.Concat(State.List()).ToArray());
                }
            }
            catch (Exception ex)
            {
                // Load errors go to HandleException with a message for context and do not leave
                // the event handler.
                this.HandleException("Error loading MVR request form.", ex);
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }
        private void btnRequest_Click(object sender, EventArgs e)
        {
            // If the form is invalid, the handler returns without opening a connection, and the
            // errors stay shown on the validator.
            if (!_Validate())
                return;
            try
            {
                using (var connection = new SqlConnection(Database.ConnectionString))
                {
                    connection.Open();
                    // driverId is the literal 0 and dateSent comes from the server clock through
                    // GETDATE(). Every other column is a bound parameter.
                    using (var command = new SqlCommand(@"INSERT INTO SuperVision_MVRRequest (driverId,dateSent,sentBy,
                        rDOB,rFirstName,rLastName,rDLNumber,rDLState,rCDL,rContractId,rDLClass,
                        emailAfterReceipt,sentById)
                    VALUES (0,GETDATE(),@sentBy,
                        @dob,@firstName,@lastName,@dlNumber,@dlState,@cdl,@contractId,@dlClass,
                        @emailAfterReceipt,@sentById)", connection))
                    {
                        var withBlock = command.Parameters;
                        withBlock.AddWithValue("sentBy", User.current.username);
                        withBlock.AddWithValue("dob", dtDOB.Value);
                        withBlock.AddWithValue("firstName", txtFirstName.Text);
                        withBlock.AddWithValue("lastName", txtLastName.Text);
                        withBlock.AddWithValue("dlNumber", txtDLNumber.Text);
                        withBlock.AddWithValue("dlState", ddlState.Text);
                        withBlock.AddWithValue("cdl", chkCDL.Checked);
                        // For states other than "LA" this is an empty string, whatever text is
                        // left in the disabled box.
                        withBlock.AddWithValue("dlClass", ddlState.Text == "LA" ? txtDlClass.Text : "");
                        // This is 0 unless LoadForContractId supplied a contract.
                        withBlock.AddWithValue("contractId", _contractId);
                        withBlock.AddWithValue("emailAfterReceipt", Logic.User.current.email);
                        withBlock.AddWithValue("sentById", User.current.id);
                        command.ExecuteNonQuery();
                    }
                }

                // The callback and Close run only after ExecuteNonQuery succeeds. If the insert
                // throws, the form stays open and the callback is skipped.
                onSubmit?.Invoke();
                Close();
            }
            catch (Exception ex)
            {
                this.HandleException("Error requesting MVR.", ex);
            }
        }

        private void ddlState_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // The exact, case-sensitive match "LA" enables the class box.
            if (ddlState.Text == "LA")
                txtDlClass.Enabled = true;
            else
            {
                // Any class error still pending is cleared before the box is disabled, so a hidden
                // field is not left flagged.
                validator.SetError(txtDlClass, null);
                txtDlClass.Enabled = false;
            }
        }

        bool _Validate()
        {
            // Earlier errors are cleared so each click checks every field again. Each failing
            // field gets its own error instead of the check stopping at the first one.
            validator.Clear();
            if (String.IsNullOrWhiteSpace(txtFirstName.Text))
                validator.SetError(txtFirstName, "required");
            if (String.IsNullOrWhiteSpace(txtLastName.Text))
                validator.SetError(txtLastName, "required");
            // For example, if the picker is left at its 9998-09-09 default, the year is 9998,
            // which is not below 9998, so DOB is marked required. A date in 9998 or 9999 is
            // rejected the same way.
            if (!(dtDOB.Value.Year < 9998))
                validator.SetError(dtDOB, "required");
            if (String.IsNullOrWhiteSpace(txtDLNumber.Text))
                validator.SetError(txtDLNumber, "required");
            if (String.IsNullOrWhiteSpace(ddlState.Text))
                validator.SetError(ddlState, "required");
            // Class is required only for "LA", which matches the enable toggle and the insert,
            // where any other state writes an empty class.
            if (ddlState.Text == "LA" && String.IsNullOrWhiteSpace(txtDlClass.Text))
                validator.SetError(txtDlClass, "required");
            // The form is valid only when the validator holds no errors.
            return !validator.HasErrors();
        }
    }
}
