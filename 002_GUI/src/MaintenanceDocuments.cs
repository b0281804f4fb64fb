/*
 * Shows the maintenance documents of the current service item. LoadDocuments runs on Load, reads
 * the document list for the contract, item and MDI maintenance category, and builds a three-level
 * tree of category, subcategory and document nodes. Selecting a document node calls LoadDocument,
 * which reads the stored bytes from the document manager database, writes them to a temp file and
 * shows that file in the browser; txtDocID records the shown document's ID. The button opens the
 * document manager form with that ID, or with 0 when no document is shown.
 */
using GUI;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Threading;
using System.Windows.Forms;

namespace GUI
{
    [DesignerGenerated()]
    public partial class MaintenanceDocuments : UserControl
    {
        public MaintenanceDocuments()
        {
            // The handler is attached before InitializeComponent, so the tree is filled when the
            // control loads.
            Load += VehiclesDocuments_Load;
            InitializeComponent();
        }

        private void VehiclesDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        /// <summary>
        /// Tree building depends on the ORDER BY: rows sharing a category and subcategory must
        /// arrive together, since a new node is added whenever a value differs from the previous
        /// row's. Node keys are the category ID, subcategory ID and document ID.
        /// </summary>
        public void LoadDocuments()
        {
            string SQL;
            SqlCommand cmd = new SqlCommand();
            SqlDataReader DR;
            var conn = new SqlConnection(Logic.Database.ConnectionString);
            try
            {
                conn.Open();
                cmd.Connection = conn;
                SQL = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                SQL += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                SQL += " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)";
                SQL += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";
                cmd.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ServiceItemEntry._contractId;
                cmd.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ServiceItemEntry._serviceItemID;
                cmd.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = My.MyProject.Forms.MDI.DocCategoryID_Maintenance;
                cmd.CommandText = SQL;
                DR = cmd.ExecuteReader();
                // These hold the previous row's category and subcategory; intCategoryNumber starts
                // at -1 so the first row's category node gets index 0.
                string strCategoryCatch = "";
                string strSubCategoryCatch = "";
                int intCategoryNumber = -1;

                string CurCategory = "";
                string CurSubcategory = "";
                int PrevIndex = -1;
                tvDocs.Nodes.Clear();
                while (DR.Read())
                {
                    CurCategory = Conversions.ToString(DR["Category"]);
                    // A document without a subcategory comes back as '' from ISNULL and is grouped
                    // under "No Category".
                    CurSubcategory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(DR["SubCategory"], "", false), DR["SubCategory"], "No Category"));
                    if (Operators.CompareString(CurCategory, strCategoryCatch, false) != 0)
                    {
                        tvDocs.Nodes.Add(Conversions.ToString(DR["CategoryID"]), CurCategory);
                        intCategoryNumber = checked(intCategoryNumber + 1);
                        // Resetting to -1 makes the first subcategory under a new category index
                        // 0.
                        PrevIndex = -1;
                    }

                    // A change of category also forces a new subcategory node. For example, rows
                    // (A,X,d1), (A,X,d2), (A,Y,d3), (B,X,d4) give A with X{d1,d2} and Y{d3}, then
                    // B with its own X{d4}.
                    if (Operators.CompareString(CurSubcategory, strSubCategoryCatch, false) != 0 | Operators.CompareString(CurCategory, strCategoryCatch, false) != 0)
                    {
                        var mynode = tvDocs.Nodes[intCategoryNumber];
                        mynode.Nodes.Add(Conversions.ToString(DR["SubCategoryID"]), CurSubcategory);
                        PrevIndex = checked((short)(PrevIndex + 1));
                    }

                    var x1Node = tvDocs.Nodes[intCategoryNumber];
                    var y1Node = x1Node.Nodes[(int)PrevIndex];
                    // The node's Name is the document ID, which tvDocs_AfterSelect reads back to
                    // load it.
                    y1Node.Nodes.Add(Conversions.ToString(DR["ID"]), Conversions.ToString(Operators.ConcatenateObject(DR["DocName"], Interaction.IIf(Conversions.ToBoolean(DR["Deleted"]), " (DELETED)", ""))));
                    strCategoryCatch = CurCategory;
                    strSubCategoryCatch = CurSubcategory;
                }

                DR.Close();
                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading Documents", ex);
            }
            finally
            {
                conn.Close();
            }
        }

        /// <summary>
        /// Uses the document manager connection string, not the one LoadDocuments uses. txtDocID is
        /// cleared first, so it stays empty unless a row is found and read.
        /// </summary>
        private void LoadDocument(string DocID)
        {
            SqlCommand cmd = new SqlCommand();
            SqlDataReader DR;
            var Conn = new SqlConnection(Conversions.ToString(Logic.Database.DocumentMannagerConnectionString("Maintenance")));
            txtDocID.Text = "";
            try
            {
                Conn.Open();
                Cursor.Current = Cursors.WaitCursor;
                cmd.Connection = Conn;
                // Blanks the viewer and pumps messages every 100 ms until the blank page is
                // complete, so the previous document is gone before a new one is shown.
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    Thread.Sleep(100);
                }

                wbDoc.Show();

                // An empty ID skips the query and leaves the viewer blank.
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    cmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    cmd.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
                    DR = cmd.ExecuteReader();
                    if (DR.Read())
                    {
                        txtDocID.Text = Conversions.ToString(DR["DocumentID"]);
                        // The file is named by document ID with FileType as extension, e.g. ID 125
                        // and type "pdf" give "<temp path>125.pdf"; loading the same document
                        // again overwrites that file.
                        string TempFile = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Path.GetTempPath(), DR["DocumentID"]), "."), DR["FileType"]));
                        byte[] byteArray = (byte[])DR["DocBlob"];
                        var memStream = new MemoryStream(byteArray);
                        var ADoc = new FileStream(TempFile, FileMode.Create, FileAccess.Write);
                        try
                        {
                            memStream.WriteTo(ADoc);
                        }
                        finally
                        {
                            ADoc.Close();
                            memStream.Close();
                        }
                        // Navigation happens only after the file stream is closed, so the browser
                        // opens the fully written file.
                        wbDoc.Navigate(TempFile);
                    }

                    DR.Close();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading the Document", ex);
            }
            finally
            {
                Conn.Close();
            }
        }

        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Level 2 nodes are documents; levels 0 and 1 are categories and subcategories.
            if (e.Node.Level == 2)
            {
                string CurDocID;
                CurDocID = e.Node.Name;
                if (Operators.CompareString(CurDocID, "", false) != 0)
                    LoadDocument(CurDocID);
            }
            else
            {
                txtDocID.Text = "";
                // Any category or subcategory node clears the viewer by loading ID "0" and leaves
                // txtDocID empty.
                LoadDocument(Conversions.ToString(0));
            }
        }

        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            // txtDocID is non-empty only while a loaded document is shown, so its ID is passed on;
            // otherwise 0 is passed.
            if (Operators.CompareString(txtDocID.Text, "", false) != 0)
            {
                // Blanks the viewer the same way as LoadDocument before the document manager is
                // opened.
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    Thread.Sleep(100);
                }

                wbDoc.Show();
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                // ExternalLoad gets the contract ID, maintenance category, document ID, service
                // item ID and 0.
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(ServiceItemEntry._contractId, My.MyProject.Forms.MDI.DocCategoryID_Maintenance, Conversions.ToLong(txtDocID.Text), ServiceItemEntry._serviceItemID, 0L);
            }
            else
            {
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(ServiceItemEntry._contractId, My.MyProject.Forms.MDI.DocCategoryID_Maintenance, 0L, ServiceItemEntry._serviceItemID, 0L);
            }
        }
    }
}
