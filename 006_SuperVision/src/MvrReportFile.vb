' Parses an XML report payload, held as bytes, into a list of typed report records with nested
' lists for classes, medical certificates, incidents, alerts and their attributes. The constructor
' copies the name, timestamp and content from an UnprocessedFile and parses at once, so a built
' instance already has MvrReports filled, and malformed input surfaces as an exception from New.
' _Process loads the bytes into an XPathDocument and walks each MVRReport element. Three helpers
' read values relative to a navigator: a missing required value throws FormatException, a missing
' optional one yields Nothing, and repeated nodes become string lists. The root's
' ExternalReference is read once and copied into every report.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports Newtonsoft.Json

''' <summary>
''' MvrReports is filled only during construction; the properties stay writable, but assigning a new
''' Content afterwards does not reparse it.
''' </summary>
Public Class MvrReportFile
    
    'constructor from an UnprocessedFile
    Public Sub New(unprocessed As UnprocessedFile)
        ' These copies must come before _Process, which reads Content. MvrReports is already an
        ' empty list here because property initializers run before the constructor body.
        Me.Name = unprocessed.Name
        Me.LastModified = unprocessed.LastModified
        Me.Content = unprocessed.Content
        ' Any parse or conversion exception propagates out of New, so no instance is returned for
        ' a payload that fails to parse.
        _Process()
    End Sub

    'name and metadata for the report file
    Public Property Name As String
    Public Property LastModified As Date
    Public Property Content As Byte()

    'the actual payload
    Public Structure AdditionalAlertData
        ''' <summary>
        ''' Built from one AdditionalAlert element. Nullable members stay Nothing when their element
        ''' is missing or empty, and _Process always assigns Attributes a list, possibly empty.
        ''' </summary>
        Public Property [Date] As Date?
        Public Property Description As String
        Public Property AcknowledgementDate As Date?
        Public Property AcknowledgedByFirstName As String
        Public Property AcknowledgedByLastName As String
        Public Property AcknowledgementStatus As String
        Public Property AlertId As Integer?
        Public Property RiskPoints As Integer?
        Public Property Attributes As List(Of AttributeData)
    End Structure
    ''' <summary>
    ''' One Type/Text pair from an Attribute element, used by both incidents and additional alerts;
    ''' either member is Nothing when its child element is absent.
    ''' </summary>
    Public Structure AttributeData
        Public Property Type As String
        Public Property Text As String
    End Structure
    ''' <summary>
    ''' Restrictions and Endorsements hold one entry per Text child, unlike
    ''' MedicalCertificateData.Restrictions, which is a single string.
    ''' </summary>
    Public Structure ClassData
        Public Property Code As String
        Public Property Description As String
        Public Property Type As String
        Public Property Status As String
        Public Property IssueDate As Date?
        Public Property ExpirationDate As Date?
        Public Property OriginalIssueDate As Date?
        Public Property Restrictions As List(Of String)
        Public Property Endorsements As List(Of String)
    End Structure
    ''' <summary>
    ''' CommercialIncident has three states: True, False, or Nothing when the element is absent,
    ''' empty or marked unknown; the mapping is in _Process.
    ''' </summary>
    Public Structure IncidentData
        Public Property Type As String
        Public Property ViolSusDate As Date?
        Public Property ConvReinsDate As Date?
        Public Property StateCode As String
        Public Property StateDescription As String
        Public Property StatePoints As Integer?
        Public Property CommercialIncident As Boolean?
        Public Property AcknowledgementDate As Date?
        Public Property AcknowledgedByFirstName As String
        Public Property AcknowledgedByLastName As String
        Public Property AcknowledgementStatus As String
        Public Property AlertId As Integer?
        Public Property RiskPoints As Integer?
        Public Property Attributes As List(Of AttributeData)
    End Structure
    ''' <summary>
    ''' _Process reads every member as optional. Dates are Nothing when absent or empty; strings are
    ''' Nothing when absent and "" when the element is present but empty.
    ''' </summary>
    Public Structure MedicalCertificateData
        Public Property ExpirationDate As Date?
        Public Property Status As String
        Public Property SelfCertificate As String
        Public Property Description As String
        Public Property IssueDate As Date?
        Public Property SelfCertifDate As Date?
        Public Property CommercialType As String
        Public Property DateOnRecord As Date?
        Public Property Location As String
        Public Property VarianceIssueDate As Date?
        Public Property VarianceExpDate As Date?
        Public Property VarianceRescindedDate As Date?
        Public Property WaiverIssueDate As Date?
        Public Property WaiverExpDate As Date?
        Public Property SkillPerfEvalIssueDate As Date?
        Public Property SkillPerfEvalExpDate As Date?
        Public Property Restrictions As String
        ''' <summary>
        ''' Declared without a type, so this member is Object; _Process stores the element's string
        ''' value, or Nothing, in it.
        ''' </summary>
        Public Property MedicalCertificateSourceID
        Public Property ExaminerFirstName As String
        Public Property ExaminerMiddleName As String
        Public Property ExaminerLastName As String
        Public Property ExaminerSuffix As String
        Public Property ExaminerMDLicenseNo As String
        Public Property ExaminerMDLicJurisd As String
        Public Property ExaminerSpecialty As String
        Public Property ExaminerMDRegistryNo As String
        Public Property ExaminerPhoneNo As String
        Public Property Miscellaneous As String
    End Structure
    Public Structure MvrReportData
        ''' <summary>
        ''' One per MVRReport element. As a Structure it is copied into MvrReports on Add, so
        ''' _Process fills every field before adding it.
        ''' </summary>
        Public Property ExternalReference As String
        Public Property AbstractDate As Date?
        Public Property ReportId As Integer?
        Public Property Quoteback As String
        Public Property RequestedBy As String
        ''' <summary>
        ''' ClientId and BirthDate are non-nullable because their source elements are read as
        ''' required.
        ''' </summary>
        Public Property ClientId As Integer
        Public Property ClientName As String
        Public Property DivisionName As String
        Public Property DivisionTag As String
        Public Property DriverReferenceNumber As String
        Public Property FirstName As String
        Public Property MiddleName As String
        Public Property LastName As String
        ''' <summary>
        ''' Holds #9/9/9998# when the BirthDate element exists but IsDate rejects its text.
        ''' </summary>
        Public Property BirthDate As Date
        Public Property Gender As String
        Public Property EyeColor As String
        Public Property Height As String
        Public Property Weight As String
        Public Property StreetAddress As String
        Public Property City As String
        Public Property State As String
        Public Property PostalCode As String
        Public Property ErrorCode As String
        Public Property ErrorDescription As String
        Public Property LicenseNumber As String
        Public Property LicenseState As String
        Public Property CDLStatus As String
        Public Property ClientRiskPoints As Double?
        Public Property ClientRiskCategory As String
        Public Property ClientRiskScore As Integer?
        Public Property LicenseComments As List(Of String)
        Public Property Classes As List(Of ClassData)
        Public Property MedicalCertificates As List(Of MedicalCertificateData)
        Public Property Incidents As List(Of IncidentData)
        Public Property AdditionalAlerts As List(Of AdditionalAlertData)
    End Structure

    'the actual data is a List of MvrReportData structures
    Public Property MvrReports As New List(Of MvrReportData)

    '-- private process --
    
    ' three functions to get optional/required values
    Private Function _GetOptionalValue(Of T As Structure)(nav As XPathNavigator, path As String) As T?
        ' Read as optional, so a missing node gives Nothing here rather than an exception.
        Dim sValue As String = _GetStringValue(nav, path, [required]:=False)
        ' An absent node and an empty element end the same way: <StatePoints/> yields "" and a
        ' missing one yields Nothing, and both return an empty T?.
        If String.IsNullOrEmpty(sValue) Then Return Nothing
        ' Boxing to Object makes CType use the Visual Basic runtime conversion to T, so "3"
        ' becomes 3 for Integer. Text that cannot convert throws instead of returning Nothing.
        Return New T?(CType(CObj(sValue), T))
    End Function

    ''' <summary>
    ''' Returns the string value of the first node that path matches relative to nav; any later
    ''' matches are ignored.
    ''' </summary>
    Private Function _GetStringValue(nav As XPathNavigator, path As String, Optional required As Boolean = True) As String
        Dim iter As XPathNodeIterator = nav.Select(path)
        If iter.MoveNext Then
            ' For an attribute this is its text. For an element it is all descendant text joined
            ' with no separator, so an element with child elements yields their texts run
            ' together.
            Return iter.Current.Value
        Else
            ' A missing optional node gives Nothing, which differs from the "" of a present but
            ' empty element; the CommercialIncident mapping relies on that difference.
            If Not required Then Return Nothing
            ' The message names the path so the missing field can be found; the exception ends the
            ' whole parse.
            Throw New FormatException(String.Format("Required XPath path missing: {0}", path))
        End If
    End Function

    ''' <summary>
    ''' Collects the string value of every matching node in document order; no matches gives an
    ''' empty list rather than Nothing.
    ''' </summary>
    Private Function _GetStringValues(nav As XPathNavigator, path As String) As List(Of String)
        Dim ret As New List(Of String)
        For Each navValue As XPathNavigator In nav.Select(path)
            ' "." always selects the node itself, so the required flag cannot throw here.
            ret.Add(_GetStringValue(navValue, ".", [required]:=True))
        Next
        Return ret
    End Function

    ' DateTime.Parse doesn't like the provided representation, and default DateTime constants
    '   (Date.Parse) is deprecated, despite it working fine
    Private Function _CDate(value As String, Optional defvalue As Date = #9/9/9998#) As Date
        ' IsDate is checked first so that CDate runs only on text IsDate accepts, and unrecognised
        ' text falls through to the default instead of throwing.
        If IsDate(value) Then Return CDate(value)
        ' Only BirthDate uses this, with no defvalue, so an unreadable birth date becomes
        ' #9/9/9998# rather than an error.
        Return defvalue
    End Function

    ''' <summary>
    ''' Appends to MvrReports rather than replacing it, and reads Content, so it depends on the
    ''' constructor having set Content first.
    ''' </summary>
    Private Sub _Process()
        Dim xmlDoc As XPathDocument
        Using stream As New MemoryStream(Content)
            ' DTDs in the payload are skipped, and with the resolver set to Nothing no external
            ' resources are fetched while reading.
            Using reader As XmlReader = XmlReader.Create(stream, New XmlReaderSettings() With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                ' XPathDocument loads the whole document into memory, so the navigators below stay
                ' usable after the reader and stream are disposed.
                xmlDoc = New XPathDocument(reader)
            End Using
        End Using
        Dim xmlnav0 As XPathNavigator = xmlDoc.CreateNavigator
        ' Read once from the root and copied into every report; it is Nothing when the root has no
        ' ExternalReference.
        Dim sExternalReference As String = _GetStringValue(xmlnav0, "/MVRReports/ExternalReference", [required]:=False)

        ' Each MVRReport child of the root becomes one MvrReportData in document order. A payload
        ' with none leaves MvrReports empty.
        For Each xmlnav1 As XPathNavigator In xmlnav0.Select("/MVRReports/MVRReport")
            ' The required fields are ClientID, FirstName, LastName, BirthDate, LicenseNumber and
            ' LicenseState. If any is missing, FormatException names its path and the whole file
            ' fails. ClientID must also pass CInt: "42" gives 42, while "abc" throws.
            ' AbstractDate, ReportID, Quoteback and RequestedBy come from attributes of the
            ' MVRReport element itself.
            Dim report1 As New MvrReportData() With {
                .ExternalReference = sExternalReference,
                .AbstractDate = _GetOptionalValue(Of Date)(xmlnav1, "./@AbstractDate"),
                .ReportId = _GetOptionalValue(Of Integer)(xmlnav1, "./@ReportID"),
                .Quoteback = _GetStringValue(xmlnav1, "./@Quoteback", [required]:=False),
                .RequestedBy = _GetStringValue(xmlnav1, "./@RequestedBy", [required]:=False),
                .ClientId = CInt(_GetStringValue(xmlnav1, "./Client/ClientID")),
                .ClientName = _GetStringValue(xmlnav1, "./Client/ClientName", [required]:=False),
                .DivisionName = _GetStringValue(xmlnav1, "./Client/DivisionName", [required]:=False),
                .DivisionTag = _GetStringValue(xmlnav1, "./Client/DivisionTag", [required]:=False),
                .DriverReferenceNumber = _GetStringValue(xmlnav1, "./Driver/DriverReferenceNumber", [required]:=False),
                .FirstName = _GetStringValue(xmlnav1, "./Driver/FirstName"),
                .MiddleName = _GetStringValue(xmlnav1, "./Driver/MiddleName", [required]:=False),
                .LastName = _GetStringValue(xmlnav1, "./Driver/LastName"),
                .BirthDate = _CDate(_GetStringValue(xmlnav1, "./Driver/BirthDate")),
                .Gender = _GetStringValue(xmlnav1, "./Driver/Gender", [required]:=False),
                .EyeColor = _GetStringValue(xmlnav1, "./Driver/EyeColor", [required]:=False),
                .Height = _GetStringValue(xmlnav1, "./Driver/Height", [required]:=False),
                .Weight = _GetStringValue(xmlnav1, "./Driver/Weight", [required]:=False),
                .StreetAddress = _GetStringValue(xmlnav1, "./Driver/StreetAddress", [required]:=False),
                .City = _GetStringValue(xmlnav1, "./Driver/City", [required]:=False),
                .State = _GetStringValue(xmlnav1, "./Driver/State", [required]:=False),
                .PostalCode = _GetStringValue(xmlnav1, "./Driver/PostalCode", [required]:=False),
                .LicenseNumber = _GetStringValue(xmlnav1, "./License/LicenseNumber"),
                .LicenseState = _GetStringValue(xmlnav1, "./License/LicenseState"),
                .CDLStatus = _GetStringValue(xmlnav1, "./License/CDLStatus", [required]:=False),
                .ClientRiskPoints = _GetOptionalValue(Of Double)(xmlnav1, "./License/ClientRiskPoints"),
                .ClientRiskCategory = _GetStringValue(xmlnav1, "./License/ClientRiskCategory", [required]:=False),
                .ClientRiskScore = _GetOptionalValue(Of Integer)(xmlnav1, "./License/ClientRiskScore"),
                .ErrorCode = _GetStringValue(xmlnav1, "./Error/Code", [required]:=False),
                .ErrorDescription = _GetStringValue(xmlnav1, "./Error/Description", [required]:=False)
            }

            ' Each Text node under a LicenseComment becomes one entry.
            report1.LicenseComments = _GetStringValues(xmlnav1, "./LicenseComments/LicenseComment/Text")

            ' Every nested list is created even when its section is absent, so consumers can
            ' iterate it without a null check.
            report1.Classes = New List(Of ClassData)
            For Each class1 As XPathNavigator In xmlnav1.Select("./Classes/Class")
                report1.Classes.Add(New ClassData() With {
                    .Code = _GetStringValue(class1, "./Code", [required]:=False),
                    .Description = _GetStringValue(class1, "./Description", [required]:=False),
                    .Type = _GetStringValue(class1, "./Type", [required]:=False),
                    .Status = _GetStringValue(class1, "./Status", [required]:=False),
                    .IssueDate = _GetOptionalValue(Of Date)(class1, "./IssueDate"),
                    .ExpirationDate = _GetOptionalValue(Of Date)(class1, "./ExpirationDate"),
                    .OriginalIssueDate = _GetOptionalValue(Of Date)(class1, "./OriginalIssueDate"),
                    .Restrictions = _GetStringValues(class1, "./Restrictions/Restriction/Text"),
                    .Endorsements = _GetStringValues(class1, "./Endorsements/Endorsement/Text")
                })
            Next

            report1.MedicalCertificates = New List(Of MedicalCertificateData)
            For Each mc1 As XPathNavigator In xmlnav1.Select("./MedicalCertificates/MedicalCertificate")
                report1.MedicalCertificates.Add(New MedicalCertificateData() With {
                    .ExpirationDate = _GetOptionalValue(Of Date)(mc1, "./ExpirationDate"),
                    .Status = _GetStringValue(mc1, "./Status", [required]:=False),
                    .SelfCertificate = _GetStringValue(mc1, "./SelfCertificate", [required]:=False),
                    .Description = _GetStringValue(mc1, "./Description", [required]:=False),
                    .IssueDate = _GetOptionalValue(Of Date)(mc1, "./IssueDate"),
                    .SelfCertifDate = _GetOptionalValue(Of Date)(mc1, "./SelfCertifDate"),
                    .CommercialType = _GetStringValue(mc1, "./CommercialType", [required]:=False),
                    .DateOnRecord = _GetOptionalValue(Of Date)(mc1, "./DateOnRecord"),
                    .Location = _GetStringValue(mc1, "./Location", [required]:=False),
                    .VarianceIssueDate = _GetOptionalValue(Of Date)(mc1, "./VarianceIssueDate"),
                    .VarianceExpDate = _GetOptionalValue(Of Date)(mc1, "./VarianceExpDate"),
                    .VarianceRescindedDate = _GetOptionalValue(Of Date)(mc1, "./VarianceRescindedDate"),
                    .WaiverIssueDate = _GetOptionalValue(Of Date)(mc1, "./WaiverIssueDate"),
                    .WaiverExpDate = _GetOptionalValue(Of Date)(mc1, "./WaiverExpDate"),
                    .SkillPerfEvalIssueDate = _GetOptionalValue(Of Date)(mc1, "./SkillPerfEvalIssueDate"),
                    .SkillPerfEvalExpDate = _GetOptionalValue(Of Date)(mc1, "./SkillPerfEvalExpDate"),
                    .Restrictions = _GetStringValue(mc1, "./Restrictions", [required]:=False),
                    .MedicalCertificateSourceID = _GetStringValue(mc1, "./MedicalCertificateSourceID", [required]:=False),
                    .ExaminerFirstName = _GetStringValue(mc1, "./ExaminerFirstName", [required]:=False),
                    .ExaminerMiddleName = _GetStringValue(mc1, "./ExaminerMiddleName", [required]:=False),
                    .ExaminerLastName = _GetStringValue(mc1, "./ExaminerLastName", [required]:=False),
                    .ExaminerSuffix = _GetStringValue(mc1, "./ExaminerSuffix", [required]:=False),
                    .ExaminerMDLicenseNo = _GetStringValue(mc1, "./ExaminerMDLicenseNo", [required]:=False),
                    .ExaminerMDLicJurisd = _GetStringValue(mc1, "./ExaminerMDLicJurisd", [required]:=False),
                    .ExaminerSpecialty = _GetStringValue(mc1, "./ExaminerSpecialty", [required]:=False),
                    .ExaminerMDRegistryNo = _GetStringValue(mc1, "./ExaminerMDRegistryNo", [required]:=False),
                    .ExaminerPhoneNo = _GetStringValue(mc1, "./ExaminerPhoneNo", [required]:=False),
                    .Miscellaneous = _GetStringValue(mc1, "./Miscellaneous", [required]:=False)
                })

            Next

            report1.Incidents = New List(Of IncidentData)
            For Each incident1 As XPathNavigator In xmlnav1.Select("./Incidents/Incident")
                ' incident2 is a local Structure, so its commercial flag and attributes are
                ' completed before Add copies it into the list.
                Dim incident2 As New IncidentData() With {
                    .Type = _GetStringValue(incident1, "./Type", [required]:=False),
                    .ViolSusDate = _GetOptionalValue(Of Date)(incident1, "./ViolSusDate"),
                    .ConvReinsDate = _GetOptionalValue(Of Date)(incident1, "./ConvReinsDate"),
                    .StateCode = _GetStringValue(incident1, "./StateCode", [required]:=False),
                    .StateDescription = _GetStringValue(incident1, "./StateDescription", [required]:=False),
                    .StatePoints = _GetOptionalValue(Of Integer)(incident1, "./StatePoints"),
                    .CommercialIncident = Nothing,
                    .AcknowledgementDate = _GetOptionalValue(Of Date)(incident1, "./AcknowledgementDate"),
                    .AcknowledgedByFirstName = _GetStringValue(incident1, "./AcknowledgedBy/@FirstName", [required]:=False),
                    .AcknowledgedByLastName = _GetStringValue(incident1, "./AcknowledgedBy/@LastName", [required]:=False),
                    .AcknowledgementStatus = _GetStringValue(incident1, "./AcknowledgementStatus", [required]:=False),
                    .AlertId = _GetOptionalValue(Of Integer)(incident1, "./AlertId"),
                    .RiskPoints = _GetOptionalValue(Of Integer)(incident1, "./RiskPoints")
                }
                ' Read separately because the text must be mapped onto a three-state Boolean.
                Dim sCommercialIncident As String = _GetStringValue(incident1, "./CommercialIncident", [required]:=False)
                ' A missing element keeps the Nothing set above. A present but empty element
                ' returns "", which falls into the unknown branch below.
                If sCommercialIncident IsNot Nothing Then
                    'the actual meaningful representation is an unknown string, and any unrecognized representation will be assumed to be Nothing
                    If {"1", "y", "true", "yes", "c"}.Contains(sCommercialIncident.ToLower) Then
                        ' ToLower makes matching case-insensitive, so "Yes", "Y", "TRUE" and "C"
                        ' all map to True.
                        incident2.CommercialIncident = True
                    ElseIf {"0", "n", "false", "no"}.Contains(sCommercialIncident.ToLower) Then
                        ' For example, "No" or "0" maps to False.
                        incident2.CommercialIncident = False
                    ElseIf {"", "unknown", "u"}.Contains(sCommercialIncident.ToLower) Then
                        ' "U", "Unknown" and an empty element leave the flag Nothing.
                        incident2.CommercialIncident = Nothing
                    Else
                        ' Any other value, such as "maybe", aborts the whole file; only the first
                        ' 30 characters are put in the message.
                        Throw New FormatException("Unexpected boolean value representation for CommercialIncident: " & Left(sCommercialIncident, 30))
                    End If
                End If
            
                ' Built per incident from its Attribute elements; an absent section gives an empty
                ' list.
                incident2.Attributes = New List(Of AttributeData)
                For Each attribute1 As XPathNavigator In incident1.Select("./Attributes/Attribute")
                    incident2.Attributes.Add(New AttributeData() With {
                    .Type = _GetStringValue(attribute1, "./Type", [required]:=False),
                    .Text = _GetStringValue(attribute1, "./Text", [required]:=False)
                })
                Next

                ' Add stores a copy, so any change to incident2 after this line would not reach
                ' the list.
                report1.Incidents.Add(incident2)
            Next

            report1.AdditionalAlerts = New List(Of AdditionalAlertData)
            For Each alert1 As XPathNavigator In xmlnav1.Select("./AdditionalAlerts/AdditionalAlert")
                Dim alert2 As New AdditionalAlertData() With {
                    .Date = _GetOptionalValue(Of Date)(alert1, "./Date"),
                    .Description = _GetStringValue(alert1, "./Description", [required]:=False),
                    .AcknowledgementDate = _GetOptionalValue(Of Date)(alert1, "./AcknowledgementDate"),
                    .AcknowledgedByFirstName = _GetStringValue(alert1, "./AcknowledgedBy/@FirstName", [required]:=False),
                    .AcknowledgedByLastName = _GetStringValue(alert1, "./AcknowledgedBy/@LastName", [required]:=False),
                    .AcknowledgementStatus = _GetStringValue(alert1, "./AcknowledgementStatus", [required]:=False),
                    .AlertId = _GetOptionalValue(Of Integer)(alert1, "./AlertId"),
                    .RiskPoints = _GetOptionalValue(Of Integer)(alert1, "./RiskPoints")
                }

                ' Filled the same way as incident attributes, and before the Add below for the
                ' same copy reason.
                alert2.Attributes = New List(Of AttributeData)
                For Each attribute1 As XPathNavigator In alert1.Select("./Attributes/Attribute")
                    alert2.Attributes.Add(New AttributeData() With {
                    .Type = _GetStringValue(attribute1, "./Type", [required]:=False),
                    .Text = _GetStringValue(attribute1, "./Text", [required]:=False)
                })
                Next

                report1.AdditionalAlerts.Add(alert2)
            Next

            ' Added only after every section has parsed. If a later report throws, earlier ones
            ' stay in the list, but the constructor fails and the instance is not returned.
            Me.MvrReports.Add(report1)
        Next

    End Sub
End Class
