/*
 * Lists one driver's documents for one contract as a three-level tree (category, subcategory,
 * document) and shows the selected document in an embedded browser. The host must call
 * LoadDocuments to fill the tree. Selecting a document node writes that document's bytes to a temp
 * file and navigates the browser to it. The file comes from one of two tables, chosen by the key
 * of the document's parent subcategory node. The hidden txtDocID box holds the ID of the document
 * on show, and the button hands that ID to the document manager form.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Drawing;
using System.Data.SqlClient;
using System.IO;
using System.Threading;
using System.Runtime.CompilerServices;
using Logic;
using GUI.My;
namespace GUI
{
    /// <summary>
    /// Controls are created in InitializeComponent and assigned through the properties below, whose
    /// setters move event handlers, so replacing a control keeps its handler attached.
    /// </summary>
    [DesignerGenerated()]
    public class DriverFollowUpDocuments : UserControl    {

        /// <summary>
        /// Disposed in Dispose only when assigned; InitializeComponent never sets it.
        /// </summary>
        private IContainer components;
        [AccessedThroughProperty("GroupBox1")]
        private GroupBox _GroupBox1;
        [AccessedThroughProperty("tvDocs")]
        private TreeView _tvDocs;
        [AccessedThroughProperty("GroupBox2")]
        private GroupBox _GroupBox2;
        [AccessedThroughProperty("wbDoc")]
        private WebBrowser _wbDoc;
        [AccessedThroughProperty("btnToDriverDocs")]
        private Button _btnToDriverDocs;
        /// <summary>
        /// Holds the ID of the document shown in wbDoc, or empty when none is;
        /// btnToDriverDocs_Click reads it.
        /// </summary>
        [AccessedThroughProperty("txtDocID")]
        private TextBox _txtDocID;
        [AccessedThroughProperty("txtFileType")]
        private TextBox _txtFileType;
        
        //UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The finally block makes base.Dispose run even if disposing the component list
            // throws.
            try
            {
                if (disposing && components is object)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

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
            GroupBox1.Location = new Point(12, 12);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(280, 522);
            GroupBox1.TabIndex = 405;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Documents";
            // 
            // tvDocs
            // 
            tvDocs.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tvDocs.Location = new Point(6, 19);
            tvDocs.Name = "tvDocs";
            tvDocs.Size = new Size(268, 497);
            tvDocs.TabIndex = 0;
            // 
            // GroupBox2
            // 
            GroupBox2.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            GroupBox2.Controls.Add(wbDoc);
            GroupBox2.Location = new Point(298, 46);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new Size(661, 487);
            GroupBox2.TabIndex = 407;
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
            btnToDriverDocs.Location = new Point(827, 13);
            btnToDriverDocs.Name = "btnToDriverDocs";
            btnToDriverDocs.Size = new Size(132, 27);
            btnToDriverDocs.TabIndex = 406;
            btnToDriverDocs.Text = "To Document Manager";
            btnToDriverDocs.UseVisualStyleBackColor = true;
            // 
            // txtDocID
            // 
            txtDocID.Location = new Point(304, 20);
            txtDocID.Name = "txtDocID";
            txtDocID.Size = new Size(68, 20);
            txtDocID.TabIndex = 409;
            txtDocID.Visible = false;
            // 
            // txtFileType
            // 
            txtFileType.Location = new Point(378, 20);
            txtFileType.Name = "txtFileType";
            txtFileType.Size = new Size(96, 20);
            txtFileType.TabIndex = 408;
            txtFileType.Visible = false;
            // 
            // DriverFollowUpDocuments
            // 
            AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(GroupBox1);
            Controls.Add(GroupBox2);
            Controls.Add(btnToDriverDocs);
            Controls.Add(txtDocID);
            Controls.Add(txtFileType);
            Name = "DriverFollowUpDocuments";
            Size = new Size(971, 547);
            GroupBox1.ResumeLayout(false);
            GroupBox2.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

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
                // Detaches from the old tree before the swap and attaches to the new one, so a
                // replaced TreeView stops raising AfterSelect here; a null value leaves nothing
                // attached.
                TreeViewEventHandler AfterSelect = tvDocs_AfterSelect;
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect -= AfterSelect;
                }

                _tvDocs = value;
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect += AfterSelect;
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

        internal virtual Button btnToDriverDocs
        {
            get
            {
                return _btnToDriverDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach-then-attach pattern as tvDocs, so the Click handler follows
                // whichever Button is assigned.
                EventHandler Click = btnToDriverDocs_Click;
                if (_btnToDriverDocs != null)
                {
                    _btnToDriverDocs.Click -= Click;
                }

                _btnToDriverDocs = value;
                if (_btnToDriverDocs != null)
                {
                    _btnToDriverDocs.Click += Click;
                }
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

        public DriverFollowUpDocuments()
        {
            // Because InitializeComponent assigns through the properties, the AfterSelect and
            // Click handlers are wired as soon as construction finishes.
            InitializeComponent();
        }

        /// <summary>
        /// Rebuilds the tree in one pass over rows sorted by category and subcategory, so each
        /// group arrives contiguously. A node is added only when the category or subcategory
        /// changes from the previous row. Errors go to HandleException rather than to the caller,
        /// and the connection is closed in every case.
        /// </summary>
        public void LoadDocuments(long DriverID, long ContractID)
        {

            string SQL;
            var cmd = new SqlCommand();
            SqlDataReader dr = default;
            var conn = new SqlConnection(Logic.Database.ConnectionString);

            string strCategory = "";
            string strSubCategory = "";
            string strOldCategory = "";
            string strOldSubCategory = "";
            // Indexes of the current category node and of the current subcategory node within it;
            // -1 means none has been added yet.
            int intPos = -1;
            short shtPos = -1;
            try
            {
                conn.Open();
                cmd.Connection = conn;

                // OrderByField is the constant 0, so rows sort by category, subcategory, then
                // document name. Because the WHERE clause tests the subcategory name with LIKE
                // 'SAP%', only documents in a subcategory whose name starts with SAP are returned.
                SQL = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted,0 AS OrderByField";
                SQL += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                SQL += " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)";
                SQL += " AND DocumentsSubCategory.Name LIKE 'SAP%'";
                SQL += " ORDER BY Category,SubCategory,OrderByField,DocName";

                cmd.Parameters.Add("@ContractId", SqlDbType.BigInt).Value = ContractID;
                cmd.Parameters.Add("@ItemID", SqlDbType.BigInt).Value = DriverID;
                // The category ID comes from the MDI form, which limits results to the driver
                // document category.
                cmd.Parameters.Add("@CategoryID", SqlDbType.BigInt).Value = My.MyProject.Forms.MDI.DocCategoryID_Driver;

                cmd.CommandText = SQL;
                dr = cmd.ExecuteReader();
                // The tree is cleared only after the query succeeds, so a failed query leaves the
                // previous tree in place.
                tvDocs.Nodes.Clear();
                while (dr.Read())
                {
                    strCategory = Conversions.ToString(dr["Category"]);
                    // An empty subcategory name is shown as "No Category".
                    strSubCategory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(dr["SubCategory"], "", false), dr["SubCategory"], "No Category"));
                    // Each new category node is keyed by CategoryID. shtPos resets so that the
                    // category's first subcategory node gets index 0.
                    if (Operators.CompareString(strCategory, strOldCategory, false) != 0)
                    {
                        tvDocs.Nodes.Add(Conversions.ToString(dr["CategoryID"]), strCategory);
                        intPos += 1;
                        shtPos = -1;
                        
                    }

                    // The category test makes a repeated subcategory name under a new category get
                    // its own node. For rows (A,SAP1),(A,SAP1),(B,SAP1): row 1 adds A at index 0
                    // and SAP1 at 0; row 2 adds nothing; row 3 adds B at index 1 and a new SAP1 at
                    // 0 under B.
                    if (Operators.CompareString(strSubCategory, strOldSubCategory, false) != 0 | Operators.CompareString(strCategory, strOldCategory, false) != 0)
                    {
                        TreeNode aa = tvDocs.Nodes[intPos];
                        // The subcategory node's key is SubcategoryID; tvDocs_AfterSelect compares
                        // this key with "999" to choose the source table.
                        aa.Nodes.Add(Conversions.ToString(dr["SubCategoryID"]), strSubCategory);
                        shtPos = (short)(shtPos + 1);
                    }

                    TreeNode a = tvDocs.Nodes[intPos];
                    TreeNode b = a.Nodes[(int)shtPos];
                    // The document node's key is the document ID, which tvDocs_AfterSelect reads
                    // back from e.Node.Name.
                    b.Nodes.Add(Conversions.ToString(dr["ID"]), Conversions.ToString(Operators.ConcatenateObject(dr["DocName"], Interaction.IIf(Conversions.ToBoolean(dr["Deleted"]), " (DELETED)", ""))));
                    strOldCategory = strCategory;
                    strOldSubCategory = strSubCategory;
                }

                dr.Close();
                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            {
                // If a row fails partway through, the nodes already added stay in the tree.
                this.HandleException("An Error Occurred while Loading Documents", ex);
            }
            finally
            {
                conn.Close();
            }
        }

        /// <summary>
        /// Reads from the Driver document-manager database. txtDocID is cleared first, so if no row
        /// matches, the button opens the manager without a document.
        /// </summary>
        private void LoadDocument(string DocID)
        {

            var cmd = new SqlCommand();
            SqlDataReader dr;
            var conn = new SqlConnection(Conversions.ToString(Database.DocumentMannagerConnectionString("Driver")));
            txtDocID.Text = "";
            try
            {
                conn.Open();
                Cursor.Current = Cursors.WaitCursor;
                cmd.Connection = conn;
                // Loads a blank page and pumps the message loop every 100 ms until it completes.
                // Other UI events can run during this wait.
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (!(wbDoc.ReadyState == WebBrowserReadyState.Complete))
                {
                    Application.DoEvents();
                    Thread.Sleep(100);
                }

                wbDoc.Show();
                // An empty ID only blanks the viewer. tvDocs_AfterSelect passes "0" for
                // non-document nodes; "0" is not empty, so the query still runs with ID 0.
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    cmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    cmd.Parameters.Add("@ID", SqlDbType.BigInt).Value = DocID;
                    dr = cmd.ExecuteReader();
                    if (dr.Read())
                    {
                        txtDocID.Text = Conversions.ToString(dr["DocumentID"]);
                        // The temp file is named <DocumentID>.<FileType> in the user's temp
                        // folder. FileMode.Create overwrites an earlier copy of the same document,
                        // and the extension decides how the browser renders it.
                        string strFile = Conversions.ToString(Path.GetTempPath() + dr["DocumentID"] + "." + dr["FileType"]);
                        var arrDoc = (byte[])dr["DocBlob"];
                        var fs = new MemoryStream(arrDoc);
                        // The finally block closes both streams even if the write fails.
                        var fw = new FileStream(strFile, FileMode.Create, FileAccess.Write);
                        try
                        {
                            fs.WriteTo(fw);
                        }
                        finally
                        {
                            fw.Close();
                            fs.Close();
                        }
                        arrDoc = null;
                        fs = null;
                        fw = null;
                        // Navigates to the local path of the file just written.
                        wbDoc.Navigate(strFile);
                    }

                    dr.Close();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading the Document", ex);
            }
            finally
            {
                conn.Close();
            }
        }

        /// <summary>
        /// Follows the same steps as LoadDocument, but reads PDF bytes from the main database's web
        /// application table and always names the file &lt;ID&gt;.pdf. The connection is opened
        /// before the try block, so a failure to open reaches the caller instead of
        /// HandleException.
        /// </summary>
        private void LoadDocumentWebApp(string DocID)
        {
            var cmd = new SqlCommand();
            SqlDataReader dr;
            var conn = new SqlConnection(Logic.Database.ConnectionString);
            txtDocID.Text = "";
            conn.Open();
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                cmd.Connection = conn;
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (!(wbDoc.ReadyState == WebBrowserReadyState.Complete))
                {
                    Application.DoEvents();
                    Thread.Sleep(100);
                }

                wbDoc.Show();
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    cmd.CommandText = "SELECT ID,pageTitle, pdfData FROM web_DriverApplicationPdf WHERE id=@ID";
                    cmd.Parameters.Add("@ID", SqlDbType.BigInt).Value = DocID;
                    dr = cmd.ExecuteReader();
                    if (dr.Read())
                    {
                        txtDocID.Text = Conversions.ToString(dr["ID"]);
                        string strFile = Conversions.ToString(Path.GetTempPath() + dr["ID"] + ".pdf");
                        var arrDoc = (byte[])dr["pdfData"];
                        var fs = new MemoryStream(arrDoc);
                        var fw = new FileStream(strFile, FileMode.Create, FileAccess.Write);
                        try
                        {
                            fs.WriteTo(fw);
                        }
                        finally
                        {
                            fw.Close();
                            fs.Close();
                        }
                        arrDoc = null;
                        fs = null;
                        fw = null;
                        wbDoc.Navigate(strFile);
                    }

                    dr.Close();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading the Document", ex);
            }
            finally
            {
                conn.Close();
            }
        }

        /// <summary>
        /// Level 0 is a category, level 1 a subcategory and level 2 a document. A document whose
        /// parent subcategory key is "999" loads through LoadDocumentWebApp; any other loads
        /// through LoadDocument.
        /// </summary>
        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            if (e.Node.Level == 2)
            {
                string DocID = e.Node.Name;
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    if (Operators.CompareString(e.Node.Parent.Name, "999", false) == 0)
                    {
                        LoadDocumentWebApp(DocID);
                    }
                    else
                    {
                        LoadDocument(DocID);
                    }
                }
            }
            else
            {
                // Selecting a category or subcategory node clears the current ID and blanks the
                // viewer.
                txtDocID.Text = "";
                LoadDocument(Conversions.ToString(0));
            }
        }

        /// <summary>
        /// Opens the document manager for the driver and contract held on DriverEntry, in the
        /// driver category. When a document is shown, the viewer is blanked first and its ID is
        /// passed; otherwise 0 is passed as the document ID.
        /// </summary>
        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtDocID.Text, "", false) != 0)
            {
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (!(wbDoc.ReadyState == WebBrowserReadyState.Complete))
                {
                    Application.DoEvents();
                    Thread.Sleep(100);
                }

                wbDoc.Show();
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                // txtDocID only ever holds an ID read from the database, so the conversion to long
                // receives digits.
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(DriverEntry._ContractId, My.MyProject.Forms.MDI.DocCategoryID_Driver, Conversions.ToLong(txtDocID.Text), DriverEntry._DriverId, 0L);
            }
            else
            {
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(DriverEntry._ContractId, My.MyProject.Forms.MDI.DocCategoryID_Driver, 0L, DriverEntry._DriverId, 0L);
            }
        }
    }
}
