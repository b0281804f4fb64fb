'What an entry screen calls back after it saved (VendorEntry.onChange): the caller refreshes its list.
Public Delegate Sub OnChangeCallback()
