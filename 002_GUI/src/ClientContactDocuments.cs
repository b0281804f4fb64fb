/*
 * Fills a tree with this client contact's documents, grouped by category and subcategory, and
 * shows the chosen document in an embedded browser. On load, LoadDocuments runs one query and
 * builds the tree in a single pass. Selecting a document node calls LoadDocument, which fetches
 * the file from a second database, writes it to the temp folder and opens it in the browser.
 * LoadDocument also sets the hidden txtDocID box, which the button handler reads to open the
 * document manager at that document.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    public partial class ClientContactDocuments : UserControl
    {

        /// <summary>
        /// Wired to Load in the constructor, so the tree is filled once when the control first
        /// loads.
        /// </summary>
        private void DriverDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        /// <summary>
        /// Can also be called from outside to rebuild the tree.
        /// </summary>
        public void LoadDocuments()
        {
            string sql;
            var SqlCmd = new System.Data.SqlClient.SqlCommand();
            System.Data.SqlClient.SqlDataReader SqlRdr;
            var dbConn = new System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString);

            // Each row is compared with the previous row's category and subcategory to decide when
            // new parent nodes are needed.
            string CurrCategory = "";
            string CurrSubCategory = "";

            string PrevCategory = "";
            string PrevSubCategory = "";

            // Indexes of the latest category node and of its latest subcategory node. Both start
            // at -1 so the first row's increments yield 0.
            int CurrNode = -1;
            short CurrSubNode = -1;

            try
            {
                dbConn.Open();
                SqlCmd.Connection = dbConn;

                sql = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                sql += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                sql += " WHERE DocumentsNew.ContractID=@ContractID AND ItemID=@ItemID AND DocumentsNew.CategoryID=@CategoryID And (ISNULL(Deleted,0) = 0)";
                // The ORDER BY keeps rows of one category, and of one subcategory within it, next
                // to each other. The single-pass grouping below depends on this.
                sql += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";

                SqlCmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ClientContactEntry._ContractId;
                SqlCmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ClientContactEntry._ContactId;
                SqlCmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = GUI.My.MyProject.Forms.MDI.DocCategoryID_ClientContact;
                SqlCmd.CommandText = sql;
                SqlRdr = SqlCmd.ExecuteReader();

                // Cleared only after the query succeeds, so a failed query leaves the old tree in
                // place.
                tvDocs.Nodes.Clear();
                while (SqlRdr.Read())
                {
                    CurrCategory = Conversions.ToString(SqlRdr["Category"]);
                    // A document with no subcategory gets the ISNULL result '' and is grouped
                    // under "No Category".
                    CurrSubCategory = Conversions.ToString(Operators.ConditionalCompareObjectNotEqual(SqlRdr["SubCategory"], "", false) ? SqlRdr["SubCategory"] : "No Category");
                    // A new category resets CurrSubNode, so its first subcategory becomes child 0.
                    if (Operators.CompareString(CurrCategory, PrevCategory, false) != 0)
                    {
                        tvDocs.Nodes.Add(key: Conversions.ToString(SqlRdr["CategoryID"]), text: CurrCategory);
                        CurrNode = checked(CurrNode + 1);
                        CurrSubNode = -1;
                    }
                    // A subcategory node is also added when only the category changed. For rows
                    // (A,""), (A,"X"), (B,"") the tree gets A with children "No Category" and "X",
                    // then B with its own "No Category".
                    if (Operators.CompareString(CurrSubCategory, PrevSubCategory, false) != 0 | Operators.CompareString(CurrCategory, PrevCategory, false) != 0)
                    {
                        // The node key is the subcategory ID, which is 0 for "No Category".
                        tvDocs.Nodes[CurrNode].Nodes.Add(key: Conversions.ToString(SqlRdr["SubcategoryID"]), text: CurrSubCategory);
                        CurrSubNode = checked((short)(CurrSubNode + 1));
                    }
                    // Document nodes sit at level 2, and their key (Name) is the document ID that
                    // tvDocs_AfterSelect passes to LoadDocument.
                    tvDocs.Nodes[CurrNode].Nodes[CurrSubNode].Nodes.Add(key: Conversions.ToString(SqlRdr["ID"]), text: Conversions.ToString(Operators.ConcatenateObject(SqlRdr["DocName"], Conversions.ToBoolean(SqlRdr["Deleted"]) ? " (DELETED)" : "")));
                    PrevCategory = CurrCategory;
                    PrevSubCategory = CurrSubCategory;
                }

                SqlRdr.Close();
                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading Documents", ex);
            }
            finally
            {
                dbConn.Close();
            }
        }

        /// <summary>
        /// Reads from the document store returned by DocumentMannagerConnectionString, not from the
        /// main database.
        /// </summary>
        private void LoadDocument(string DocID)
        {
            var DocCmd = new System.Data.SqlClient.SqlCommand();
            System.Data.SqlClient.SqlDataReader DocRdr;
            var dbConn = new System.Data.SqlClient.SqlConnection(Conversions.ToString(Database.DocumentMannagerConnectionString("Client Contact")));
            // Cleared up front and set again only when a row is found, so the button handler sees
            // a document ID only for a document that actually loaded.
            txtDocID.Text = "";

            try
            {
                dbConn.Open();
                Cursor.Current = Cursors.WaitCursor;
                DocCmd.Connection = dbConn;
                wbDoc.Hide();
                // Blanks the browser, then polls every 100 ms with DoEvents until the navigation
                // completes.
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }

                wbDoc.Show();
                // An empty ID just leaves the viewer blank.
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    DocCmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    DocCmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;

                    DocRdr = DocCmd.ExecuteReader();
                    if (DocRdr.Read())
                    {
                        txtDocID.Text = Conversions.ToString(DocRdr["DocumentID"]);
                        // The temp file is named <DocumentID>.<FileType>, so the extension tells
                        // the browser how to render it. A later load of the same ID overwrites the
                        // file because of FileMode.Create.
                        string FilePath = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(System.IO.Path.GetTempPath(), DocRdr["DocumentID"]), "."), DocRdr["FileType"]));
                        byte[] b = (byte[])DocRdr["DocBlob"];
                        var DocStream = new System.IO.MemoryStream(b);
                        var FileTemp = new System.IO.FileStream(FilePath, System.IO.FileMode.Create, System.IO.FileAccess.Write);
                        try
                        {
                            DocStream.WriteTo(FileTemp);
                        }
                        finally
                        {
                            FileTemp.Close();
                            DocStream.Close();
                        }
                        wbDoc.Navigate(FilePath);
                    }

                    DocRdr.Close();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading the Document", ex);
            }
            finally
            {
                dbConn.Close();
            }
        }

        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Level 0 is a category node, level 1 a subcategory and level 2 a document.
            if (e.Node.Level == 2)
            {
                string Doc_Id = e.Node.Name;
                if (Operators.CompareString(Doc_Id, "", false) != 0)
                    LoadDocument(Doc_Id);
            }
            else
            {
                txtDocID.Text = "";
                // Passes "0", which is not empty, so the query runs for ID 0. The viewer is
                // blanked, and txtDocID is set only if a row with that ID exists.
                LoadDocument(Conversions.ToString(0));
            }
        }

        /// <summary>
        /// Opens the document manager for this contract, contact and category. It passes the shown
        /// document's ID when one is loaded, and 0 when none is.
        /// </summary>
        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtDocID.Text, "", false) != 0)
            {
                wbDoc.Hide();
                // Blanks the viewer before handing over to the document manager, waiting the same
                // way as LoadDocument.
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }

                wbDoc.Show();
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(ClientContactEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_ClientContact, Conversions.ToLong(txtDocID.Text), ClientContactEntry._ContactId, 0L);
            }
            else
            {
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(ClientContactEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_ClientContact, 0L, ClientContactEntry._ContactId, 0L);
            }
        }
    }
}
