using Microsoft.VisualBasic;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace GUI
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class DocumentDateUpdate : Form
	{
	
		//Form overrides dispose to clean up the component list.
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components != null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}
	
		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;
	
		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[DebuggerStepThrough()]private void InitializeComponent()
		{
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(DocumentDateUpdate));
            this.txtFieldToUpdate = new System.Windows.Forms.TextBox();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.dtOldDate = new System.Windows.Forms.DateTimePicker();
            this.Label3 = new System.Windows.Forms.Label();
            this.txtItemID = new System.Windows.Forms.TextBox();
            this.dtNewDate = new System.Windows.Forms.DateTimePicker();
            this.Label2 = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.txtTableToUpdate = new System.Windows.Forms.TextBox();
            this.txtAddSQLUpdate = new System.Windows.Forms.TextBox();
            this.Label4 = new System.Windows.Forms.Label();
            this.cmbDoc = new System.Windows.Forms.ComboBox();
            this.txtTableToUpdateDoc = new System.Windows.Forms.TextBox();
            this.txtFieldToUpdateDoc = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            //
            //txtFieldToUpdate
            //
            this.txtFieldToUpdate.Enabled = false;
            this.txtFieldToUpdate.Location = new System.Drawing.Point(456, 38);
            this.txtFieldToUpdate.Name = "txtFieldToUpdate";
            this.txtFieldToUpdate.Size = new System.Drawing.Size(100, 20);
            this.txtFieldToUpdate.TabIndex = 17;
            this.txtFieldToUpdate.Visible = false;
            //
            //btnSave
            //
            this.btnSave.Location = new System.Drawing.Point(195, 173);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 16;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            //
            //btnCancel
            //
            this.btnCancel.Location = new System.Drawing.Point(114, 173);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 15;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            //
            //dtOldDate
            //
            this.dtOldDate.Enabled = false;
            this.dtOldDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtOldDate.Location = new System.Drawing.Point(195, 42);
            this.dtOldDate.Name = "dtOldDate";
            this.dtOldDate.Size = new System.Drawing.Size(100, 20);
            this.dtOldDate.TabIndex = 14;
            //
            //Label3
            //
            this.Label3.Location = new System.Drawing.Point(12, 42);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(177, 20);
            this.Label3.TabIndex = 13;
            this.Label3.Text = "Old MC Expires: ";
            this.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            //
            //txtItemID
            //
            this.txtItemID.Enabled = false;
            this.txtItemID.Location = new System.Drawing.Point(195, 16);
            this.txtItemID.Name = "txtItemID";
            this.txtItemID.Size = new System.Drawing.Size(100, 20);
            this.txtItemID.TabIndex = 12;
            //
            //dtNewDate
            //
            this.dtNewDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtNewDate.Location = new System.Drawing.Point(195, 68);
            this.dtNewDate.Name = "dtNewDate";
            this.dtNewDate.Size = new System.Drawing.Size(100, 20);
            this.dtNewDate.TabIndex = 11;
            //
            //Label2
            //
            this.Label2.Location = new System.Drawing.Point(12, 68);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(177, 20);
            this.Label2.TabIndex = 10;
            this.Label2.Text = "New MC Expires: ";
            this.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            //
            //Label1
            //
            this.Label1.Location = new System.Drawing.Point(47, 19);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(142, 17);
            this.Label1.TabIndex = 9;
            this.Label1.Text = "Item ID:";
            this.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            //
            //txtTableToUpdate
            //
            this.txtTableToUpdate.Enabled = false;
            this.txtTableToUpdate.Location = new System.Drawing.Point(456, 12);
            this.txtTableToUpdate.Name = "txtTableToUpdate";
            this.txtTableToUpdate.Size = new System.Drawing.Size(100, 20);
            this.txtTableToUpdate.TabIndex = 18;
            this.txtTableToUpdate.Visible = false;
            //
            //txtAddSQLUpdate
            //
            this.txtAddSQLUpdate.Enabled = false;
            this.txtAddSQLUpdate.Location = new System.Drawing.Point(456, 64);
            this.txtAddSQLUpdate.Name = "txtAddSQLUpdate";
            this.txtAddSQLUpdate.Size = new System.Drawing.Size(100, 20);
            this.txtAddSQLUpdate.TabIndex = 19;
            this.txtAddSQLUpdate.Visible = false;
            //
            //Label4
            //
            this.Label4.Location = new System.Drawing.Point(15, 121);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(174, 17);
            this.Label4.TabIndex = 20;
            this.Label4.Text = "Doc:";
            this.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            //
            //cmbDoc
            //
            this.cmbDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbDoc.FormattingEnabled = true;
            this.cmbDoc.Items.AddRange(new object[] {
			"No",
			"Yes"
		});
            this.cmbDoc.Location = new System.Drawing.Point(193, 117);
            this.cmbDoc.Name = "cmbDoc";
            this.cmbDoc.Size = new System.Drawing.Size(102, 21);
            this.cmbDoc.TabIndex = 21;
            //
            //txtTableToUpdateDoc
            //
            this.txtTableToUpdateDoc.Enabled = false;
            this.txtTableToUpdateDoc.Location = new System.Drawing.Point(456, 110);
            this.txtTableToUpdateDoc.Name = "txtTableToUpdateDoc";
            this.txtTableToUpdateDoc.Size = new System.Drawing.Size(100, 20);
            this.txtTableToUpdateDoc.TabIndex = 23;
            this.txtTableToUpdateDoc.Visible = false;
            //
            //txtFieldToUpdateDoc
            //
            this.txtFieldToUpdateDoc.Enabled = false;
            this.txtFieldToUpdateDoc.Location = new System.Drawing.Point(456, 136);
            this.txtFieldToUpdateDoc.Name = "txtFieldToUpdateDoc";
            this.txtFieldToUpdateDoc.Size = new System.Drawing.Size(100, 20);
            this.txtFieldToUpdateDoc.TabIndex = 22;
            this.txtFieldToUpdateDoc.Visible = false;
            //
            //DocumentDateUpdate
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(375, 208);
            this.Controls.Add(this.txtTableToUpdateDoc);
            this.Controls.Add(this.txtFieldToUpdateDoc);
            this.Controls.Add(this.cmbDoc);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.txtAddSQLUpdate);
            this.Controls.Add(this.txtTableToUpdate);
            this.Controls.Add(this.txtFieldToUpdate);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.dtOldDate);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.txtItemID);
            this.Controls.Add(this.dtNewDate);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.Label1);
            this.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.Name = "DocumentDateUpdate";
            this.Text = "Document Date Update";
            this.ResumeLayout(false);
            this.PerformLayout();
		}

		internal virtual TextBox txtFieldToUpdate
		{
			get
			{
				return _txtFieldToUpdate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFieldToUpdate = value;
			}
		}
		private TextBox _txtFieldToUpdate;
		internal virtual Button btnSave
		{
			get
			{
				return _btnSave;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = btnSave_Click;
				if (_btnSave != null)
				{
					_btnSave.Click -= handler;
				}
				_btnSave = value;
				if (_btnSave != null)
				{
					_btnSave.Click += handler;
				}
			}
		}
		private Button _btnSave;
		internal virtual Button btnCancel
		{
			get
			{
				return _btnCancel;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = btnCancel_Click;
				if (_btnCancel != null)
				{
					_btnCancel.Click -= handler;
				}
				_btnCancel = value;
				if (_btnCancel != null)
				{
					_btnCancel.Click += handler;
				}
			}
		}
		private Button _btnCancel;
		internal virtual DateTimePicker dtOldDate
		{
			get
			{
				return _dtOldDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_dtOldDate = value;
			}
		}
		private DateTimePicker _dtOldDate;
		internal virtual Label Label3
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
		internal virtual TextBox txtItemID
		{
			get
			{
				return _txtItemID;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtItemID = value;
			}
		}
		private TextBox _txtItemID;
		internal virtual DateTimePicker dtNewDate
		{
			get
			{
				return _dtNewDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_dtNewDate = value;
			}
		}
		private DateTimePicker _dtNewDate;
		internal virtual Label Label2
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
		internal virtual Label Label1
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
		internal virtual TextBox txtTableToUpdate
		{
			get
			{
				return _txtTableToUpdate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTableToUpdate = value;
			}
		}
		private TextBox _txtTableToUpdate;
		internal virtual TextBox txtAddSQLUpdate
		{
			get
			{
				return _txtAddSQLUpdate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAddSQLUpdate = value;
			}
		}
		private TextBox _txtAddSQLUpdate;
		internal virtual Label Label4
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
		internal virtual ComboBox cmbDoc
		{
			get
			{
				return _cmbDoc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cmbDoc = value;
			}
		}
		private ComboBox _cmbDoc;
		internal virtual TextBox txtTableToUpdateDoc
		{
			get
			{
				return _txtTableToUpdateDoc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTableToUpdateDoc = value;
			}
		}
		private TextBox _txtTableToUpdateDoc;
		internal virtual TextBox txtFieldToUpdateDoc
		{
			get
			{
				return _txtFieldToUpdateDoc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFieldToUpdateDoc = value;
			}
		}
        private TextBox _txtFieldToUpdateDoc;
    }
}
