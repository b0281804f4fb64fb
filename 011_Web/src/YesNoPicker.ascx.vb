''' <summary>
''' Wraps the rbAnswer radio list as a three-state answer: index 0 is True, index 1 is False and no
''' selection is Nothing. The ValidationProperty attribute lets validators read Checked. The
''' ClientID override hands out the inner list's ID, so client script addresses the list itself.
''' </summary>
<System.Web.UI.ValidationProperty("Checked")>
Public Class YesNoPicker
    Inherits System.Web.UI.UserControl

    ''' <summary>True/False/Null</summary>
    Public Property Checked As Boolean?
        Get
            Select Case rbAnswer.SelectedIndex
                Case 0 : Return True
                Case 1 : Return False
                Case Else : Return Nothing
            End Select
        End Get
        Set(value As Boolean?)
            If value Is Nothing Then
                rbAnswer.SelectedIndex = -1
            ElseIf value Then
                rbAnswer.SelectedIndex = 0
            Else
                rbAnswer.SelectedIndex = 1
            End If
        End Set
    End Property

    ''' <summary>Recreates rbAnswer.Enabled</summary>
    Public Property Enabled As Boolean
        Get
            Return rbAnswer.Enabled
        End Get
        Set(value As Boolean)
            rbAnswer.Enabled = value
        End Set
    End Property

    ''' <summary>Proxies to rbAnswer data-undefined attribute</summary>
    Public Property UndefinedValue() As Boolean
        Get
            Dim raw As String = rbAnswer.Attributes("data-undefined")
            ' The attribute holds the text of a Boolean, which CBool parses back; absent or empty
            ' text reads as False.
            Return Not String.IsNullOrEmpty(raw) AndAlso CBool(raw)
        End Get
        Set(ByVal value As Boolean)
            rbAnswer.Attributes("data-undefined") = value
        End Set
    End Property

    ''' <summary>recreates rbAnswer ClientID property</summary>
    Public Overrides ReadOnly Property ClientID As String
        Get
            Return rbAnswer.ClientID
        End Get
    End Property

End Class
