''' <summary>
''' Both classes keep the requested enabled state apart from a permission flag and set the real
''' Enabled to their AND, so a control without permission stays disabled until permission returns.
''' PermissionButton does this for a button, and ControlPermissionManager does it for any control.
''' </summary>
Public Class PermissionButton
	Inherits Button

	Private _enabled As Boolean = True
	Private _hasPermission As Boolean = True

	''' <summary>
	''' Because this property shadows rather than overrides, code that holds a Button or Control
	''' reference sets the base Enabled directly and skips the permission check.
	''' </summary>
	Public Shadows Property [Enabled] As Boolean
		Set(value As Boolean)
			_enabled = value
			MyBase.Enabled = (_enabled And _hasPermission)
		End Set
		Get
			Return (_enabled)
		End Get
	End Property

	Public Property HasPermission As Boolean
		Set(value As Boolean)
			_hasPermission = value
			MyBase.Enabled = (_enabled And _hasPermission)
		End Set
		Get
			Return (_hasPermission)
		End Get
	End Property
End Class

Public Class ControlPermissionManager
	Property associatedControl As Control

	Private _enabled As Boolean
	Private _hasPermission As Boolean = True

	Public Property [Enabled] As Boolean
		Set(value As Boolean)
			_enabled = value
			associatedControl.Enabled = (_enabled And _hasPermission)
		End Set
		Get
			Return (_enabled)
		End Get
	End Property

	Public Property HasPermission As Boolean
		Set(value As Boolean)
			_hasPermission = value
			associatedControl.Enabled = (_enabled And _hasPermission)
		End Set
		Get
			Return (_hasPermission)
		End Get
	End Property

	Sub New(associatedControl As Control)
		Me.associatedControl = associatedControl
		' Starting from the control's current state means granting permission does not change it.
		_enabled = associatedControl.Enabled
	End Sub
End Class
