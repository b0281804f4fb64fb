/*
 * Shows the documents attached to the current accident as a category, subcategory and document
 * tree, and previews the selected document in an embedded browser. On load, LoadDocuments reads
 * document rows for the contract and accident held in AccidentEntry and the accident category held
 * by the MDI form, then builds the three-level tree. Selecting a third-level node passes its Name,
 * the document ID, to LoadDocument, which reads the stored bytes, writes them to a temp file and
 * navigates the browser to that file. txtDocID holds the ID of the document last shown, and the
 * button uses it to open the document manager at that document, or at 0 when it is empty.
 */
using GUI.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using SqlClient = System.Data.SqlClient;

namespace GUI
{
    public partial class AccidentsDocuments : UserControl
    {
        public static long _ContractId;

        #region " Methods "

        private void DriverDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        public void LoadDocuments()
        {
            string SQL;
            // Set up Command Object
            var cmd = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader opnCmd;
            // Open connection
            var cnn = new SqlClient.SqlConnection(Logic.Database.ConnectionString);

            string Category="";
            string SubCategory;
            short j = -1;

            string lastcategory="";
            string lastsubcategory="";
            try
            {
                cnn.Open();
                cmd.Connection = cnn;
                // The LEFT JOINs keep documents that have no matching category or subcategory row,
                // and ISNULL turns a missing subcategory into '' and a missing SubcategoryID into
                // 0. The ORDER BY is required because the tree loop compares each row only with
                // the previous one, so unsorted rows would produce duplicate category or
                // subcategory nodes.
                SQL = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                SQL += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                SQL += " WHERE DocumentsNew.ContractID=@ContractID AND ItemID=@ItemID AND DocumentsNew.CategoryID=@CategoryID And (ISNULL(Deleted,0) = 0)";
                SQL += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";

                // All three values come from static fields on other forms, so they must be set
                // before this control loads or the query returns the wrong documents.
                cmd.Parameters.Add(new SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = AccidentEntry._ContractId;
                cmd.Parameters.Add(new SqlClient.SqlParameter("@ItemID", SqlDbType.BigInt)).Value = AccidentEntry._AccidentId;
                cmd.Parameters.Add(new SqlClient.SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = MyProject.Forms.MDI.DocCategoryID_Accident;
                cmd.CommandText = SQL;
                opnCmd = cmd.ExecuteReader();

                // lastcategoryid is the index of the newest top-level node in tvDocs.Nodes. It
                // starts at -1 so the first category becomes index 0, while j likewise indexes
                // subcategory nodes under the current category and is reset to -1 for each new
                // category.
                int lastcategoryid = -1;
                tvDocs.Nodes.Clear();
                while (opnCmd.Read())
                {
                    Category = Conversions.ToString(opnCmd["Category"]);
                    // An empty subcategory, which the query produces from NULL, is grouped under a
                    // node labelled "No Category".
                    SubCategory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(opnCmd["SubCategory"], "", false), opnCmd["SubCategory"], "No Category"));
                    // If we have a new category then create a new top-level node
                    if (Operators.CompareString(Category, lastcategory, false) != 0)
                    {
                        tvDocs.Nodes.Add(Conversions.ToString(opnCmd["CategoryID"]), Category);
                        lastcategoryid += 1;
                        j = -1;
                    }

                    // If we have new subcategory then create a new 2nd-level node
                    // If we have a new category then create a new 2nd-level no category node
                    if (Operators.CompareString(SubCategory, lastsubcategory, false) != 0 | Operators.CompareString(Category, lastcategory, false) != 0)
                    {
                        // A subcategory node is also added when only the category changed. For
                        // example, with rows (A, No Category) followed by (B, No Category), the
                        // text is unchanged, but B still needs its own child, so j goes from -1 to
                        // 0 under B.
                        TreeNode fromnode;
                        fromnode = tvDocs.Nodes[lastcategoryid];
                        fromnode.Nodes.Add(Conversions.ToString(opnCmd["SubCategoryID"]), SubCategory);
                        j += 1;
                    }

                    TreeNode tmp2, fromnode1;
                    fromnode1 = tvDocs.Nodes[lastcategoryid];
                    tmp2 = fromnode1.Nodes[j];
                    // Each document node's key is its ID, which becomes the node's Name and is
                    // later read by tvDocs_AfterSelect.
                    tmp2.Nodes.Add(Conversions.ToString(opnCmd["ID"]), Conversions.ToString(Operators.ConcatenateObject(opnCmd["DocName"], Interaction.IIf(Conversions.ToBoolean(opnCmd["Deleted"]), " (DELETED)", ""))));

                    lastcategory = Category;
                    lastsubcategory = SubCategory;
                }

                opnCmd.Close();
                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            {
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                Exception theException = ex;
                // If an error occurs partway through, the tree keeps whatever nodes were added
                // before it, because it was cleared beforehand.
                this.HandleException("An Error Occurred while Loading Documents", theException);
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
            finally
            {
                cnn.Close();
            }
        }

        private void LoadDocument(string DocID)
        {
            // Set up Command Object
            var cmd = new SqlClient.SqlCommand();
            SqlClient.SqlDataReader opnCmd;
            // Open connection
            var cnn = new SqlClient.SqlConnection(Conversions.ToString(Logic.Database.DocumentMannagerConnectionString("Accident")));
            // Clearing the ID first means that a missing row or a failure leaves the button acting
            // as if no document were selected.
            txtDocID.Text = "";
            try
            {
                cnn.Open();
                Cursor.Current = Cursors.WaitCursor;
                cmd.Connection = cnn;

                // clean up the last one
                wbDoc.Hide();
                // The loop blocks this method until the blank page finishes loading, and DoEvents
                // keeps the message loop running so the navigation can complete.
                wbDoc.Navigate("about:blank");
                while (!(wbDoc.ReadyState == WebBrowserReadyState.Complete))
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }
                wbDoc.Show();

                // An empty ID skips the query and leaves the browser blank. Non-document nodes
                // pass "0", which is not empty, so a query for ID 0 still runs.
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    cmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    // The string ID is converted to a bigint when the command runs, and a
                    // non-numeric value throws into the catch block below.
                    cmd.Parameters.Add(new SqlClient.SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
                    opnCmd = cmd.ExecuteReader();
                    if (opnCmd.Read())
                    {
                        txtDocID.Text = Conversions.ToString(opnCmd["DocumentID"]);

                        // With DocumentID 42 and FileType "pdf", the file becomes 42.pdf in the
                        // temp folder, and FileMode.Create overwrites any earlier copy of that
                        // name.
                        string TmpFileName = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Path.GetTempPath(), opnCmd["DocumentID"]), "."), opnCmd["FileType"]));
                        byte[] byVal = (byte[])opnCmd["DocBlob"];

                        // create a memory stream from the binary data of the image
                        var ms = new MemoryStream(byVal);
                        var fs = new FileStream(TmpFileName, FileMode.Create, FileAccess.Write);
                        try
                        {
                            // The finally block closes both streams even if the write fails.
                            ms.WriteTo(fs);
                        }
                        finally
                        {
                            fs.Close();
                            ms.Close();
                        }

                        // Show the file in the browser
                        wbDoc.Navigate(TmpFileName);
                    }

                    opnCmd.Close();
                }

                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                Exception theException = ex;
                this.HandleException("An Error Occurred while Loading the Document", theException);
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
            finally
            {
                cnn.Close();
            }
        }

        private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Level 0 nodes are categories, level 1 nodes are subcategories and level 2 nodes are
            // documents.
            if (e.Node.Level == 2)
            {
                // for now lets show documents without issues
                string DocID = e.Node.Name;
                if (Operators.CompareString(DocID, "", false) != 0)
                    LoadDocument(DocID);
            }
            else
            {
                txtDocID.Text = "";
                // Selecting a category or subcategory node blanks the viewer and clears the stored
                // ID.
                this.LoadDocument(Conversions.ToString(0));
            }
        }

        #endregion

        #region " Events "

        /// <summary>
        /// The btnToAccidentDocs setter wires this handler. When a document is shown, the browser
        /// is blanked before the manager opens so it no longer displays the previewed document.
        /// </summary>
        private void btnToDriverDocs_Click(object sender, EventArgs e)
        {
            // goto Document Manager
            if (Operators.CompareString(txtDocID.Text,"", false) != 0)
            {
                // clean up the last one
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (!(wbDoc.ReadyState == WebBrowserReadyState.Complete))
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }
                wbDoc.Show();

                MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                // The ID parsed here was written from the DocumentID column in LoadDocument, so it
                // is numeric whenever it is non-empty.
                MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(AccidentEntry._ContractId, MyProject.Forms.MDI.DocCategoryID_Accident, Conversions.ToLong(txtDocID.Text), AccidentEntry._AccidentId, 0);
            }
            else
            {
                MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(AccidentEntry._ContractId, MyProject.Forms.MDI.DocCategoryID_Accident, 0, AccidentEntry._AccidentId, 0);
            }   
        }

        #endregion

    }
}
