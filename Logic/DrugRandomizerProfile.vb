' Stores one random-testing profile through the Record base class: TableName names the table,
' properties map to columns, and Load, SaveRecord and DeleteRecord do the database work. Column
' attributes map the two occurrence properties to columns spelled "Occurence". The test type names
' are looked up each time they are read. PeriodsPerYear turns Occurrence into the number of draws
' per year.
Imports System.Data.SqlClient

''' <summary>
''' A random drug/alcohol testing profile (DrugRandomizerProfile): how often selections are made, the annual
''' selection rates in percent, the test types and the number of alternates. Its drivers are those mapped to it
''' in DriverProfileMap.
''' </summary>
Public Class DrugRandomizerProfile
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "DrugRandomizerProfile"
        End Get
    End Property

    Public Property Name As String = ""
    ''' <summary>
    ''' The column is spelled "Occurence", so the attribute maps the property to it.
    ''' </summary>
    <Column("Occurence")>
    Public Property Occurrence As String = "Quarterly"
    <Column("NextOccurence")>
    Public Property NextOccurrence As Date = DateExtensions.NullDate
    Public Property DrugSelectionRate As Double
    Public Property DrugTestTypeId As Integer
    Public Property DrugAlternates As Double
    Public Property AlcoholSelectionRate As Double
    Public Property AlcoholTestTypeId As Integer
    Public Property AlcoholAlternates As Double
    Public Property Inactive As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fills the properties from the row with this id through the base Load.
    ''' </summary>
    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public ReadOnly Property DrugTestTypeName As String
        Get
            Return _TestTypeName(DrugTestTypeId)
        End Get
    End Property

    Public ReadOnly Property AlcoholTestTypeName As String
        Get
            Return _TestTypeName(AlcoholTestTypeId)
        End Get
    End Property

    ''' <summary>
    ''' Runs one query on every read of a name property; an id with no type row gives "".
    ''' </summary>
    Private Shared Function _TestTypeName(typeId As Integer) As String
        Dim names = ListQuery("SELECT ID, Name FROM DrugAlcoholTestType WHERE ID=@id", New SqlParameter("id", typeId))
        Return If(names.ContainsKey(typeId), names(typeId), "")
    End Function

    ''' <summary>Selections per year for an occurrence (Monthly 12, Quarterly 4, Semi-Annually 2, else 1).</summary>
    Public Shared Function PeriodsPerYear(occurrence As String) As Integer
        ' Ignores case and surrounding spaces, and Nothing counts as "". For example " Quarterly "
        ' gives 4, while "Annually" or "Weekly" gives 1.
        Select Case If(occurrence, "").Trim().ToLowerInvariant()
            Case "monthly" : Return 12
            Case "quarterly" : Return 4
            Case "semi-annually", "semiannually", "semi-annual" : Return 2
            Case Else : Return 1
        End Select
    End Function

    Public Sub Save(by As String)
        SaveRecord(by)
    End Sub

    Public Sub Delete()
        DeleteRecord()
    End Sub

    Public Shared Function ListAll() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM DrugRandomizerProfile ORDER BY Name")
    End Function

    Public Shared Function ListActive() As OrderedDictionary(Of Integer, String)
        ' A NULL Inactive counts as active.
        Return ListQuery("SELECT ID, Name FROM DrugRandomizerProfile WHERE ISNULL(Inactive,0)=0 ORDER BY Name")
    End Function
End Class
