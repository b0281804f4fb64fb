/*
 * A Windows Forms user control that lists the documents attached to the current roadside
 * inspection as a three-level tree (category, subcategory, document) and shows the selected one in
 * an embedded browser. When the control loads, one query fills the tree. Selecting a document node
 * reads that document's stored bytes from a second database, writes them to a temp file and points
 * the browser at that file. The hidden txtDocID box holds the ID of the document on screen, and
 * the button passes it to the document manager form, or passes zero when the box is empty.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class RoadSideInspectionsDocuments : System.Windows.Forms.UserControl
    {
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Hidden; holds the ID of the document currently in the viewer, or empty when none is
        /// shown.
        /// </summary>
        internal TextBox txtDocID;
        internal TextBox txtFileType;
        internal GroupBox GroupBox2;
        internal WebBrowser wbDoc;
        internal Button btnToDriverDocs;
        internal GroupBox GroupBox1;
        internal TreeView tvDocs;

        public RoadSideInspectionsDocuments()
        {
            // The tree is filled on the control's Load event, not at construction. Because
            // LoadDocuments is public, it can also be called again to refill the tree.
            Load += RoadSideInspectionDocuments_Load;
            InitializeComponent();
        }

        [System.Diagnostics.DebuggerNonUserCode]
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

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            txtDocID = new TextBox();
            txtFileType = new TextBox();
            GroupBox2 = new GroupBox();
            wbDoc = new WebBrowser();
            btnToDriverDocs = new Button();
            GroupBox1 = new GroupBox();
            tvDocs = new TreeView();
            GroupBox2.SuspendLayout();
            GroupBox1.SuspendLayout();
            SuspendLayout();
            //
            // txtDocID
            //
            txtDocID.Location = new System.Drawing.Point(295, 11);
            txtDocID.Name = "txtDocID";
            txtDocID.Size = new System.Drawing.Size(68, 20);
            txtDocID.TabIndex = 409;
            txtDocID.Visible = false;
            //
            // txtFileType
            //
            txtFileType.Location = new System.Drawing.Point(369, 11);
            txtFileType.Name = "txtFileType";
            txtFileType.Size = new System.Drawing.Size(96, 20);
            txtFileType.TabIndex = 408;
            txtFileType.Visible = false;
            //
            // GroupBox2
            //
            GroupBox2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            GroupBox2.Controls.Add(wbDoc);
            GroupBox2.Location = new System.Drawing.Point(289, 37);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(661, 487);
            GroupBox2.TabIndex = 407;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Document Viewer";
            //
            // wbDoc
            //
            wbDoc.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            wbDoc.Location = new System.Drawing.Point(6, 19);
            wbDoc.MinimumSize = new System.Drawing.Size(20, 20);
            wbDoc.Name = "wbDoc";
            wbDoc.Size = new System.Drawing.Size(649, 462);
            wbDoc.TabIndex = 395;
            //
            // btnToDriverDocs
            //
            btnToDriverDocs.Location = new System.Drawing.Point(818, 4);
            btnToDriverDocs.Name = "btnToDriverDocs";
            btnToDriverDocs.Size = new System.Drawing.Size(132, 27);
            btnToDriverDocs.TabIndex = 406;
            btnToDriverDocs.Text = "To Document Manager";
            btnToDriverDocs.UseVisualStyleBackColor = true;
            btnToDriverDocs.Click += btnToDriverDocs_Click;
            //
            // GroupBox1
            //
            GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            GroupBox1.Controls.Add(tvDocs);
            GroupBox1.Location = new System.Drawing.Point(3, 3);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(280, 521);
            GroupBox1.TabIndex = 405;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Documents";
            //
            // tvDocs
            //
            tvDocs.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            tvDocs.Location = new System.Drawing.Point(6, 19);
            tvDocs.Name = "tvDocs";
            tvDocs.Size = new System.Drawing.Size(268, 496);
            tvDocs.TabIndex = 0;
            tvDocs.AfterSelect += tvDocs_AfterSelect;
            //
            // RoadSideInspectionsDocuments
            //
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(txtDocID);
            Controls.Add(txtFileType);
            Controls.Add(GroupBox2);
            Controls.Add(btnToDriverDocs);
            Controls.Add(GroupBox1);
            Name = "RoadSideInspectionsDocuments";
            Size = new System.Drawing.Size(975, 546);
            GroupBox2.ResumeLayout(false);
            GroupBox1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        private void RoadSideInspectionDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        /// <summary>
        /// Rebuilds the tree from rows ordered by category, subcategory and name, so each group's
        /// rows arrive together. A node is added only when a value differs from the previous row's,
        /// and categoryIndex and subCategoryIndex track the last nodes added. For example, the rows
        /// (A,"",d1), (A,"",d2), (A,S,d3), (B,S,d4) work like this: d1 adds A at 0 and "No
        /// Category" at 0, d2 adds only a document, d3 adds S at 1, and d4 adds B at 1 and resets
        /// the subcategory index so that S goes in at 0.
        /// </summary>
        public void LoadDocuments()
        {
            SqlCommand command = new SqlCommand();
            SqlDataReader reader;
            SqlConnection connection = new SqlConnection(Logic.Database.ConnectionString);
            string category = "";
            string previousCategory = "";
            string subCategory = "";
            string previousSubCategory = "";
            int categoryIndex = -1;
            short subCategoryIndex = -1;
            try
            {
                try
                {
                    connection.Open();
                    command.Connection = connection;
                    string sql = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                    sql += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                    sql += " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)";
                    sql += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";
                    command.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = RoadsideInspectionEntry._ContractId;
                    command.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = RoadsideInspectionEntry._RoadSideInspectionId;
                    command.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = GUI.My.MyProject.Forms.MDI.DocCategoryID_Roadside;
                    command.CommandText = sql;
                    reader = command.ExecuteReader();
                    tvDocs.Nodes.Clear();
                    while (reader.Read())
                    {
                        category = Conversions.ToString(reader["Category"]);
                        string subCategoryName = Conversions.ToString(reader["SubCategory"]);
                        // Documents with no subcategory are grouped under "No Category", and their
                        // subcategory node key comes from the ISNULL'd SubcategoryID of 0.
                        subCategory = subCategoryName != "" ? subCategoryName : "No Category";
                        if (category != previousCategory)
                        {
                            // Category nodes are keyed by CategoryID and show the category name.
                            tvDocs.Nodes.Add(Conversions.ToString(reader["CategoryID"]), category);
                            categoryIndex = checked(categoryIndex + 1);
                            subCategoryIndex = -1;
                        }
                        // A new category node starts with no children, so a subcategory node is
                        // added even when its name matches the previous row's.
                        if (subCategory != previousSubCategory | category != previousCategory)
                        {
                            tvDocs.Nodes[categoryIndex].Nodes.Add(Conversions.ToString(reader["SubCategoryID"]), subCategory);
                            subCategoryIndex = checked((short)(subCategoryIndex + 1));
                        }
                        string docName = Conversions.ToString(reader["DocName"]) + (Conversions.ToBoolean(reader["Deleted"]) ? " (DELETED)" : "");
                        // Document nodes are keyed by document ID; tvDocs_AfterSelect reads this
                        // key back from Node.Name.
                        tvDocs.Nodes[categoryIndex].Nodes[subCategoryIndex].Nodes.Add(Conversions.ToString(reader["ID"]), docName);
                        previousCategory = category;
                        previousSubCategory = subCategory;
                    }
                    reader.Close();
                    tvDocs.ExpandAll();
                }
                catch (Exception ex)
                {
                    // Errors are reported through HandleException. The outer finally closes the
                    // connection on both paths.
                    ControlExtensions.HandleException(this, "An Error Occurred while Loading Documents", ex);
                }
            }
            finally
            {
                connection.Close();
            }
        }

        /// <summary>
        /// Reads the document from the document manager database for "Roadside Inspection" and
        /// displays it. txtDocID is cleared first, so it stays empty unless a matching row is
        /// found.
        /// </summary>
        private void LoadDocument(string DocID)
        {
            SqlCommand command = new SqlCommand();
            SqlDataReader reader;
            SqlConnection connection = new SqlConnection(Conversions.ToString(Logic.Database.DocumentMannagerConnectionString("Roadside Inspection")));
            txtDocID.Text = "";
            try
            {
                try
                {
                    connection.Open();
                    Cursor.Current = Cursors.WaitCursor;
                    command.Connection = connection;
                    // Clears the previous document by loading a blank page, then waits until it
                    // completes. Application.DoEvents pumps messages every 100 ms, so other UI
                    // events can run during the wait.
                    wbDoc.Hide();
                    wbDoc.Navigate("about:blank");
                    while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                    {
                        Application.DoEvents();
                        Thread.Sleep(100);
                    }
                    wbDoc.Show();
                    // An empty ID skips the query and leaves the viewer blank. AfterSelect passes
                    // "0" for non-document nodes, and that value is still queried.
                    if (DocID != "")
                    {
                        command.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                        command.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
                        reader = command.ExecuteReader();
                        if (reader.Read())
                        {
                            txtDocID.Text = Conversions.ToString(reader["DocumentID"]);
                            // The temp file is named by document ID and file type, for example the
                            // temp folder plus "123.pdf". FileMode.Create overwrites any earlier
                            // copy with the same name.
                            string fileName = Path.GetTempPath() + Conversions.ToString(reader["DocumentID"]) + "." + Conversions.ToString(reader["FileType"]);
                            byte[] blob = (byte[])reader["DocBlob"];
                            MemoryStream memoryStream = new MemoryStream(blob);
                            FileStream fileStream = new FileStream(fileName, FileMode.Create, FileAccess.Write);
                            try
                            {
                                memoryStream.WriteTo(fileStream);
                            }
                            finally
                            {
                                fileStream.Close();
                                memoryStream.Close();
                            }
                            // The browser renders the temp file according to its extension.
                            wbDoc.Navigate(fileName);
                        }
                        reader.Close();
                    }
                    Cursor.Current = Cursors.Default;
                }
                catch (Exception ex)
                {
                    ControlExtensions.HandleException(this, "An Error Occurred while Loading the Document", ex);
                }
            }
            finally
            {
                connection.Close();
            }
        }

        /// <summary>
        /// Level 2 is a document node; level 0 is a category and level 1 is a subcategory. Any
        /// other selection clears the stored ID and the viewer.
        /// </summary>
        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            if (e.Node.Level == 2)
            {
                string docId = e.Node.Name;
                if (docId != "")
                {
                    LoadDocument(docId);
                }
            }
            else
            {
                txtDocID.Text = "";
                LoadDocument(Conversions.ToString(0));
            }
        }

        /// <summary>
        /// If a document is on screen, the viewer is blanked with the same wait loop before the
        /// document manager opens at that document's ID. Otherwise the manager opens with a
        /// document ID of 0.
        /// </summary>
        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            if (txtDocID.Text != "")
            {
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    Thread.Sleep(100);
                }
                wbDoc.Show();
                FormExtensions.ShowNormal(GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO);
                // The arguments are the contract ID, the roadside document category, the document
                // ID, the inspection ID and 0.
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(RoadsideInspectionEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Roadside, Conversions.ToLong(txtDocID.Text), RoadsideInspectionEntry._RoadSideInspectionId, 0L);
            }
            else
            {
                FormExtensions.ShowNormal(GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO);
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(RoadsideInspectionEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Roadside, 0L, RoadsideInspectionEntry._RoadSideInspectionId, 0L);
            }
        }
    }
}
