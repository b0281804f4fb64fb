using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;

namespace GUI
{
    [DesignerGenerated()]
    public class RegistrationDocuments : UserControl
    {

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("txtDocID")]
        private TextBox _txtDocID;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("txtFileType")]
        private TextBox _txtFileType;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox2")]
        private GroupBox _GroupBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("wbDoc")]
        private WebBrowser _wbDoc;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnToDriverDocs")]
        private Button _btnToDriverDocs;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox1")]
        private GroupBox _GroupBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("tvDocs")]
        private TreeView _tvDocs;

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
                base.Dispose(disposing);
                if (disposing)
                    DeleteLastTempFile();
            }
        }

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.txtDocID = new TextBox();
            this.txtFileType = new TextBox();
            this.GroupBox2 = new GroupBox();
            this.wbDoc = new WebBrowser();
            this.btnToDriverDocs = new Button();
            this.GroupBox1 = new GroupBox();
            this.tvDocs = new TreeView();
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
            this.GroupBox2.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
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
            this.wbDoc.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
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
            this.GroupBox1.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left));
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
            this.tvDocs.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
            this.tvDocs.Location = new System.Drawing.Point(6, 19);
            this.tvDocs.Name = "tvDocs";
            this.tvDocs.Size = new System.Drawing.Size(268, 496);
            this.tvDocs.TabIndex = 0;
            // 
            // RegistrationDocuments
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.txtDocID);
            this.Controls.Add(this.txtFileType);
            this.Controls.Add(this.GroupBox2);
            this.Controls.Add(this.btnToDriverDocs);
            this.Controls.Add(this.GroupBox1);
            this.Name = "RegistrationDocuments";
            this.Size = new System.Drawing.Size(975, 546);
            this.GroupBox2.ResumeLayout(false);
            this.GroupBox1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal virtual TextBox txtDocID
        {
            [DebuggerNonUserCode()]
            get
            {
                return _txtDocID;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDocID = value;
            }
        }

        internal virtual TextBox txtFileType
        {
            [DebuggerNonUserCode()]
            get
            {
                return _txtFileType;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFileType = value;
            }
        }

        internal virtual GroupBox GroupBox2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _GroupBox2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox2 = value;
            }
        }

        internal virtual WebBrowser wbDoc
        {
            [DebuggerNonUserCode()]
            get
            {
                return _wbDoc;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _wbDoc = value;
            }
        }

        internal virtual Button btnToDriverDocs
        {
            [DebuggerNonUserCode()]
            get
            {
                return _btnToDriverDocs;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnToDriverDocs_Click;
                if (_btnToDriverDocs != null)
                {
                    _btnToDriverDocs.Click -= value1;
                }

                _btnToDriverDocs = value;
                if (_btnToDriverDocs != null)
                {
                    _btnToDriverDocs.Click += value1;
                }
            }
        }

        internal virtual GroupBox GroupBox1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _GroupBox1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        internal virtual TreeView tvDocs
        {
            [DebuggerNonUserCode()]
            get
            {
                return _tvDocs;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                TreeViewEventHandler value1 = tvDocs_AfterSelect;
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect -= value1;
                }

                _tvDocs = value;
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect += value1;
                }
            }
        }

        [DebuggerNonUserCode()]
        public RegistrationDocuments() : base()
        {
            Load += RegistrationDocuments_Load;
            InitializeComponent();
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        private string _lastTempFile;

        private void DeleteLastTempFile()
        {
            if (_lastTempFile == null)
                return;
            try
            {
                File.Delete(_lastTempFile);
                _lastTempFile = null;
            }
            catch (IOException)
            {
            }
            catch (UnauthorizedAccessException)
            {
            }
        }

        private void RegistrationDocuments_Load(object sender, EventArgs e)
        {
            LoadDocuments();
        }

        public void LoadDocuments()
        {
            string sql;
            var command = new SqlCommand();
            SqlDataReader reader;
            var connection = new SqlConnection(Logic.Database.ConnectionString);
            string category = "";
            string lastCategory = "";
            string subCategory = "";
            string lastSubCategory = "";
            int categoryIndex = -1;
            short subCategoryIndex = -1;
            try
            {
                connection.Open();
                command.Connection = connection;
                sql = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted";
                sql += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID";
                sql += " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)";
                sql += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName";
                command.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = RegistrationDocumentEntry._ContractId;
                command.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = RegistrationDocumentEntry._RegistrationDocumentId;
                command.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = GUI.My.MyProject.Forms.MDI.DocCategoryID_Registration;
                command.CommandText = sql;
                reader = command.ExecuteReader();
                tvDocs.Nodes.Clear();
                while (reader.Read())
                {
                    category = Conversions.ToString(reader["Category"]);
                    subCategory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(reader["SubCategory"], "", false), reader["SubCategory"], "No Category"));
                    if (Operators.CompareString(category, lastCategory, false) != 0)
                    {
                        tvDocs.Nodes.Add(Conversions.ToString(reader["CategoryID"]), category);
                        categoryIndex++;
                        subCategoryIndex = -1;
                    }
                    if (Operators.CompareString(subCategory, lastSubCategory, false) != 0 | Operators.CompareString(category, lastCategory, false) != 0)
                    {
                        tvDocs.Nodes[categoryIndex].Nodes.Add(Conversions.ToString(reader["SubCategoryID"]), subCategory);
                        subCategoryIndex++;
                    }
                    string docDescription = Conversions.ToString(Operators.ConcatenateObject(reader["DocName"],
                        Interaction.IIf(Conversions.ToBoolean(reader["Deleted"]), " (DELETED)", "")));
                    tvDocs.Nodes[categoryIndex].Nodes[subCategoryIndex].Nodes.Add(Conversions.ToString(reader["ID"]), docDescription);
                    lastCategory = category;
                    lastSubCategory = subCategory;
                }
                reader.Close();
                tvDocs.ExpandAll();
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading Documents", ex);
            }
            finally
            {
                connection.Close();
            }
        }

        private void LoadDocument(string DocID)
        {
            var command = new SqlCommand();
            SqlDataReader reader;
            var connection = new SqlConnection(Conversions.ToString(Logic.Database.DocumentMannagerConnectionString("Carrier Registration & Permits")));
            try
            {
                connection.Open();
                Cursor.Current = Cursors.WaitCursor;
                command.Connection = connection;
                wbDoc.Hide();
                wbDoc.Navigate("about:blank");
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }
                DeleteLastTempFile();
                wbDoc.Show();
                if (Operators.CompareString(DocID, "", false) != 0)
                {
                    command.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
                    command.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
                    reader = command.ExecuteReader();
                    if (reader.Read())
                    {
                        txtDocID.Text = Conversions.ToString(reader["DocumentID"]);
                        string tempFile = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(
                            Operators.ConcatenateObject(Path.GetTempPath(), reader["DocumentID"]), "."), reader["FileType"]));
                        byte[] docBlob = (byte[])reader["DocBlob"];
                        var memoryStream = new MemoryStream(docBlob);
                        var fileStream = new FileStream(tempFile, FileMode.Create, FileAccess.Write);
                        memoryStream.WriteTo(fileStream);
                        fileStream.Close();
                        memoryStream.Close();
                        _lastTempFile = tempFile;
                        wbDoc.Navigate(tempFile);
                    }
                    reader.Close();
                }
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading the Document", ex);
            }
            finally
            {
                connection.Close();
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
                while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
                {
                    Application.DoEvents();
                    System.Threading.Thread.Sleep(100);
                }
                wbDoc.Show();
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(RegistrationDocumentEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Registration, Conversions.ToLong(txtDocID.Text), RegistrationDocumentEntry._RegistrationDocumentId, 0);
            }
            else
            {
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ShowNormal();
                GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(RegistrationDocumentEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Registration, 0, RegistrationDocumentEntry._RegistrationDocumentId, 0);
            }
        }
    }
}
