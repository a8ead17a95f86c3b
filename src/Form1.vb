' Provides a small always-on-top window that turns a click on the map program into a web map link.
' Pressing the pick button arms two callbacks, one for a plain map click and one for a click on an
' object. Whichever callback fires first copies the coordinates into the form's fields, switches
' both callbacks off and calls processpoint. processpoint converts the position, places a marker
' waypoint named "MLink" and puts a Google or Apple Maps URL on the clipboard. Loading the form
' adds a "MapLink" key to the shared hash table, and closing the form removes it again.
Imports System.Reflection
Imports System
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Globalization

Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.ApplicationServices

Public Class Form1
  Dim zone, WPname As String
  Dim versionNo As String
  ''' <summary>
  ''' These fields are shared by both callbacks and processpoint, and processpoint overwrites lat
  ''' and lon with the converted values.
  ''' </summary>
  Dim lat, lon, east, north As Double

  Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' The English culture formats doubles with a "." decimal separator, so values concatenated
    ' into the URL stay in the form "lat,lon".
    Thread.CurrentThread.CurrentCulture = New CultureInfo("En", True)              ' to swap to anglic numbers

    Me.Location = oziTarget.Maths.reposition(My.Settings.location)

    ' A restored X position that is off-screen is centred instead, for example winW 1920 with a
    ' width of 400 gives X = 760.
    If Location.X < 0 Or Me.Location.X > oziTarget.Main.winW - Me.Width Then
      Me.Location = New System.Drawing.Point(oziTarget.Main.winW / 2 - Me.Width / 2, Me.Location.Y)
    End If

    If Location.Y < 0 Or Me.Location.Y > oziTarget.Main.winH - Me.Height Then
      Me.Location = New System.Drawing.Point(Me.Location.X, oziTarget.Main.winH / 2 - Me.Height / 2)
    End If

    Me.TopMost = True

    ' Other code can detect that this window is open through this key, which FormClosing removes.
    If Not oziTarget.Main.hsh.ContainsKey("MapLink") Then
      oziTarget.Main.hsh.Add("MapLink", "Open")
    End If

    Dim assemblyVersion As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
    Me.Text = "Map Link v" + (assemblyVersion.Substring(0, assemblyVersion.Length - 2))
    versionNo = "Version " + (assemblyVersion.Substring(0, assemblyVersion.Length - 2))
    Notes.Text = versionNo
    checkPP()
  End Sub

  Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    oziTarget.Main.hsh.Remove("MapLink")
    My.Settings.location = Me.Location
    '---Save settings---
    My.Settings.Save()
  End Sub

  Private Sub ClearWptBtn_Click(sender As Object, e As EventArgs) Handles ClearWptBtn.Click
    If oziTarget.Main.OEfound Then
      Try
        Dim i As Integer = 0
        ' The body runs eleven times, with i going from 0 to 10, and each pass deletes waypoints
        ' by the name that processpoint creates.
        Do
          Call oziTarget.OziDotNet.oziDeleteWpByName("MLink")
          i = i + 1
        Loop Until i > 10
        oziTarget.OziDotNet.oziRefreshMap()
      Catch ex As Exception
        MsgBox("Doh")
      End Try
    End If
  End Sub

  Private Sub WptSel_Click(sender As Object, e As EventArgs) Handles PickBtn.Click
    If oziTarget.Main.OEfound Then
      ' Both click modes are armed together, and each callback turns both off before it processes
      ' the point.
      oziTarget.OziDotNet.MSCCallBackPtr = AddressOf PointCallback
      oziTarget.OziDotNet.oziMapSingleClickON(oziTarget.OziDotNet.MSCCallBackPtr)   ' Uses the callback
      oziTarget.OziDotNet.MOCCallBackPtr = AddressOf WptClickCallback
      oziTarget.OziDotNet.oziObjectClickON(oziTarget.OziDotNet.MOCCallBackPtr)   ' Uses the callback
    End If
  End Sub

  Private Sub MainP_Paint(sender As Object, e As PaintEventArgs) Handles MainP.Paint
    '---A good place to put a breakpoint - pointless otherwise---
  End Sub

  Private Sub FlowLayoutPanel2_Paint(sender As Object, e As PaintEventArgs) Handles FlowLayoutPanel2.Paint
    '---A good place to put a breakpoint - pointless otherwise---
  End Sub

  Private Sub SettingsBtn_Click(sender As Object, e As EventArgs) Handles SettingsBtn.Click
    If Not MapsOption.Visible Then
      MapsOption.Visible = True
      Action.Visible = True
    Else
      MapsOption.Visible = False
      Action.Visible = False
    End If
  End Sub


  ''' <summary>
  ''' Settings are saved whenever either option changes, so the chosen map and action are kept
  ''' between sessions.
  ''' </summary>
  Private Sub MapsOption_TextChanged(sender As Object, e As EventArgs) Handles MapsOption.TextChanged, Action.TextChanged
    '---Save settings---
    My.Settings.Save()
  End Sub

  Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
    If File.Exists(Application.StartupPath + "\Extensions\GoogleMaps Readme.txt") Then
      Call Process.Start("notepad.exe", """" + Application.StartupPath + "\Extensions\GoogleMaps Readme.txt""")
    Else
      MsgBox("Sorry, the GoogleMaps Readme.txt file is not available", CType(2097152, MsgBoxStyle), Nothing)
    End If
  End Sub

  '----------------------------------End Main Thread--------------------------------------------------------------------

  '------------------ Waypoint Callback functions ----------------------------

  Sub WptClickCallback(ByRef thisOType As String, ByVal thisLat As Double, ByVal thisLon As Double, ByRef thisUTMZone As String, ByVal thiseasting As Double, ByVal thisnorthing As Double, ByRef thissName As String)
    ' a global varible will be updated to the point clicked
    Dim lockObj = oziTarget.OziDotNet.MOCDataLock   ' to see if its locked
    ' The field writes are done under the lock taken from OziDotNet.
    SyncLock lockObj

      oziTarget.OziDotNet.LastOType3 = thisOType
      zone = thisUTMZone
      WPname = thissName
      lat = thisLat
      lon = thisLon
      east = thiseasting
      north = thisnorthing
    End SyncLock

    ' Switching off both modes means one pick gives one marker and one link.
    oziTarget.OziDotNet.oziObjectClickOFF()    ' changed to on singleclick 15/2 removes user defined clickback
    oziTarget.OziDotNet.oziMapSingleClickOFF()
    processpoint()
  End Sub

  '------------------ Utility Callbacks  ----------------------------

  Public Sub PointCallback(ByVal thisOType As String, ByVal thisX As Integer, ByVal thisY As Integer, ByVal thisLat As Double, ByVal thisLon As Double, ByRef thisUTMZone As String, ByVal thisEasting As Double, ByVal thisNorthing As Double)
    ' this code does not work if called from the same thread it is created on, i.e. is fine here for this example

    Dim lockObj = oziTarget.OziDotNet.MSCDataLock   ' to see if its locked
    SyncLock lockObj
      oziTarget.OziDotNet.LastOType = thisOType
      zone = thisUTMZone
      oziTarget.OziDotNet.LastX = thisX
      oziTarget.OziDotNet.LastY = thisY
      lat = thisLat
      lon = thisLon
      east = thisEasting
      north = thisNorthing
    End SyncLock

    oziTarget.OziDotNet.oziObjectClickOFF()    ' changed to on singleclick 15/2 removes user defined clickback
    oziTarget.OziDotNet.oziMapSingleClickOFF()

    processpoint()

  End Sub

  Private Sub processpoint()
    ' WGS leaves its result in llNew, and lat/lon are replaced here, so this method expects fresh
    ' values from a callback each time it runs.
    Call oziTarget.Maths.WGS(lat, lon)
    lat = oziTarget.Maths.llNew.lat
    lon = oziTarget.Maths.llNew.lon

    Dim URL As String = "https://www.google.com/maps/search/?api=1&query=" & lat & "," & lon
    ' Any value other than "Apple Maps" leaves the Google URL in place.
    If My.Settings.MapsOption = "Apple Maps" Then
      URL = "https://maps.apple.com/?q=oziTarget&ll=" & lat & "," & lon
    End If

    ' The name "MLink" matches the name that the clear button deletes.
    oziTarget.OziDotNet.oziCreateWP("MLink", -1, lat, lon, -1, -1,
      -1, -1, -1, oziTarget.Maths.ColourToRGB(Color.White.ToArgb), oziTarget.Maths.ColourToRGB(Color.Fuchsia.ToArgb), 0, "Made by oziTarget", -1, -1, -1)

    oziTarget.OziDotNet.oziRefreshMap()

    ' Failures are ignored. If setting the clipboard throws, the map is not opened either.
    Try
      My.Computer.Clipboard.SetText(URL)

      If My.Settings.Action = "Copy Link and open map" Then System.Diagnostics.Process.Start(URL)

    Catch ex As Exception
    End Try

  End Sub

  Private Sub checkPP()
    ' ext2 decides whether the working panel or the subscription notice is shown, and the version
    ' text is restored when the panel is shown.
    If oziTarget.Main.ext2 Then
      MainP.Visible = True
      Notes.Visible = False
      Notes.Text = versionNo
    Else
      MainP.Visible = False
      Notes.Visible = True
      Notes.Text = "Pro Pack subscription required"
    End If
  End Sub
End Class
