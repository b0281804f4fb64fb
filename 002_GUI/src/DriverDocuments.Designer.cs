using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
	[DesignerGenerated]
	public partial class DriverDocuments : UserControl
	{
		private IContainer components;

		[AccessedThroughProperty("GroupBox1")]
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private GroupBox _GroupBox1;

		[AccessedThroughProperty("tvDocs")]
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private TreeView _tvDocs;

		[AccessedThroughProperty("btnToDriverDocs")]
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private Button _btnToDriverDocs;

		[AccessedThroughProperty("GroupBox2")]
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private GroupBox _GroupBox2;

		[AccessedThroughProperty("wbDoc")]
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private WebBrowser _wbDoc;

		[AccessedThroughProperty("txtFileType")]
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private TextBox _txtFileType;

		[AccessedThroughProperty("txtDocID")]
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private TextBox _txtDocID;

		internal virtual GroupBox GroupBox1
		{
			get
			{
				return _GroupBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_GroupBox1 = value;
			}
		}

		internal virtual TreeView tvDocs
		{
			get
			{
				return _tvDocs;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				TreeViewEventHandler value2 = tvDocs_AfterSelect;
				if (_tvDocs != null)
				{
					_tvDocs.AfterSelect -= value2;
				}
				_tvDocs = value;
				if (_tvDocs != null)
				{
					_tvDocs.AfterSelect += value2;
				}
			}
		}

		internal virtual Button btnToDriverDocs
		{
			get
			{
				return _btnToDriverDocs;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnToDriverDocs_Click;
				if (_btnToDriverDocs != null)
				{
					_btnToDriverDocs.Click -= value2;
				}
				_btnToDriverDocs = value;
				if (_btnToDriverDocs != null)
				{
					_btnToDriverDocs.Click += value2;
				}
			}
		}

		internal virtual GroupBox GroupBox2
		{
			get
			{
				return _GroupBox2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_GroupBox2 = value;
			}
		}

		internal virtual WebBrowser wbDoc
		{
			get
			{
				return _wbDoc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_wbDoc = value;
			}
		}

		internal virtual TextBox txtFileType
		{
			get
			{
				return _txtFileType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFileType = value;
			}
		}

		internal virtual TextBox txtDocID
		{
			get
			{
				return _txtDocID;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDocID = value;
			}
		}

		public DriverDocuments()
		{
			Load += DriverDocuments_Load;
			InitializeComponent();
		}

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
			this.GroupBox1 = new System.Windows.Forms.GroupBox();
			this.tvDocs = new System.Windows.Forms.TreeView();
			this.btnToDriverDocs = new System.Windows.Forms.Button();
			this.GroupBox2 = new System.Windows.Forms.GroupBox();
			this.wbDoc = new System.Windows.Forms.WebBrowser();
			this.txtFileType = new System.Windows.Forms.TextBox();
			this.txtDocID = new System.Windows.Forms.TextBox();
			this.GroupBox1.SuspendLayout();
			this.GroupBox2.SuspendLayout();
			base.SuspendLayout();
			this.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left;
			this.GroupBox1.Controls.Add(this.tvDocs);
			this.GroupBox1.Location = new System.Drawing.Point(13, 3);
			this.GroupBox1.Name = "GroupBox1";
			this.GroupBox1.Size = new System.Drawing.Size(280, 522);
			this.GroupBox1.TabIndex = 393;
			this.GroupBox1.TabStop = false;
			this.GroupBox1.Text = "Documents";
			this.tvDocs.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
			this.tvDocs.Location = new System.Drawing.Point(6, 19);
			this.tvDocs.Name = "tvDocs";
			this.tvDocs.Size = new System.Drawing.Size(268, 497);
			this.tvDocs.TabIndex = 0;
			this.btnToDriverDocs.Location = new System.Drawing.Point(828, 4);
			this.btnToDriverDocs.Name = "btnToDriverDocs";
			this.btnToDriverDocs.Size = new System.Drawing.Size(132, 27);
			this.btnToDriverDocs.TabIndex = 395;
			this.btnToDriverDocs.Text = "To Document Manager";
			this.btnToDriverDocs.UseVisualStyleBackColor = true;
			this.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
			this.GroupBox2.Controls.Add(this.wbDoc);
			this.GroupBox2.Location = new System.Drawing.Point(299, 37);
			this.GroupBox2.Name = "GroupBox2";
			this.GroupBox2.Size = new System.Drawing.Size(661, 487);
			this.GroupBox2.TabIndex = 396;
			this.GroupBox2.TabStop = false;
			this.GroupBox2.Text = "Document Viewer";
			this.wbDoc.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
			this.wbDoc.Location = new System.Drawing.Point(6, 19);
			this.wbDoc.MinimumSize = new System.Drawing.Size(20, 20);
			this.wbDoc.Name = "wbDoc";
			this.wbDoc.Size = new System.Drawing.Size(649, 462);
			this.wbDoc.TabIndex = 395;
			this.txtFileType.Location = new System.Drawing.Point(379, 11);
			this.txtFileType.Name = "txtFileType";
			this.txtFileType.Size = new System.Drawing.Size(96, 20);
			this.txtFileType.TabIndex = 403;
			this.txtFileType.Visible = false;
			this.txtDocID.Location = new System.Drawing.Point(305, 11);
			this.txtDocID.Name = "txtDocID";
			this.txtDocID.Size = new System.Drawing.Size(68, 20);
			this.txtDocID.TabIndex = 404;
			this.txtDocID.Visible = false;
			base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			base.Controls.Add(this.txtDocID);
			base.Controls.Add(this.txtFileType);
			base.Controls.Add(this.GroupBox2);
			base.Controls.Add(this.btnToDriverDocs);
			base.Controls.Add(this.GroupBox1);
			base.Name = "DriverDocuments";
			base.Size = new System.Drawing.Size(971, 547);
			this.GroupBox1.ResumeLayout(false);
			this.GroupBox2.ResumeLayout(false);
			base.ResumeLayout(false);
			base.PerformLayout();
		}
	}
}
