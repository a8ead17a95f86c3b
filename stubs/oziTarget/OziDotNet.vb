' Stand-in for the host program's link to the map program: a list of waypoints on a stand-in map,
' and its map and object clicks. Only the members that MapLink calls, and, for tests and tries,
' ClickMap, ClickWaypoint and Waypoints.

Public Module OziDotNet
  Public Delegate Sub MapSingleClickCallback(ByVal thisOType As String, ByVal thisX As Integer, ByVal thisY As Integer, ByVal thisLat As Double, ByVal thisLon As Double, ByRef thisUTMZone As String, ByVal thisEasting As Double, ByVal thisNorthing As Double)
  Public Delegate Sub ObjectClickCallback(ByRef thisOType As String, ByVal thisLat As Double, ByVal thisLon As Double, ByRef thisUTMZone As String, ByVal thisEasting As Double, ByVal thisNorthing As Double, ByRef thisName As String)

  Public MSCCallBackPtr As MapSingleClickCallback
  Public MOCCallBackPtr As ObjectClickCallback
  Public MSCDataLock As New Object
  Public MOCDataLock As New Object
  Public LastOType, LastOType3 As String
  Public LastX, LastY As Integer

  Public Class Waypoint
    Public Name, Description As String
    Public Lat, Lon As Double
    Public ForeColour, BackColour As Integer
  End Class

  ' The stand-in map's waypoints.
  Public ReadOnly Waypoints As New List(Of Waypoint)

  Private armedMapClick As MapSingleClickCallback
  Private armedObjectClick As ObjectClickCallback

  Public Sub oziMapSingleClickON(callback As MapSingleClickCallback)
    armedMapClick = callback
  End Sub

  Public Sub oziMapSingleClickOFF()
    armedMapClick = Nothing
  End Sub

  Public Sub oziObjectClickON(callback As ObjectClickCallback)
    armedObjectClick = callback
  End Sub

  Public Sub oziObjectClickOFF()
    armedObjectClick = Nothing
  End Sub

  ' Only the name, position, colours and description are kept; the other arguments are ignored.
  Public Sub oziCreateWP(name As String, arg2 As Integer, lat As Double, lon As Double, arg5 As Double, arg6 As Double,
      arg7 As Integer, arg8 As Integer, arg9 As Integer, foreColour As Integer, backColour As Integer, arg12 As Integer,
      description As String, arg14 As Integer, arg15 As Integer, arg16 As Integer)
    Waypoints.Add(New Waypoint With {.Name = name, .Lat = lat, .Lon = lon, .ForeColour = foreColour, .BackColour = backColour, .Description = description})
  End Sub

  Public Sub oziDeleteWpByName(name As String)
    Dim i As Integer = Waypoints.FindIndex(Function(w) w.Name = name)
    If i >= 0 Then Waypoints.RemoveAt(i)
  End Sub

  Public Sub oziRefreshMap()
  End Sub

  ' A click on the map at lat/lon, as the user makes it.
  Public Sub ClickMap(lat As Double, lon As Double)
    If armedMapClick IsNot Nothing Then armedMapClick("Map", 0, 0, lat, lon, "", 0, 0)
  End Sub

  ' A click on one of the map's waypoints, as the user makes it.
  Public Sub ClickWaypoint(w As Waypoint)
    If armedObjectClick IsNot Nothing Then armedObjectClick("Waypoint", w.Lat, w.Lon, "", 0, 0, w.Name)
  End Sub
End Module
