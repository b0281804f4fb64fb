/*
 * Lists the documents attached to the current training record in a three-level tree (category,
 * sub-category, document) and shows the selected one in the embedded browser. The control's Load
 * event fills the tree through LoadDocuments, filtered by the contract and training IDs held on
 * TrainingEntry and the training document category. Selecting a node runs LoadDocument, which
 * reads the file bytes from a separate document database, writes them to a temp file and navigates
 * the browser to it. The hidden txtDocID box is the shared state: LoadDocument clears it and then
 * sets it when a row is found, and the button reads it to decide which document ID to hand to the
 * document manager window.
 */
using System;
using System.IO;
using System.Windows.Forms;

namespace GUI;

/// <summary>
/// TrainingDocuments — document list + viewer.
/// </summary>
public partial class TrainingDocuments : UserControl
{
    public TrainingDocuments()
    {
        Load += TrainingDocuments_Load;
        InitializeComponent();
    }

    private void TrainingDocuments_Load(object sender, EventArgs e)
    {
        // Load fires when the control is first shown, so the tree is filled then. LoadDocuments is
        // public and clears the tree before refilling, so it can be called again to refresh.
        LoadDocuments();
    }

    // ─────────────────────────────────────────────────────────────────────────
    // LoadDocuments
    // ─────────────────────────────────────────────────────────────────────────
    public void LoadDocuments()
    {
        // The ORDER BY is what the tree-building loop relies on: rows of one category and one
        // sub-category arrive together, so a new node is needed only when the value changes from
        // the previous row.
        string sql =
            "SELECT DocumentsNew.ID AS ID, DocumentCatagoriesNew.Name AS Category, " +
            "ISNULL(DocumentsSubCategory.Name, '') AS SubCategory, " +
            "DocumentsNew.FileType, DocumentsNew.DocName, " +
            "DocumentsNew.CategoryID, ISNULL(DocumentsNew.SubcategoryID, 0) AS SubcategoryID, " +
            "ISNULL(Deleted, 0) AS Deleted " +
            "FROM DocumentsNew " +
            "LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID = DocumentCatagoriesNew.ID " +
            "LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID = DocumentsSubCategory.ID " +
            "WHERE DocumentsNew.ContractID = @ContractID " +
            " AND DocumentsNew.CategoryID = @CategoryID " +
            " AND ItemID = @ItemID " +
            " AND (ISNULL(Deleted, 0) = 0) " +
            "ORDER BY DocumentCatagoriesNew.Name, DocumentsSubCategory.Name, DocumentsNew.DocName";

        using (var conn = new System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString))
        {
            try
            {
                conn.Open();
                var cmd = new System.Data.SqlClient.SqlCommand(sql, conn);
                cmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@ContractId", System.Data.SqlDbType.BigInt)).Value = TrainingEntry._ContractId;
                cmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@ItemID", System.Data.SqlDbType.BigInt)).Value = TrainingEntry._TrainingId;
                cmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.BigInt)).Value = GUI.My.MyProject.Forms.MDI.DocCategoryID_Training;

                var sdr = cmd.ExecuteReader();
                string Category = "", SubCategory = "";
                string OldCategory = "", OldSubCategory = "";
                // nodeCat and nodeSub are the indexes of the most recently added category and
                // sub-category nodes, and new leaves are appended under them.
                int nodeCat = -1;
                short nodeSub = -1;

                // Clearing first keeps a repeated call from adding the same nodes twice.
                tvDocs.Nodes.Clear();

                while (sdr.Read())
                {
                    Category = sdr["Category"].ToString();
                    // A missing sub-category becomes the label "No Category", so those documents
                    // still get a middle-level node.
                    SubCategory = sdr["SubCategory"] is not DBNull && sdr["SubCategory"].ToString() != ""
                                      ? sdr["SubCategory"].ToString()
                                      : "No Category";

                    // Top-level category node
                    if (Category != OldCategory)
                    {
                        tvDocs.Nodes.Add(sdr["CategoryID"].ToString(), Category);
                        nodeCat++;
                        // Resetting to -1 works because a new category also forces a new
                        // sub-category node below, which brings nodeSub back to 0. For rows (A,X),
                        // (A,X), (A,Y), (B,X): A gives nodeCat 0 and nodeSub 0, the second row
                        // adds only a leaf, Y makes nodeSub 1, and B gives nodeCat 1 and nodeSub
                        // 0.
                        nodeSub = -1;
                    }

                    // Sub-category node
                    if (SubCategory != OldSubCategory || Category != OldCategory)
                    {
                        tvDocs.Nodes[nodeCat].Nodes.Add(sdr["SubCategoryID"].ToString(), SubCategory);
                        nodeSub++;
                    }

                    // Document leaf node (shows "(DELETED)" suffix if flagged)
                    string deleted = Convert.ToBoolean(sdr["Deleted"]) ? " (DELETED)" : "";
                    // The leaf's key is the document ID; tvDocs_AfterSelect reads it back from
                    // Node.Name.
                    tvDocs.Nodes[nodeCat].Nodes[nodeSub].Nodes.Add(
                        sdr["ID"].ToString(),
                        sdr["DocName"].ToString() + deleted);

                    OldCategory = Category;
                    OldSubCategory = SubCategory;
                }
                sdr.Close();

                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            { this.HandleException("An Error Occurred while Loading Documents", ex); }
        }
    }

    // ─────────────────────────────────────────────────────────────────────────
    // LoadDocument — pulls one document binary from the document database,
    // writes it to a temp file, and navigates the WebBrowser to it.
    // ─────────────────────────────────────────────────────────────────────────
    private void LoadDocument(string DocID)
    {
        var docConn = Logic.Database.DocumentMannagerConnectionString("Training");

        // This connection goes to the document store for "Training", not the main database used by
        // LoadDocuments, and the finally block closes it.
        var conn = new System.Data.SqlClient.SqlConnection((string)(docConn));
        txtDocID.Text = "";
        try
        {
            conn.Open();
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor;

            var cmd = new System.Data.SqlClient.SqlCommand();
            cmd.Connection = conn;
            wbDoc.Hide();

            // Navigate returns before the page has loaded, so the loop pumps messages with
            // DoEvents and checks every 100 ms until the blank page is complete, with the browser
            // hidden meanwhile.
            wbDoc.Navigate("about:blank");
            while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
            {
                System.Windows.Forms.Application.DoEvents();
                System.Threading.Thread.Sleep(100);
            }
            wbDoc.Show();

            if (DocID != "")
            {
                cmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                cmd.Parameters.Add(new System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.BigInt)).Value = DocID;
                var sdr = cmd.ExecuteReader();

                if (sdr.Read())
                {
                    txtDocID.Text = sdr["DocumentID"].ToString();

                    // Build temp file path: TEMPDIR + DocID + "." + extension
                    string DocName = Path.GetTempPath() + sdr["DocumentID"] + "." + sdr["FileType"];
                    // The temp file is named from the document ID and its file type, for example
                    // ID 42 with type "pdf" gives 42.pdf in the temp folder, so showing the same
                    // document again overwrites the same file because FileMode.Create truncates
                    // it.
                    byte[] doc = (byte[])(sdr["DocBlob"]);

                    var ms = new MemoryStream(doc);
                    var fs = new FileStream(DocName, FileMode.Create, FileAccess.Write);
                    try
                    {
                        ms.WriteTo(fs);
                    }
                    finally
                    {
                        fs.Close();
                        ms.Close();
                    }

                    // The browser chooses how to render the file from its extension, which is why
                    // FileType is appended.
                    wbDoc.Navigate(DocName);
                }
                sdr.Close();
            }

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
        }
        catch (Exception ex)
        { this.HandleException("An Error Occurred while Loading the Document", ex); }
        finally
        { conn.Close(); }
    }

    // ─────────────────────────────────────────────────────────────────────────
    // tvDocs_AfterSelect — user clicked a document leaf → load it.
    //                      Clicking a category or sub-category node clears the viewer.
    // ─────────────────────────────────────────────────────────────────────────
    private void tvDocs_AfterSelect(
        System.Object sender,
        System.Windows.Forms.TreeViewEventArgs e)
    {
        // Level 2 = document leaf node (level 0 = category, level 1 = sub-category)
        if (e.Node.Level == 2)
        {
            // The Name of a leaf is the document ID set in LoadDocuments.
            string DocID = e.Node.Name; // Name = document ID
            if (DocID != "")
                LoadDocument(DocID);
        }
        else
        {
            // Clicked a category/sub-category node → clear the viewer
            txtDocID.Text = "";
            // "0" is not empty, so LoadDocument still blanks the viewer and runs its query with ID
            // 0.
            LoadDocument(0.ToString());
        }
    }

    // ─────────────────────────────────────────────────────────────────────────
    // btnToDriverDocs_Click
    //
    // Opens the full DocumentManagerMain_OBDAVIO window, scoped to this training event
    // and the selected document (if any).
    // ─────────────────────────────────────────────────────────────────────────
    private void btnToDriverDocs_Click(object sender, System.EventArgs e)
    {
        // txtDocID holds a value only after LoadDocument found a row, so this branch means a
        // document is currently shown.
        if (txtDocID.Text != "")
        {
            // Clear the viewer before opening the full manager
            wbDoc.Hide();
            // The viewer is blanked with the same wait loop as in LoadDocument before the manager
            // window opens.
            wbDoc.Navigate("about:blank");
            while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
            {
                System.Windows.Forms.Application.DoEvents();
                System.Threading.Thread.Sleep(100);
            }
            wbDoc.Show();

            GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
            // ShowNormal runs before ExternalLoad, and the manager gets the same contract,
            // category and training IDs used to fill the tree, plus the shown document's ID as a
            // long.
            GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(
                TrainingEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Training,
                Convert.ToInt64(txtDocID.Text), TrainingEntry._TrainingId, 0);
        }
        else
        {
            // With no document shown, 0 is passed in place of a document ID.
            GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
            GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(
                TrainingEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Training,
                0, TrainingEntry._TrainingId, 0);
        }
    }
}
