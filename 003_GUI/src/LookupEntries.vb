' Each class is a ready-made LookupEntry screen. Its constructor names the lookup table, the word
' used in titles and prompts, and the fields to edit, the first being the required name. Any
' further arguments are pairs of table and column that refer to a row; a match in any of them
' blocks deleting it. A Field given a query becomes a drop-down of that query's ID and text rows.
' Screens that pass no pairs let a row be deleted without a usage check.
Imports Logic

'The lookup tables' entry/edit screens that the Administrative menu opens (LookupEntry does the work).
Public Class ClientTypeEntry
    Inherits LookupEntry
    Public Sub New()
        ' Deleting a client type is blocked while Customer or Prospect rows point at it through
        ' ClientTypeID.
        MyBase.New("CustomerClientType", "client type", {New Field("Name", "Name:")}, "Customer", "ClientTypeID", "Prospect", "ClientTypeID")
    End Sub
End Class

Public Class ClientCarrierTypeEntry
    Inherits LookupEntry
    Public Sub New()
        ' Customer and Prospect both refer to this table through TypeID, so both are checked
        ' before deleting.
        MyBase.New("CustomerType", "client carrier type", {New Field("Name", "Name:")}, "Customer", "TypeID", "Prospect", "TypeID")
    End Sub
End Class

Public Class EmployeeTimeTypeEntry
    Inherits LookupEntry
    Public Sub New()
        ' A time type cannot be deleted while EmployeeTime rows point at it through TypeID.
        MyBase.New("EmployeeTimeType", "employee time type", {New Field("Name", "Name:")}, "EmployeeTime", "TypeID")
    End Sub
End Class

Public Class ProspectActionEntry
    Inherits LookupEntry
    Public Sub New()
        ' Before deleting, Prospect.NextActionID is checked for uses of the action.
        MyBase.New("ProspectAction", "sales lead action", {New Field("Name", "Name:")}, "Prospect", "NextActionID")
    End Sub
End Class

Public Class ProspectSourceEntry
    Inherits LookupEntry
    Public Sub New()
        ' The usage check for a source looks at ServiceContract.SourceID.
        MyBase.New("ProspectSource", "sales lead source", {New Field("Name", "Name:")}, "ServiceContract", "SourceID")
    End Sub
End Class

Public Class RegistrationDocumentTypeEntry
    Inherits LookupEntry
    Public Sub New()
        ' Description is a second editable column; only the name is required.
        MyBase.New("RegistrationDocType", "registration document type", {New Field("Name", "Name:"), New Field("Description", "Description:")}, "RegistrationDoc", "TypeID")
    End Sub
End Class

Public Class TrainingTopicEntry
    Inherits LookupEntry
    Public Sub New()
        ' Each field becomes a check box when its column reads as Boolean and a text box
        ' otherwise. Text for numeric columns is converted to the column's type on save, and blank
        ' text becomes NULL.
        MyBase.New("TrainingTopic", "training topic", {New Field("Name", "Name:"), New Field("Description", "Description:"), New Field("VideoName", "Video Name:"),
                   New Field("LMS", "LMS (1 = yes):"), New Field("QuizPassPercent", "Quiz Pass %:")}, "Training", "TopicID")
    End Sub
End Class

Public Class VehicleFuelTypeEntry
    Inherits LookupEntry
    Public Sub New()
        MyBase.New("VehicleFuelType", "vehicle fuel type", {New Field("Name", "Name:")}, "Vehicle", "FuelTypeID")
    End Sub
End Class

Public Class VehicleMakeEntry
    Inherits LookupEntry
    Public Sub New()
        ' No pairs follow, so a make is deleted without checking for rows that use it.
        MyBase.New("VehicleMake", "vehicle make", {New Field("Name", "Name:")})
    End Sub
End Class

Public Class VehicleTireSizeEntry
    Inherits LookupEntry
    Public Sub New()
        MyBase.New("VehicleTireSize", "vehicle tire size", {New Field("Name", "Name:")})
    End Sub
End Class

Public Class VehicleTypeEntry
    Inherits LookupEntry
    Public Sub New()
        MyBase.New("VehicleType", "vehicle type", {New Field("Name", "Name:")}, "Vehicle", "TypeID")
    End Sub
End Class

Public Class OperationClassificationEntry
    Inherits LookupEntry
    Public Sub New()
        MyBase.New("OperationClassification", "operation classification", {New Field("Name", "Name:")})
    End Sub
End Class

Public Class DocumentManagerSubCatagoryEntryEdit
    Inherits LookupEntry
    Public Sub New()
        ' CategoryId becomes a drop-down filled from the category query, with a blank first entry
        ' that saves as NULL.
        MyBase.New("DocumentsSubCategory", "document subcategory", {New Field("Name", "Name:"),
                   New Field("CategoryId", "Category:", "SELECT ID, Name FROM DocumentCatagoriesNew ORDER BY Name")}, "DocumentsNew", "SubCategoryID")
    End Sub
End Class

Public Class EmployerEntry
    Inherits LookupEntry
    Public Sub New()
        ' LegalName is the first field, so it is the required one and the one the picker lists and
        ' sorts by.
        MyBase.New("Employer", "employer", {New Field("LegalName", "Legal Name:"), New Field("DBAName", "DBA Name:"), New Field("Address1", "Address 1:"),
                   New Field("Address2", "Address 2:"), New Field("City", "City:"), New Field("State", "State:"), New Field("Zip", "Zip:"),
                   New Field("PrimaryContact", "Primary Contact:"), New Field("Title", "Title:"), New Field("Phone1", "Phone 1:"), New Field("Phone2", "Phone 2:"),
                   New Field("Fax", "Fax:"), New Field("Fax2", "Fax 2:"), New Field("Email", "Email:"), New Field("Website", "Website:"),
                   New Field("PreferredContactMethod", "Preferred Contact:"), New Field("ThirdPartyProviderSource", "3rd Party Source:")})
    End Sub
End Class

Public Class ELDEntryEdit
    Inherits LookupEntry
    Public Sub New()
        MyBase.New("ELD", "ELD", {New Field("Name", "Name:")})
    End Sub
End Class

Public Class IncidentCodePointEntryEdit
    Inherits LookupEntry
    Public Sub New()
        ' Code points cannot be deleted while IncidentCodePointByContract rows refer to them
        ' through IncidentID.
        MyBase.New("IncidentCodePoint", "incident code point", {New Field("CodeName", "Code Name:"), New Field("DefaultPoints", "Default Points:")},
                   "IncidentCodePointByContract", "IncidentID")
    End Sub
End Class

Public Class PartnerAgreementEntry
    Inherits LookupEntry
    Public Sub New()
        ' The discount values are converted from text to their columns' types on save; blank text
        ' stores NULL for non-text columns.
        MyBase.New("PartnerAgreement", "partner", {New Field("Name", "Name:"), New Field("DiscPercent", "Discount %:"), New Field("DiscPercentEnable", "Discount On (1 = yes):")})
    End Sub
End Class

Public Class UserEntry_OBDAVIO
    Inherits LookupEntry
    Public Sub New()
        ' Edits Employee rows as users. UserTypeID is a drop-down of employee types, and UserName
        ' is the required field the picker lists.
        MyBase.New("Employee", "user", {New Field("UserName", "User Name:"), New Field("Password", "Password:"), New Field("FirstName", "First Name:"),
                   New Field("LastName", "Last Name:"), New Field("Email", "Email:"), New Field("JobTitle", "Job Title:"), New Field("Phone1", "Phone:"),
                   New Field("UserTypeID", "User Type:", "SELECT ID, Name FROM EmployeeType ORDER BY Name"), New Field("ContractManager", "Contract Manager:"),
                   New Field("ContractSpecialist", "Contract Specialist:"), New Field("Inactive", "Inactive:"), New Field("OBDAVIOEmployee", "OBDAVIO (1=yes):")})
        ' The password box is found by the name "txt" plus its column, which the base constructor
        ' gives each input, so it can only be reached after that constructor has run. Its text is
        ' then masked.
        CType(GroupBox1.Controls("txtPassword"), TextBox).UseSystemPasswordChar = True
    End Sub

    'The password is stored as its hash (what sign-in compares); a stored hash stays as it is.
    Protected Overrides Function Transform(column As String, text As String) As Object
        ' Blank text, or text already shaped like a stored hash (64 hex digits), goes through
        ' unchanged, so re-saving a loaded user does not hash the hash again. Any other text is
        ' hashed by User.PasswordHash.
        If column <> "Password" OrElse text = "" OrElse text.Length = 64 AndAlso text.All(Function(c) Uri.IsHexDigit(c)) Then Return text
        Return User.PasswordHash(text)
    End Function
End Class
