' Exposes company lookups over Web API, one by a search string and one by numeric id.
Namespace Controllers
Public Class CompanyController
    Inherits System.Web.Http.ApiController

    ' GET api/<controller>
    Public Function GetCompanyNames(ByVal str As String) As IEnumerable(Of CompanyNameSearch)
        ' A new Company is made for each request, and the controller keeps no fields between
        ' calls.
        Dim oCompany As New Company()
        Return oCompany.GetCompanyNamesBySearchString(str)
    End Function

    ' GET api/<controller>/5
    Public Function GetValue(ByVal id As Integer) As Company
        Dim oCompany As New Company()
        Return oCompany.GetCompanyById(id)
    End Function
End Class
End Namespace
