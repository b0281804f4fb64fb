Imports System.Drawing
Imports System.Runtime.CompilerServices

Public Module IconExtensions
    ''' <summary>
    ''' The icon at another size (the image of the icon closest to it, scaled), e.g. a system icon fitted to an
    ''' ErrorProvider's icon size.
    ''' </summary>
    <Extension>
    Public Function Resized(icon As Icon, width As Integer, height As Integer) As Icon
        Return New Icon(icon, width, height)
    End Function
End Module
