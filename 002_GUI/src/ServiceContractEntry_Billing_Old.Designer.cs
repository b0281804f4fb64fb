using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ServiceContractEntry_Billing_Old : System.Windows.Forms.UserControl
    {

        // UserControl overrides dispose to clean up the component list.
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            txtBillTo = new System.Windows.Forms.TextBox();
            txtAddress1 = new System.Windows.Forms.TextBox();
            txtAddress2 = new System.Windows.Forms.TextBox();
            Label1 = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            Label3 = new System.Windows.Forms.Label();
            Label4 = new System.Windows.Forms.Label();
            txtCity = new System.Windows.Forms.TextBox();
            txtZip = new System.Windows.Forms.TextBox();
            Label5 = new System.Windows.Forms.Label();
            txtPhone1 = new System.Windows.Forms.MaskedTextBox();
            txtPhone2 = new System.Windows.Forms.MaskedTextBox();
            Label6 = new System.Windows.Forms.Label();
            Label7 = new System.Windows.Forms.Label();
            Label8 = new System.Windows.Forms.Label();
            txtFax = new System.Windows.Forms.MaskedTextBox();
            txtEmail = new System.Windows.Forms.TextBox();
            txtContact = new System.Windows.Forms.TextBox();
            Label9 = new System.Windows.Forms.Label();
            Label10 = new System.Windows.Forms.Label();
            dtContractDate = new System.Windows.Forms.DateTimePicker();
            txtQBClass = new System.Windows.Forms.TextBox();
            dtContractEnd = new System.Windows.Forms.DateTimePicker();
            txtOldReason = new System.Windows.Forms.TextBox();
            Label11 = new System.Windows.Forms.Label();
            Label12 = new System.Windows.Forms.Label();
            Label13 = new System.Windows.Forms.Label();
            Label14 = new System.Windows.Forms.Label();
            Label15 = new System.Windows.Forms.Label();
            lblEarlyPayDiscount = new System.Windows.Forms.Label();
            Label17 = new System.Windows.Forms.Label();
            lblOldReason = new System.Windows.Forms.Label();
            Label19 = new System.Windows.Forms.Label();
            txtReference = new System.Windows.Forms.TextBox();
            Label20 = new System.Windows.Forms.Label();
            Label21 = new System.Windows.Forms.Label();
            Label22 = new System.Windows.Forms.Label();
            grpInvoices = new System.Windows.Forms.GroupBox();
            gvInvoices = new System.Windows.Forms.DataGridView();
            colInvoice = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colDate = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colTotal = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colPaid = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colQBID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEntered = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEdited = new System.Windows.Forms.DataGridViewTextBoxColumn();
            pnlTech = new System.Windows.Forms.Panel();
            ddlSource = new HintedComboBox();
            ddlSoldBy = new HintedComboBox();
            pnlSydetix = new System.Windows.Forms.Panel();
            Label24 = new System.Windows.Forms.Label();
            Label23 = new System.Windows.Forms.Label();
            txtOvernight = new NumericTextbox();
            txtLoad = new NumericTextbox();
            txtBillAmount = new NumericTextbox();
            btnDelete = new PermissionButton();
            btnPrint = new PermissionButton();
            ddlReason = new HintedComboBox();
            txtEarlyPayDiscount = new NumericTextbox();
            ddlBillToOtherContact = new HintedComboBox();
            ddlBillPeriod = new HintedComboBox();
            ddlState = new HintedComboBox();
            validator = new Validator();
            txtProjectedMiles = new NumericTextbox();
            Label16 = new System.Windows.Forms.Label();
            grpInvoices.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(gvInvoices)).BeginInit();
            pnlTech.SuspendLayout();
            pnlSydetix.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(validator)).BeginInit();
            SuspendLayout();
            // txtBillTo
            txtBillTo.Location = new System.Drawing.Point(66, 3);
            txtBillTo.MaxLength = 200;
            txtBillTo.Name = "txtBillTo";
            txtBillTo.Size = new System.Drawing.Size(248, 20);
            txtBillTo.TabIndex = 0;
            // txtAddress1
            txtAddress1.Location = new System.Drawing.Point(66, 29);
            txtAddress1.MaxLength = 100;
            txtAddress1.Name = "txtAddress1";
            txtAddress1.Size = new System.Drawing.Size(248, 20);
            txtAddress1.TabIndex = 1;
            // txtAddress2
            txtAddress2.Location = new System.Drawing.Point(66, 55);
            txtAddress2.MaxLength = 100;
            txtAddress2.Name = "txtAddress2";
            txtAddress2.Size = new System.Drawing.Size(248, 20);
            txtAddress2.TabIndex = 2;
            // Label1
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(21, 6);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(39, 13);
            Label1.TabIndex = 3;
            Label1.Text = "Bill To:";
            // Label2
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(3, 32);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(57, 13);
            Label2.TabIndex = 4;
            Label2.Text = "Address 1:";
            // Label3
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(3, 58);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(57, 13);
            Label3.TabIndex = 5;
            Label3.Text = "Address 2:";
            // Label4
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(33, 84);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(27, 13);
            Label4.TabIndex = 6;
            Label4.Text = "City:";
            // txtCity
            txtCity.Location = new System.Drawing.Point(66, 81);
            txtCity.MaxLength = 100;
            txtCity.Name = "txtCity";
            txtCity.Size = new System.Drawing.Size(248, 20);
            txtCity.TabIndex = 7;
            // txtZip
            txtZip.Location = new System.Drawing.Point(193, 107);
            txtZip.MaxLength = 50;
            txtZip.Name = "txtZip";
            txtZip.Size = new System.Drawing.Size(121, 20);
            txtZip.TabIndex = 10;
            // Label5
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(5, 110);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(55, 13);
            Label5.TabIndex = 11;
            Label5.Text = "State/Zip:";
            // txtPhone1
            txtPhone1.Location = new System.Drawing.Point(66, 134);
            txtPhone1.Mask = "(999) 000-0000";
            txtPhone1.Name = "txtPhone1";
            txtPhone1.Size = new System.Drawing.Size(100, 20);
            txtPhone1.TabIndex = 12;
            // txtPhone2
            txtPhone2.Location = new System.Drawing.Point(66, 160);
            txtPhone2.Mask = "(999) 000-0000";
            txtPhone2.Name = "txtPhone2";
            txtPhone2.Size = new System.Drawing.Size(100, 20);
            txtPhone2.TabIndex = 13;
            // Label6
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(10, 137);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(50, 13);
            Label6.TabIndex = 14;
            Label6.Text = "Phone 1:";
            // Label7
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(10, 163);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(50, 13);
            Label7.TabIndex = 15;
            Label7.Text = "Phone 2:";
            // Label8
            Label8.AutoSize = true;
            Label8.Location = new System.Drawing.Point(33, 189);
            Label8.Name = "Label8";
            Label8.Size = new System.Drawing.Size(27, 13);
            Label8.TabIndex = 16;
            Label8.Text = "Fax:";
            // txtFax
            txtFax.Location = new System.Drawing.Point(66, 186);
            txtFax.Mask = "(999) 000-0000";
            txtFax.Name = "txtFax";
            txtFax.Size = new System.Drawing.Size(100, 20);
            txtFax.TabIndex = 17;
            // txtEmail
            txtEmail.Location = new System.Drawing.Point(66, 212);
            txtEmail.MaxLength = 50;
            txtEmail.Name = "txtEmail";
            txtEmail.Size = new System.Drawing.Size(248, 20);
            txtEmail.TabIndex = 18;
            // txtContact
            txtContact.Location = new System.Drawing.Point(66, 238);
            txtContact.MaxLength = 250;
            txtContact.Name = "txtContact";
            txtContact.Size = new System.Drawing.Size(248, 20);
            txtContact.TabIndex = 19;
            // Label9
            Label9.AutoSize = true;
            Label9.Location = new System.Drawing.Point(25, 215);
            Label9.Name = "Label9";
            Label9.Size = new System.Drawing.Size(35, 13);
            Label9.TabIndex = 20;
            Label9.Text = "Email:";
            // Label10
            Label10.AutoSize = true;
            Label10.Location = new System.Drawing.Point(13, 241);
            Label10.Name = "Label10";
            Label10.Size = new System.Drawing.Size(47, 13);
            Label10.TabIndex = 21;
            Label10.Text = "Contact:";
            // dtContractDate
            dtContractDate.Anchor = default(System.Windows.Forms.AnchorStyles);
            dtContractDate.Anchor = (System.Windows.Forms.AnchorStyles)(dtContractDate.Anchor | System.Windows.Forms.AnchorStyles.Top);
            dtContractDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtContractDate.Location = new System.Drawing.Point(436, 11);
            dtContractDate.Name = "dtContractDate";
            dtContractDate.Size = new System.Drawing.Size(100, 20);
            dtContractDate.TabIndex = 22;
            // txtQBClass
            txtQBClass.Anchor = default(System.Windows.Forms.AnchorStyles);
            txtQBClass.Anchor = (System.Windows.Forms.AnchorStyles)(txtQBClass.Anchor | System.Windows.Forms.AnchorStyles.Top);
            txtQBClass.Location = new System.Drawing.Point(436, 117);
            txtQBClass.MaxLength = 50;
            txtQBClass.Name = "txtQBClass";
            txtQBClass.Size = new System.Drawing.Size(248, 20);
            txtQBClass.TabIndex = 26;
            // dtContractEnd
            dtContractEnd.Anchor = default(System.Windows.Forms.AnchorStyles);
            dtContractEnd.Anchor = (System.Windows.Forms.AnchorStyles)(dtContractEnd.Anchor | System.Windows.Forms.AnchorStyles.Top);
            dtContractEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtContractEnd.Location = new System.Drawing.Point(436, 201);
            dtContractEnd.Name = "dtContractEnd";
            dtContractEnd.Size = new System.Drawing.Size(100, 20);
            dtContractEnd.TabIndex = 28;
            // txtOldReason
            txtOldReason.Anchor = default(System.Windows.Forms.AnchorStyles);
            txtOldReason.Anchor = (System.Windows.Forms.AnchorStyles)(txtOldReason.Anchor | System.Windows.Forms.AnchorStyles.Top);
            txtOldReason.Location = new System.Drawing.Point(617, 201);
            txtOldReason.MaxLength = 250;
            txtOldReason.Name = "txtOldReason";
            txtOldReason.Size = new System.Drawing.Size(248, 20);
            txtOldReason.TabIndex = 29;
            // Label11
            Label11.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label11.Anchor = (System.Windows.Forms.AnchorStyles)(Label11.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label11.AutoSize = true;
            Label11.Location = new System.Drawing.Point(354, 14);
            Label11.Name = "Label11";
            Label11.Size = new System.Drawing.Size(76, 13);
            Label11.TabIndex = 31;
            Label11.Text = "Contract Date:";
            // Label12
            Label12.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label12.Anchor = (System.Windows.Forms.AnchorStyles)(Label12.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label12.AutoSize = true;
            Label12.Location = new System.Drawing.Point(377, 40);
            Label12.Name = "Label12";
            Label12.Size = new System.Drawing.Size(53, 13);
            Label12.TabIndex = 32;
            Label12.Text = "Bill Period";
            // Label13
            Label13.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label13.Anchor = (System.Windows.Forms.AnchorStyles)(Label13.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label13.AutoSize = true;
            Label13.Location = new System.Drawing.Point(368, 67);
            Label13.Name = "Label13";
            Label13.Size = new System.Drawing.Size(62, 13);
            Label13.TabIndex = 33;
            Label13.Text = "Bill Amount:";
            // Label14
            Label14.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label14.Anchor = (System.Windows.Forms.AnchorStyles)(Label14.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label14.AutoSize = true;
            Label14.Location = new System.Drawing.Point(326, 93);
            Label14.Name = "Label14";
            Label14.Size = new System.Drawing.Size(104, 13);
            Label14.TabIndex = 34;
            Label14.Text = "Bill to Other Contact:";
            // Label15
            Label15.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label15.Anchor = (System.Windows.Forms.AnchorStyles)(Label15.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label15.AutoSize = true;
            Label15.Location = new System.Drawing.Point(377, 120);
            Label15.Name = "Label15";
            Label15.Size = new System.Drawing.Size(53, 13);
            Label15.TabIndex = 35;
            Label15.Text = "QB Class:";
            // lblEarlyPayDiscount
            lblEarlyPayDiscount.Anchor = default(System.Windows.Forms.AnchorStyles);
            lblEarlyPayDiscount.Anchor = (System.Windows.Forms.AnchorStyles)(lblEarlyPayDiscount.Anchor | System.Windows.Forms.AnchorStyles.Top);
            lblEarlyPayDiscount.AutoSize = true;
            lblEarlyPayDiscount.Location = new System.Drawing.Point(323, 146);
            lblEarlyPayDiscount.Name = "lblEarlyPayDiscount";
            lblEarlyPayDiscount.Size = new System.Drawing.Size(107, 13);
            lblEarlyPayDiscount.TabIndex = 36;
            lblEarlyPayDiscount.Text = "% Disc. for Early Pay:";
            // Label17
            Label17.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label17.Anchor = (System.Windows.Forms.AnchorStyles)(Label17.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label17.AutoSize = true;
            Label17.Location = new System.Drawing.Point(334, 204);
            Label17.Name = "Label17";
            Label17.Size = new System.Drawing.Size(96, 13);
            Label17.TabIndex = 37;
            Label17.Text = "Contract End date:";
            // lblOldReason
            lblOldReason.Anchor = default(System.Windows.Forms.AnchorStyles);
            lblOldReason.Anchor = (System.Windows.Forms.AnchorStyles)(lblOldReason.Anchor | System.Windows.Forms.AnchorStyles.Top);
            lblOldReason.AutoSize = true;
            lblOldReason.Location = new System.Drawing.Point(545, 204);
            lblOldReason.Name = "lblOldReason";
            lblOldReason.Size = new System.Drawing.Size(66, 13);
            lblOldReason.TabIndex = 38;
            lblOldReason.Text = "Old Reason:";
            // Label19
            Label19.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label19.Anchor = (System.Windows.Forms.AnchorStyles)(Label19.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label19.AutoSize = true;
            Label19.Location = new System.Drawing.Point(383, 230);
            Label19.Name = "Label19";
            Label19.Size = new System.Drawing.Size(47, 13);
            Label19.TabIndex = 39;
            Label19.Text = "Reason:";
            // txtReference
            txtReference.Location = new System.Drawing.Point(70, 26);
            txtReference.MaxLength = 250;
            txtReference.Name = "txtReference";
            txtReference.Size = new System.Drawing.Size(248, 20);
            txtReference.TabIndex = 41;
            // Label20
            Label20.AutoSize = true;
            Label20.Location = new System.Drawing.Point(20, 5);
            Label20.Name = "Label20";
            Label20.Size = new System.Drawing.Size(44, 13);
            Label20.TabIndex = 43;
            Label20.Text = "Source:";
            // Label21
            Label21.AutoSize = true;
            Label21.Location = new System.Drawing.Point(4, 29);
            Label21.Name = "Label21";
            Label21.Size = new System.Drawing.Size(60, 13);
            Label21.TabIndex = 44;
            Label21.Text = "Reference:";
            // Label22
            Label22.AutoSize = true;
            Label22.Location = new System.Drawing.Point(18, 55);
            Label22.Name = "Label22";
            Label22.Size = new System.Drawing.Size(46, 13);
            Label22.TabIndex = 45;
            Label22.Text = "Sold By:";
            // btnPrint
            btnPrint.HasPermission = true;
            btnPrint.Location = new System.Drawing.Point(3, 286);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(100, 23);
            btnPrint.TabIndex = 46;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // btnDelete
            btnDelete.HasPermission = true;
            btnDelete.Location = new System.Drawing.Point(3, 315);
            btnDelete.Name = "btnDelete";
            btnDelete.Size = new System.Drawing.Size(100, 23);
            btnDelete.TabIndex = 47;
            btnDelete.Text = "Delete";
            btnDelete.UseVisualStyleBackColor = true;
            // grpInvoices
            grpInvoices.Anchor = default(System.Windows.Forms.AnchorStyles);
            grpInvoices.Anchor = (System.Windows.Forms.AnchorStyles)(grpInvoices.Anchor | System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            grpInvoices.Controls.Add(gvInvoices);
            grpInvoices.Location = new System.Drawing.Point(109, 267);
            grpInvoices.Name = "grpInvoices";
            grpInvoices.Size = new System.Drawing.Size(774, 181);
            grpInvoices.TabIndex = 50;
            grpInvoices.TabStop = false;
            grpInvoices.Text = "Invoices:";
            // gvInvoices
            gvInvoices.AllowUserToAddRows = false;
            gvInvoices.AllowUserToDeleteRows = false;
            gvInvoices.Anchor = default(System.Windows.Forms.AnchorStyles);
            gvInvoices.Anchor = (System.Windows.Forms.AnchorStyles)(gvInvoices.Anchor | System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            gvInvoices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvInvoices.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            colInvoice,
            colDate,
            colTotal,
            colPaid,
            colQBID,
            colEntered,
            colEdited
        });
            var _with1 = gvInvoices;
            System.Windows.Forms.DataGridViewCellStyle argStyle = new System.Windows.Forms.DataGridViewCellStyle();
            argStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            argStyle.BackColor = System.Drawing.SystemColors.Window;
            argStyle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            argStyle.ForeColor = System.Drawing.SystemColors.ControlText;
            argStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            argStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            argStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            _with1.DefaultCellStyle = argStyle;
            _with1.Location = new System.Drawing.Point(6, 19);
            _with1.Name = "gvInvoices";
            _with1.ReadOnly = true;
            _with1.Size = new System.Drawing.Size(762, 156);
            _with1.TabIndex = 0;
            // colInvoice
            colInvoice.HeaderText = "Invoice";
            colInvoice.Name = "colInvoice";
            colInvoice.ReadOnly = true;
            // colDate
            System.Windows.Forms.DataGridViewCellStyle Style3 = new System.Windows.Forms.DataGridViewCellStyle();
            Style3.Format = "d";
            colDate.DefaultCellStyle = Style3;
            colDate.HeaderText = "Date";
            colDate.Name = "colDate";
            colDate.ReadOnly = true;
            // colTotal
            colTotal.HeaderText = "Total";
            colTotal.Name = "colTotal";
            colTotal.ReadOnly = true;
            // colPaid
            colPaid.HeaderText = "Paid";
            colPaid.Name = "colPaid";
            colPaid.ReadOnly = true;
            // colQBID
            colQBID.HeaderText = "QBID";
            colQBID.Name = "colQBID";
            colQBID.ReadOnly = true;
            // colEntered
            System.Windows.Forms.DataGridViewCellStyle Style4 = new System.Windows.Forms.DataGridViewCellStyle();
            Style4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            colEntered.DefaultCellStyle = Style4;
            colEntered.HeaderText = "Entered";
            colEntered.Name = "colEntered";
            colEntered.ReadOnly = true;
            // colEdited
            System.Windows.Forms.DataGridViewCellStyle Style5 = new System.Windows.Forms.DataGridViewCellStyle();
            Style5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            colEdited.DefaultCellStyle = Style5;
            colEdited.HeaderText = "Edited";
            colEdited.Name = "colEdited";
            colEdited.ReadOnly = true;
            // pnlTech
            pnlTech.Anchor = default(System.Windows.Forms.AnchorStyles);
            pnlTech.Anchor = (System.Windows.Forms.AnchorStyles)(pnlTech.Anchor | System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            pnlTech.Controls.Add(Label21);
            pnlTech.Controls.Add(Label20);
            pnlTech.Controls.Add(ddlSource);
            pnlTech.Controls.Add(txtReference);
            pnlTech.Controls.Add(Label22);
            pnlTech.Controls.Add(ddlSoldBy);
            pnlTech.Location = new System.Drawing.Point(563, 9);
            pnlTech.Name = "pnlTech";
            pnlTech.Size = new System.Drawing.Size(323, 75);
            pnlTech.TabIndex = 40;
            // ddlSource
            ddlSource.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlSource.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlSource.FormattingEnabled = true;
            ddlSource.Location = new System.Drawing.Point(70, 2);
            ddlSource.Name = "ddlSource";
            ddlSource.Size = new System.Drawing.Size(248, 21);
            ddlSource.Strict = true;
            ddlSource.TabIndex = 40;
            // ddlSoldBy
            ddlSoldBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlSoldBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlSoldBy.FormattingEnabled = true;
            ddlSoldBy.Location = new System.Drawing.Point(70, 52);
            ddlSoldBy.Name = "ddlSoldBy";
            ddlSoldBy.Size = new System.Drawing.Size(248, 21);
            ddlSoldBy.Strict = true;
            ddlSoldBy.TabIndex = 42;
            // pnlSydetix
            pnlSydetix.Anchor = default(System.Windows.Forms.AnchorStyles);
            pnlSydetix.Anchor = (System.Windows.Forms.AnchorStyles)(pnlSydetix.Anchor | System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            pnlSydetix.Controls.Add(Label24);
            pnlSydetix.Controls.Add(Label23);
            pnlSydetix.Controls.Add(txtOvernight);
            pnlSydetix.Controls.Add(txtLoad);
            pnlSydetix.Location = new System.Drawing.Point(563, 9);
            pnlSydetix.Name = "pnlSydetix";
            pnlSydetix.Size = new System.Drawing.Size(175, 53);
            pnlSydetix.TabIndex = 53;
            pnlSydetix.Visible = false;
            // Label24
            Label24.AutoSize = true;
            Label24.Location = new System.Drawing.Point(3, 32);
            Label24.Name = "Label24";
            Label24.Size = new System.Drawing.Size(61, 13);
            Label24.TabIndex = 3;
            Label24.Text = "Over Night:";
            // Label23
            Label23.AutoSize = true;
            Label23.Location = new System.Drawing.Point(33, 6);
            Label23.Name = "Label23";
            Label23.Size = new System.Drawing.Size(31, 13);
            Label23.TabIndex = 2;
            Label23.Text = "Load";
            // txtOvernight
            txtOvernight.allowDecimals = true;
            txtOvernight.Location = new System.Drawing.Point(70, 29);
            txtOvernight.Name = "txtOvernight";
            txtOvernight.paddedLength = 0;
            txtOvernight.Size = new System.Drawing.Size(100, 20);
            txtOvernight.TabIndex = 1;
            txtOvernight.Text = "0";
            // txtLoad
            txtLoad.allowDecimals = true;
            txtLoad.Location = new System.Drawing.Point(70, 3);
            txtLoad.Name = "txtLoad";
            txtLoad.paddedLength = 0;
            txtLoad.Size = new System.Drawing.Size(100, 20);
            txtLoad.TabIndex = 0;
            txtLoad.Text = "0";
            // txtBillAmount
            txtBillAmount.allowDecimals = true;
            txtBillAmount.Anchor = default(System.Windows.Forms.AnchorStyles);
            txtBillAmount.Anchor = (System.Windows.Forms.AnchorStyles)(txtBillAmount.Anchor | System.Windows.Forms.AnchorStyles.Top);
            txtBillAmount.Location = new System.Drawing.Point(436, 64);
            txtBillAmount.Name = "txtBillAmount";
            txtBillAmount.paddedLength = 0;
            txtBillAmount.Size = new System.Drawing.Size(100, 20);
            txtBillAmount.TabIndex = 51;
            // ddlReason
            ddlReason.Anchor = default(System.Windows.Forms.AnchorStyles);
            ddlReason.Anchor = (System.Windows.Forms.AnchorStyles)(ddlReason.Anchor | System.Windows.Forms.AnchorStyles.Top);
            ddlReason.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlReason.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlReason.FormattingEnabled = true;
            ddlReason.Location = new System.Drawing.Point(436, 227);
            ddlReason.Name = "ddlReason";
            ddlReason.Size = new System.Drawing.Size(248, 21);
            ddlReason.Strict = true;
            ddlReason.TabIndex = 30;
            // txtEarlyPayDiscount
            txtEarlyPayDiscount.allowDecimals = true;
            txtEarlyPayDiscount.Anchor = default(System.Windows.Forms.AnchorStyles);
            txtEarlyPayDiscount.Anchor = (System.Windows.Forms.AnchorStyles)(txtEarlyPayDiscount.Anchor | System.Windows.Forms.AnchorStyles.Top);
            txtEarlyPayDiscount.Location = new System.Drawing.Point(436, 143);
            txtEarlyPayDiscount.Name = "txtEarlyPayDiscount";
            txtEarlyPayDiscount.paddedLength = 0;
            txtEarlyPayDiscount.Size = new System.Drawing.Size(100, 20);
            txtEarlyPayDiscount.TabIndex = 27;
            // ddlBillToOtherContact
            ddlBillToOtherContact.Anchor = default(System.Windows.Forms.AnchorStyles);
            ddlBillToOtherContact.Anchor = (System.Windows.Forms.AnchorStyles)(ddlBillToOtherContact.Anchor | System.Windows.Forms.AnchorStyles.Top);
            ddlBillToOtherContact.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlBillToOtherContact.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlBillToOtherContact.FormattingEnabled = true;
            ddlBillToOtherContact.Location = new System.Drawing.Point(436, 90);
            ddlBillToOtherContact.Name = "ddlBillToOtherContact";
            ddlBillToOtherContact.Size = new System.Drawing.Size(248, 21);
            ddlBillToOtherContact.Strict = true;
            ddlBillToOtherContact.TabIndex = 25;
            // ddlBillPeriod
            ddlBillPeriod.Anchor = default(System.Windows.Forms.AnchorStyles);
            ddlBillPeriod.Anchor = (System.Windows.Forms.AnchorStyles)(ddlBillPeriod.Anchor | System.Windows.Forms.AnchorStyles.Top);
            ddlBillPeriod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlBillPeriod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlBillPeriod.FormattingEnabled = true;
            ddlBillPeriod.Location = new System.Drawing.Point(436, 37);
            ddlBillPeriod.Name = "ddlBillPeriod";
            ddlBillPeriod.Size = new System.Drawing.Size(121, 21);
            ddlBillPeriod.Strict = true;
            ddlBillPeriod.TabIndex = 23;
            // ddlState
            ddlState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlState.FormattingEnabled = true;
            ddlState.Location = new System.Drawing.Point(66, 107);
            ddlState.Name = "ddlState";
            ddlState.Size = new System.Drawing.Size(121, 21);
            ddlState.Strict = true;
            ddlState.TabIndex = 9;
            // validator
            validator.ContainerControl = this;
            validator.Enabled = true;
            // Me
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            // txtProjectedMiles
            txtProjectedMiles.allowDecimals = true;
            txtProjectedMiles.Anchor = default(System.Windows.Forms.AnchorStyles);
            txtProjectedMiles.Anchor = (System.Windows.Forms.AnchorStyles)(txtProjectedMiles.Anchor | System.Windows.Forms.AnchorStyles.Top);
            txtProjectedMiles.Location = new System.Drawing.Point(436, 169);
            txtProjectedMiles.Name = "txtProjectedMiles";
            txtProjectedMiles.paddedLength = 0;
            txtProjectedMiles.Size = new System.Drawing.Size(100, 20);
            txtProjectedMiles.TabIndex = 54;
            txtProjectedMiles.Text = "0";
            // Label16
            Label16.Anchor = default(System.Windows.Forms.AnchorStyles);
            Label16.Anchor = (System.Windows.Forms.AnchorStyles)(Label16.Anchor | System.Windows.Forms.AnchorStyles.Top);
            Label16.AutoSize = true;
            Label16.Location = new System.Drawing.Point(324, 172);
            Label16.Name = "Label16";
            Label16.Size = new System.Drawing.Size(106, 13);
            Label16.TabIndex = 55;
            Label16.Text = "Projected Miles/Visit:";
            Controls.Add(Label16);
            Controls.Add(txtProjectedMiles);
            Controls.Add(pnlSydetix);
            Controls.Add(pnlTech);
            Controls.Add(txtBillAmount);
            Controls.Add(grpInvoices);
            Controls.Add(btnDelete);
            Controls.Add(btnPrint);
            Controls.Add(Label19);
            Controls.Add(lblOldReason);
            Controls.Add(Label17);
            Controls.Add(lblEarlyPayDiscount);
            Controls.Add(Label15);
            Controls.Add(Label14);
            Controls.Add(Label13);
            Controls.Add(Label12);
            Controls.Add(Label11);
            Controls.Add(ddlReason);
            Controls.Add(txtOldReason);
            Controls.Add(dtContractEnd);
            Controls.Add(txtEarlyPayDiscount);
            Controls.Add(txtQBClass);
            Controls.Add(ddlBillToOtherContact);
            Controls.Add(ddlBillPeriod);
            Controls.Add(dtContractDate);
            Controls.Add(Label10);
            Controls.Add(Label9);
            Controls.Add(txtContact);
            Controls.Add(txtEmail);
            Controls.Add(txtFax);
            Controls.Add(Label8);
            Controls.Add(Label7);
            Controls.Add(Label6);
            Controls.Add(txtPhone2);
            Controls.Add(txtPhone1);
            Controls.Add(Label5);
            Controls.Add(txtZip);
            Controls.Add(ddlState);
            Controls.Add(txtCity);
            Controls.Add(Label4);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(txtAddress2);
            Controls.Add(txtAddress1);
            Controls.Add(txtBillTo);
            Name = "ServiceContractEntry_Billing";
            Size = new System.Drawing.Size(886, 451);
            grpInvoices.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(gvInvoices)).EndInit();
            pnlTech.ResumeLayout(false);
            pnlTech.PerformLayout();
            pnlSydetix.ResumeLayout(false);
            pnlSydetix.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(validator)).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal TextBox txtBillTo
        {
            get
            {
                return _txtBillTo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBillTo = value;
            }
        }

        private TextBox _txtBillTo;

        internal TextBox txtAddress1
        {
            get
            {
                return _txtAddress1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress1 = value;
            }
        }

        private TextBox _txtAddress1;

        internal TextBox txtAddress2
        {
            get
            {
                return _txtAddress2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress2 = value;
            }
        }

        private TextBox _txtAddress2;

        internal Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private Label _Label1;

        internal Label Label2
        {
            get
            {
                return _Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private Label _Label2;

        internal Label Label3
        {
            get
            {
                return _Label3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        private Label _Label3;

        internal Label Label4
        {
            get
            {
                return _Label4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        private Label _Label4;

        internal TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCity = value;
            }
        }

        private TextBox _txtCity;

        internal HintedComboBox ddlState
        {
            get
            {
                return _ddlState;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ddlState = value;
            }
        }

        private HintedComboBox _ddlState;

        internal TextBox txtZip
        {
            get
            {
                return _txtZip;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZip = value;
            }
        }

        private TextBox _txtZip;

        internal Label Label5
        {
            get
            {
                return _Label5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        private Label _Label5;

        internal MaskedTextBox txtPhone1
        {
            get
            {
                return _txtPhone1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPhone1 = value;
            }
        }

        private MaskedTextBox _txtPhone1;

        internal MaskedTextBox txtPhone2
        {
            get
            {
                return _txtPhone2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPhone2 = value;
            }
        }

        private MaskedTextBox _txtPhone2;

        internal Label Label6
        {
            get
            {
                return _Label6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        private Label _Label6;

        internal Label Label7
        {
            get
            {
                return _Label7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        private Label _Label7;

        internal Label Label8
        {
            get
            {
                return _Label8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }

        private Label _Label8;

        internal MaskedTextBox txtFax
        {
            get
            {
                return _txtFax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFax = value;
            }
        }

        private MaskedTextBox _txtFax;

        internal TextBox txtEmail
        {
            get
            {
                return _txtEmail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail = value;
            }
        }

        private TextBox _txtEmail;

        internal TextBox txtContact
        {
            get
            {
                return _txtContact;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtContact = value;
            }
        }

        private TextBox _txtContact;

        internal Label Label9
        {
            get
            {
                return _Label9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        private Label _Label9;

        internal Label Label10
        {
            get
            {
                return _Label10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        private Label _Label10;

        internal DateTimePicker dtContractDate
        {
            get
            {
                return _dtContractDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _dtContractDate = value;
            }
        }

        private DateTimePicker _dtContractDate;

        internal HintedComboBox ddlBillPeriod
        {
            get
            {
                return _ddlBillPeriod;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler SelectedValueChangedEventHandler = ddlBillPeriod_SelectedIndexChanged;

                if (_ddlBillPeriod != null)
                {
                    _ddlBillPeriod.SelectedIndexChanged -= SelectedValueChangedEventHandler;
                }

                _ddlBillPeriod = value;
                if (_ddlBillPeriod != null)
                {
                    _ddlBillPeriod.SelectedIndexChanged += SelectedValueChangedEventHandler;
                }
            }
        }

        private HintedComboBox _ddlBillPeriod;

        internal HintedComboBox ddlBillToOtherContact
        {
            get
            {
                return _ddlBillToOtherContact;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ddlBillToOtherContact = value;
            }
        }

        private HintedComboBox _ddlBillToOtherContact;

        internal TextBox txtQBClass
        {
            get
            {
                return _txtQBClass;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtQBClass = value;
            }
        }

        private TextBox _txtQBClass;

        internal NumericTextbox txtEarlyPayDiscount
        {
            get
            {
                return _txtEarlyPayDiscount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEarlyPayDiscount = value;
            }
        }

        private NumericTextbox _txtEarlyPayDiscount;

        internal DateTimePicker dtContractEnd
        {
            get
            {
                return _dtContractEnd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _dtContractEnd = value;
            }
        }

        private DateTimePicker _dtContractEnd;

        internal TextBox txtOldReason
        {
            get
            {
                return _txtOldReason;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOldReason = value;
            }
        }

        private TextBox _txtOldReason;

        internal HintedComboBox ddlReason
        {
            get
            {
                return _ddlReason;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ddlReason = value;
            }
        }

        private HintedComboBox _ddlReason;

        internal Label Label11
        {
            get
            {
                return _Label11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }

        private Label _Label11;

        internal Label Label12
        {
            get
            {
                return _Label12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        private Label _Label12;

        internal Label Label13
        {
            get
            {
                return _Label13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        private Label _Label13;

        internal Label Label14
        {
            get
            {
                return _Label14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        private Label _Label14;

        internal Label Label15
        {
            get
            {
                return _Label15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        private Label _Label15;

        internal Label lblEarlyPayDiscount
        {
            get
            {
                return _lblEarlyPayDiscount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblEarlyPayDiscount = value;
            }
        }

        private Label _lblEarlyPayDiscount;

        internal Label Label17
        {
            get
            {
                return _Label17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        private Label _Label17;

        internal Label lblOldReason
        {
            get
            {
                return _lblOldReason;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblOldReason = value;
            }
        }

        private Label _lblOldReason;

        internal Label Label19
        {
            get
            {
                return _Label19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }

        private Label _Label19;

        internal HintedComboBox ddlSource
        {
            get
            {
                return _ddlSource;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ddlSource = value;
            }
        }

        private HintedComboBox _ddlSource;

        internal TextBox txtReference
        {
            get
            {
                return _txtReference;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReference = value;
            }
        }

        private TextBox _txtReference;

        internal HintedComboBox ddlSoldBy
        {
            get
            {
                return _ddlSoldBy;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ddlSoldBy = value;
            }
        }

        private HintedComboBox _ddlSoldBy;

        internal Label Label20
        {
            get
            {
                return _Label20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        private Label _Label20;

        internal Label Label21
        {
            get
            {
                return _Label21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        private Label _Label21;

        internal Label Label22
        {
            get
            {
                return _Label22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        private Label _Label22;

        internal PermissionButton btnPrint
        {
            get
            {
                return _btnPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = btnPrint_Click;

                if (_btnPrint != null)
                {
                    _btnPrint.Click -= ClickEventHandler;
                }

                _btnPrint = value;
                if (_btnPrint != null)
                {
                    _btnPrint.Click += ClickEventHandler;
                }
            }
        }

        private PermissionButton _btnPrint;

        internal PermissionButton btnDelete
        {
            get
            {
                return _btnDelete;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = btnDelete_Click;

                if (_btnDelete != null)
                {
                    _btnDelete.Click -= ClickEventHandler;
                }

                _btnDelete = value;
                if (_btnDelete != null)
                {
                    _btnDelete.Click += ClickEventHandler;
                }
            }
        }

        private PermissionButton _btnDelete;

        internal GroupBox grpInvoices
        {
            get
            {
                return _grpInvoices;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpInvoices = value;
            }
        }

        private GroupBox _grpInvoices;

        internal DataGridView gvInvoices
        {
            get
            {
                return _gvInvoices;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler SelectionChangedEventHandler = gvInvoices_SelectionChanged;

                if (_gvInvoices != null)
                {
                    _gvInvoices.SelectionChanged -= SelectionChangedEventHandler;
                }

                _gvInvoices = value;
                if (_gvInvoices != null)
                {
                    _gvInvoices.SelectionChanged += SelectionChangedEventHandler;
                }
            }
        }

        private DataGridView _gvInvoices;

        internal DataGridViewTextBoxColumn colInvoice
        {
            get
            {
                return _colInvoice;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colInvoice = value;
            }
        }

        private DataGridViewTextBoxColumn _colInvoice;

        internal DataGridViewTextBoxColumn colDate
        {
            get
            {
                return _colDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colDate = value;
            }
        }

        private DataGridViewTextBoxColumn _colDate;

        internal DataGridViewTextBoxColumn colTotal
        {
            get
            {
                return _colTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colTotal = value;
            }
        }

        private DataGridViewTextBoxColumn _colTotal;

        internal DataGridViewTextBoxColumn colPaid
        {
            get
            {
                return _colPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colPaid = value;
            }
        }

        private DataGridViewTextBoxColumn _colPaid;

        internal DataGridViewTextBoxColumn colQBID
        {
            get
            {
                return _colQBID;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colQBID = value;
            }
        }

        private DataGridViewTextBoxColumn _colQBID;

        internal DataGridViewTextBoxColumn colEntered
        {
            get
            {
                return _colEntered;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colEntered = value;
            }
        }

        private DataGridViewTextBoxColumn _colEntered;

        internal DataGridViewTextBoxColumn colEdited
        {
            get
            {
                return _colEdited;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colEdited = value;
            }
        }

        private DataGridViewTextBoxColumn _colEdited;

        internal NumericTextbox txtBillAmount
        {
            get
            {
                return _txtBillAmount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBillAmount = value;
            }
        }

        private NumericTextbox _txtBillAmount;

        internal Validator validator
        {
            get
            {
                return _validator;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _validator = value;
            }
        }

        private Validator _validator;

        internal Panel pnlTech
        {
            get
            {
                return _pnlTech;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlTech = value;
            }
        }

        private Panel _pnlTech;

        internal Panel pnlSydetix
        {
            get
            {
                return _pnlSydetix;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlSydetix = value;
            }
        }

        private Panel _pnlSydetix;

        internal Label Label24
        {
            get
            {
                return _Label24;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        private Label _Label24;

        internal Label Label23
        {
            get
            {
                return _Label23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label23 = value;
            }
        }

        private Label _Label23;

        internal NumericTextbox txtOvernight
        {
            get
            {
                return _txtOvernight;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOvernight = value;
            }
        }

        private NumericTextbox _txtOvernight;

        internal NumericTextbox txtLoad
        {
            get
            {
                return _txtLoad;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLoad = value;
            }
        }

        private NumericTextbox _txtLoad;

        internal Label Label16
        {
            get
            {
                return _Label16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        private Label _Label16;

        internal NumericTextbox txtProjectedMiles
        {
            get
            {
                return _txtProjectedMiles;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtProjectedMiles = value;
            }
        }

        private NumericTextbox _txtProjectedMiles;
    }
}
