' Geocodes an address by requesting the XML geocoding endpoint named in application settings and
' mapping the reply's status to a result. The four-part overload joins address, city, state and
' zip into one query and delegates to the single-string version. That version returns coordinates
' on OK, NaN coordinates on ZERO_RESULTS, and throws on a quota status or any other status.
Imports System.Xml.Linq
Imports System.Net

''' <summary>
''' Google Geocode conversion
''' </summary>
Public Class GoogleMapWeb
    Private Const GAPIKey As String = "YOUR_GOOGLE_API_KEY"

    Public Shared Function GetLocation(query As String, Optional ByVal key As String = Nothing) As GeoPosition
        ' This is a process-wide setting, so it affects every later connection made through
        ' ServicePointManager, not only this call.
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        ' A Nothing key falls back to the class constant, and escaping keeps commas and spaces in
        ' the query intact.
        Dim reqs As String = String.Format(My.Settings.GoogleGeocodeUrl & "?address={0}&key={1}&v=3.47", Uri.EscapeDataString(query), If(key Is Nothing, GAPIKey, key))

        Dim req As WebRequest = WebRequest.Create(reqs)
        Dim geoData As XDocument
        Using res As WebResponse = req.GetResponse()
            geoData = XDocument.Load(res.GetResponseStream())
        End Using
        Dim xElement As XElement = geoData.Element("GeocodeResponse")
        Dim resType = xElement.Element("status").Value
        Select Case resType
            Case "OVER_DAILY_LIMIT", "OVER_QUERY_LIMIT"
                Throw New QuotaExceededException("Over Google GeoCode Quota")
            Case "OK"
                Dim result As XElement = xElement.Element("result")
                Dim geoLoc As XElement = result.Element("geometry").Element("location")
                ' Only the first result element is used, and InvariantCulture keeps "." as the
                ' decimal separator on any server locale.
                Return New GeoPosition() With {.Latitude = Double.Parse(geoLoc.Element("lat").Value, System.Globalization.CultureInfo.InvariantCulture), .Longitude = Double.Parse(geoLoc.Element("lng").Value, System.Globalization.CultureInfo.InvariantCulture)}
            Case "ZERO_RESULTS"
                ' Callers must test for this with Double.IsNaN, since NaN never equals itself.
                Return New GeoPosition() With {.Latitude = Double.NaN, .Longitude = Double.NaN}
            Case Else
                Throw New Exception("Google GeoCode Service returned " & resType)
        End Select
    End Function
    Public Shared Function GetLocation(address As String, city As String, state As String, zip As String, Optional key As String = Nothing) As GeoPosition
        Return GetLocation(String.Format("{0}, {1} {2} {3}", address, city, state, zip), key)
    End Function
    ''' <summary>
    ''' Класс исключения.
    ''' </summary>
    Public Class QuotaExceededException : Inherits Exception
        Public Sub New(what As String)
            MyBase.New(what)
        End Sub

    End Class

    Public Structure GeoPosition
        Property Latitude As Double
        Property Longitude As Double

    End Structure

End Class
