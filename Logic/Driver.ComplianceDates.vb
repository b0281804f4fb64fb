''' <summary>
''' More of Driver: the compliance dates (medical card, MVR, annual review of the driving record, DACH query) and the
''' pre-qualification steps (status and note of each; the DACH status is in Driver.vb) and the notes that the driver window shows.
''' </summary>
Partial Public Class Driver
    Public Property mcExpire As Date = DateExtensions.NullDate
    Public Property mvrExpire As Date = DateExtensions.NullDate
    Public Property covExpire As Date = DateExtensions.NullDate
    Public Property annualDashExpire As Date = DateExtensions.NullDate
    Public Property dpqRequestMade As Date = DateExtensions.NullDate
    Public Property dpqInitialReviewStatus As String = ""
    Public Property dpqInitialReviewNote As String = ""
    Public Property dpqMVRStatus As String = ""
    Public Property dpqMVRNote As String = ""
    Public Property dpqPSPStatus As String = ""
    Public Property dpqPSPNote As String = ""
    Public Property dpqDACHNote As String = ""
    Public Property dpqDrugTestStatus As String = ""
    Public Property dpqDrugTestNote As String = ""
    Public Property dpqCBCStatus As String = ""
    Public Property dpqCBCNote As String = ""
    Public Property dpqSPHStatus3 As String = ""
    Public Property dpqSPHNote3 As String = ""
    Public Property dpqCompleteStatus As String = ""
    Public Property notes As String = ""
End Class
