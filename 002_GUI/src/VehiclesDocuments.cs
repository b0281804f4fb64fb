/*
 * A WinForms user control lists the current vehicle's documents in a three-level tree of category,
 * subcategory and document, and shows the selected document in an embedded browser. When the
 * control loads, it queries the main database, filtered by contract, vehicle and the vehicle
 * document category. Selecting a document node fetches that document's bytes from a separate
 * document-manager database, writes them to a temp file and points the browser at it. The hidden
 * txtDocID box holds the ID of the document currently shown, and the button hands that ID (or 0)
 * to the document manager form. Both paths first blank the browser and wait for that blank page to
 * finish loading.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.SqlClient;
using System.Data;
using System.IO;
using Logic;

namespace GUI
{
    [DesignerGenerated()]
    public class VehiclesDocuments : UserControl
    {

        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                // The base dispose sits in finally so it still runs if disposing the component
                // container throws.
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
            this.GroupBox2.Anchor = (System.Windows.Forms.AnchorStyles) (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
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
            this.wbDoc.Anchor = (System.Windows.Forms.AnchorStyles) (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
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
            this.GroupBox1.Anchor = (System.Windows.Forms.AnchorStyles) (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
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
            this.tvDocs.Anchor = (System.Windows.Forms.AnchorStyles) (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.tvDocs.Location = new System.Drawing.Point(6, 19);
            this.tvDocs.Name = "tvDocs";
            this.tvDocs.Size = new System.Drawing.Size(268, 496);
            this.tvDocs.TabIndex = 0;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.txtDocID);
            this.Controls.Add(this.txtFileType);
            this.Controls.Add(this.GroupBox2);
            this.Controls.Add(this.btnToDriverDocs);
            this.Controls.Add(this.GroupBox1);
            this.Name = "VehiclesDocuments";
            this.Size = new System.Drawing.Size(975, 546);
            this.GroupBox2.ResumeLayout(false);
            this.GroupBox1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// Hidden box that LoadDocument fills with the shown document's ID and empties before each
        /// lookup; btnToDriverDocs_Click reads it to decide which document to open.
        /// </summary>
        internal virtual TextBox txtDocID { get; set; }

        internal virtual TextBox txtFileType { get; set; }

        internal virtual GroupBox GroupBox2 { get; set; }

        internal virtual WebBrowser wbDoc { get; set; }

        /// <summary>
        /// The setter removes the Click handler from the previous button and adds it to the new
        /// one, so the handler follows whichever button is assigned, including the one
        /// InitializeComponent creates.
        /// </summary>
        internal virtual Button btnToDriverDocs
        {
            get
            {
                return withEventsField_btnToDriverDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (withEventsField_btnToDriverDocs != null)
                {
                    withEventsField_btnToDriverDocs.Click -= btnToDriverDocs_Click;
                }

                withEventsField_btnToDriverDocs = value;
                if (withEventsField_btnToDriverDocs != null)
                {
                    withEventsField_btnToDriverDocs.Click += btnToDriverDocs_Click;
                }
            }
        }

        private Button withEventsField_btnToDriverDocs;
        internal virtual GroupBox GroupBox1 { get; set; }

        /// <summary>
        /// Same pattern as btnToDriverDocs: assigning a tree moves the AfterSelect handler onto it.
        /// </summary>
        internal virtual TreeView tvDocs
        {
            get
            {
                return withEventsField_tvDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (withEventsField_tvDocs != null)
                {
                    withEventsField_tvDocs.AfterSelect -= tvDocs_AfterSelect;
                }

                withEventsField_tvDocs = value;
                if (withEventsField_tvDocs != null)
                {
                    withEventsField_tvDocs.AfterSelect += tvDocs_AfterSelect;
                }
            }
        }

        private TreeView withEventsField_tvDocs;

        public VehiclesDocuments()
        {
            // The Load handler is attached here, while the tree and button handlers are attached
            // by their property setters during InitializeComponent.
            Load += VehiclesDocuments_Load;
            InitializeComponent();
        }

        private void VehiclesDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        /// <summary>
        /// Load Documents Related to the current Vehicle
        /// </summary>
        /// <remarks></remarks>
        public void LoadDocuments()
        {
            var cmd = new SqlCommand();
            SqlDataReader loReader;
            string Category = "";
            string PrevCategory = "";
            string SubCategory = "";
            string PrevSubcategory = "";
            // Both counters index the last category node and the last subcategory node within it;
            // they start at -1 so the first increment yields index 0.
            var pNodeCount = -1;
            short pSubNodeCount = -1;
            // The connection is closed in finally whether or not the query succeeds.
            var conn = new SqlConnection(Database.ConnectionString);
            try
            {
                conn.Open();
                cmd.Connection = conn;
                string strsql;

                // Get the Categories Detail
                strsql = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                strsql += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                strsql += " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)";
                // The loop only compares each row with the previous one, so this ordering is what
                // keeps each category and subcategory contiguous; unordered rows would produce
                // duplicate category and subcategory nodes.
                strsql += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";
                cmd.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = VehicleEntry._ContractId;
                cmd.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = VehicleEntry._VehicleId;
                // The category filter comes from the MDI form, so only documents filed under the
                // vehicle category are listed.
                cmd.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = My.MyProject.Forms.MDI.DocCategoryID_Vehicle;
                cmd.CommandText = strsql;
                loReader = cmd.ExecuteReader();
                // Clearing before reading makes a repeat call replace the tree instead of
                // appending to it.
                tvDocs.Nodes.Clear();
                while (loReader.Read())
                {
                    Category = Conversions.ToString(loReader["Category"]);
                    // The query turns a missing subcategory into '', which is shown here as "No
                    // Category".
                    SubCategory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(loReader["SubCategory"], "", false), loReader["SubCategory"], "No Category"));

                    // Establish column  if Category changes:  create Category Node with Catname(key)
                    if (Operators.CompareString(Category, PrevCategory, false) != 0)
                    {
                        // The category node's key is the CategoryID. Resetting the subcategory
                        // counter means the next subcategory added becomes index 0 under this new
                        // node.
                        tvDocs.Nodes.Add(Conversions.ToString(loReader["CategoryID"]), Category);
                        pNodeCount = pNodeCount + 1;
                        pSubNodeCount = -1;
                    }

                    // If category or Sub category change for a record create a SubCategory Node
                    if (Operators.CompareString(SubCategory, PrevSubcategory, false) != 0 | Operators.CompareString(Category, PrevCategory, false) != 0)
                    {
                        // The subcategory node's key is the SubcategoryID, which the query gives
                        // as 0 when there is none.
                        tvDocs.Nodes[pNodeCount].Nodes.Add(Conversions.ToString(loReader["SubCategoryID"]), SubCategory);
                        pSubNodeCount = (short)(pSubNodeCount + 1);
                    }

                    // Add to subcategory node with DocID
                    TreeNode TreeNode = tvDocs.Nodes[pNodeCount];
                    TreeNode subTreeNode = TreeNode.Nodes[pSubNodeCount];
                    // The leaf's key, and so its Name, is the document ID; tvDocs_AfterSelect
                    // reads that Name to load the document.
                    subTreeNode.Nodes.Add(Conversions.ToString(loReader["ID"]), Conversions.ToString(Operators.ConcatenateObject(loReader["DocName"], Interaction.IIf(Conversions.ToBoolean(loReader["Deleted"]), " (DELETED)", ""))));
                    PrevCategory = Category;
                    PrevSubcategory = SubCategory;
                }

                loReader.Close();
                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            {
                // Errors are passed to HandleException, and the tree keeps whatever nodes were
                // added before the failure.
                ControlExtensions.HandleException(this, "An Error Occurred while Loading Documents", ex);
            }
            finally
            {
                conn.Close();
            }
        }

        /// <summary>
        /// Load Documents on Tree View Select Event
        /// </summary>
        /// <param name="DocID"></param>
        /// <remarks></remarks>
        private void LoadDocument(string DocID)
        {
            var cmd = new SqlCommand();
            SqlDataReader loReader;
            SqlConnection conn = null;
            // Clearing the ID first means a failed or empty lookup leaves no stale ID for the
            // document manager button.
            txtDocID.Text = "";
            try
            {
                // Document bytes live in the document-manager database, reached through its
                // "Vehicle" connection string rather than the one LoadDocuments uses.
                conn = new SqlConnection(Conversions.ToString(Database.DocumentMannagerConnectionString("Vehicle")));
                conn.Open();
                Cursor.Current = Cursors.WaitCursor;
                cmd.Connection = conn;
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                // This loop polls every 100 ms and pumps UI messages until the blank page reports
                // Complete, because the browser only progresses while messages are processed on
                // this thread.
                while (!(wbDoc.ReadyState == WebBrowserReadyState.Complete))
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }

                wbDoc.Show();
                string strtmpfilelocation;
                // An empty ID skips the query and leaves the viewer blank. Non-document nodes pass
                // "0", which does run the query, with ID 0.
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    cmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    // DocID is a string given to a BigInt parameter; it is converted when the
                    // command runs, and a non-numeric value throws into the catch below.
                    cmd.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
                    loReader = cmd.ExecuteReader();
                    if (loReader.Read())
                    {
                        txtDocID.Text = Conversions.ToString(loReader["DocumentID"]);
                        // The temp file is named from the ID and file type, e.g. DocumentID 42 and
                        // FileType "pdf" give <temp path>42.pdf. FileMode.Create overwrites the
                        // file if that document was opened before.
                        strtmpfilelocation = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Path.GetTempPath(), loReader["DocumentID"]), "."), loReader["FileType"]));
                        // The blob column is cast straight to a byte array, so a row without data
                        // raises an exception that the catch handles.
                        var tmpFileData = (byte[])loReader["DocBlob"];
                        var MS = new MemoryStream(tmpFileData);
                        var FS = new FileStream(strtmpfilelocation, FileMode.Create, FileAccess.Write);
                        MS.WriteTo(FS);
                        FS.Close();
                        MS.Close();
                        wbDoc.Navigate(strtmpfilelocation);
                    }

                    // If no row matches, the viewer stays on the blank page and txtDocID stays
                    // empty.
                    loReader.Close();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                ControlExtensions.HandleException(this, "An Error Occurred while Loading the Document", ex);
            }
            finally
            {
                if (conn != null)
                    conn.Close();
            }
        }

        /// <summary>
        /// Tree View Node Select Event to open a document
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        /// <remarks></remarks>
        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Level 0 is a category, level 1 a subcategory and level 2 a document leaf, following
            // the order LoadDocuments builds them.
            if (e.Node.Level == 2) // open document if it is on the third node
            {
                string Docid = e.Node.Name;
                if (Operators.CompareString(Docid, "", false) != 0)
                    LoadDocument(Docid);
            }
            else
            {
                // Selecting a category or subcategory clears the stored ID and calls LoadDocument
                // with "0", which blanks the viewer.
                txtDocID.Text = "";
                LoadDocument(Conversions.ToString(0));
            }
        }

        /// <summary>
        /// Navigate to Document Manager to upload new document
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        /// <remarks></remarks>
        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            // When a document is shown, the viewer is blanked before the document manager opens on
            // that document's ID.
            if (Operators.CompareString(txtDocID.Text, "", false) != 0)
            {
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (!(wbDoc.ReadyState == WebBrowserReadyState.Complete))
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }

                wbDoc.Show();
                FormExtensions.ShowNormal(My.MyProject.Forms.DocumentManagerMain_OBDAVIO);
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(VehicleEntry._ContractId, My.MyProject.Forms.MDI.DocCategoryID_Vehicle, Conversions.ToLong(txtDocID.Text), VehicleEntry._VehicleId, 0L);
            }
            else
            {
                // With no document shown, the manager opens with 0 as the document ID but with the
                // same contract, category and vehicle.
                FormExtensions.ShowNormal(My.MyProject.Forms.DocumentManagerMain_OBDAVIO);
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(VehicleEntry._ContractId, My.MyProject.Forms.MDI.DocCategoryID_Vehicle, 0L, VehicleEntry._VehicleId, 0L);
            }
        }
    }
}
