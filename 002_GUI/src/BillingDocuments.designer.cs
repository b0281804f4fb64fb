using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using SqlClient = System.Data.SqlClient;

namespace GUI
{
    [DesignerGenerated()]
    public class BillingDocuments : UserControl
    {

        public BillingDocuments()
        {
            Load += BillingDocuments_Load;
            InitializeComponent();
        }

        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            GroupBox1 = new GroupBox();
            tvDocs = new TreeView();
            GroupBox2 = new GroupBox();
            wbDoc = new WebBrowser();
            btnToDriverDocs = new Button();
            txtDocID = new TextBox();
            txtFileType = new TextBox();
            GroupBox1.SuspendLayout();
            GroupBox2.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left);
            GroupBox1.Controls.Add(tvDocs);
            GroupBox1.Location = new Point(3, 3);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(280, 521);
            GroupBox1.TabIndex = 394;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Documents";
            // 
            // tvDocs
            // 
            tvDocs.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tvDocs.Location = new Point(6, 19);
            tvDocs.Name = "tvDocs";
            tvDocs.Size = new Size(268, 496);
            tvDocs.TabIndex = 0;
            // 
            // GroupBox2
            // 
            GroupBox2.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            GroupBox2.Controls.Add(wbDoc);
            GroupBox2.Location = new Point(289, 37);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new Size(661, 487);
            GroupBox2.TabIndex = 397;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Document Viewer";
            // 
            // wbDoc
            // 
            wbDoc.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            wbDoc.Location = new Point(6, 19);
            wbDoc.MinimumSize = new Size(20, 20);
            wbDoc.Name = "wbDoc";
            wbDoc.Size = new Size(649, 462);
            wbDoc.TabIndex = 395;
            // 
            // btnToDriverDocs
            // 
            btnToDriverDocs.Location = new Point(818, 4);
            btnToDriverDocs.Name = "btnToDriverDocs";
            btnToDriverDocs.Size = new Size(132, 27);
            btnToDriverDocs.TabIndex = 398;
            btnToDriverDocs.Text = "To Document Manager";
            btnToDriverDocs.UseVisualStyleBackColor = true;
            // 
            // txtDocID
            // 
            txtDocID.Location = new Point(295, 11);
            txtDocID.Name = "txtDocID";
            txtDocID.Size = new Size(68, 20);
            txtDocID.TabIndex = 406;
            txtDocID.Visible = false;
            // 
            // txtFileType
            // 
            txtFileType.Location = new Point(369, 11);
            txtFileType.Name = "txtFileType";
            txtFileType.Size = new Size(96, 20);
            txtFileType.TabIndex = 405;
            txtFileType.Visible = false;
            // 
            // BillingDocuments
            // 
            AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(txtDocID);
            Controls.Add(txtFileType);
            Controls.Add(btnToDriverDocs);
            Controls.Add(GroupBox2);
            Controls.Add(GroupBox1);
            Name = "BillingDocuments";
            Size = new Size(975, 546);
            GroupBox1.ResumeLayout(false);
            GroupBox2.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        [field: AccessedThroughProperty("GroupBox1")]
        internal virtual GroupBox GroupBox1 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual TreeView tvDocs
        {
            get
            {
                return _tvDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                TreeViewEventHandler AfterSelectEventHandler = tvDocs_AfterSelect;
                if (_tvDocs is not null)
                {
                    _tvDocs.AfterSelect -= AfterSelectEventHandler;
                }

                _tvDocs = value;
                if (_tvDocs is not null)
                {
                    _tvDocs.AfterSelect += AfterSelectEventHandler;
                }
            }
        }

        [AccessedThroughProperty("tvDocs")]
        private TreeView _tvDocs;

        [field: AccessedThroughProperty("GroupBox2")]
        internal virtual GroupBox GroupBox2 { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("wbDoc")]
        internal virtual WebBrowser wbDoc { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        internal virtual Button btnToDriverDocs
        {
            get
            {
                return _btnToDriverDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = btnToDriverDocs_Click;
                if (_btnToDriverDocs is not null)
                {
                    _btnToDriverDocs.Click -= ClickEventHandler;
                }

                _btnToDriverDocs = value;
                if (_btnToDriverDocs is not null)
                {
                    _btnToDriverDocs.Click += ClickEventHandler;
                }
            }
        }

        [AccessedThroughProperty("btnToDriverDocs")]
        private Button _btnToDriverDocs;

        [field: AccessedThroughProperty("txtDocID")]
        internal virtual TextBox txtDocID { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        [field: AccessedThroughProperty("txtFileType")]
        internal virtual TextBox txtFileType { get; [MethodImpl(MethodImplOptions.Synchronized)] set; }

        private void BillingDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        public void LoadDocuments()
        {
            var cm = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader dr;
            var cn1 = new SqlClient.SqlConnection(Logic.Database.ConnectionString);
            string Category = string.Empty, CategoryPre = string.Empty;
            string SubCategory = string.Empty, SubCategoryPre = string.Empty;
            int iParent = -1;
            short i = -1;
            try
            {
                LoadDocument(Conversions.ToString(0));
                tvDocs.Nodes.Clear();
                if (ServiceContractEntry_OBDAVIO._ContractId > 0L)
                {
                    cn1.Open();
                    cm.Connection = cn1;
                    string query = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                    query += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                    query += " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND (ISNULL(Deleted,0) = 0)";
                    query += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";
                    cm.Parameters.Add(new SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ServiceContractEntry_OBDAVIO._ContractId;
                    cm.Parameters.Add(new SqlClient.SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = My.MyProject.Forms.MDI.DocCategoryID_Billing;
                    cm.CommandText = query;
                    dr = cm.ExecuteReader();
                    tvDocs.Nodes.Clear();
                    while (dr.Read())
                    {
                        Category = Conversions.ToString(dr["Category"]);
                        SubCategory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(dr["SubCategory"], "", false), RuntimeHelpers.GetObjectValue(dr["SubCategory"]), "No Category"));
                        if (Operators.CompareString(Category, CategoryPre, false) != 0)
                        {
                            tvDocs.Nodes.Add(Conversions.ToString(dr["CategoryID"]), Category);
                            iParent = checked(iParent + 1);
                            i = -1;
                        }

                        if (Operators.CompareString(SubCategory, SubCategoryPre, false) != 0 | Operators.CompareString(Category, CategoryPre, false) != 0)
                        {
                            var categoryNode = tvDocs.Nodes[iParent];
                            categoryNode.Nodes.Add(Conversions.ToString(dr["SubCategoryID"]), SubCategory);
                            i = checked((short)(i + 1));
                        }

                        var lastCategoryNode = tvDocs.Nodes[iParent];
                        var subCategoryNode = lastCategoryNode.Nodes[Conversions.ToInteger(i)];
                        subCategoryNode.Nodes.Add(Conversions.ToString(dr["ID"]), Conversions.ToString(Operators.ConcatenateObject(dr["DocName"], Interaction.IIf(Conversions.ToBoolean(dr["Deleted"]), " (DELETED)", ""))));
                        CategoryPre = Category;
                        SubCategoryPre = SubCategory;
                    }

                    dr.Close();
                    tvDocs.ExpandAll();
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex1 = ex;
                this.HandleException("An Error Occurred while Loading Documents", ex1);
                ProjectData.ClearProjectError();
            }
            finally
            {
                cn1.Close();
            }
        }

        private void LoadDocument(string DocID)
        {
            var cm = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader dr;
            var cnSPR = new SqlClient.SqlConnection(Conversions.ToString(Logic.Database.DocumentMannagerConnectionString("Billing")));
            txtDocID.Text = "";
            try
            {
                cnSPR.Open();
                Cursor.Current = Cursors.WaitCursor;
                cm.Connection = cnSPR;
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete && wbDoc.ReadyState != WebBrowserReadyState.Uninitialized)  // Mono's browser, without an engine, stays Uninitialized
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }

                wbDoc.Show();
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    cm.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    cm.Parameters.Add(new SqlClient.SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
                    dr = cm.ExecuteReader();
                    if (dr.Read())
                    {
                        txtDocID.Text = Conversions.ToString(dr["DocumentID"]);
                        string s = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(System.IO.Path.GetTempPath(), dr["DocumentID"]), "."), dr["FileType"]));
                        var Blob = (byte[])dr["DocBlob"];
                        var msFile = new System.IO.MemoryStream(Blob);
                        var fsFile = new System.IO.FileStream(s, System.IO.FileMode.Create, System.IO.FileAccess.Write);
                        try
                        {
                            msFile.WriteTo(fsFile);
                        }
                        finally
                        {
                            fsFile.Close();
                            msFile.Close();
                        }
                        wbDoc.Navigate(s);
                    }

                    dr.Close();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var ex1 = ex;
                this.HandleException("An Error Occurred while Loading the Document", ex1);
                ProjectData.ClearProjectError();
            }
            finally
            {
                cnSPR.Close();
            }
        }

        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            if (e.Node.Level == 2)
            {
                string DocID = e.Node.Name;
                if (Operators.CompareString(DocID, "", false) != 0)
                    LoadDocument(DocID);
            }
            else
            {
                txtDocID.Text = "";
                LoadDocument(Conversions.ToString(0));
            }
        }

        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtDocID.Text, "", false) != 0)
            {
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete && wbDoc.ReadyState != WebBrowserReadyState.Uninitialized)  // Mono's browser, without an engine, stays Uninitialized
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }

                wbDoc.Show();
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(ServiceContractEntry_OBDAVIO._ContractId, My.MyProject.Forms.MDI.DocCategoryID_Billing, Conversions.ToLong(txtDocID.Text), 0L, 0L);
            }
            else
            {
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(ServiceContractEntry_OBDAVIO._ContractId, My.MyProject.Forms.MDI.DocCategoryID_Billing, 0L, 0L, 0L);
            }
        }
    }
}
