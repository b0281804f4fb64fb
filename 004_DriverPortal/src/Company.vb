' Holds employer contact details and loads them from the Employer table. It can load one employer
' by ID or run a substring search over employer names. Both queries open their own connection from
' Database.ConnectionString and bind inputs as typed parameters. The display name is DBAName when
' that column is non-null and non-empty, and LegalName otherwise.
Imports System.Data.SqlClient
Imports Logic
Public Class Company

    Public Property ID As Integer
    Public Property CompanyName As String
    Public Property Address As String
    Public Property City As String
    Public Property State As String
    Public Property Zip As String
    Public Property Contact As String
    Public Property Phone As String
    Public Property Fax As String

    Public Sub New()

    End Sub

    Public Sub New(id As Integer, companyName As String, address As String, city As String, state As String, zip As String, contact As String, phone As String, fax As String)
        Me.ID = id
        Me.CompanyName = companyName
        Me.Address = address
        Me.City = city
        Me.State = state
        Me.Zip = zip
        Me.Contact = contact
        Me.Phone = phone
        Me.Fax = fax
    End Sub

    ''' <summary>
    ''' Returns a new Company rather than filling Me. When no row matches, every property keeps its
    ''' default (ID 0, strings Nothing), so callers can test ID to tell a miss.
    ''' </summary>
    Public Function GetCompanyById(id As Integer) As Company
        Dim cc As New Company

        Using con As New SqlConnection(Database.ConnectionString)
            Dim sql As String = "SELECT ID, CASE WHEN ISNULL(DBAName,'')<>'' THEN DBAName ELSE LegalName End AS Name, Address1, City, State, Zip, PrimaryContact, Phone1, Fax FROM Employer WHERE ID = @id"
            Dim cmd As New SqlCommand(sql, con)
            cmd.Parameters.Add("@id", SqlDbType.Int)
            cmd.Parameters("@id").Value = id
            con.Open()
            Dim dread As SqlDataReader = cmd.ExecuteReader()
            If dread.HasRows Then
                ' ID is the filter, so at most one row is expected; if several came back, the last
                ' one read would overwrite the rest.
                Do While dread.Read()
                    cc.ID = dread("ID")
                    ' ToString turns a database NULL into an empty string, so the text properties
                    ' of a found row are never Nothing.
                    cc.CompanyName = dread("Name").ToString
                    cc.Address = dread("Address1").ToString
                    cc.City = dread("City").ToString
                    cc.State = dread("State").ToString
                    cc.Zip = dread("Zip").ToString
                    cc.Contact = dread("PrimaryContact").ToString
                    cc.Phone = dread("Phone1").ToString
                    cc.Fax = dread("Fax").ToString
                Loop
            End If

            Return cc
        End Using

    End Function

    ''' <summary>
    ''' Wraps the input in % signs for a contains-match on either name column, so "ace" becomes
    ''' "%ace%". A % or _ typed by the user keeps its LIKE meaning, and Nothing or empty input
    ''' becomes "%%", which matches every row with a non-null name. Rows are sorted on raw DBAName,
    ''' then LegalName, not on the chosen Name. An empty list comes back when nothing matches.
    ''' </summary>
    Public Function GetCompanyNamesBySearchString(str As String) As IEnumerable(Of CompanyNameSearch)
        Dim cList As New List(Of CompanyNameSearch)
        Using con As New SqlConnection(Database.ConnectionString)
            Dim sql As String = "SELECT ID,CASE WHEN ISNULL(DBAName,'')<>'' THEN DBAName ELSE LegalName End AS Name FROM Employer WHERE DBAName like @Str OR LegalName LIKE @Str ORDER BY DBAName,LegalName"
            Dim cmd As New SqlCommand(sql, con)
            cmd.Parameters.Add("@str", SqlDbType.NVarChar)
            cmd.Parameters("@str").Value = "%" & str & "%"
            con.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                Do While dr.Read()
                    Dim c As New CompanyNameSearch(dr("ID"), dr("Name").ToString)
                    cList.Add(c)
                Loop
            End If
            Return cList
        End Using
    End Function
End Class

''' <summary>
''' Lightweight ID-and-name pair returned by the name search.
''' </summary>
Public Class CompanyNameSearch
    Public Property ID As Integer
    Public Property CompanyName As String
    Public Sub New()
    End Sub
    Public Sub New(id As Integer, companyName As String)
        Me.ID = id
        Me.CompanyName = companyName
    End Sub
End Class
