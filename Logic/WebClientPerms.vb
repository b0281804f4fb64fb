''' <summary>The client portal's permissions (web_ClientPerms).</summary>
Public Class WebClientPerms
    ''' <summary>
    ''' Gives every permission's id and name, in name order.
    ''' </summary>
    Public Shared Function ListAll() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT id, name FROM web_ClientPerms ORDER BY name")
    End Function
End Class
