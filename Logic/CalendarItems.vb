''' <summary>The kinds of items the calendar can show; the ids are the ones its queries test in CalendarFilter ('Items').</summary>
Public Class CalendarItems
    ''' <summary>
    ''' Builds a new map on each call, keyed by item id; there is no entry for id 23.
    ''' </summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Dim items As New OrderedDictionary(Of Integer, String)
        ' The tuples are walked in array order, which becomes the order of the returned map.
        For Each pair In {
            (1, "Client Contact"), (2, "Annual COV Expire"), (3, "DL Expire"), (4, "Employee Birthday"), (5, "Issue Due"),
            (6, "MC Expire"), (7, "Annual MVR Expire"), (8, "Passport Expire"), (9, "Registration Document Expire"),
            (10, "Vehicle Tag Expire"), (11, "Vehicle PAI Due"), (12, "Hazmat Training Expire"), (13, "TWIC Expire"),
            (14, "Client Hazmat Expire"), (15, "Event"), (16, "MC MVR Expire"), (17, "Vehicle V - External Visual"),
            (18, "Vehicle K - Leakage"), (19, "Vehicle I - Internal Visual"), (20, "Vehicle P - Pressure"),
            (21, "Vehicle E - Emergency Exit"), (22, "Drug Test Due / Client MCS 150 Update"), (24, "Annual DACH Expire")}
            items.Add(pair.Item1, pair.Item2)
        Next
        Return items
    End Function
End Class
