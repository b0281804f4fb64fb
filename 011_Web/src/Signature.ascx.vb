' Captures a signature as data-URI text in txtData, previews it in imgPreview and stores it in the
' web_Signature table. Setting SignatureId loads that row into the controls; reading SignatureId
' first inserts a new row when chkChanged is checked, linking the old id as previousId, and
' returns the new id. View state keeps the id and default URL across postbacks, and server
' validation rejects empty data or data equal to the blank placeholder.
Imports System.Web
Imports System.Web.UI.WebControls

Public Class Signature
    Inherits UI.UserControl

    Private _DefaultSigUrl As String = Nothing
    Private _signatureId As Integer?

    ''' <summary>
    ''' Setting this shows phCopy only for a non-empty URL; LoadViewState goes through this setter
    ''' so that visibility is restored on postback.
    ''' </summary>
    Public Property DefaultSigUrl As String
        Get
            Return _DefaultSigUrl
        End Get
        Set(value As String)
            _DefaultSigUrl = value
            phCopy.Visible = Not String.IsNullOrEmpty(value)

        End Set
    End Property

    ''' <summary>
    ''' Each read while chkChanged is checked inserts another row and replaces the stored id.
    ''' </summary>
    Public Property SignatureId As Integer?
        Get
            _SaveSignature()
            Return _signatureId
        End Get
        Set(value As Integer?)
            ' Assigning Nothing only clears the id; the controls keep whatever they already show.
            _signatureId = value
            If value.HasValue Then
                _LoadSignature()
            End If
        End Set
    End Property

    Public Property ContextId As String

    ''' <summary>
    ''' Fixed data-URI body used as the blank preview; validation and _LoadSignature treat data
    ''' equal to it as unsigned.
    ''' </summary>
    Public ReadOnly Property EmptyData As String
        Get
            Return "image/svg+xml;base64,PD94bWwgdmVyc2lvbj0iMS4wIiBlbmNvZGluZz0iVVRGLTgiIHN0YW5kYWxvbmU9Im5vIj8+PCFET0NUWVBFIHN2ZyBQVUJMSUMgIi0vL1czQy8vRFREIFNWRyAxLjEvL0VOIiAiaHR0cDovL3d3dy53My5vcmcvR3JhcGhpY3MvU1ZHLzEuMS9EVEQvc3ZnMTEuZHRkIj48c3ZnIHhtbG5zPSJodHRwOi8vd3d3LnczLm9yZy8yMDAwL3N2ZyIgdmVyc2lvbj0iMS4xIiB3aWR0aD0iMCIgaGVpZ2h0PSIwIiB2aWV3Qm94PSIwIDAgMCAwIiBwcmVzZXJ2ZUFzcGVjdFJhdGlvPSJ0cnVlIj48L3N2Zz4="
        End Get
    End Property

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        Response.AddHeader("X-XSS-Protection", "0")
        imgPreview.ImageUrl = "data:" & EmptyData
        ' Hidden, empty timestamp until a stored signature replaces it.
        litTimestamp.Text = <p class="hidden timestamp"></p>.ToString
    End Sub

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            ' Builds the client check from this control's ClientID and the ContextId element id,
            ' on the first request only.
            valSignature.ClientValidationFunction = "(function(v,g){return g.IsValid=valSignature($('#" & Me.ClientID & "'),$('#" & ContextId & "'));})"
        End If
    End Sub

    Private Sub valSignature_ServerValidate(sender As Object, e As ServerValidateEventArgs) Handles valSignature.ServerValidate
        ' Data that is empty or equals the placeholder fails; otherwise IsValid keeps its prior
        ' value.
        If String.IsNullOrEmpty(txtData.Text) OrElse (txtData.Text = EmptyData) Then
            e.IsValid = False
            Return
        End If
    End Sub

    ''' <summary>
    ''' Slot order matches SaveViewState: 0 base state, 1 id, 2 default URL. The id goes straight to
    ''' the field so no database load happens on postback.
    ''' </summary>
    Protected Overrides Sub LoadViewState(savedState As Object)
        Dim aState() As Object = CType(savedState, Object())
        MyBase.LoadViewState(aState(0))
        _signatureId = aState(1)
        DefaultSigUrl = aState(2)
    End Sub

    Protected Overrides Function SaveViewState() As Object
        Dim aState(3) As Object
        aState(0) = MyBase.SaveViewState()
        aState(1) = _signatureId
        aState(2) = DefaultSigUrl
        Return aState
    End Function

    Private Sub _LoadSignature()
        Dim sql = <sql>SELECT data, dateSigned FROM web_Signature WHERE id=@sigId</sql>.Value
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cm As New SqlClient.SqlCommand(sql, cn)
            cm.Parameters.AddWithValue("sigId", _signatureId.Value)
            Dim dr = cm.ExecuteReader
            If dr.Read Then
                Dim sig = dr(0)
                Dim sDate = Logic.Conversion.ToDate(dr(1))
                ' A NULL or placeholder value leaves the blank preview and hidden timestamp from
                ' Page_Init.
                If Not TypeOf sig Is DBNull AndAlso (sig <> EmptyData) Then
                    txtData.Text = sig
                    imgPreview.ImageUrl = "data:" & sig
                    ' The date is formatted as month/day/year and the time in 12-hour form with AM
                    ' or PM.
                    litTimestamp.Text = <p class="timestamp">Digitally signed on <%= sDate.ToString("M/d/yyyy") %> at <%= sDate.ToString("h:mm:ss tt") %>.</p>.ToString
                End If
            End If
        End Using
    End Sub

    Private Sub _SaveSignature()
        ' With the box unchecked nothing is written and the current id is kept.
        If Not chkChanged.Checked Then
            Return
        End If
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim sql As String = "INSERT INTO web_Signature (previousId, dateSigned, signerIp, data, context)
                VALUES (@previousId, GETDATE(), @signerIp, @data, @context);
                SELECT @@IDENTITY;"
            Dim cm As New SqlClient.SqlCommand(sql, cn)
            With cm.Parameters
                ' previousId links the new row to the signature it replaces, or NULL when none was
                ' loaded.
                .AddWithValue("previousId", If(_signatureId.HasValue, _signatureId.Value, DBNull.Value))
                .AddWithValue("signerIp", Request.UserHostAddress)
                ' Empty signature text is stored as NULL.
                .AddWithValue("data", If(txtData.Text.Length = 0, DBNull.Value, txtData.Text))
                .AddWithValue("context", txtContext.Text)
            End With
            ' SELECT @@IDENTITY returns the new row's id, which becomes the current id and goes
            ' into view state.
            _signatureId = CInt(cm.ExecuteScalar)
        End Using
    End Sub
End Class
