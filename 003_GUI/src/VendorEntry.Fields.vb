Option Strict On
Partial Public Class VendorEntry
    Inherits System.Windows.Forms.Form

#Region "Class attributes"

    Dim NotSaved As Boolean = False
    Dim AddressChanged As Boolean = False
    Dim _vendor As Logic.Vendor = New Logic.Vendor
    Public Property onChange As OnChangeCallback = Nothing

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
