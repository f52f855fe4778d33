''' <summary>
''' A place's coordinates in degrees, as Form8.GetLatLonFromIP reads them from the "loc" line.
''' </summary>
Public Class LatLon
    Public Latitud As Double
    Public Longitud As Double
End Class
