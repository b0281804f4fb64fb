/*
 * Lets a user view and change one date column and one yes/no flag column of a single database row
 * chosen by its Id. A caller must call LoadItem first: it reads the current values, copies the
 * table and field names into hidden text boxes, and enables the date picker or flag combo box only
 * when a matching row is found. btnSave_Click later rebuilds UPDATE statements from those hidden
 * boxes, runs each one only if its control is enabled, and then closes the form.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Logic;
namespace GUI
{
	public partial class DocumentDateUpdate
	{
		public DocumentDateUpdate()
		{
			Load += DocumentDateUpdate_Load;
			InitializeComponent();
		}

		private void btnSave_Click(object sender, EventArgs e)
		{
			SqlConnection DBConn = new SqlConnection(Database.ConnectionString);
            try
            {
                SqlCommand cmd = new SqlCommand();

                DBConn.Open();
                cmd.Connection = DBConn;

                if (dtNewDate.Enabled)
                {
                    // The txtAddSQLUpdate text is placed straight after EditedBy=@EditedBy and
                    // before the WHERE, so it must be empty or begin with a comma and further
                    // assignments; for example ", Foo=1" gives "...EditedBy=@EditedBy, Foo=1 where
                    // Id=@ItemID".
                    cmd.CommandText = " UPDATE " + txtTableToUpdate.Text + " SET " + txtFieldToUpdate.Text + "=@NewDate, EditedDate=GETDATE(),EditedBy=@EditedBy" + txtAddSQLUpdate.Text + " where Id=@ItemID ";

                    // The Id is passed as the text that LoadItem wrote from a long, so it converts
                    // back to BigInt.
                    cmd.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = txtItemID.Text;
                    cmd.Parameters.Add(new SqlParameter("@NewDate", SqlDbType.DateTime)).Value = dtNewDate.Value;
                    cmd.Parameters.Add(new SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = Logic.User.current.username;

                    cmd.ExecuteNonQuery();
                }

                if (cmbDoc.Enabled)
                {
                    // Update document flag if available
                    cmd.CommandText = " UPDATE " + txtTableToUpdateDoc.Text + " SET " + txtFieldToUpdateDoc.Text + "=@NewDoc, EditedDate=GETDATE(),EditedBy=@EditedBy2 where Id=@ItemID2 ";

                    // The same command is reused, so after a date update its parameter list still
                    // holds @ItemID, @NewDate and @EditedBy; the new names keep any name from
                    // appearing twice.
                    cmd.Parameters.Add(new SqlParameter("@ItemID2", SqlDbType.BigInt)).Value = txtItemID.Text;
                    // True only when the selected text is exactly "Yes"; "No" or empty text stores
                    // false.
                    cmd.Parameters.Add(new SqlParameter("@NewDoc", SqlDbType.Bit)).Value = Interaction.IIf(cmbDoc.Text == "Yes", true, false);
                    cmd.Parameters.Add(new SqlParameter("@EditedBy2", SqlDbType.VarChar)).Value = Logic.User.current.username;

                    cmd.ExecuteNonQuery();
                }

                // If driver refresh driver screen if driver screen is open
                if (txtTableToUpdate.Text == "Driver" & DriverEntry._DriverId > 0L)
                    GUI.My.MyProject.Forms.DriverEntry.LoadById((int)DriverEntry._DriverId);

                // Reached only when every enabled update succeeded; after an exception the form
                // stays open with the user's edits.
                Close();
            }

            catch (Exception ex)
            {
                this.HandleException("An Error Occurred while saving ", ex);
            }

            finally
            {
                // Runs on success and failure alike, so the connection is released even when Open
                // or an update throws.
                DBConn.Close();
            }

        }

        private void btnCancel_Click(object sender, EventArgs e)
		{
			Close();
		}

		public void LoadItem(string DBTable, string DBField, string DateLabel, string IDLabel, long ItemID, string AddSQLUpdate, string DBTableDoc, string DBFieldDoc, string DocLabel)
		{
			SqlConnection DBConn = new SqlConnection(Database.ConnectionString);
            try
            {
                SqlCommand cmd = new SqlCommand();
                SqlDataReader Reader;

                DBConn.Open();
                cmd.Connection = DBConn;
                cmd.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ItemID;
                txtItemID.Text = Conversions.ToString(ItemID);

                if (DBTable != "" & DBField != "")
                {
                    // ISNULL turns a NULL date into the server's current time, so a row with no
                    // date shows today in both pickers.
                    cmd.CommandText = "Select ISNULL(" + DBField + ",GETDATE()) AS " + DBField + " from " + DBTable + " where id=@ItemID ";
                    Reader = cmd.ExecuteReader();
                    // When no row matches, the hidden table and field boxes keep their old text
                    // and the picker is disabled below, so save skips the date.
                    bool dateFound = Reader.HasRows;
                    while (Reader.Read())
                    {
                        txtTableToUpdate.Text = DBTable;
                        txtFieldToUpdate.Text = DBField;
                        // Years of 9990 or later are shown as 12/31/9990 with today's date offered
                        // as the new value; for example a stored 9999-12-31 gives old 12/31/9990
                        // and new today.
                        if (DateAndTime.Year(Conversions.ToDate(Reader[DBField])) < 9990)
                        {
                            dtOldDate.Value = Conversions.ToDate(Reader[DBField]);
                            dtNewDate.Value = Conversions.ToDate(Reader[DBField]);
                        }

                        else
                        {
                            dtOldDate.Value = Conversions.ToDate("12/31/9990");
                            dtNewDate.Value = DateAndTime.Now.Date;
                        }
                    }

                    Reader.Close();
                    txtAddSQLUpdate.Text = AddSQLUpdate;
                    Label1.Text = IDLabel;
                    Label3.Text = DateLabel + " Current:";
                    Label2.Text = DateLabel + " New:";
                    // btnSave_Click checks Enabled to decide whether to write the date, so it is
                    // enabled only when a row was found for the Id.
                    dtNewDate.Enabled = dateFound;
                }

                else
                {
                    dtNewDate.Visible = false;
                    dtOldDate.Visible = false;
                    Label2.Visible = false;
                    Label3.Visible = false;
                    dtNewDate.Enabled = false;
                }

                if (DBTableDoc != "" & DBFieldDoc != "")
                {
                    // A NULL flag reads as 0 and so shows "No".
                    cmd.CommandText = "Select ISNULL(" + DBFieldDoc + ",0) AS " + DBFieldDoc + " from " + DBTableDoc + " where id=@ItemID ";
                    Reader = cmd.ExecuteReader();
                    bool docFound = Reader.HasRows;
                    while (Reader.Read())
                    {
                        if (Conversions.ToBoolean(Reader[DBFieldDoc]))
                            cmbDoc.Text = "Yes";
                        else
                        {
                            cmbDoc.Text = "No";
                        }

                        txtTableToUpdateDoc.Text = DBTableDoc;
                        txtFieldToUpdateDoc.Text = DBFieldDoc;
                    }

                    Reader.Close();
                    Label4.Text = DocLabel;
                    // Like the date section, the flag is saved only when a row was found, because
                    // btnSave_Click checks cmbDoc.Enabled.
                    cmbDoc.Enabled = docFound;
                }

                else
                {
                    cmbDoc.Visible = false;
                    Label4.Visible = false;
                    cmbDoc.Enabled = false;
                }

            }

            catch (Exception ex)
            {
                this.HandleException("An Error Occurred While Loading Driver Information ", ex);
            }

            finally
            {
                DBConn.Close();
            }

        }

        private void DocumentDateUpdate_Load(object sender, EventArgs e)
		{

		}
	}
}
