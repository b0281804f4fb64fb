using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using global::Microsoft.VisualBasic;
using global::Microsoft.VisualBasic.CompilerServices;
using Logic;

namespace GUI;

public partial class DriverEmploymentHistory : Form
{
	private void btnSendEmailFirst_Click(object sender, EventArgs e)
	{
		SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
		long num = 0L;
		long num2 = 0L;
		if (cmbWebAppSig.SelectedIndex > 0)
		{
			num = Conversions.ToLong(((ListItem)cmbWebAppSig.SelectedItem).Value.ToString());
		}
		if (cmbDocSig.SelectedIndex > 0)
		{
			num2 = Conversions.ToLong(((ListItem)cmbDocSig.SelectedItem).Value.ToString());
		}
		if (Operators.CompareString(txtEmail.Text, "", TextCompare: false) != 0 & (num > 0 | num2 > 0) & !chkResultReceived.Checked)
		{
			checked
			{
				try
				{
					sqlConnection.Open();
					long prevEmpID = Conversions.ToLong(txtID.Text);
					if (!SendEmail(ref sqlConnection, txtEmail.Text, ref prevEmpID, ref num, ref num2))
					{
						return;
					}
					txtID.Text = Conversions.ToString(prevEmpID);
					chkFirstAttempt.Checked = true;
					cmbFirstAttemptMethod.Text = "Email Web Link";
					dtFirstAttempt.Value = DateAndTime.Now;
					SqlCommand sqlCommand = new SqlCommand();
					sqlCommand.Connection = sqlConnection;
					string cmdText = "UPDATE DriverEmploymentHistory SET \r\n                        FirstAttemptMade=@FirstAttemptMade, FirstAttemptMethod=@FirstAttemptMethod, FirstAttemptMethodOther=@FirstAttemptMethodOther, FirstAttemptDate=@FirstAttemptDate, FirstAttemptRemarks=@FirstAttemptRemarks, \r\n                        EditedDate=GETDATE(),EditedBy=@EditedBy\r\n                        WHERE ID=@ID";
					sqlCommand.Parameters.Add(new SqlParameter("ID", SqlDbType.BigInt)).Value = txtID.Text;
					sqlCommand.CommandText = cmdText;
					sqlCommand.Parameters.Add(new SqlParameter("@FirstAttemptMade", SqlDbType.Bit)).Value = chkFirstAttempt.Checked;
					sqlCommand.Parameters.Add(new SqlParameter("@FirstAttemptMethod", SqlDbType.VarChar)).Value = cmbFirstAttemptMethod.Text;
					sqlCommand.Parameters.Add(new SqlParameter("@FirstAttemptMethodOther", SqlDbType.VarChar)).Value = txtFirstAttemptOther.Text;
					sqlCommand.Parameters.Add(new SqlParameter("@FirstAttemptDate", SqlDbType.DateTime)).Value = dtFirstAttempt.Value.Date;
					sqlCommand.Parameters.Add(new SqlParameter("@FirstAttemptRemarks", SqlDbType.VarChar)).Value = txtFirstAttemptRemarks.Text;
					sqlCommand.Parameters.Add(new SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = User.current.username;
					sqlCommand.ExecuteNonQuery();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex2 = ex;
					this.HandleException("Error emailing employment history link" + txtID.Text, ex2);
					ProjectData.ClearProjectError();
				}
				finally
				{
					sqlConnection.Close();
				}
			}
		}
		else
		{
			MessageBox.Show("No Email Address Specified for Employer or no SPH release signature found for Driver or SPH already received.");
		}
	}

	private void btnSendEmailFinal_Click(object sender, EventArgs e)
	{
		SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
		long num = 0L;
		long num2 = 0L;
		if (cmbWebAppSig.SelectedIndex > 0)
		{
			num = Conversions.ToLong(((ListItem)cmbWebAppSig.SelectedItem).Value.ToString());
		}
		if (cmbDocSig.SelectedIndex > 0)
		{
			num2 = Conversions.ToLong(((ListItem)cmbDocSig.SelectedItem).Value.ToString());
		}
		if (Operators.CompareString(txtEmail.Text, "", TextCompare: false) != 0 & (num > 0 | num2 > 0) & !chkResultReceived.Checked)
		{
			checked
			{
				try
				{
					sqlConnection.Open();
					long prevEmpID = Conversions.ToLong(txtID.Text);
					if (!SendEmail(ref sqlConnection, txtEmail.Text, ref prevEmpID, ref num, ref num2))
					{
						return;
					}
					txtID.Text = Conversions.ToString(prevEmpID);
					chkFinalAttempt.Checked = true;
					cmbFinalAttemptMethod.Text = "Email Web Link";
					dtFinalAttempt.Value = DateAndTime.Now;
					SqlCommand sqlCommand = new SqlCommand();
					sqlCommand.Connection = sqlConnection;
					string cmdText = "UPDATE DriverEmploymentHistory SET \r\n                        FinalAttemptMade=@FinalAttemptMade,FinalAttemptMethod=@FinalAttemptMethod, FinalAttemptMethodOther=@FinalAttemptMethodOther, FinalAttemptDate=@FinalAttemptDate,FinalAttemptRemarks=@FinalAttemptRemarks, \r\n                        EditedDate=GETDATE(),EditedBy=@EditedBy\r\n                        WHERE ID=@ID";
					sqlCommand.Parameters.Add(new SqlParameter("ID", SqlDbType.BigInt)).Value = txtID.Text;
					sqlCommand.CommandText = cmdText;
					sqlCommand.Parameters.Add(new SqlParameter("@FinalAttemptMade", SqlDbType.Bit)).Value = chkFinalAttempt.Checked;
					sqlCommand.Parameters.Add(new SqlParameter("@FinalAttemptMethod", SqlDbType.VarChar)).Value = cmbFinalAttemptMethod.Text;
					sqlCommand.Parameters.Add(new SqlParameter("@FinalAttemptMethodOther", SqlDbType.VarChar)).Value = txtFinalAttemptOther.Text;
					sqlCommand.Parameters.Add(new SqlParameter("@FinalAttemptDate", SqlDbType.DateTime)).Value = dtFinalAttempt.Value.Date;
					sqlCommand.Parameters.Add(new SqlParameter("@FinalAttemptRemarks", SqlDbType.VarChar)).Value = txtFinalAttemptRemarks.Text;
					sqlCommand.Parameters.Add(new SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = User.current.username;
					sqlCommand.ExecuteNonQuery();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex2 = ex;
					this.HandleException("Error emailing employment history link" + txtID.Text, ex2);
					ProjectData.ClearProjectError();
				}
				finally
				{
					sqlConnection.Close();
				}
			}
		}
		else
		{
			MessageBox.Show("No Email Address Specified for Employer or no SPH release signature found for Driver or SPH already received.");
		}
	}

	private void btnPrintSPHRequest_Click(object sender, EventArgs e)
	{
		long num = 0L;
		long num2 = 0L;
		if (cmbWebAppSig.SelectedIndex > 0)
		{
			num = Conversions.ToLong(((ListItem)cmbWebAppSig.SelectedItem).Value.ToString());
		}
		if (cmbDocSig.SelectedIndex > 0)
		{
			num2 = Conversions.ToLong(((ListItem)cmbDocSig.SelectedItem).Value.ToString());
		}
		if (num > 0)
		{
			ReportProcessQueue reportProcessQueue = new ReportProcessQueue();
			reportProcessQueue.SetReport_Name("DriverSPHRequestReport");
			reportProcessQueue.SetReport_Setup(JR.CAMSReportingSetup);
			reportProcessQueue.SetReport_CurrentUser(User.current.username);
			reportProcessQueue.SetReport_DataID(Conversions.ToLong(txtID.Text));
			reportProcessQueue.SetReport_SigID(num);
			reportProcessQueue.SetReport_SigOnly(SigOnly: false);
			reportProcessQueue.SetReport_Preview(Preview: true);
			reportProcessQueue.SetReport_ReturnObjectType(2);
			reportProcessQueue.ProcessReport();
			reportProcessQueue.MdiParent = GUI.My.MyProject.Forms.MDI;
			reportProcessQueue.Show();
		}
		else if (num2 <= 0)
		{
			MessageBox.Show("No SPH release signature found for Driver.");
		}
	}

	private bool SendEmail(ref SqlConnection connection, string EmailTo, ref long PrevEmpID, ref long SigID, ref long DocID)
	{
		SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
		SqlCommand sqlCommand = new SqlCommand();
		checked
		{
			string emailFrom;
			string emailSubject;
			string emailBody;
			using (SqlDataReader sqlDataReader = new SqlCommand("SELECT e.Address,c.emailSPHRequestSubject,emailSPHRequestBody\r\n            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailSPHRequestFromId", connection).ExecuteReader())
			{
				if (!sqlDataReader.Read() || string.IsNullOrEmpty(Conversions.ToString(RuntimeHelpers.GetObjectValue(sqlDataReader[0]))))
				{
					return false;
				}
				emailFrom = Conversions.ToString(RuntimeHelpers.GetObjectValue(sqlDataReader[0]));
				emailSubject = Conversions.ToString(RuntimeHelpers.GetObjectValue(sqlDataReader[1]));
				emailBody = Conversions.ToString(RuntimeHelpers.GetObjectValue(sqlDataReader[2]));
			}
			string driverName = "";
			string employerName = "";
			string prosName = "";
			DateTime date = DateAndTime.Now.Date;
			string body = "";
			using (SqlDataReader sqlDataReader = new SqlCommand("SELECT \r\n\t\t\tDriver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(driver.MiddleName,'') + ' ' + ISNULL(driver.Suffix,'') AS DriverName,\r\n\t\t\tDriver.SSN,\r\n\t\t\tDriverEmploymentHistory.EmployedFrom,\r\n\t\t\tDriverEmploymentHistory.EmployedTo,\r\n\t\t\tDriverEmploymentHistory.CompanyName,DriverEmploymentHistory.Address,DriverEmploymentHistory.City,DriverEmploymentHistory.State,DriverEmploymentHistory.zip,DriverEmploymentHistory.Phone,DriverEmploymentHistory.fax\r\n\t\t\t,web_DriverApplication.CheckDrivingRecordSignatureId,web_DriverApplication.dateSubmitted\r\n\t\t\t,ISNULL(Customer.Name,'') AS ProsName\r\n            FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID\r\n\t\t\tLEFT JOIN web_DriverApplication ON Driver.WebAppId=web_DriverApplication.ID LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID\r\n            WHERE DriverEmploymentHistory.ID=@ID", connection)
			{
				Parameters = 
				{
					new SqlParameter("ID", PrevEmpID)
				}
			}.ExecuteReader())
			{
				if (!sqlDataReader.Read() || Information.IsDBNull(RuntimeHelpers.GetObjectValue(sqlDataReader[1])))
				{
					return false;
				}
				driverName = Conversions.ToString(sqlDataReader["DriverName"]);
				employerName = Conversions.ToString(sqlDataReader["CompanyName"]);
				prosName = Conversions.ToString(sqlDataReader["ProsName"]);
			}
			body = "http://portal.example/SPHSubmittalForm.aspx?did=" + Conversions.ToString(DriverID) + "&pid=" + Conversions.ToString(PrevEmpID);
			emailBody = emailBody.Replace("#APPLICANTNAME#", driverName).Replace("#PREVEMPLOYERNAME#", employerName).Replace("#PROSEMPLOYERNAME#", prosName)
				.Replace("#REQUESTDATE#", Conversions.ToString(date))
				.Replace("#LINK#", body);
			emailSubject = emailSubject + " - " + driverName;
			AutomationServer_EmailsSent automationServer_EmailsSent = null;
			if (SigID > 0)
			{
				Tuple<int, byte[]> tuple = ReportingClass.Reporting.SPHRequestReportSave(ref JR.CAMSReportingSetup, PrevEmpID, SigID, true);
				automationServer_EmailsSent = new AutomationServer_EmailsSent
				{
					EmailTo = EmailTo,
					EmailSubject = emailSubject,
					EmailFrom = emailFrom,
					EmailFromName = emailFrom,
					EmailBody = emailBody,
					KeepSubject = true,
					EmailAttachmentName = "SPHRelease.pdf",
					EmailAttachmentData = tuple.Item2,
					EmailAttachmentLength = tuple.Item1
				};
				automationServer_EmailsSent.Create(connection);
				return true;
			}
			if (DocID > 0)
			{
				sqlConnection = new SqlConnection(Conversions.ToString(Database.DocumentMannagerConnectionString("Driver")));
				sqlCommand.Connection = sqlConnection;
				sqlConnection.Open();
				sqlCommand.CommandText = "SELECT * FROM Documents WHERE DocumentID=@DocID";
				sqlCommand.Parameters.Add(new SqlParameter("@DocID", SqlDbType.BigInt)).Value = DocID;
				SqlDataReader sqlDataReader = sqlCommand.ExecuteReader();
				if (sqlDataReader.Read())
				{
					automationServer_EmailsSent = new AutomationServer_EmailsSent
					{
						EmailTo = EmailTo,
						EmailSubject = emailSubject,
						EmailFrom = emailFrom,
						EmailFromName = emailFrom,
						EmailBody = emailBody,
						KeepSubject = true,
						EmailAttachmentName = "SPHRelease.pdf",
						EmailAttachmentData = (byte[])sqlDataReader["DocBlob"],
						EmailAttachmentLength = Conversions.ToLong(sqlDataReader["DocSize"])
					};
					automationServer_EmailsSent.Create(connection);
				}
				sqlDataReader.Close();
				sqlConnection.Close();
			}
			return automationServer_EmailsSent != null;
		}
	}

	private void Button1_Click(object sender, EventArgs e)
	{
		SqlConnection connection = new SqlConnection(Database.ConnectionString);
		long num = 0L;
		long sigID = 0L;
		if (cmbWebAppSig.SelectedIndex > 0)
		{
			num = Conversions.ToLong(((ListItem)cmbWebAppSig.SelectedItem).Value.ToString());
		}
		if (cmbDocSig.SelectedIndex > 0)
		{
			sigID = Conversions.ToLong(((ListItem)cmbDocSig.SelectedItem).Value.ToString());
		}
		checked
		{
			try
			{
				connection.Open();
				string email = "tester@vendor.example";
				long prevEmpID = Conversions.ToLong(txtID.Text);
				SendEmail(ref connection, email, ref prevEmpID, ref num, ref sigID);
				txtID.Text = Conversions.ToString(prevEmpID);
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				this.HandleException("Error emailing employment history link" + txtID.Text, ex2);
				ProjectData.ClearProjectError();
			}
			finally
			{
				connection.Close();
			}
		}
	}

	private void btnPrintSPHResponse_Click(object sender, EventArgs e)
	{
		long num = 0L;
		long num2 = 0L;
		if (cmbWebAppSig.SelectedIndex > 0)
		{
			num = Conversions.ToLong(((ListItem)cmbWebAppSig.SelectedItem).Value.ToString());
		}
		if (cmbDocSig.SelectedIndex > 0)
		{
			num2 = Conversions.ToLong(((ListItem)cmbDocSig.SelectedItem).Value.ToString());
		}
		ReportProcessQueue reportProcessQueue = new ReportProcessQueue();
		reportProcessQueue.SetReport_Name("DriverSPHResponseReport");
		reportProcessQueue.SetReport_Setup(JR.CAMSReportingSetup);
		reportProcessQueue.SetReport_CurrentUser(User.current.username);
		reportProcessQueue.SetReport_DataID(Conversions.ToLong(txtID.Text));
		reportProcessQueue.SetReport_SigID(num);
		reportProcessQueue.SetReport_SigOnly(SigOnly: false);
		reportProcessQueue.SetReport_Preview(Preview: true);
		reportProcessQueue.SetReport_ReturnObjectType(2);
		reportProcessQueue.ProcessReport();
		reportProcessQueue.MdiParent = GUI.My.MyProject.Forms.MDI;
		reportProcessQueue.Show();
	}

	private void btnGenerateSPHRecord_Click(object sender, EventArgs e)
	{
		byte[] array = GenerateReport(Conversions.ToLong(txtID.Text));
		string text = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) ";
		text += " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();";
		using SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
		sqlConnection.Open();
		// The document row is kept only once its file is stored: the transaction is committed after both inserts.
		SqlTransaction transaction = sqlConnection.BeginTransaction();
		SqlCommand sqlCommand = new SqlCommand();
		sqlCommand.Connection = sqlConnection;
		sqlCommand.Transaction = transaction;
		string trailer = ".pdf";
		DateTime now = DateAndTime.Now;
		sqlCommand.CommandText = text;
		sqlCommand.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID;
		sqlCommand.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3;
		sqlCommand.Parameters.Add(new SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 87;
		sqlCommand.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = DriverID;
		sqlCommand.Parameters.Add(new SqlParameter("@DocName", SqlDbType.VarChar)).Value = Strings.Replace(Strings.Replace(DriverLastName, "'", "", 1, -1, CompareMethod.Binary), "\"", "", 1, -1, CompareMethod.Binary) + ".SPH.Record." + Strings.Replace(Strings.Replace(Conversions.ToString((cmbEmployer.Text == "") ? RuntimeHelpers.GetObjectValue(txtDBAName.Text) : RuntimeHelpers.GetObjectValue(cmbEmployer.Text)), "'", "", 1, -1, CompareMethod.Binary), "\"", "", 1, -1, CompareMethod.Binary) + now.Format("yyyy-dd-MM") + trailer;
		sqlCommand.Parameters.Add(new SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf";
		sqlCommand.Parameters.Add(new SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = User.current.username;
		sqlCommand.Parameters.Add(new SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = "";
		sqlCommand.Parameters.Add(new SqlParameter("@DocSize", SqlDbType.BigInt)).Value = array.Length;
		long num = Conversions.ToLong(sqlCommand.ExecuteScalar());
		using SqlConnection sqlConnection2 = new SqlConnection(Conversions.ToString(Database.DocumentMannagerConnectionString("Driver")));
		sqlConnection2.Open();
		SqlCommand sqlCommand2 = new SqlCommand();
		sqlCommand2.Connection = sqlConnection2;
		sqlCommand2.Parameters.Add(new SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = array;
		sqlCommand2.Parameters.Add(new SqlParameter("@DocSize", SqlDbType.BigInt)).Value = array.Length;
		sqlCommand2.Parameters.Add(new SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = num;
		sqlCommand2.Parameters.Add(new SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf";
		string cmdText = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)";
		sqlCommand2.CommandText = cmdText;
		sqlCommand2.ExecuteNonQuery();
		transaction.Commit();
		sqlConnection.Close();
		sqlConnection2.Close();
		Interaction.MsgBox("SPH Record has been generated and saved to driver documents.");
	}

	private byte[] GenerateReport(long ID)
	{
		string str = User.current.firstName + " " + User.current.lastName;
		ReportingClass.SetupClass JR = new ReportingClass.SetupClass();
		using (SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString))
		{
			sqlConnection.Open();
			SqlDataReader sqlDataReader = new SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", sqlConnection).ExecuteReader();
			sqlDataReader.Read();
			JR = new ReportingClass.SetupClass(Database.ConnectionString, Conversions.ToString(sqlDataReader["name"]), Conversions.ToString(sqlDataReader["address1"]), Conversions.ToString(Conversions.ToString(sqlDataReader["city"]) + ", " + sqlDataReader["state"] + " " + Conversions.ToString(sqlDataReader["zip"]).TrimEnd('-', ' ')), Conversions.ToString(sqlDataReader["phone"]));
		}
		object JR2 = RuntimeHelpers.GetObjectValue(ReportingClass.Reporting.SPHRecordReport(JR, 2, ID, SigOnly: true, str));
		byte[] result = ReportingClass.Reporting.StreamToByteArray((ReportClass)JR2);
		NewLateBinding.LateCall(JR2, null, "Dispose", new object[0], null, null, null, IgnoreReturn: true);
		return result;
	}
}
