Imports System.Data
Imports System.Data.SqlClient
Imports Xunit

' Runs the suite's own statements through System.Data.SqlClient against the SQL Server stand-in on 127.0.0.1:1433
' (started with the schema and seed by .ci/services.d/10-database.sh).
Public Class StandInTests
    Const Main As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet"
    Const DriverDocs As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIODocumentsDriver;User ID=sa;Password=fleet"

    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using conn As New SqlConnection(Main)
            conn.Open()
            Using cmd As New SqlCommand(sql, conn)
                For i = 0 To values.Length - 1 Step 2
                    cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' AttachMvrToDriver: metadata row with SCOPE_IDENTITY, then the blob in the driver document store, read back with GetBytes.
    <Fact>
    Public Sub DocumentMetadataAndBlobRoundTrip()
        Dim DocumentID As Int64
        Using conn As New SqlConnection(Main)
            conn.Open()
            Dim command As New SqlCommand("Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) " &
                " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();", conn)
            command.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = 1
            command.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3
            command.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 32
            command.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 1
            command.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = "Doe.MVR.Exp.1.2.2030.pdf"
            command.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
            command.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "[MVR]"
            command.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
            command.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 20000
            DocumentID = CType(command.ExecuteScalar(), Int64)
        End Using
        Assert.True(DocumentID > 0)

        Dim reportBytes(19999) As Byte
        For i = 0 To reportBytes.Length - 1 : reportBytes(i) = CByte(i Mod 251) : Next
        Using connBlob As New SqlConnection(DriverDocs)
            connBlob.Open()
            Dim commandBlob As New SqlCommand("INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)", connBlob)
            commandBlob.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = reportBytes
            commandBlob.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = reportBytes.Length
            commandBlob.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = DocumentID
            commandBlob.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
            Assert.Equal(1, commandBlob.ExecuteNonQuery())

            Using cmd As New SqlCommand("SELECT DocBlob, DocSize FROM Documents WHERE DocumentID=@id", connBlob)
                cmd.Parameters.AddWithValue("id", DocumentID)
                Using dr = cmd.ExecuteReader()
                    Assert.True(dr.Read())
                    Dim size = CLng(dr("DocSize"))
                    Dim back(CInt(size) - 1) As Byte
                    Assert.Equal(size, dr.GetBytes(0, 0, back, 0, CInt(size)))
                    Assert.Equal(reportBytes, back)
                End Using
            End Using
        End Using
        ' the main connection reaches the same store by its three-part name
        Assert.Equal(20000L, CLng(Scalar("SELECT DocSize FROM OBDAVIODocumentsDriver.dbo.documents WHERE DocumentID=@id", "id", DocumentID)))
    End Sub
End Class
