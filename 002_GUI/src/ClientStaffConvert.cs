/*
 * Copies contact e-mail addresses, stored as delimited text in the columns of ServiceContract
 * rows, into individual ClientStaff rows that carry notification flags. The Import button's Click
 * event is wired to Button1_Click by the Button1 property setter in the designer part. That
 * handler reads contracts through one connection and writes through a second, using a single
 * parameterised command that it reuses throughout. For each contract a fixed sequence of column
 * blocks runs in turn: each block picks an UPDATE-then-INSERT statement, sets the shared
 * parameters, and executes once for every address piece found in its column. The parameters keep
 * their values from one block to the next, so the order of the blocks and the resets between them
 * decide what each inserted row contains.
 */
using System;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;

namespace GUI
{
    public partial class ClientStaffConvert : Form
    {
        /// <summary>
        /// Runs the whole import in one pass over every contract except ID 28, in ascending ID
        /// order. Within each contract row, every non-null address column is split into pieces, and
        /// each non-empty piece is upserted into ClientStaff under that contract's ID. Any
        /// exception ends the import at the point reached and is shown in a message box. This
        /// method opens no transaction, so statements that already ran stay applied and the
        /// contracts after the failing one are not processed.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            // Two commands on two connections are needed because g_oSqlCmd1's open SqlDataReader
            // keeps its connection busy until it is closed. Without Multiple Active Result Sets,
            // that connection cannot run the per-address writes, so those go through g_oSqlCmd2 on
            // its own connection.
            var g_oSqlCmd1 = new SqlCommand();
            var g_oSqlCmd2 = new SqlCommand();
            // SDR supplies the current contract row to every column block, so it must stay open
            // for the whole loop and is closed only after the last Read.
            SqlDataReader SDR;
            // EmailSql holds the statement text chosen by the current block. Each block copies it
            // into g_oSqlCmd2.CommandText before its loop, so every execution runs the statement
            // of the block it sits in.
            var EmailSql = default(string);
            // Both connections use Database.ConnectionString and are declared with using, so they
            // are disposed when the handler returns, after a normal finish and after the catch
            // alike.
            using var g_oSqlCon1 = new SqlConnection(Database.ConnectionString);
            // The write connection is opened alongside the read connection and stays open for the
            // whole import, serving every ExecuteNonQuery across all contracts.
            using var g_oSqlCon2 = new SqlConnection(Database.ConnectionString);
            // The try covers everything from opening the connections to closing the reader. A
            // failure at any step lands in the single catch below, for example an unreachable
            // server, a column name that SDR cannot find, or an insert the database rejects.
            try
            {
                // Shows the wait cursor while the loop runs; it is set back to the default after
                // the reader closes at the end of the try.
                Cursor.Current = Cursors.WaitCursor;
                // Both connections are opened before they are attached to commands; ExecuteReader
                // and ExecuteNonQuery both need an open connection.
                g_oSqlCon1.Open();
                g_oSqlCon2.Open();
                g_oSqlCmd1.Connection = g_oSqlCon1;
                g_oSqlCmd2.Connection = g_oSqlCon2;
                // Selects every column of every contract except the one with ID 28, ordered by ID,
                // so contracts are processed and their ClientStaff rows written in ascending ID
                // order. The blocks below look columns up by name, so every column they name must
                // exist in ServiceContract, or the first lookup for it throws.
                g_oSqlCmd1.CommandText = "SELECT * FROM ServiceContract WHERE ID<>28 ORDER BY ID";
                // The reader is forward-only: each Read in the loop moves to the next contract,
                // after which the previous row's values can no longer be read.
                SDR = g_oSqlCmd1.ExecuteReader();
                // EmailSql still holds its default null here, so the command has no statement yet.
                // Nothing executes before a block assigns one, because every ExecuteNonQuery sits
                // inside a block after that block's own CommandText assignment.
                g_oSqlCmd2.CommandText = EmailSql;
                // All parameters are created once, with placeholder values, and reused for every
                // contract and every block. A value set by one block stays in the parameter until
                // something overwrites it. Any parameter a later block does not assign is sent
                // with the value left by the most recent earlier assignment, made earlier in the
                // same contract row.
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0;
                // @CategoryID is the only numeric parameter besides @ContractID. The blocks assign
                // 3 for the primary and secondary contacts and 1 for the billing contact from the
                // Email column. They assign 4 for DER, application and every block after the full
                // reset.
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 0;
                // The VarChar parameters are created without a Size, so SqlClient sizes each one
                // from the value it holds when the command executes.
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Name", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Title", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Phone1", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@PhoneType1", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Phone2", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@PhoneType2", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Phone3", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@PhoneType3", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Email", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Address", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@City", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@State", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Zip", SqlDbType.VarChar)).Value = "";
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@Notes", SqlDbType.VarChar)).Value = "";
                // These 21 Bit parameters feed the EN* flag columns of ClientStaff. Each UPDATE
                // below writes only one or two of them, while the INSERT writes all of them, so
                // their values matter fully only when an address is new for the contract.
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENServiceItem", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENBilling", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENLiveMVR", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENNewDriver", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENSPH", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENDriverApp", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENDARandom", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueVehicle", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueDriver", SqlDbType.Bit)).Value = false;
                // No block in this handler ever sets @ENIssueMVR or any of the four @ENFMCSA
                // parameters to true, so every row it inserts gets false in those five columns.
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueMVR", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueAccident", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueRegDoc", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueDA", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueRoadsideInsp", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueSS", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueTraining", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENIssueHazmat", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENFMCSARoadsideInsp", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENFMCSAAccident", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENFMCSAViolation", SqlDbType.Bit)).Value = false;
                g_oSqlCmd2.Parameters.Add(new SqlParameter("@ENFMCSASS", SqlDbType.Bit)).Value = false;
                // Read returns false after the last row. With no matching contracts the body never
                // runs and nothing is written.
                while (SDR.Read())
                {
                    // A0 receives the comma-separated pieces of the current column and A1 the
                    // semicolon-separated pieces of one A0 element. Every block reassigns both
                    // before using them, so no pieces carry over from one column to the next.
                    string[] A0, A1;
                    // @ContractID is assigned only here, once per contract row; every block below
                    // matches and inserts with it.
                    g_oSqlCmd2.Parameters["@ContractID"].Value = RuntimeHelpers.GetObjectValue(SDR["ID"]);
                    // The comparison with DBNull.Value works because DBNull.Value is one shared
                    // instance, and it keeps a database null away from Conversions.ToString and
                    // the split. An empty but non-null column passes the check yet executes
                    // nothing: splitting an empty string yields one empty piece, which the inner
                    // test skips.
                    if (SDR["PrimaryContactEmail"] != DBNull.Value)
                    {
                        // Updates only ENServiceItem on an existing ClientStaff row with this
                        // contract and address, and inserts a full row when @@ROWCOUNT shows the
                        // UPDATE matched nothing. An address already stored for this contract
                        // keeps its name, category and other flags and only gains ENServiceItem. A
                        // new address gets every column from the current parameters, stamped
                        // 'Import' with the server's current time.
                        EmailSql = "  update ClientStaff set ENServiceItem=@ENServiceItem  where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // CommandText is set before the parameters are filled; nothing executes
                        // until the loop below, so the order within the block does not matter.
                        g_oSqlCmd2.CommandText = EmailSql;
                        // The whole contact record is set from the Primary columns before the
                        // split, because all the inserts for this column's address pieces share
                        // these values; only @Email changes from piece to piece.
                        g_oSqlCmd2.Parameters["@CategoryID"].Value = 3;
                        // GetObjectValue passes a string through unchanged. A database null
                        // arrives as DBNull.Value, which the parameter sends as SQL NULL, so a
                        // null PrimaryContact gives a NULL Name on any row inserted here.
                        g_oSqlCmd2.Parameters["@Name"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContact"]);
                        g_oSqlCmd2.Parameters["@Title"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactTitle"]);
                        g_oSqlCmd2.Parameters["@Phone1"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactPhone1"]);
                        g_oSqlCmd2.Parameters["@PhoneType1"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactPhone1Type"]);
                        g_oSqlCmd2.Parameters["@Phone2"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactPhone2"]);
                        g_oSqlCmd2.Parameters["@PhoneType2"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactPhone2Type"]);
                        // @Phone3 takes the fax column, while @PhoneType3 takes
                        // PrimaryContactPhone3Type, so an inserted row pairs the fax number with
                        // whatever that type column holds.
                        g_oSqlCmd2.Parameters["@Phone3"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactFax"]);
                        g_oSqlCmd2.Parameters["@PhoneType3"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactPhone3Type"]);
                        // Each execution below first overwrites @Email with one trimmed piece, so
                        // this whole-column value is never the one sent.
                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(Conversions.ToString(SDR["PrimaryContactEmail"]));
                        g_oSqlCmd2.Parameters["@Address"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactAddress"]);
                        g_oSqlCmd2.Parameters["@City"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactCity"]);
                        g_oSqlCmd2.Parameters["@State"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactState"]);
                        g_oSqlCmd2.Parameters["@Zip"].Value = RuntimeHelpers.GetObjectValue(SDR["PrimaryContactZip"]);
                        // Primary and secondary contacts get empty Notes; only the billing, DER
                        // and application blocks write something into Notes.
                        g_oSqlCmd2.Parameters["@Notes"].Value = "";
                        // Only ENServiceItem is true for primary-contact inserts. Every other flag
                        // is assigned explicitly, so these inserts do not depend on what an
                        // earlier contract left in the shared parameters.
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = true;
                        g_oSqlCmd2.Parameters["@ENBilling"].Value = false;
                        g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENNewDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENSPH"].Value = false;
                        g_oSqlCmd2.Parameters["@ENDriverApp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENDARandom"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDA"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueSS"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSARoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAViolation"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSASS"].Value = false;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["PrimaryContactEmail"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // UBound returns the last index, not the count, so the loop uses <= to
                        // visit every piece; a one-piece array has UBound 0 and runs once.
                        // Example: 'A, B;;C' splits on commas into 'A' and ' B;;C', so the loop
                        // runs for index 0 and index 1.
                        var loopTo = Information.UBound(A0);
                        // Each pass takes one comma piece, which may itself still hold several
                        // semicolon-separated addresses.
                        for (ctr = 0; ctr <= loopTo; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            // Continuing the example, ' B;;C' splits on semicolons into ' B', ''
                            // and 'C', so UBound is 2 and the inner loop runs three times.
                            var loopTo1 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo1; ctr2++)
                            {
                                // The binary comparison with the empty string skips zero-length
                                // pieces, so 'A, B;;C' executes three times, not four. A piece
                                // made only of spaces is not zero-length: it passes this test and
                                // is trimmed to an empty @Email before executing.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Trim removes the space left after a comma, so ' B' is
                                        // matched and stored as 'B'. Kept untrimmed, the leading
                                        // space would make the UPDATE's Email equality miss an
                                        // existing 'B' row for this contract, and a second row
                                        // would be inserted.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // The flag is re-asserted for each piece. The UPDATE reads
                                        // it as the new value of ENServiceItem, and the INSERT
                                        // reads it as that column's value.
                                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = true;
                                        // Each call sends one batch on the write connection: the
                                        // UPDATE, then the INSERT only if nothing matched. If the
                                        // same address appears twice in this column, the first
                                        // pass inserts it and the second only updates that row, so
                                        // the contract still ends up with a single row for it.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = false;
                    }

                    // CategoryID, contact details and Notes are all assigned here. @ContractID is
                    // the one set for this row at the top of the loop.
                    if (SDR["SecondaryContactEmail"] != DBNull.Value)
                    {
                        // Repeats the primary layout with the Secondary columns, again under
                        // category 3 with only ENServiceItem true. If a secondary address equals
                        // one the primary block already wrote for this contract, the UPDATE finds
                        // that row, so the secondary contact's name and phones are not stored for
                        // it.
                        g_oSqlCmd2.Parameters["@CategoryID"].Value = 3;
                        // A null SecondaryContact is sent as SQL NULL, just as in the primary
                        // block.
                        g_oSqlCmd2.Parameters["@Name"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContact"]);
                        g_oSqlCmd2.Parameters["@Title"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactTitle"]);
                        g_oSqlCmd2.Parameters["@Phone1"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactPhone1"]);
                        g_oSqlCmd2.Parameters["@PhoneType1"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactPhone1Type"]);
                        g_oSqlCmd2.Parameters["@Phone2"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactPhone2"]);
                        g_oSqlCmd2.Parameters["@PhoneType2"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactPhone2Type"]);
                        // As in the primary block, the fax column goes into @Phone3 beside the
                        // Phone3Type column.
                        g_oSqlCmd2.Parameters["@Phone3"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactFax"]);
                        g_oSqlCmd2.Parameters["@PhoneType3"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactPhone3Type"]);
                        // Overwritten by a trimmed piece before each execution, like the primary
                        // block's @Email.
                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(Conversions.ToString(SDR["SecondaryContactEmail"]));
                        g_oSqlCmd2.Parameters["@Address"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactAddress"]);
                        g_oSqlCmd2.Parameters["@City"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactCity"]);
                        g_oSqlCmd2.Parameters["@State"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactState"]);
                        g_oSqlCmd2.Parameters["@Zip"].Value = RuntimeHelpers.GetObjectValue(SDR["SecondaryContactZip"]);
                        // Notes is blanked explicitly, so these inserts carry empty Notes whatever
                        // an earlier block or contract left in the parameter.
                        g_oSqlCmd2.Parameters["@Notes"].Value = "";
                        // ENServiceItem is true for every secondary-contact insert; the flags
                        // after it are all false, so a new secondary address carries no other
                        // notification flag.
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = true;
                        g_oSqlCmd2.Parameters["@ENBilling"].Value = false;
                        g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENNewDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENSPH"].Value = false;
                        g_oSqlCmd2.Parameters["@ENDriverApp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENDARandom"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDA"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueSS"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSARoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAViolation"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSASS"].Value = false;
                        // The statement matches the primary block's apart from its leading spaces,
                        // so an existing row for this contract and address only gains
                        // ENServiceItem.
                        EmailSql = "update ClientStaff set ENServiceItem=@ENServiceItem  where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // CommandText is assigned after the parameters here rather than before;
                        // nothing executes until the loop, so either order gives the same result.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["SecondaryContactEmail"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // SecondaryContactEmail is split the same way as the primary column, first
                        // on commas, then on semicolons within each piece.
                        var loopTo2 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo2; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            // A value such as ';' yields two empty pieces here, so the inner loop
                            // runs twice but executes nothing.
                            var loopTo3 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo3; ctr2++)
                            {
                                // Only non-empty pieces reach an execution; the descriptive
                                // parameters set above stay the same for every piece.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Trimming both ends of each piece keeps 'B ' and ' B'
                                        // from being stored as different addresses.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = true;
                                        // A new address inserted here carries the secondary
                                        // contact's name, title, phones and address; an address
                                        // already present for the contract only has ENServiceItem
                                        // set.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = false;
                    }

                    // The contract's own Email column feeds the billing block. Its rows get
                    // category 1, Name from Contact, Title from BillTo, Address1 as Address and
                    // Address2 in Notes.
                    if (SDR["Email"] != DBNull.Value)
                    {
                        // Category 1 is assigned only in this block.
                        g_oSqlCmd2.Parameters["@CategoryID"].Value = 1;
                        g_oSqlCmd2.Parameters["@Name"].Value = RuntimeHelpers.GetObjectValue(SDR["Contact"]);
                        // BillTo lands in the Title column of the rows inserted here.
                        g_oSqlCmd2.Parameters["@Title"].Value = RuntimeHelpers.GetObjectValue(SDR["BillTo"]);
                        // SqlDataReader looks a name up case-sensitively first and then
                        // case-insensitively, so 'phone1' finds a column spelled Phone1.
                        g_oSqlCmd2.Parameters["@Phone1"].Value = RuntimeHelpers.GetObjectValue(SDR["phone1"]);
                        g_oSqlCmd2.Parameters["@PhoneType1"].Value = RuntimeHelpers.GetObjectValue(SDR["Phone1Type"]);
                        g_oSqlCmd2.Parameters["@Phone2"].Value = RuntimeHelpers.GetObjectValue(SDR["Phone2"]);
                        g_oSqlCmd2.Parameters["@PhoneType2"].Value = RuntimeHelpers.GetObjectValue(SDR["Phone2Type"]);
                        // Fax goes into @Phone3 and Phone3Type into @PhoneType3, matching the
                        // pairing used for the two contact blocks above.
                        g_oSqlCmd2.Parameters["@Phone3"].Value = RuntimeHelpers.GetObjectValue(SDR["Fax"]);
                        g_oSqlCmd2.Parameters["@PhoneType3"].Value = RuntimeHelpers.GetObjectValue(SDR["Phone3Type"]);
                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(Conversions.ToString(SDR["Email"]));
                        g_oSqlCmd2.Parameters["@Address"].Value = RuntimeHelpers.GetObjectValue(SDR["Address1"]);
                        g_oSqlCmd2.Parameters["@City"].Value = RuntimeHelpers.GetObjectValue(SDR["City"]);
                        g_oSqlCmd2.Parameters["@State"].Value = RuntimeHelpers.GetObjectValue(SDR["State"]);
                        g_oSqlCmd2.Parameters["@Zip"].Value = RuntimeHelpers.GetObjectValue(SDR["Zip"]);
                        // Address2 goes into Notes, while Address1 alone fills the Address column.
                        g_oSqlCmd2.Parameters["@Notes"].Value = RuntimeHelpers.GetObjectValue(SDR["Address2"]);
                        // Billing inserts are the only ones with ENBilling true; ENServiceItem is
                        // true for them as well.
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = true;
                        g_oSqlCmd2.Parameters["@ENBilling"].Value = true;
                        g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENNewDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENSPH"].Value = false;
                        g_oSqlCmd2.Parameters["@ENDriverApp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENDARandom"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDA"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueSS"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSARoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAViolation"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSASS"].Value = false;
                        // This UPDATE sets both ENServiceItem and ENBilling. Example: if
                        // PrimaryContactEmail and Email both hold 'A', the primary block inserts A
                        // with ENServiceItem 1 and ENBilling 0. This block then updates that row
                        // to ENBilling 1, and its Name and category stay the primary contact's.
                        EmailSql = "update ClientStaff set ENServiceItem=@ENServiceItem,ENBilling=@ENBilling  where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // From here on the command carries the billing statement until the next
                        // block replaces it.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["Email"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The Email column is split on commas and then semicolons in the same way
                        // as the contact columns.
                        var loopTo4 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo4; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo5 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo5; ctr2++)
                            {
                                // Empty pieces from doubled or trailing separators are skipped
                                // here as well.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // @Email gets the trimmed piece, so the UPDATE compares
                                        // the address without surrounding spaces.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = true;
                                        // Both flags are raised for each piece, because this
                                        // block's UPDATE writes both columns.
                                        g_oSqlCmd2.Parameters["@ENBilling"].Value = true;
                                        // Inserts from this call carry category 1 and the billing
                                        // contact's details set above.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = false;
                        // ENBilling is lowered as well as ENServiceItem, since this is the only
                        // block that raises it; left true, the DER block would still clear it,
                        // because it assigns every flag.
                        g_oSqlCmd2.Parameters["@ENBilling"].Value = false;
                    }

                    // The DER columns produce category 4 rows with Notes 'DER', blank address
                    // fields, and only DERPhone and DERFax as phone numbers.
                    if (SDR["DEREmail"] != DBNull.Value)
                    {
                        g_oSqlCmd2.Parameters["@CategoryID"].Value = 4;
                        // DERName and DERTitle replace the billing contact's values left in @Name
                        // and @Title.
                        g_oSqlCmd2.Parameters["@Name"].Value = RuntimeHelpers.GetObjectValue(SDR["DERName"]);
                        g_oSqlCmd2.Parameters["@Title"].Value = RuntimeHelpers.GetObjectValue(SDR["DERTitle"]);
                        g_oSqlCmd2.Parameters["@Phone1"].Value = RuntimeHelpers.GetObjectValue(SDR["DERPhone"]);
                        // PhoneType1, Phone2 and PhoneType2 are blanked, so values the billing
                        // block left in them for this contract are not inserted with the DER rows.
                        g_oSqlCmd2.Parameters["@PhoneType1"].Value = "";
                        g_oSqlCmd2.Parameters["@Phone2"].Value = "";
                        g_oSqlCmd2.Parameters["@PhoneType2"].Value = "";
                        // DERFax goes into @Phone3 with the literal type 'Fax'.
                        g_oSqlCmd2.Parameters["@Phone3"].Value = RuntimeHelpers.GetObjectValue(SDR["DERFax"]);
                        g_oSqlCmd2.Parameters["@PhoneType3"].Value = "Fax";
                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(Conversions.ToString(SDR["DEREmail"]));
                        // The address fields are blanked for the same reason as the phones: the
                        // billing block's Address1, City, State and Zip would otherwise be carried
                        // into the DER rows.
                        g_oSqlCmd2.Parameters["@Address"].Value = "";
                        g_oSqlCmd2.Parameters["@City"].Value = "";
                        g_oSqlCmd2.Parameters["@State"].Value = "";
                        g_oSqlCmd2.Parameters["@Zip"].Value = "";
                        g_oSqlCmd2.Parameters["@Notes"].Value = "DER";
                        // Both service flags are cleared, so DER inserts carry neither
                        // ENServiceItem nor ENBilling.
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = false;
                        g_oSqlCmd2.Parameters["@ENBilling"].Value = false;
                        g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENNewDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENSPH"].Value = false;
                        g_oSqlCmd2.Parameters["@ENDriverApp"].Value = false;
                        // ENDARandom is the flag this block's UPDATE writes.
                        g_oSqlCmd2.Parameters["@ENDARandom"].Value = true;
                        g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = false;
                        // ENIssueDA is also true on insert, but the UPDATE below sets only
                        // ENDARandom. An address already on file for this contract therefore gains
                        // ENDARandom while its ENIssueDA stays as it was.
                        g_oSqlCmd2.Parameters["@ENIssueDA"].Value = true;
                        g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueSS"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSARoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAViolation"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSASS"].Value = false;
                        // On a match only ENDARandom changes. A billing or contact row for the
                        // same address keeps its category 1 or 3, its name and its service flags.
                        EmailSql = "update ClientStaff set ENDARandom=@ENDARandom where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The DER statement replaces the billing one on the command for every
                        // execution in this block.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["DEREmail"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // DEREmail is split the same way, commas first and then semicolons.
                        var loopTo6 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo6; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo7 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo7; ctr2++)
                            {
                                // Empty pieces are skipped, so a DEREmail made only of separators
                                // writes nothing for the contract.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent, as in the
                                        // blocks above.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // Only ENDARandom is raised again per piece; @ENIssueDA
                                        // keeps the true set above throughout the loop.
                                        g_oSqlCmd2.Parameters["@ENDARandom"].Value = true;
                                        // New DER addresses are inserted with both ENDARandom and
                                        // ENIssueDA true, plus the DER name, title and phones.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENDARandom"].Value = false;
                    }

                    // The application submission column also produces category 4 rows. Their only
                    // descriptive content is the Notes text 'Application Submittal Email'.
                    if (SDR["ApplicationSubmissionEmail"] != DBNull.Value)
                    {
                        // Every descriptive field is blanked because the DER block may have left
                        // DERName, DERPhone, 'Fax' and 'DER' in these parameters for this
                        // contract.
                        g_oSqlCmd2.Parameters["@CategoryID"].Value = 4;
                        g_oSqlCmd2.Parameters["@Name"].Value = "";
                        g_oSqlCmd2.Parameters["@Title"].Value = "";
                        g_oSqlCmd2.Parameters["@Phone1"].Value = "";
                        g_oSqlCmd2.Parameters["@PhoneType1"].Value = "";
                        g_oSqlCmd2.Parameters["@Phone2"].Value = "";
                        g_oSqlCmd2.Parameters["@PhoneType2"].Value = "";
                        g_oSqlCmd2.Parameters["@Phone3"].Value = "";
                        g_oSqlCmd2.Parameters["@PhoneType3"].Value = "";
                        // Unlike the other blocks, @Email takes the column value without Trim; the
                        // loop replaces it with a trimmed piece before each execution anyway.
                        g_oSqlCmd2.Parameters["@Email"].Value = RuntimeHelpers.GetObjectValue(SDR["ApplicationSubmissionEmail"]);
                        g_oSqlCmd2.Parameters["@Address"].Value = "";
                        g_oSqlCmd2.Parameters["@City"].Value = "";
                        g_oSqlCmd2.Parameters["@State"].Value = "";
                        g_oSqlCmd2.Parameters["@Zip"].Value = "";
                        g_oSqlCmd2.Parameters["@Notes"].Value = "Application Submittal Email";
                        g_oSqlCmd2.Parameters["@ENServiceItem"].Value = false;
                        g_oSqlCmd2.Parameters["@ENBilling"].Value = false;
                        g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENNewDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENSPH"].Value = false;
                        // ENDriverApp is the flag this block's UPDATE writes.
                        g_oSqlCmd2.Parameters["@ENDriverApp"].Value = true;
                        g_oSqlCmd2.Parameters["@ENDARandom"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueMVR"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = false;
                        // ENIssueDA is true here too, so it appears on every row this block
                        // inserts, while the UPDATE below touches only ENDriverApp.
                        g_oSqlCmd2.Parameters["@ENIssueDA"].Value = true;
                        g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueSS"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = false;
                        g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSARoadsideInsp"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAAccident"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSAViolation"].Value = false;
                        g_oSqlCmd2.Parameters["@ENFMCSASS"].Value = false;
                        // On a match only ENDriverApp changes, so an address already written by
                        // the DER block keeps its DER name and Notes and gains ENDriverApp.
                        EmailSql = "update ClientStaff set ENDriverApp=@ENDriverApp where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The application statement stays on the command until the vehicle block,
                        // or a later block, replaces it.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["ApplicationSubmissionEmail"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // ApplicationSubmissionEmail is split like the other columns, so several
                        // addresses in it each get their own row or update.
                        var loopTo8 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo8; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo9 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo9; ctr2++)
                            {
                                // Empty pieces are skipped; each remaining piece triggers one
                                // execution.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // The trimmed piece replaces the untrimmed whole-column
                                        // value set above.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // Only ENDriverApp is raised again per piece; @ENIssueDA
                                        // stays true until the full reset that follows the block.
                                        g_oSqlCmd2.Parameters["@ENDriverApp"].Value = true;
                                        // Inserts from this call carry category 4, empty contact
                                        // fields, the application Notes, and ENDriverApp and
                                        // ENIssueDA true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENDriverApp"].Value = false;
                    }

                    // Every descriptive field and every flag is reset here, whether or not the
                    // contract has vehicle addresses, so the vehicle rows and every later block start
                    // from a known state regardless of which earlier blocks ran for this contract.
                    // ENDARandom is cleared again further down in this reset, so this earlier
                    // assignment has no separate effect.
                    g_oSqlCmd2.Parameters["@ENDARandom"].Value = false;
                    // No later block assigns @CategoryID, so every row inserted from here to the
                    // end of the contract gets category 4.
                    g_oSqlCmd2.Parameters["@CategoryID"].Value = 4;
                    // Blanking Name clears the DER name or any other contact name still held from
                    // earlier blocks of this contract.
                    g_oSqlCmd2.Parameters["@Name"].Value = "";
                    g_oSqlCmd2.Parameters["@Title"].Value = "";
                    g_oSqlCmd2.Parameters["@Phone1"].Value = "";
                    g_oSqlCmd2.Parameters["@PhoneType1"].Value = "";
                    g_oSqlCmd2.Parameters["@Phone2"].Value = "";
                    g_oSqlCmd2.Parameters["@PhoneType2"].Value = "";
                    g_oSqlCmd2.Parameters["@Phone3"].Value = "";
                    g_oSqlCmd2.Parameters["@PhoneType3"].Value = "";
                    g_oSqlCmd2.Parameters["@Address"].Value = "";
                    g_oSqlCmd2.Parameters["@City"].Value = "";
                    g_oSqlCmd2.Parameters["@State"].Value = "";
                    g_oSqlCmd2.Parameters["@Zip"].Value = "";
                    // Notes is cleared, so the 'DER' and application Notes values do not reach the
                    // rows inserted by the later blocks.
                    g_oSqlCmd2.Parameters["@Notes"].Value = "";
                    g_oSqlCmd2.Parameters["@ENServiceItem"].Value = false;
                    g_oSqlCmd2.Parameters["@ENBilling"].Value = false;
                    g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = false;
                    g_oSqlCmd2.Parameters["@ENNewDriver"].Value = false;
                    g_oSqlCmd2.Parameters["@ENSPH"].Value = false;
                    g_oSqlCmd2.Parameters["@ENDriverApp"].Value = false;
                    g_oSqlCmd2.Parameters["@ENDARandom"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueMVR"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueDA"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueSS"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = false;
                    g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = false;
                    g_oSqlCmd2.Parameters["@ENFMCSARoadsideInsp"].Value = false;
                    g_oSqlCmd2.Parameters["@ENFMCSAAccident"].Value = false;
                    g_oSqlCmd2.Parameters["@ENFMCSAViolation"].Value = false;
                    // @Email is the only parameter this reset leaves untouched. It still holds the
                    // last piece from an earlier block, but every later execution overwrites it
                    // first.
                    g_oSqlCmd2.Parameters["@ENFMCSASS"].Value = false;
                    // The vehicle block and each block after it follow one pattern. Each picks an
                    // UPDATE that sets only its own flag, raises that flag for each piece,
                    // executes, then lowers the flag after the loop, so exactly one flag is true
                    // in every insert these blocks make.
                    if (SDR["EmailVehicle"] != DBNull.Value)
                    {
                        // On a match only ENIssueVehicle changes. An address first written by an
                        // earlier block keeps that block's category, name and flags.
                        EmailSql = "update ClientStaff set ENIssueVehicle=@ENIssueVehicle where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // Every block from here on assigns CommandText just before its split, so a
                        // block that does not run leaves the command unchanged, but also executes
                        // nothing.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailVehicle"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // EmailVehicle is split on commas and then semicolons; for example 'A;B'
                        // runs two executions with the same category-4 blank record.
                        var loopTo10 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo10; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo11 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo11; ctr2++)
                            {
                                // Empty pieces are skipped, as in every block.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each address is trimmed, so it matches rows that earlier
                                        // blocks stored for the same address without spaces.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueVehicle is the only flag true during this loop,
                                        // so new rows carry just that flag.
                                        g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = true;
                                        // A new address gets a category 4 row with empty Name,
                                        // phones and address fields.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueVehicle"].Value = false;
                    }

                    // From here on each block sets only CommandText and its own flag. CategoryID,
                    // Name, phones, address, Notes and all other flags are the blanks set before the
                    // vehicle block.
                    if (SDR["EmailDriver"] != DBNull.Value)
                    {
                        // Updates only ENIssueDriver on a match. Example: if 'A' appeared in
                        // EmailVehicle, the vehicle block inserted it, and this block updates that
                        // same row to ENIssueDriver 1 and inserts nothing.
                        EmailSql = "update ClientStaff set ENIssueDriver=@ENIssueDriver where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The driver statement replaces whatever the command held before.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailDriver"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // EmailDriver is split in the same two stages as the other columns.
                        var loopTo12 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo12; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo13 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo13; ctr2++)
                            {
                                // Empty pieces produce no execution.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // The trimmed piece replaces the address left in @Email by
                                        // the previous block.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueDriver is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = true;
                                        // A new address is inserted with category 4, blank details
                                        // and only ENIssueDriver true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueDriver"].Value = false;
                    }

                    // EmailAccident maps to the ENIssueAccident flag, not to ENFMCSAAccident.
                    if (SDR["EmailAccident"] != DBNull.Value)
                    {
                        // Updates only ENIssueAccident on a match, so an address already on file
                        // for the contract keeps all its other columns.
                        EmailSql = "update ClientStaff set ENIssueAccident=@ENIssueAccident where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // Set before the split, so every piece of this column runs the accident
                        // statement.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailAccident"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // EmailAccident is split on commas and then semicolons.
                        var loopTo14 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo14; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo15 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo15; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before matching and inserting.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // Raised per piece and lowered after the loop, so no later
                                        // block inherits it.
                                        g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = true;
                                        // A new address is inserted with category 4 and only
                                        // ENIssueAccident true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueAccident"].Value = false;
                    }

                    // EmailRoadsideInspection maps to ENIssueRoadsideInsp, not to
                    // ENFMCSARoadsideInsp.
                    if (SDR["EmailRoadsideInspection"] != DBNull.Value)
                    {
                        // Updates only ENIssueRoadsideInsp on a match.
                        EmailSql = "update ClientStaff set ENIssueRoadsideInsp=@ENIssueRoadsideInsp where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The roadside statement replaces the previous block's statement on the
                        // command.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailRoadsideInspection"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The column is split on commas and then semicolons, as above.
                        var loopTo16 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo16; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo17 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo17; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueRoadsideInsp is the only flag true during this
                                        // loop.
                                        g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = true;
                                        // A new address gets a category 4 row with only
                                        // ENIssueRoadsideInsp true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueRoadsideInsp"].Value = false;
                    }

                    // EmailDrugAlcohol maps to ENIssueDA. An address that the DER or application
                    // block already inserted for this contract has ENIssueDA true, and this UPDATE
                    // sets it true again.
                    if (SDR["EmailDrugAlcohol"] != DBNull.Value)
                    {
                        // Updates only ENIssueDA on a match.
                        EmailSql = "update ClientStaff set ENIssueDA=@ENIssueDA where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The command now runs the drug and alcohol statement for every piece
                        // below.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailDrugAlcohol"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // EmailDrugAlcohol is split in two stages like the others.
                        var loopTo18 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo18; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo19 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo19; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Trimmed so the match against rows from the DER and
                                        // application blocks succeeds.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueDA is the only flag true during this loop, since
                                        // the full reset cleared the true value the DER and
                                        // application blocks had set.
                                        g_oSqlCmd2.Parameters["@ENIssueDA"].Value = true;
                                        // New addresses are inserted with category 4 and only
                                        // ENIssueDA true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueDA"].Value = false;
                    }

                    // EmailRegistrationDoc maps to ENIssueRegDoc.
                    if (SDR["EmailRegistrationDoc"] != DBNull.Value)
                    {
                        // Updates only ENIssueRegDoc on a match.
                        EmailSql = "update ClientStaff set ENIssueRegDoc=@ENIssueRegDoc where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The registration statement replaces the previous one on the command.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailRegistrationDoc"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The column is split on commas and then semicolons.
                        var loopTo20 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo20; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo21 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo21; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueRegDoc is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = true;
                                        // New addresses get a category 4 row with only
                                        // ENIssueRegDoc true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueRegDoc"].Value = false;
                    }

                    // EmailSafetyScore maps to ENIssueSS, not to ENFMCSASS.
                    if (SDR["EmailSafetyScore"] != DBNull.Value)
                    {
                        // Updates only ENIssueSS on a match.
                        EmailSql = "update ClientStaff set ENIssueSS=@ENIssueSS where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The safety score statement replaces the previous one on the command.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailSafetyScore"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The column is split on commas and then semicolons.
                        var loopTo22 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo22; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo23 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo23; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueSS is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENIssueSS"].Value = true;
                                        // New addresses get a category 4 row with only ENIssueSS
                                        // true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueSS"].Value = false;
                    }

                    // The EmailContract column drives the ENIssueHazmat flag, as both the UPDATE
                    // text and the per-piece assignment below show.
                    if (SDR["EmailContract"] != DBNull.Value)
                    {
                        // Updates only ENIssueHazmat on a match.
                        EmailSql = "update ClientStaff set ENIssueHazmat=@ENIssueHazmat where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // This statement replaces the previous one on the command.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["EmailContract"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // EmailContract is split on commas and then semicolons.
                        var loopTo24 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo24; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo25 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo25; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueHazmat is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = true;
                                        // New addresses get a category 4 row with only
                                        // ENIssueHazmat true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueHazmat"].Value = false;
                    }

                    // The emailLiveMvrEmail column maps to ENLiveMVR; the reader's name lookup
                    // finds it even if the stored casing differs.
                    if (SDR["emailLiveMvrEmail"] != DBNull.Value)
                    {
                        // Updates only ENLiveMVR on a match.
                        EmailSql = "update ClientStaff set ENLiveMVR=@ENLiveMVR where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The live MVR statement replaces the previous one on the command.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["emailLiveMvrEmail"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The column is split on commas and then semicolons.
                        var loopTo26 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo26; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo27 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo27; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENLiveMVR is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = true;
                                        // New addresses get a category 4 row with only ENLiveMVR
                                        // true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENLiveMVR"].Value = false;
                    }

                    // The emailTraining column maps to ENIssueTraining.
                    if (SDR["emailTraining"] != DBNull.Value)
                    {
                        // Updates only ENIssueTraining on a match.
                        EmailSql = "update ClientStaff set ENIssueTraining=@ENIssueTraining where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The training statement replaces the previous one on the command.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["emailTraining"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The column is split on commas and then semicolons.
                        var loopTo28 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo28; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo29 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo29; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENIssueTraining is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = true;
                                        // New addresses get a category 4 row with only
                                        // ENIssueTraining true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENIssueTraining"].Value = false;
                    }

                    // The emailNewDriverEmail column maps to ENNewDriver.
                    if (SDR["emailNewDriverEmail"] != DBNull.Value)
                    {
                        // Updates only ENNewDriver on a match.
                        EmailSql = "update ClientStaff set ENNewDriver=@ENNewDriver where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The new driver statement replaces the previous one on the command.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["emailNewDriverEmail"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The column is split on commas and then semicolons.
                        var loopTo30 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo30; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo31 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo31; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENNewDriver is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENNewDriver"].Value = true;
                                        // New addresses get a category 4 row with only ENNewDriver
                                        // true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENNewDriver"].Value = false;
                    }

                    // The emailSPHResponsesEmail column maps to ENSPH and is the last block for
                    // the contract. Once its reset runs, every flag parameter is false again, and
                    // that is the state the next contract starts from.
                    if (SDR["emailSPHResponsesEmail"] != DBNull.Value)
                    {
                        // Updates only ENSPH on a match.
                        EmailSql = "update ClientStaff set ENSPH=@ENSPH where ContractID=@contractid and Email=@email IF @@ROWCOUNT=0\r\n                        insert into ClientStaff (ContractID, CategoryID, Name, Title, Phone1, PhoneType1, Phone2, PhoneType2, Phone3, PhoneType3, Email, Address, City, State, Zip, Notes, \r\n\t\t\t\t\t\tENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, \r\n                        ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, \r\n\t\t\t\t\t\tENIssueAccident, ENIssueRegDoc, ENIssueDA, ENIssueRoadsideInsp, ENIssueSS, \r\n\t\t\t\t\t\tENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, ENFMCSAViolation, \r\n\t\t\t\t\t\tENFMCSASS, EnteredDate, EnteredBy, EditedDate, EditedBy)\r\n                        Values (@ContractID, @CategoryID, @Name, @Title, @Phone1, @PhoneType1, @Phone2, @PhoneType2, @Phone3, @PhoneType3, @Email, @Address, @City, @State, @Zip, @Notes, \r\n\t\t\t\t\t\t@ENServiceItem, @ENBilling, @ENLiveMVR, @ENNewDriver, @ENSPH, \r\n                        @ENDriverApp, @ENDARandom, @ENIssueVehicle, @ENIssueDriver, @ENIssueMVR, \r\n\t\t\t\t\t\t@ENIssueAccident, @ENIssueRegDoc, @ENIssueDA, @ENIssueRoadsideInsp, @ENIssueSS, \r\n\t\t\t\t\t\t@ENIssueTraining, @ENIssueHazmat, @ENFMCSARoadsideInsp, @ENFMCSAAccident, @ENFMCSAViolation, \r\n\t\t\t\t\t\t@ENFMCSASS, GETDATE(), 'Import', GETDATE(), 'Import')";
                        // The SPH statement stays on the command until the next contract's first
                        // non-null block replaces it.
                        g_oSqlCmd2.CommandText = EmailSql;

                        // Split based on commas
                        A0 = Strings.Split(Conversions.ToString(SDR["emailSPHResponsesEmail"]), ",", -1, CompareMethod.Binary);
                        int ctr;
                        // The column is split on commas and then semicolons.
                        var loopTo32 = Information.UBound(A0);
                        for (ctr = 0; ctr <= loopTo32; ctr++)
                        {
                            // Split based on semicolons
                            A1 = Strings.Split(A0[ctr], ";", -1, CompareMethod.Binary);
                            int ctr2;
                            var loopTo33 = Information.UBound(A1);
                            for (ctr2 = 0; ctr2 <= loopTo33; ctr2++)
                            {
                                // Empty pieces are skipped.
                                if (Operators.CompareString(A1[ctr2], "", false) != 0)
                                {
                                    {
                                        // Each piece is trimmed before it is sent.
                                        g_oSqlCmd2.Parameters["@Email"].Value = Strings.Trim(A1[ctr2]);
                                        // ENSPH is the only flag true during this loop.
                                        g_oSqlCmd2.Parameters["@ENSPH"].Value = true;
                                        // New addresses get a category 4 row with only ENSPH true.
                                        g_oSqlCmd2.ExecuteNonQuery();
                                    }
                                }
                            }
                        }

                        // Reset this to false
                        g_oSqlCmd2.Parameters["@ENSPH"].Value = false;
                    }
                }

                // The reader is closed once Read returns false, after every contract has been
                // processed; only then is the read connection free.
                SDR.Close();
                // Restores the normal cursor once the import has finished without an exception.
                Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                // SetProjectError records the exception for the Visual Basic Err object, and
                // ClearProjectError clears it again after the message box closes.
                ProjectData.SetProjectError(ex);
                Exception excep = ex;
                // Shows the exception's full text, including its type, message and stack trace.
                // The loop is not resumed, so contracts after the failing one are left
                // unprocessed.
                MessageBox.Show(excep.ToString());
                ProjectData.ClearProjectError();
            }
        }
    }
}
