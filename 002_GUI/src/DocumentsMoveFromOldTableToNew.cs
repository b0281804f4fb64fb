/*
 * Copies the documents of one chosen service contract from the old documents table into
 * DocumentsNew and a per-category blob table, and can flag the originals as moved. On Load,
 * LoadClients fills the contract combo box. Move Docs then reads the matching old rows through one
 * connection, inserts metadata through a second, and writes each blob through a connection chosen
 * by category. IDs of copied rows are gathered into a comma list and flagged in one update after
 * the loop. Exit disposes the form.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using Microsoft.VisualBasic;

namespace GUI
{
    public partial class DocumentsMoveFromOldTableToNew
    {
        /// <summary>
        /// Load is hooked before InitializeComponent runs, so the contract list is filled when the
        /// form is first shown, after all controls exist.
        /// </summary>
        public DocumentsMoveFromOldTableToNew()
        {
            Load += DocumentsMoveFromOldTableToNew_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Adds one combo entry per service contract, ordered by customer name. The left join keeps
        /// contracts with no matching customer; their Name is NULL, which SQL Server sorts first in
        /// ascending order.
        /// </summary>
        private void LoadClients()
        {
            SqlCommand cmd = new SqlCommand();
            SqlConnection conMaster = new SqlConnection(Logic.Database.ConnectionString);

            try
            {
                conMaster.Open();
                cmd.Connection = conMaster;
                SqlDataReader dr;
                string sql;
                sql = "SELECT  ServiceContract.ID, Customer.Name FROM ServiceContract left join Customer on CustomerID = customer.ID";
                sql = sql + " order by Name";
                cmd.CommandText = sql;
                dr = cmd.ExecuteReader();
                while (dr.Read())
                {
                    // Display text is the name, a dash, then the contract ID, and the value is the
                    // ID as Int32. For contract 42 the text ends in " - 42". A DBNull name turns
                    // into an empty string, so the text is just " - 42".
                    ddlServiceContract.Items.Add(new ListItem(dr["Name"] + " - " + dr["ID"].ToString(), Convert.ToInt32(dr["ID"])));
                }
                dr.Close();
            }
            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while Loading Contracts", ex);
            }
            finally
            {
                // Runs whether or not the read failed, so the connection is closed even when an
                // error is reported.
                conMaster.Close();
            }
        }

        private void DocumentsMoveFromOldTableToNew_Load(object sender, EventArgs e)
        {
            LoadClients();
        }

        /// <summary>
        /// Copies every not-yet-moved old document of the selected contract. The button stays
        /// disabled for the whole run, and nothing is copied when SelectedIndex is -1.
        /// </summary>
        private void btnMoveDocs_Click(object sender, EventArgs e)
        {
            btnMoveDocs.Enabled = false;

            if (!(ddlServiceContract.SelectedIndex < 0))
            {
                SqlCommand cmd = new SqlCommand();
                SqlCommand cmd1 = new SqlCommand();
                SqlCommand cmd2 = new SqlCommand();
                SqlCommand cmd3 = new SqlCommand();
                SqlConnection conMaster = new SqlConnection(Logic.Database.ConnectionString);

                // A second master connection is needed because conMaster holds the open reader for
                // the whole loop. SqlClient allows no other command on a connection with an open
                // reader unless MARS is enabled, so inserts and the final update use conMaster1.
                SqlConnection conMaster1 = new SqlConnection(Logic.Database.ConnectionString);

                // Created per row once the category is known. It is declared outside the loop so
                // finally can close the last one if a copy throws.
                SqlConnection conNew = null;
                SqlDataReader dr;

                string sql;
                string sql1;
                string sql2 = "";
                string sql3 = "";
                string docTable = "";
                string delsql = "";
                long documentid = 0;

                try
                {
                    conMaster.Open();
                    conMaster1.Open();
                    cmd.Connection = conMaster;
                    cmd1.Connection = conMaster1;
                    cmd3.Connection = conMaster1;
                    // Reads the late-bound "value" property of the selected ListItem, which is the
                    // contract ID LoadClients stored. It feeds both the row filter and every
                    // inserted row's ContractId.
                    object contractId = Interaction.CallByName(ddlServiceContract.SelectedItem, "value", CallType.Get);
                    sql = "select * ";
                    sql += " from (";
                    sql += " Select documents.id As docid,DocumentMap.MapType,DocumentMap.MapID As ItemID,";
                    // Resolves each mapped row to its owning contract through the mapped item's
                    // table. Map types without a branch here, including Customer, Employee and
                    // Prospect, get 0 and so match only a filter of 0.
                    sql += " case ";
                    sql += " When DocumentMap.MapType='Accident' then Accident.ContractID ";
                    sql += " when DocumentMap.MapType='Client Contact' then CustomerContact.ContractID";
                    sql += " When DocumentMap.MapType='Contract Note' then ContractNote.ContractID";
                    sql += " when DocumentMap.MapType='Driver' then Driver.ContractID";
                    sql += " When DocumentMap.MapType='Drug & Alcohol Test' then DrugAlcoholTest.ContractID";
                    sql += " when DocumentMap.MapType='Registration Document' then RegistrationDoc.ContractID";
                    sql += " When DocumentMap.MapType='Roadside Inspection' then RoadsideInspection.ContractID";
                    sql += " when DocumentMap.MapType='Service Contract' then ServiceContract.ID";
                    sql += " When DocumentMap.MapType='Vehicle' then Vehicle.ContractID";
                    sql += " else 0";
                    sql += " End As contractid,";
                    sql += " documents.name as OldDocName,documents.FileType,documents.DocSize,Documents.DocBlob,documents.EnteredBy,documents.EnteredDate,documents.EditedBy,documents.EditedDate";
                    sql += " from documents left join DocumentMap On documents.id=DocumentMap.ImageID";
                    sql += " left join Accident on DocumentMap.mapid=Accident.id and DocumentMap.MapType='Accident'";
                    sql += " left join CustomerContact On documentmap.MapID=CustomerContact.id And DocumentMap.MapType='Client Contact'";
                    sql += " left join ContractNote on documentmap.MapID=ContractNote.id and DocumentMap.MapType='Contract Note'";
                    sql += " left join driver On documentmap.MapID=Driver.id And DocumentMap.MapType='Driver'";
                    sql += " left join DrugAlcoholTest on documentmap.MapID=DrugAlcoholTest.id and DocumentMap.MapType='Drug & Alcohol Test'";
                    sql += " left join RegistrationDoc On documentmap.MapID=RegistrationDoc.id And DocumentMap.MapType='Registration Document'";
                    sql += " left join RoadsideInspection on documentmap.MapID=RoadsideInspection.id and DocumentMap.MapType='Roadside Inspection'";
                    sql += " left join ServiceContract On documentmap.MapID=ServiceContract.id And DocumentMap.MapType='Service Contract'";
                    sql += " left join Vehicle on documentmap.MapID=Vehicle.id and DocumentMap.MapType='Vehicle'";
                    sql += " left join Customer On documentmap.MapID=customer.id And DocumentMap.MapType='Customer'";
                    sql += " left join Employee on documentmap.MapID=Employee.id and DocumentMap.MapType='Employee'";
                    sql += " left join Prospect On documentmap.MapID=Prospect.id And DocumentMap.MapType='Prospect'";
                    // Skips rows flagged by an earlier run with moved=1, and a NULL moved counts
                    // as not moved. A rerun after a checked Delete After Move therefore picks up
                    // only documents not copied before.
                    sql += "  where isnull(documents.moved,0)=0 ";
                    // The computed contractid alias can't be used in the WHERE of the same SELECT,
                    // which is why the derived table s wraps it.
                    sql += " ) s where contractid=@FilterContractId";
                    sql += " order by MapType,itemid,docid";
                    cmd.Parameters.AddWithValue("@FilterContractId", contractId);

                    // Ends with SELECT scope_identity(), so ExecuteScalar returns the identity of
                    // the DocumentsNew row just inserted. That value becomes the blob row's
                    // DocumentID.
                    sql1 = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes) ";
                    sql1 += " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,@EnteredDate,@EnteredBy,@EditedDate,@EditedBy,@UploadNotes);SELECT scope_identity();";

                    // Parameters are declared once with placeholder values, and only their values
                    // change per row. ContractId stays the selected contract for the whole run.
                    cmd1.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = contractId;
                    cmd1.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 0;
                    cmd1.Parameters.Add(new SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 0;
                    cmd1.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0;
                    cmd1.Parameters.Add(new SqlParameter("@DocName", SqlDbType.VarChar)).Value = "";
                    cmd1.Parameters.Add(new SqlParameter("@FileType", SqlDbType.VarChar)).Value = "";
                    cmd1.Parameters.Add(new SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "";
                    cmd1.Parameters.Add(new SqlParameter("@EnteredDate", SqlDbType.DateTime)).Value = DateTime.Now;
                    cmd1.Parameters.Add(new SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = "";
                    cmd1.Parameters.Add(new SqlParameter("@EditedDate", SqlDbType.DateTime)).Value = DateTime.Now;
                    cmd1.Parameters.Add(new SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = "Moved from Old DocMgr";
                    cmd1.Parameters.Add(new SqlParameter("@Deleted", SqlDbType.Bit)).Value = false;
                    cmd1.Parameters.Add(new SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0;

                    cmd1.CommandText = sql1;

                    // Blob rows are keyed by the new DocumentsNew ID and written through a
                    // connection string looked up per category.
                    sql2 = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)";

                    cmd2.Parameters.Add(new SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = DBNull.Value;
                    cmd2.Parameters.Add(new SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0;
                    cmd2.Parameters.Add(new SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = 0;
                    cmd2.Parameters.Add(new SqlParameter("@FileType", SqlDbType.VarChar)).Value = "";
                    cmd2.CommandText = sql2;

                    cmd.CommandText = sql;

                    dr = cmd.ExecuteReader();
                    while (dr.Read())
                    {
                        // Copies the old row's item, name, type, audit fields and size onto the
                        // reused insert parameters. DBNull values pass through as they are.
                        cmd1.Parameters["@ItemID"].Value = dr["ItemID"];
                        cmd1.Parameters["@DocName"].Value = dr["OldDocName"];
                        cmd1.Parameters["@FileType"].Value = dr["FileType"];
                        cmd1.Parameters["@EnteredBy"].Value = dr["EnteredBy"];
                        cmd1.Parameters["@EnteredDate"].Value = dr["EnteredDate"];
                        cmd1.Parameters["@EditedBy"].Value = dr["EditedBy"];
                        cmd1.Parameters["@EditedDate"].Value = dr["EditedDate"];
                        cmd1.Parameters["@DocSize"].Value = dr["DocSize"];

                        // Each recognised map type sets a fixed CategoryID, inserts the metadata
                        // row and names the category store that receives the blob. The insert runs
                        // only inside a matched branch.
                        if (Equals(dr["MapType"], "Accident"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 1;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Accident";
                        }
                        else if (Equals(dr["MapType"], "Client Contact"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 10;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Client Contact";
                        }
                        else if (Equals(dr["MapType"], "Contract Note"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 11;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Contract Note";
                        }
                        else if (Equals(dr["MapType"], "Driver"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 3;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Driver";
                        }
                        else if (Equals(dr["MapType"], "Drug & Alcohol Test"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 4;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Drug And Alcohol";
                        }
                        else if (Equals(dr["MapType"], "Registration Document"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 6;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Carrier Registration & Permits";
                        }
                        else if (Equals(dr["MapType"], "Roadside Inspection"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 7;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Roadside Inspection";
                        }
                        else if (Equals(dr["MapType"], "Service Contract"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 2;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());
                            docTable = "Billing";
                        }
                        else if (Equals(dr["MapType"], "Vehicle"))
                        {
                            cmd1.Parameters["@CategoryID"].Value = 9;
                            documentid = Convert.ToInt64(cmd1.ExecuteScalar());

                            docTable = "Vehicle";
                        }
                        else
                        {
                            // An unrecognised map type inserts nothing. documentid 0 then skips
                            // the blob copy and leaves the old row unflagged.
                            documentid = 0;
                        }

                        if (documentid != 0)
                        {
                            // A new connection is made per document because the target store can
                            // differ from row to row. docTable is the value the branch above set
                            // for this row.
                            conNew = new SqlConnection(Convert.ToString(Logic.Database.DocumentMannagerConnectionString(docTable)));
                            cmd2.Connection = conNew;

                            conNew.Open();
                            cmd2.Parameters["@DocBlob"].Value = dr["DocBlob"];
                            cmd2.Parameters["@DocSize"].Value = dr["DocSize"];
                            cmd2.Parameters["@DocumentID"].Value = documentid;
                            cmd2.Parameters["@FileType"].Value = dr["FileType"];

                            // Writes the blob, then closes that connection before the next row
                            // opens its own.
                            cmd2.ExecuteNonQuery();
                            conNew.Close();

                            // Only rows that were actually copied are collected. If the box is
                            // unchecked, the originals stay unflagged and a later run selects them
                            // again.
                            if (chkDelete.Checked)
                            {
                                if (delsql == "")
                                {
                                    // Builds a comma list of old IDs: IDs 5, 9 and 12 give
                                    // "5,9,12".
                                    delsql = Convert.ToString(dr["DocID"]);
                                }
                                else
                                {
                                    delsql += "," + dr["DocID"];
                                }
                            }
                        }
                    }

                    dr.Close();

                    // The flag update runs once, after every row has been copied. If any row
                    // throws mid-loop, control jumps to catch, so documents already copied in that
                    // run stay unflagged and a later run copies them again.
                    if (delsql != "")
                    {
                        // With the list above the statement ends in ID IN (5,9,12). moveddate
                        // records the server's time at the moment of flagging.
                        sql3 = "update documents set moved=1,moveddate=getdate() where ID IN (" + delsql + ")";
                        cmd3.CommandText = sql3;
                        // Raises the timeout from SqlCommand's default of 30 seconds to 60.
                        cmd3.CommandTimeout = 60;
                        cmd3.ExecuteNonQuery();
                    }
                }
                catch (Exception ex)
                {
                    this.HandleException("An Error Occurred while Loading Contracts", ex);
                }
                finally
                {
                    // Closes both master connections, and the last per-row connection if one was
                    // made, on success or failure.
                    conMaster.Close();
                    conMaster1.Close();
                    if (conNew != null)
                    {
                        conNew.Close();
                    }
                }
            }
            // Re-enabled on every path, including when no contract was selected and when an error
            // was caught.
            btnMoveDocs.Enabled = true;
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            // Disposing the form also closes it.
            this.Dispose();
        }
    }
}
