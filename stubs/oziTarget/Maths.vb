' Stand-in for the host program's Maths module: only the members that MapLink calls.

Public Module Maths
  Public Structure LatLon
    Public lat, lon As Double
  End Structure

  ' The last point converted by WGS.
  Public llNew As LatLon

  ' Where to place a window whose saved location is given.
  Public Function reposition(location As Point) As Point
    Return location
  End Function

  ' Converts a map point to WGS 84 into llNew; the stand-in map is WGS 84 already.
  Public Sub WGS(lat As Double, lon As Double)
    llNew.lat = lat
    llNew.lon = lon
  End Sub

  ' A Color.ToArgb value as the map program's colour number: red in the low byte, then green, then blue.
  Public Function ColourToRGB(argb As Integer) As Integer
    Dim c As Color = Color.FromArgb(argb)
    Return c.R Or (CInt(c.G) << 8) Or (CInt(c.B) << 16)
  End Function
End Module
