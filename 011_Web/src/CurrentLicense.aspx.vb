Imports System.Data

''' <summary>
''' Application step "Current Driver's License": the current driver's license and TWIC card.
''' </summary>
Public Class CurrentLicense
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("license1Number", txtLicense1Number)
        Field("license1State", txtLicense1State)
        Field("license1Class", txtLicense1Class)
        Field("license1Expiration", dtLicense1Expiration, SqlDbType.DateTime)
        Field("license1Endorsements", txtLicense1Endorsements)
        Field("license1Restrictions", txtLicense1Restrictions)
        Field("CurrentTWIC", ynCurrentTWIC, SqlDbType.Bit)
        Field("TWICExpire", dtTWICExpire, SqlDbType.DateTime)
    End Sub
End Class
