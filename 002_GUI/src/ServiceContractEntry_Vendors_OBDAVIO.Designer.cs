using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
namespace GUI;

[DesignerGenerated]
public class ServiceContractEntry_Vendors_OBDAVIO : UserControl
{
	private IContainer components;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridView _gvVendors;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridViewTextBoxColumn _colId;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridViewTextBoxColumn _colName;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridViewTextBoxColumn _colAddress;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridViewTextBoxColumn _colCity;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridViewTextBoxColumn _colState;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridViewTextBoxColumn _colPhone;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private DataGridViewTextBoxColumn _colFax;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private PermissionButton _btnAdd;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private PermissionButton _btnEdit;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private PermissionButton _btnRemove;

	private DataGridViewCellEventHandler _gvVendors_CellDoubleClick;

	private Logic.ThreadPool _threadPool;

	private int _contractId;

	private bool _gvVendors_NeedsResized;

	[DebuggerNonUserCode]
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

	[DebuggerStepThrough]
	private void InitializeComponent()
	{
		this.gvVendors = new System.Windows.Forms.DataGridView();
		this.colId = new System.Windows.Forms.DataGridViewTextBoxColumn();
		this.colName = new System.Windows.Forms.DataGridViewTextBoxColumn();
		this.colAddress = new System.Windows.Forms.DataGridViewTextBoxColumn();
		this.colCity = new System.Windows.Forms.DataGridViewTextBoxColumn();
		this.colState = new System.Windows.Forms.DataGridViewTextBoxColumn();
		this.colPhone = new System.Windows.Forms.DataGridViewTextBoxColumn();
		this.colFax = new System.Windows.Forms.DataGridViewTextBoxColumn();
		this.btnAdd = new PermissionButton();
		this.btnEdit = new PermissionButton();
		this.btnRemove = new PermissionButton();
		((System.ComponentModel.ISupportInitialize)this.gvVendors).BeginInit();
		base.SuspendLayout();
		this.gvVendors.AllowUserToAddRows = false;
		this.gvVendors.AllowUserToDeleteRows = false;
		this.gvVendors.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
		this.gvVendors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
		this.gvVendors.Columns.AddRange(this.colId, this.colName, this.colAddress, this.colCity, this.colState, this.colPhone, this.colFax);
		this.gvVendors.Location = new System.Drawing.Point(84, 3);
		this.gvVendors.Name = "gvVendors";
		this.gvVendors.ReadOnly = true;
		this.gvVendors.Size = new System.Drawing.Size(595, 168);
		this.gvVendors.TabIndex = 4;
		this.colId.HeaderText = "ID";
		this.colId.Name = "colId";
		this.colId.ReadOnly = true;
		this.colName.HeaderText = "Name";
		this.colName.Name = "colName";
		this.colName.ReadOnly = true;
		this.colAddress.HeaderText = "Address";
		this.colAddress.Name = "colAddress";
		this.colAddress.ReadOnly = true;
		this.colCity.HeaderText = "City";
		this.colCity.Name = "colCity";
		this.colCity.ReadOnly = true;
		this.colState.HeaderText = "State";
		this.colState.Name = "colState";
		this.colState.ReadOnly = true;
		this.colPhone.HeaderText = "Phone";
		this.colPhone.Name = "colPhone";
		this.colPhone.ReadOnly = true;
		this.colFax.HeaderText = "Fax";
		this.colFax.Name = "colFax";
		this.colFax.ReadOnly = true;
		this.btnAdd.Location = new System.Drawing.Point(3, 3);
		this.btnAdd.Name = "btnAdd";
		this.btnAdd.Size = new System.Drawing.Size(75, 23);
		this.btnAdd.TabIndex = 1;
		this.btnAdd.Text = "Add";
		this.btnAdd.UseVisualStyleBackColor = true;
		this.btnEdit.Location = new System.Drawing.Point(3, 32);
		this.btnEdit.Name = "btnEdit";
		this.btnEdit.Size = new System.Drawing.Size(75, 23);
		this.btnEdit.TabIndex = 2;
		this.btnEdit.Text = "Edit";
		this.btnEdit.UseVisualStyleBackColor = true;
		this.btnRemove.Location = new System.Drawing.Point(3, 61);
		this.btnRemove.Name = "btnRemove";
		this.btnRemove.Size = new System.Drawing.Size(75, 23);
		this.btnRemove.TabIndex = 3;
		this.btnRemove.Text = "Remove";
		this.btnRemove.UseVisualStyleBackColor = true;
		base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
		base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
		base.Controls.Add(this.btnRemove);
		base.Controls.Add(this.btnEdit);
		base.Controls.Add(this.btnAdd);
		base.Controls.Add(this.gvVendors);
		base.Name = "ServiceContractEntry_Vendors_OBDAVIO";
		base.Size = new System.Drawing.Size(682, 174);
		((System.ComponentModel.ISupportInitialize)this.gvVendors).EndInit();
		base.ResumeLayout(false);
	}

	internal virtual DataGridView gvVendors
	{
		get
		{
			return _gvVendors;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_gvVendors = value;
		}
	}

	internal virtual DataGridViewTextBoxColumn colId
	{
		get
		{
			return _colId;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_colId = value;
		}
	}

	internal virtual DataGridViewTextBoxColumn colName
	{
		get
		{
			return _colName;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_colName = value;
		}
	}

	internal virtual DataGridViewTextBoxColumn colAddress
	{
		get
		{
			return _colAddress;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_colAddress = value;
		}
	}

	internal virtual DataGridViewTextBoxColumn colCity
	{
		get
		{
			return _colCity;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_colCity = value;
		}
	}

	internal virtual DataGridViewTextBoxColumn colState
	{
		get
		{
			return _colState;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_colState = value;
		}
	}

	internal virtual DataGridViewTextBoxColumn colPhone
	{
		get
		{
			return _colPhone;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_colPhone = value;
		}
	}

	internal virtual DataGridViewTextBoxColumn colFax
	{
		get
		{
			return _colFax;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_colFax = value;
		}
	}

	internal virtual PermissionButton btnAdd
	{
		get
		{
			return _btnAdd;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = btnAdd_Click;
			if (_btnAdd != null)
			{
				_btnAdd.Click -= value2;
			}
			_btnAdd = value;
			if (_btnAdd != null)
			{
				_btnAdd.Click += value2;
			}
		}
	}

	internal virtual PermissionButton btnEdit
	{
		get
		{
			return _btnEdit;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = btnEdit_Click;
			if (_btnEdit != null)
			{
				_btnEdit.Click -= value2;
			}
			_btnEdit = value;
			if (_btnEdit != null)
			{
				_btnEdit.Click += value2;
			}
		}
	}

	internal virtual PermissionButton btnRemove
	{
		get
		{
			return _btnRemove;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = btnRemove_Click;
			if (_btnRemove != null)
			{
				_btnRemove.Click -= value2;
			}
			_btnRemove = value;
			if (_btnRemove != null)
			{
				_btnRemove.Click += value2;
			}
		}
	}

	public ServiceContractEntry_Vendors_OBDAVIO()
	{
		base.VisibleChanged += Me_VisibleChanged;
		_gvVendors_NeedsResized = false;
		InitializeComponent();
		_gvVendors_CellDoubleClick = gvVendors_CellDoubleClick;
	}

	public void Initialize(Logic.ThreadPool threadPool)
	{
		_threadPool = threadPool;
	}

	public void SetValues(Logic.ServiceContract contract)
	{
		_contractId = contract.id;
		bool isNewContract = _contractId == 0;
		bool isNoContract = _contractId == -1;
		base.Enabled = !(isNewContract | isNoContract);
		_RefreshGridView();
	}

	public void UpdatePerPermissions(Func<string, bool> permFunc)
	{
		btnEdit.HasPermission = permFunc.Invoke("Vendor Entry/Edit");
		gvVendors.CellDoubleClick -= _gvVendors_CellDoubleClick;
		if (permFunc.Invoke("Vendor Entry/Edit"))
		{
			gvVendors.CellDoubleClick += _gvVendors_CellDoubleClick;
		}
		else
		{
			gvVendors.CellDoubleClick -= _gvVendors_CellDoubleClick;
		}
	}

	private void Me_VisibleChanged(object sender, EventArgs e)
	{
		if (_gvVendors_NeedsResized)
		{
			gvVendors.AutoResizeCells(true);
			_gvVendors_NeedsResized = false;
		}
	}

	private void btnAdd_Click(object sender, EventArgs e)
	{
		try
		{
			My.MyProject.Forms.VendorSelection.OnOkay = (VendorSelection.OnOkayDelegate)delegate(int vendorId)
			{
				_Add(vendorId);
				_RefreshGridView();
				_threadPool.StartAll();
			};
			My.MyProject.Forms.VendorSelection.ContractId = _contractId;
			My.MyProject.Forms.VendorSelection.ShowModal(ParentForm);
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			this.HandleException("Error adding vendor or refreshing contract.", ex2);
			ProjectData.ClearProjectError();
		}
	}

	private void btnEdit_Click(object sender, EventArgs e)
	{
		try
		{
			DataGridViewRow owningRow = gvVendors.SelectedCells[0].OwningRow;
			int vendorId = Conversions.ToInteger(owningRow.Cells["colId"].Value);
			if (vendorId != 0)
			{
				My.MyProject.Forms.VendorEntry.onChange = (OnChangeCallback)delegate
				{
					_RefreshGridView();
					_threadPool.StartAll();
				};
				((Form)My.MyProject.Forms.VendorEntry).ShowModal(ParentForm);
				My.MyProject.Forms.VendorEntry.LoadVendor(Conversions.ToString(vendorId));
			}
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			this.HandleException("Error opening Vendor.", ex2);
			ProjectData.ClearProjectError();
		}
	}

	private void btnRemove_Click(object sender, EventArgs e)
	{
		try
		{
			DataGridViewRow owningRow = gvVendors.SelectedCells[0].OwningRow;
			int vendorId = Conversions.ToInteger(owningRow.Cells["colId"].Value);
			_Remove(vendorId);
			_RefreshGridView();
			_threadPool.StartAll();
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			this.HandleException("Error removing vendor or refreshing contract.", ex2);
			ProjectData.ClearProjectError();
		}
	}

	private void gvVendors_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
	{
		if (e.RowIndex < 0)
		{
			return;
		}
		try
		{
			DataGridViewRow dataGridViewRow = gvVendors.Rows[e.RowIndex];
			int vendorId = Conversions.ToInteger(dataGridViewRow.Cells["colId"].Value);
			if (vendorId == 0)
			{
				return;
			}
			My.MyProject.Forms.VendorEntry.onChange = (OnChangeCallback)delegate
			{
				_RefreshGridView();
				_threadPool.StartAll();
			};
			((Form)My.MyProject.Forms.VendorEntry).ShowModal(ParentForm);
			My.MyProject.Forms.VendorEntry.LoadVendor(Conversions.ToString(vendorId));
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			this.HandleException("Error opening Vendor.", ex2);
			ProjectData.ClearProjectError();
		}
	}

	private void _Add(int vendorId)
	{
		string cmdString = "\r\n            INSERT INTO ServiceContractVendors (ContractId, VendorId)\r\n            VALUES (@contractId, @vendorId);\r\n            INSERT INTO VendorClient (VendorID,ContractID,AccountNumber,OverageFee,EnteredBy,EnteredDate,EditedBy,EditedDate,Notes)\r\n            VALUES (@vendorId,@contractId,'',0,@username,GETDATE(),@username,GETDATE(),'');";
		using SqlConnection sqlConnection = new SqlConnection(Logic.Database.ConnectionString);
		sqlConnection.Open();
		SqlCommand sqlCommand = new SqlCommand(cmdString, sqlConnection);
		sqlCommand.Parameters.AddWithValue("contractId", _contractId);
		sqlCommand.Parameters.AddWithValue("vendorId", vendorId);
		sqlCommand.Parameters.AddWithValue("username", Logic.User.current.username);
		sqlCommand.ExecuteNonQuery();
	}

	private void _Remove(int vendorId)
	{
		string removeVendorSql = "\r\n            DELETE FROM ServiceContractVendors\r\n            WHERE ContractId=@contractId AND VendorId=@vendorId;\r\n            DELETE FROM VendorClient\r\n            WHERE ContractID=@contractId AND VendorID=@vendorId";
		string clearClinicSql = "\r\n            UPDATE ServiceContract\r\n            SET ClinicName='', EditedBy=@username, EditedDate=GETDATE()\r\n            WHERE ID=@contractId";
		string cmdString = (vendorId == 0) ? clearClinicSql : removeVendorSql;
		using SqlConnection sqlConnection = new SqlConnection(Logic.Database.ConnectionString);
		sqlConnection.Open();
		SqlCommand sqlCommand = new SqlCommand(cmdString, sqlConnection);
		sqlCommand.Parameters.AddWithValue("contractId", _contractId);
		sqlCommand.Parameters.AddWithValue("vendorId", vendorId);
		sqlCommand.Parameters.AddWithValue("username", Logic.User.current.username);
		sqlCommand.ExecuteNonQuery();
	}

	private void _RefreshGridView()
	{
		string cmdString = "\r\n            -- Normal query for vendors\r\n            SELECT v.ID, v.Name, v.Address1, v.City, v.State, v.Phone1, v.Fax\r\n            FROM ServiceContractVendors map LEFT JOIN Vendor v ON v.id=map.VendorId\r\n            WHERE map.ContractId=@contractId\r\n\r\n            -- Backwards compatibility with old way of saving it\r\n            --UNION\r\n            --SELECT 0, ClinicName, ClinicAddress, ClinicCity, ClinicState, ClinicPhone, ClinicFax\r\n            --FROM ServiceContract\r\n            --WHERE ID=@contractId AND ClinicName<>''\r\n\r\n            -- And the other way of saving it.\r\n            UNION\r\n            SELECT Vendor.ID, Vendor.[Name], Vendor.Address1, Vendor.City, Vendor.State, Vendor.Phone1, Vendor.Fax\r\n            FROM Vendor\r\n            LEFT JOIN VendorClient ON Vendor.ID=VendorClient.VendorID\r\n            WHERE VendorClient.ContractID = @contractId\r\n\r\n            ORDER BY Name, ID";
		gvVendors.Rows.Clear();
		_threadPool.Enqueue(delegate
		{
			List<DataGridViewRow> list = new List<DataGridViewRow>();
			using (SqlConnection sqlConnection = new SqlConnection(Logic.Database.ConnectionString))
			{
				sqlConnection.Open();
				SqlCommand sqlCommand = new SqlCommand(cmdString, sqlConnection);
				sqlCommand.Parameters.AddWithValue("contractId", _contractId);
				SqlDataReader dataReader = sqlCommand.ExecuteReader();
				while (dataReader.Read())
				{
					object[] values = new object[7]
					{
						dataReader[0],
						dataReader[1],
						dataReader[2],
						dataReader[3],
						dataReader[4],
						dataReader[5],
						dataReader[6]
					};
					Invoke((MethodInvoker)delegate
					{
						DataGridViewRow dataGridViewRow = new DataGridViewRow();
						dataGridViewRow.CreateCells(gvVendors, values);
						list.Add(dataGridViewRow);
					});
				}
			}
			Invoke((MethodInvoker)delegate
			{
				gvVendors.Rows.Clear();
				gvVendors.Rows.AddRange(list.ToArray());
				bool enabled = gvVendors.Rows.Count > 0;
				btnEdit.Enabled = enabled;
				btnRemove.Enabled = enabled;
				if (gvVendors.Visible)
				{
					gvVendors.AutoResizeCells(true);
				}
				else
				{
					_gvVendors_NeedsResized = true;
				}
			});
		});
	}
}
