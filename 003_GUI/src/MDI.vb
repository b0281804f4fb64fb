' Declares part of the MDI main form: menu item fields that raise events, the signed-in user's
' name and ID as public strings, and private references to the MDI client area, a dashboard
' wrapper and a logo picture box. The class is marked as Windows Forms Designer-generated, so the
' menu item declarations are expected to stay in step with the designer.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Device.Location
Imports System.Runtime.CompilerServices
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Gmail.v1
Imports Google.Apis.Gmail.v1.Data
Imports Google.Apis.Services
Imports Google.Apis.Util.Store
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports System.Net.Mime.MediaTypeNames
Imports System.Security.Cryptography
Imports System.ServiceModel.Security

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class attach to each menu item's events with a Handles
    ''' clause; removing or renaming a field breaks any such handler.
    ''' </summary>
    Friend WithEvents AutoServerTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdminEDLEntryEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceAgreementTemplateEntryEditNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optIncidentCodePointEntryEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optIncidentCodePointByContract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optTier1CustomerReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optAdministrative_Web_DriverWebAccountEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSuperVisionMVRTypeEntryEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optGARVINEXVendorAuditReport2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EASendMialTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailServerGoogleCredentialsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicensingPermitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReport_ClientRegistrationDocumentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReport_ClientIRPIFTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MVRByStateTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optReports_CAMSDriverDataReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optFinancial_ProcessCustomerCCFees As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Both start as Nothing and are public, so any code holding the form can read or overwrite
    ''' them; the ID is kept as text, so comparisons on it are string comparisons.
    ''' </summary>
    Public CURRENTUSER As String
    Public CURRENTUSERID As String

    ''' <summary>
    ''' These start as Nothing until assigned, so code must check or assign them before use.
    ''' </summary>
    Private _mdiClient As System.Windows.Forms.MdiClient
    Private _dashboard As MDI.DashboardWrapper
    Private _logo As System.Windows.Forms.PictureBox

End Class
