/*
 * A user control that shows the documents attached to one drug-and-alcohol test as a three-level
 * tree (category, subcategory, document) beside an embedded browser that displays the selected
 * file. When the control loads, LoadDocuments fills the tree using the contract and test IDs held
 * in static fields of DrugAndAlcoholTestEntry_OBDAVIO. Selecting a document node calls
 * LoadDocument, which writes the stored bytes to a temp file and points the browser at it. The
 * hidden txtDocID box carries the shown document's ID to the button handler. That handler opens
 * the document manager form on that document, or on none when the box is empty.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using GUI;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [DesignerGenerated]
    public class DrugAndAlcoholDocuments : UserControl
    {
        private System.ComponentModel.IContainer components;

        private TextBox _txtDocID;
        private TextBox _txtFileType;
        private GroupBox _GroupBox2;
        private WebBrowser _wbDoc;
        private Button _btnToDriverDocs;
        private GroupBox _GroupBox1;
        private TreeView _tvDocs;

        public DrugAndAlcoholDocuments()
        {
            // The Load handler is attached before the child controls exist, but it only runs once
            // the control is shown, after InitializeComponent has created them.
            Load += DriverDocuments_Load;
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // The non-short-circuit & still evaluates both sides, but the null test keeps
                // Dispose from being called on a null container.
                if (disposing & components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.txtDocID = new System.Windows.Forms.TextBox();
            this.txtFileType = new System.Windows.Forms.TextBox();
            this.GroupBox2 = new System.Windows.Forms.GroupBox();
            this.wbDoc = new System.Windows.Forms.WebBrowser();
            this.btnToDriverDocs = new System.Windows.Forms.Button();
            this.GroupBox1 = new System.Windows.Forms.GroupBox();
            this.tvDocs = new System.Windows.Forms.TreeView();
            this.GroupBox2.SuspendLayout();
            this.GroupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // txtDocID
            // 
            this.txtDocID.Location = new System.Drawing.Point(295, 11);
            this.txtDocID.Name = "txtDocID";
            this.txtDocID.Size = new System.Drawing.Size(68, 20);
            this.txtDocID.TabIndex = 409;
            this.txtDocID.Visible = false;
            // 
            // txtFileType
            // 
            this.txtFileType.Location = new System.Drawing.Point(369, 11);
            this.txtFileType.Name = "txtFileType";
            this.txtFileType.Size = new System.Drawing.Size(96, 20);
            this.txtFileType.TabIndex = 408;
            this.txtFileType.Visible = false;
            // 
            // GroupBox2
            // 
            this.GroupBox2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.GroupBox2.Controls.Add(this.wbDoc);
            this.GroupBox2.Location = new System.Drawing.Point(289, 37);
            this.GroupBox2.Name = "GroupBox2";
            this.GroupBox2.Size = new System.Drawing.Size(661, 487);
            this.GroupBox2.TabIndex = 407;
            this.GroupBox2.TabStop = false;
            this.GroupBox2.Text = "Document Viewer";
            // 
            // wbDoc
            // 
            this.wbDoc.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.wbDoc.Location = new System.Drawing.Point(6, 19);
            this.wbDoc.MinimumSize = new System.Drawing.Size(20, 20);
            this.wbDoc.Name = "wbDoc";
            this.wbDoc.Size = new System.Drawing.Size(649, 462);
            this.wbDoc.TabIndex = 395;
            // 
            // btnToDriverDocs
            // 
            this.btnToDriverDocs.Location = new System.Drawing.Point(818, 4);
            this.btnToDriverDocs.Name = "btnToDriverDocs";
            this.btnToDriverDocs.Size = new System.Drawing.Size(132, 27);
            this.btnToDriverDocs.TabIndex = 406;
            this.btnToDriverDocs.Text = "To Document Manager";
            this.btnToDriverDocs.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            this.GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            this.GroupBox1.Controls.Add(this.tvDocs);
            this.GroupBox1.Location = new System.Drawing.Point(3, 3);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new System.Drawing.Size(280, 521);
            this.GroupBox1.TabIndex = 405;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "Documents";
            // 
            // tvDocs
            // 
            this.tvDocs.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.tvDocs.Location = new System.Drawing.Point(6, 19);
            this.tvDocs.Name = "tvDocs";
            this.tvDocs.Size = new System.Drawing.Size(268, 496);
            this.tvDocs.TabIndex = 0;
            // 
            // DrugAndAlcoholDocuments
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.txtDocID);
            this.Controls.Add(this.txtFileType);
            this.Controls.Add(this.GroupBox2);
            this.Controls.Add(this.btnToDriverDocs);
            this.Controls.Add(this.GroupBox1);
            this.Name = "DrugAndAlcoholDocuments";
            this.Size = new System.Drawing.Size(975, 546);
            this.GroupBox2.ResumeLayout(false);
            this.GroupBox1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal virtual TextBox txtDocID
        {
            get { return _txtDocID; }
            set { _txtDocID = value; }
        }
        internal virtual TextBox txtFileType
        {
            get { return _txtFileType; }
            set { _txtFileType = value; }
        }
        internal virtual GroupBox GroupBox2
        {
            get { return _GroupBox2; }
            set { _GroupBox2 = value; }
        }
        internal virtual WebBrowser wbDoc
        {
            get { return _wbDoc; }
            set { _wbDoc = value; }
        }
        /// <summary>
        /// Assigning the button detaches the click handler from the previous instance and attaches
        /// it to the new one. Delegates built from the same instance method compare equal, so the
        /// -= removes the earlier subscription.
        /// </summary>
        internal virtual Button btnToDriverDocs
        {
            get { return _btnToDriverDocs; }
            set
            {
                EventHandler val = new EventHandler(btnToDriverDocs_Click);
                if (_btnToDriverDocs != null)
                {
                    _btnToDriverDocs.Click -= val;
                }

                _btnToDriverDocs = value;
                if (_btnToDriverDocs != null)
                {
                    _btnToDriverDocs.Click += val;
                }
            }
        }
        internal virtual GroupBox GroupBox1
        {
            get { return _GroupBox1; }
            set { _GroupBox1 = value; }
        }
        /// <summary>
        /// Follows the same rewiring pattern as btnToDriverDocs, so AfterSelect stays bound to
        /// whichever TreeView instance is assigned.
        /// </summary>
        internal virtual TreeView tvDocs
        {
            get { return _tvDocs; }
            set
            {
                TreeViewEventHandler val = new TreeViewEventHandler(tvDocs_AfterSelect);
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect -= val;
                }

                _tvDocs = value;
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect += val;
                }
            }
        }

        private void DriverDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        /// <summary>
        /// Runs one query and builds the tree in a single pass over the sorted rows. intCategory
        /// and intSub hold the index of the most recently added category node and subcategory node,
        /// so each document lands under the last pair added.
        /// </summary>
        public void LoadDocuments()
        {
            string strSQL;
            SqlCommand cmd = new SqlCommand();
            SqlDataReader rData;
            var connection = new SqlConnection(Logic.Database.ConnectionString);

            string strCatagory = "";
            string strLastCatagory = "";
            string strSubCatagory = "";
            string strLastSubCatagory = "";
            int intCategory = -1;
            short intSub = -1;

            try
            {
                connection.Open();
                cmd.Connection = connection;

                // Deleted and a missing subcategory are coalesced in SQL. An empty SubCategory
                // string becomes the "No Category" bucket, and a missing SubcategoryID becomes 0,
                // which serves as that node's key.
                strSQL = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                strSQL = strSQL + " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                strSQL = strSQL + " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)";
                // The ORDER BY keeps rows of one category and one subcategory next to each other.
                // The single-pass grouping below depends on that, because it only compares each
                // row with the previous one.
                strSQL = strSQL + " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";

                cmd.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = DrugAndAlcoholTestEntry_OBDAVIO._ContractId;
                cmd.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = DrugAndAlcoholTestEntry_OBDAVIO._DrugAlcoholTestId;
                cmd.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = GUI.My.MyProject.Forms.MDI.DocCategoryID_DrugAndAlcohol;


                cmd.CommandText = strSQL;
                rData = cmd.ExecuteReader();

                // Any earlier tree is cleared, so calling this again rebuilds the tree rather than
                // appending to it.
                tvDocs.Nodes.Clear();
                while (rData.Read())
                {
                    strCatagory = Conversions.ToString(rData["Category"]);
                    // Rows with an empty subcategory name are grouped under the label "No
                    // Category".
                    strSubCatagory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(rData["SubCategory"], "", false), RuntimeHelpers.GetObjectValue(rData["SubCategory"]), "No Category"));

                    if (Operators.CompareString(strCatagory, strLastCatagory, false) != 0)
                    {
                        // Category nodes are keyed by CategoryID and appended in order, so
                        // intCategory always matches the index of the node just added. Resetting
                        // intSub to -1 makes the first subcategory under the new category take
                        // index 0.
                        tvDocs.Nodes.Add(Conversions.ToString(rData["CategoryID"]), strCatagory);
                        intCategory = checked(intCategory + 1);
                        intSub = -1;
                    }

                    // A new category forces a new subcategory node even when the name matches the
                    // previous row. Example: rows (A,"X",d1), (B,"X",d2). Row two raises
                    // intCategory to 1, resets intSub to -1, adds "X" under B and sets intSub to
                    // 0. Without the second comparison, intSub would stay -1 and the lookup below
                    // would fail.
                    if (Operators.CompareString(strSubCatagory, strLastSubCatagory, false) != 0 | Operators.CompareString(strCatagory, strLastCatagory, false) != 0)
                    {
                        TreeNode treeNode1 = tvDocs.Nodes[intCategory];
                        treeNode1.Nodes.Add(Conversions.ToString(rData["SubCategoryID"]), strSubCatagory);
                        intSub = checked((short)(intSub + 1));
                    }

                    var treeNode = tvDocs.Nodes[intCategory];
                    var treeNodePath = treeNode.Nodes[intSub];

                    // Document nodes sit at tree level 2 and use the document ID as their key,
                    // which tvDocs_AfterSelect reads back through Node.Name.
                    treeNodePath.Nodes.Add(
                        Conversions.ToString(rData["ID"]), 
                        Conversions.ToString(Operators.ConcatenateObject(rData["DocName"],
                                                                         Interaction.IIf(Conversions.ToBoolean(rData["Deleted"]), " (DELETED)", ""))));
                    strLastCatagory = strCatagory;
                    strLastSubCatagory = strSubCatagory;

                }
                rData.Close();

                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            {
                var projectError = ex;
                string message = "An Error Occurred while Loading Documents";
                var ex2 = projectError;
                // Errors from the connection, the query or building the tree are reported through
                // HandleException. The tree may then be partly filled, and the finally block still
                // closes the connection.
                ControlExtensions.HandleException(this, message, ex2);
            }
            finally
            {
                connection.Close();
            }
        }

        /// <summary>
        /// Reads from a separate document-manager connection string chosen by the "Drug And
        /// Alcohol" name. It matches DocID against DocumentID in the Documents table. txtDocID is
        /// cleared first, so it only holds an ID after a row has actually been found.
        /// </summary>
        private void LoadDocument(string DocID)
        {
            SqlCommand cmd = new SqlCommand();
            SqlDataReader rData;
            var connection = new SqlConnection(Conversions.ToString(Logic.Database.DocumentMannagerConnectionString("Drug And Alcohol")));
            txtDocID.Text = "";
            try
            {
                connection.Open();
                Cursor.Current = Cursors.WaitCursor;
                cmd.Connection = connection;

                wbDoc.Hide();
                // The browser is switched to a blank page, and the loop waits until that
                // navigation has finished before any file is written or opened. DoEvents keeps the
                // message loop running during the 100 ms sleeps.
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }
                wbDoc.Show();

                // An empty DocID leaves the viewer blank. The "0" passed for non-document nodes is
                // not empty, so it still runs the query. The viewer stays blank unless a row has
                // that ID.
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    cmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    cmd.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
                    rData = cmd.ExecuteReader();

                    if (rData.Read())
                    {
                        txtDocID.Text = Conversions.ToString(rData["DocumentID"]);
                        // The temp file is named from the ID and file type, for example ID 42 with
                        // FileType "pdf" gives <temp folder>\42.pdf. FileMode.Create overwrites an
                        // earlier copy with the same name.
                        string strFile = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Path.GetTempPath(), rData["DocumentID"]), "."), rData["FileType"]));

                        byte[] Template = (byte[])rData["DocBlob"];
                        MemoryStream target = new MemoryStream(Template);

                        FileStream FILE = new FileStream(strFile, FileMode.Create, FileAccess.Write);
                        try
                        {
                            target.WriteTo(FILE);
                        }
                        finally
                        {
                            FILE.Close();
                            target.Close();
                        }

                        // The browser is pointed at the local file, so how the file is shown
                        // depends on the file type and what the browser can render.
                        wbDoc.Navigate(strFile);

                    }
                    rData.Close();
                }
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                var projectError = ex;
                string message = "An Error Occurred while Loading the Document";
                var ex2 = projectError;
                ControlExtensions.HandleException(this, message, ex2);
            }
            finally
            {
                connection.Close();
                
            }
        }

        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Level 0 is a category and level 1 a subcategory. Only level-2 nodes carry a document
            // ID as their key.
            if (e.Node.Level == 2)
            {
                string strDocID = e.Node.Name;
                if (Operators.CompareString(strDocID, "", false) != 0)
                    LoadDocument(strDocID);
            }
            else
            {
                // Choosing a category or subcategory clears the current document, so the button
                // then opens the manager without a document selected.
                txtDocID.Text = "";
                LoadDocument(Conversions.ToString(0));
            }
        }

        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            // A non-empty txtDocID means a document is currently shown. The viewer is blanked
            // first, using the same wait loop as LoadDocument, before the manager is opened on
            // that document ID.
            if (Operators.CompareString(txtDocID.Text, "", false) != 0)
            {
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }
                wbDoc.Show();

                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(DrugAndAlcoholTestEntry_OBDAVIO._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_DrugAndAlcohol, Conversions.ToLong(txtDocID.Text), DrugAndAlcoholTestEntry_OBDAVIO._DrugAlcoholTestId, 0L);
            }
            else
            {
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                // With no document shown, 0 is passed in place of a document ID. The contract,
                // category and test IDs are still supplied.
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(DrugAndAlcoholTestEntry_OBDAVIO._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_DrugAndAlcohol, 0L, DrugAndAlcoholTestEntry_OBDAVIO._DrugAlcoholTestId, 0L);
            }
        }
    }
}
