''' <summary>
''' An ErrorProvider that mirrors every error it sets in a dictionary, so that errors can be
''' counted, hidden and restored. SetError always updates the dictionary and then, if enabled,
''' displays the error. A TabPage gets an image key in its TabControl's ImageList, while other
''' controls get the base error icon with padding chosen by control type. Disabling removes the
''' displayed icons but keeps the dictionary, and re-enabling replays it through SetError. Clear
''' empties both.
''' </summary>
Public Class Validator
    Inherits System.Windows.Forms.ErrorProvider

    ''' <summary>
    ''' These icons are shared by all instances and are filled from the base icon of the first
    ''' instance constructed.
    ''' </summary>
    Private Shared _tabIcon As Icon
    Private Shared _otherIcon As Icon

    Private _Enabled As Boolean = True

    Private _errors As Dictionary(Of Control, String)

#Region "Properties"
    Public Overloads ReadOnly Property Icon
        Get
            Return _tabIcon
        End Get
    End Property

    Public Property Enabled As Boolean
        Get
            Return _Enabled
        End Get
        Set(value As Boolean)
            _Enabled = value
            If Not value Then
                MyBase.Clear()
                For Each kv As KeyValuePair(Of Control, String) In _errors
                    ' The base Clear does not touch tab images, so each TabPage's image key is
                    ' removed separately.
                    If TypeOf kv.Key Is TabPage Then _SetTabIcon(kv.Key, Nothing)
                Next
            Else
                ' A ToList snapshot is needed because SetError writes back into _errors during the
                ' loop, which would invalidate a live enumerator.
                For Each kv As KeyValuePair(Of Control, String) In _errors.ToList()
                    SetError(kv.Key, kv.Value)
                Next
            End If
        End Set
    End Property
#End Region

#Region "Methods"
    Public Sub New()
        _errors = New Dictionary(Of Control, String)

        ' Set icon defaults once.
        If _tabIcon Is Nothing Then
            _tabIcon = MyBase.Icon
            _otherIcon = MyBase.Icon
        End If

        MyBase.Icon = _otherIcon
    End Sub

    Public Overloads Sub Clear()
        For Each kv As KeyValuePair(Of Control, String) In _errors
            If TypeOf kv.Key Is TabPage Then _SetTabIcon(kv.Key, Nothing)
        Next
        _errors.Clear()
        MyBase.Clear()
    End Sub

    Public Function HasErrors() As Boolean
        Return _errors.Count > 0
    End Function

    Public Overloads Sub SetError(ctl As Control, message As String)
        ' Keep dictionary synchronized.
        If String.IsNullOrEmpty(message) Then
            ' A null or empty message removes the entry, so HasErrors counts only controls that
            ' still carry a message.
            _errors.Remove(ctl)
        Else
            _errors(ctl) = message
        End If

        ' Skip the rest if validation is disabled.
        If Not Enabled Then Return

        If TypeOf ctl Is TabPage Then
            _SetTabIcon(ctl, message)
        Else
            MyBase.SetError(ctl, message)
        End If

        ' Automatically set padding for non-standard input controls.
        If TypeOf ctl Is CheckBox Then
            SetIconPadding(ctl, -6)
        ElseIf TypeOf ctl Is CheckedListBox Then
            SetIconPadding(ctl, -4)
        ElseIf TypeOf ctl Is ComboBox Then
            SetIconPadding(ctl, -4)
        ElseIf TypeOf ctl Is TextBox Then
            SetIconPadding(ctl, -6)
        End If
    End Sub

#End Region

#Region "Internal Methods"
    Private Sub _SetTabIcon(ctl As TabPage, message As String)
        ' This assumes the TabPage's parent is a TabControl. The shared icon is added under a
        ' fixed key to any existing ImageList, or a new 32-bit list is created and assigned to the
        ' TabControl.
        Dim tabs As TabControl = ctl.Parent
        Dim imgList As ImageList = tabs.ImageList

        If imgList Is Nothing Then
            imgList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}
            imgList.Images.Add("__validator_icon", _tabIcon)
            tabs.ImageList = imgList

        ElseIf Not imgList.Images.ContainsKey("__validator_icon") Then
            imgList.Images.Add("__validator_icon", _tabIcon)
        End If

        If String.IsNullOrEmpty(message) Then
            ctl.ImageKey = Nothing
        Else
            ctl.ImageKey = "__validator_icon"
        End If
    End Sub
#End Region

End Class
