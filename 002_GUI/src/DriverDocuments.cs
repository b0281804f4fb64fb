/*
 * Shows a driver's documents as a three-level tree (category, subcategory, document) and previews
 * the selected one in the embedded browser. LoadDocuments runs when the control loads. It reads
 * one ordered result set that combines stored documents with web-application PDF pages, and it
 * builds nodes by watching when the category or subcategory text changes. Selecting a level-2 node
 * routes on its parent's key: "999" goes to the web-application loaders, and any other key goes to
 * LoadDocument against the document-manager database. Each loader writes the bytes to a temp file
 * and navigates the browser to it, and txtDocID carries the shown stored document's ID to the
 * document manager button.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;

namespace GUI;

public partial class DriverDocuments : UserControl
{
	/// <summary>
	/// The tree is filled when the control loads; LoadDocuments is public, so callers can run it
	/// again to rebuild the tree.
	/// </summary>
	private void DriverDocuments_Load(object sender, EventArgs e)
	{
		LoadDocuments();
	}

	/// <summary>
	/// Rows must arrive sorted by category, then subcategory, because node building only compares
	/// each row with the previous one; a category whose rows were split by another would get a
	/// second node with the same text.
	/// </summary>
	public void LoadDocuments()
	{
		try
		{
			using (SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString))
			{
				sqlConnection.Open();
				SqlCommand sqlCommand = new SqlCommand();
				sqlCommand.Connection = sqlConnection;
				// The first branch returns undeleted stored documents for this contract, driver
				// category and item. The second adds a row with ID 0, "All application documents",
				// only when the driver has a web application. The third adds one row per
				// web-application PDF. Both web rows use CategoryID and SubCategoryID 999, and
				// OrderByField 0 puts the ID-0 row before the pages, which sort by their own ID.
				string commandText = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted,0 AS OrderByField" + " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID" + " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)" + " UNION ALL" + " SELECT 0 id,'Driver' AS Category,'Web Application' AS SubCategory,'pdf', 'All application documents' pageTitle, 999 AS CategoryID,999 AS SubCategoryID,0 AS Deleted,0 AS OrderByField FROM Driver WHERE ID=@ItemID AND ISNULL(webAppID,0)>0" + " UNION ALL" + " Select web_DriverApplicationPDF.ID,'Driver' AS Category,'Web Application' AS SubCategory,'pdf',pageTitle,999 AS CategoryID,999 AS SubCategoryID,0 AS Deleted,web_DriverApplicationPDF.ID AS OrderByField" + " FROM Driver LEFT JOIN web_DriverApplicationPDF ON Driver.WebAppId=web_DriverApplicationPdf.appId" + " WHERE Driver.ContractID=@ContractID And Driver.ID=@ItemID And Not web_DriverApplicationPdf.ID Is NULL" + " ORDER BY Category,SubCategory,OrderByField,DocName";
				sqlCommand.Parameters.Add(new SqlParameter("@ContractId", SqlDbType.BigInt)).Value = DriverEntry._ContractId;
				sqlCommand.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = DriverEntry._DriverId;
				sqlCommand.Parameters.Add(new SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = GUI.My.MyProject.Forms.MDI.DocCategoryID_Driver;
				sqlCommand.CommandText = commandText;
				SqlDataReader sqlDataReader = sqlCommand.ExecuteReader();
				string category = "";
				string previousCategory = "";
				string subCategory = "";
				string previousSubCategory = "";
				// categoryIndex is the index of the last category node added and subCategoryIndex the index of the last
				// subcategory under it. Both start at -1 so the first row's increments land on 0.
				int categoryIndex = -1;
				short subCategoryIndex = -1;
				// Clearing first makes a repeated call rebuild the tree rather than append to it.
				tvDocs.Nodes.Clear();
				while (sqlDataReader.Read())
				{
					category = Conversions.ToString(sqlDataReader["Category"]);
					// An empty subcategory, including a NULL turned into '' by the query, is shown
					// as "No Category".
					subCategory = Conversions.ToString(Interaction.IIf(Operators.ConditionalCompareObjectNotEqual(sqlDataReader["SubCategory"], "", TextCompare: false), RuntimeHelpers.GetObjectValue(sqlDataReader["SubCategory"]), "No Category"));
					if (Operators.CompareString(category, previousCategory, TextCompare: false) != 0)
					{
						// The category node's key is its CategoryID, so web-application rows form
						// a node keyed "999".
						tvDocs.Nodes.Add(Conversions.ToString(sqlDataReader["CategoryID"]), category);
						categoryIndex++;
						subCategoryIndex = -1;
					}
					// A new category always starts a new subcategory, even when its subcategory
					// text matches the previous row's, because subCategoryIndex was reset to -1.
					if (Operators.CompareString(subCategory, previousSubCategory, TextCompare: false) != 0 || Operators.CompareString(category, previousCategory, TextCompare: false) != 0)
					{
						// Nodes are only appended after the clear, so categoryIndex always points
						// at the category just added or continued.
						TreeNode treeNode = tvDocs.Nodes[categoryIndex];
						// The subcategory node's key is SubCategoryID; tvDocs_AfterSelect checks
						// this key for "999" to choose the loader.
						treeNode.Nodes.Add(Conversions.ToString(sqlDataReader["SubCategoryID"]), subCategory);
						// subCategoryIndex is a short with checked arithmetic, so a category with more than
						// 32767 subcategories throws OverflowException.
						subCategoryIndex = (short)checked(subCategoryIndex + 1);
					}
					// Trace for rows (Driver, Licence, A), (Driver, Licence, B), (Driver, Web
					// Application, X): the first row adds category 0 and subcategory 0, the second
					// only adds document B, and the third adds subcategory 1 under category 0.
					TreeNode treeNode2 = tvDocs.Nodes[categoryIndex];
					TreeNode treeNode3 = treeNode2.Nodes[subCategoryIndex];
					// The document node's key is the row ID, which is "0" for the all-pages row,
					// and a true Deleted flag appends " (DELETED)" to the text.
					treeNode3.Nodes.Add(Conversions.ToString(sqlDataReader["ID"]), Conversions.ToString(Operators.ConcatenateObject(sqlDataReader["DocName"], Interaction.IIf(Conversions.ToBoolean(sqlDataReader["Deleted"]), " (DELETED)", ""))));
					previousCategory = category;
					previousSubCategory = subCategory;
				}
				sqlDataReader.Close();
				tvDocs.ExpandAll();
			}
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			// Nodes added before a failure stay in the tree, because it was cleared before
			// reading.
			ControlExtensions.HandleException(this, "An Error Occurred while Loading Documents", ex2);
			ProjectData.ClearProjectError();
		}
	}

	/// <summary>
	/// txtDocID is cleared first, so it only holds an ID after a matching row has been shown.
	/// </summary>
	private void LoadDocument(string DocID)
	{
		SqlCommand sqlCommand = new SqlCommand();
		using SqlConnection sqlConnection = new SqlConnection(Conversions.ToString(Database.DocumentMannagerConnectionString("Driver")));
		txtDocID.Text = "";
		try
		{
			sqlConnection.Open();
			Cursor.Current = Cursors.WaitCursor;
			sqlCommand.Connection = sqlConnection;
			wbDoc.Hide();
			// Navigating to about:blank and pumping messages every 100 ms until ReadyState is
			// Complete empties the viewer before anything new loads.
			wbDoc.Navigate("about:blank");
			while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
			{
				Application.DoEvents();
				System.Threading.Thread.Sleep(100);
			}
			wbDoc.Show();
			// With an empty DocID the method stops after blanking; a DocID with no matching row
			// also leaves the viewer blank.
			if (Operators.CompareString(DocID, "", TextCompare: false) != 0)
			{
				sqlCommand.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID";
				// The string DocID is converted to BigInt when the command runs; a non-numeric
				// value throws and reaches the catch below.
				sqlCommand.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
				SqlDataReader sqlDataReader = sqlCommand.ExecuteReader();
				if (sqlDataReader.Read())
				{
					txtDocID.Text = Conversions.ToString(sqlDataReader["DocumentID"]);
					// The temp path is the temp folder plus DocumentID, a dot and FileType; for
					// example, ID 42 with FileType "pdf" gives "<temp>42.pdf". FileMode.Create
					// overwrites an earlier copy, and the browser picks its viewer from the
					// extension.
					string tempFile = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(System.IO.Path.GetTempPath(), sqlDataReader["DocumentID"]), "."), sqlDataReader["FileType"]));
					byte[] docBlob = (byte[])sqlDataReader["DocBlob"];
					System.IO.MemoryStream memoryStream = new System.IO.MemoryStream(docBlob);
					System.IO.FileStream fileStream = new System.IO.FileStream(tempFile, System.IO.FileMode.Create, System.IO.FileAccess.Write);
					try
					{
						memoryStream.WriteTo(fileStream);
					}
					finally
					{
						fileStream.Close();
						memoryStream.Close();
					}
					docBlob = null;
					memoryStream = null;
					fileStream = null;
					// Navigation happens only after the file stream is closed, so the whole blob
					// is on disk.
					wbDoc.Navigate(tempFile);
				}
				sqlDataReader.Close();
			}
			Cursor.Current = Cursors.Default;
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			ControlExtensions.HandleException(this, "An Error Occurred while Loading the Document", ex2);
			ProjectData.ClearProjectError();
		}
		finally
		{
			sqlConnection.Close();
		}
	}

	/// <summary>
	/// Works like LoadDocument but reads a web-application PDF from the main database. The
	/// connection is opened before the try, so a connection failure is not handled here.
	/// </summary>
	private void LoadDocumentWebApp(string DocID)
	{
		SqlCommand sqlCommand = new SqlCommand();
		using SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
		sqlConnection.Open();
		try
		{
			Cursor.Current = Cursors.WaitCursor;
			sqlCommand.Connection = sqlConnection;
			wbDoc.Hide();
			wbDoc.Navigate("about:blank");
			while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
			{
				Application.DoEvents();
				System.Threading.Thread.Sleep(100);
			}
			wbDoc.Show();
			if (Operators.CompareString(DocID, "", TextCompare: false) != 0)
			{
				sqlCommand.CommandText = "SELECT ID,pageTitle, pdfData FROM web_DriverApplicationPdf WHERE id=@ID";
				sqlCommand.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID;
				SqlDataReader sqlDataReader = sqlCommand.ExecuteReader();
				if (sqlDataReader.Read())
				{
					// These pages are not stored documents, so txtDocID is cleared and the manager
					// button then passes document ID 0.
					txtDocID.Text = "";
					// The file is always named by ID with ".pdf"; for example, ID 7 gives
					// "<temp>7.pdf".
					string tempFile = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(System.IO.Path.GetTempPath(), sqlDataReader["ID"]), ".pdf"));
					byte[] pdfData = (byte[])sqlDataReader["pdfData"];
					System.IO.MemoryStream memoryStream = new System.IO.MemoryStream(pdfData);
					System.IO.FileStream fileStream = new System.IO.FileStream(tempFile, System.IO.FileMode.Create, System.IO.FileAccess.Write);
					try
					{
						memoryStream.WriteTo(fileStream);
					}
					finally
					{
						fileStream.Close();
						memoryStream.Close();
					}
					pdfData = null;
					memoryStream = null;
					fileStream = null;
					wbDoc.Navigate(tempFile);
				}
				sqlDataReader.Close();
			}
			Cursor.Current = Cursors.Default;
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			ControlExtensions.HandleException(this, "An Error Occurred while Loading the Document", ex2);
			ProjectData.ClearProjectError();
		}
		finally
		{
			sqlConnection.Close();
		}
	}

	/// <summary>
	/// Merges every page of the driver's web-application PDFs into one document, in pdf.id order,
	/// and skips rows whose pageFileName contains '/'. Unlike the other loaders, it does not blank
	/// the viewer first.
	/// </summary>
	private void LoadDocumentWebApp_All()
	{
		try
		{
			using PdfDocument pdfDocument = new PdfDocument();
			using (SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString))
			{
				sqlConnection.Open();
				SqlCommand sqlCommand = new SqlCommand("SELECT pdf.pdfData FROM Driver LEFT JOIN web_DriverApplication app ON Driver.webAppID=app.ID LEFT JOIN web_DriverApplicationPDF pdf ON app.id=pdf.appId\r\n                    WHERE Driver.ID=@DriverId AND NOT pageFileName LIKE '%/%'\r\n                    ORDER BY pdf.id", sqlConnection);
				sqlCommand.Parameters.AddWithValue("DriverID", DriverEntry._DriverId);
				SqlDataReader sqlDataReader = sqlCommand.ExecuteReader();
				while (sqlDataReader.Read())
				{
					using System.IO.MemoryStream memoryStream = new System.IO.MemoryStream((byte[])sqlDataReader[0]);
					using PdfDocument pdfDocument2 = PdfReader.Open(memoryStream, PdfDocumentOpenMode.Import);
					// A PDF with zero pages gives lastPageIndex -1, so the loop adds nothing.
					int lastPageIndex = checked(pdfDocument2.PageCount - 1);
					for (int pageIndex = 0; pageIndex <= lastPageIndex; pageIndex = checked(pageIndex + 1))
					{
						pdfDocument.AddPage(pdfDocument2.Pages[pageIndex]);
					}
				}
			}
			// When no pages were collected, nothing is saved and the viewer keeps its previous
			// content.
			if (pdfDocument.PageCount > 0)
			{
				string tempFolder = System.IO.Path.GetTempPath() + "DALMETO\\";
				if (!System.IO.Directory.Exists(tempFolder))
				{
					System.IO.Directory.CreateDirectory(tempFolder);
				}
				// For example, driver 15 gives "<temp>DALMETO\AllAppDocs-15.pdf", and Save
				// overwrites any earlier merge.
				string allDocsFile = $"{tempFolder}AllAppDocs-{DriverEntry._DriverId}.pdf";
				pdfDocument.Save(allDocsFile);
				wbDoc.Navigate(allDocsFile);
			}
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			ControlExtensions.HandleException(this, "An Error Occurred while Loading the Document", ex2);
			ProjectData.ClearProjectError();
		}
	}

	/// <summary>
	/// Level 0 is a category, level 1 a subcategory and level 2 a document.
	/// </summary>
	private void tvDocs_AfterSelect(object sender, TreeViewEventArgs e)
	{
		if (e.Node.Level == 2)
		{
			string name = e.Node.Name;
			if (Operators.CompareString(name, "", TextCompare: false) != 0)
			{
				if (Operators.CompareString(e.Node.Parent.Name, "999", TextCompare: false) == 0)
				{
					// "0" is the key of the all-pages row; any other key is a single
					// web-application PDF ID.
					if (Conversions.ToDouble(name) == 0.0)
					{
						txtDocID.Text = "";
						LoadDocumentWebApp_All();
					}
					else
					{
						LoadDocumentWebApp(name);
					}
				}
				else
				{
					LoadDocument(name);
				}
			}
		}
		else
		{
			// Selecting a category or subcategory node clears the ID and calls LoadDocument with
			// "0", which blanks the viewer.
			txtDocID.Text = "";
			LoadDocument(Conversions.ToString(0));
		}
	}

	private void btnToDriverDocs_Click(object sender, EventArgs e)
	{
		// txtDocID is filled only by LoadDocument, so a non-empty value is a stored DocumentID
		// that ToLong can read.
		if (Operators.CompareString(txtDocID.Text, "", TextCompare: false) != 0)
		{
			// The viewer is blanked the same way as in the loaders before the document manager
			// opens on that document.
			wbDoc.Hide();
			wbDoc.Navigate("about:blank");
			while (wbDoc.ReadyState != WebBrowserReadyState.Complete)
			{
				Application.DoEvents();
				System.Threading.Thread.Sleep(100);
			}
			wbDoc.Show();
			FormExtensions.ShowNormal(GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO);
			GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(DriverEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Driver, Conversions.ToLong(txtDocID.Text), DriverEntry._DriverId, 0L);
		}
		else
		{
			FormExtensions.ShowNormal(GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO);
			// Without a stored document, the manager opens for the contract, driver category and
			// driver with document ID 0.
			GUI.My.MyProject.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(DriverEntry._ContractId, GUI.My.MyProject.Forms.MDI.DocCategoryID_Driver, 0L, DriverEntry._DriverId, 0L);
		}
	}
}
