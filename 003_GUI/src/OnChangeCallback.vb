'The callbacks an entry window hands to the screens it opens (told of a saved change) and to its tabs (told whether
'the tab's fields are valid).
Public Delegate Sub OnChangeCallback()
Public Delegate Sub OnValidationDelegate(isValid As Boolean)
