' Each job of the window, through Form1 opened as the host opens it, on the host's stand-in map.
' One class: the stand-in's module state is shared, so these tests do not run in parallel.
Imports System.Globalization
Imports System.Threading
Imports oziTarget

Public Class Form1Tests
  Public Sub New()
    Main.hsh.Clear()
    Main.ext2 = False
    Main.OEfound = True
    OziDotNet.Waypoints.Clear()
    OziDotNet.oziMapSingleClickOFF()
    OziDotNet.oziObjectClickOFF()
  End Sub

  Private Shared Function Open() As MapLink.Form1
    ' Showing the form and then pumping messages lets its opening work finish before a test reads
    ' its controls or the host's state.
    Dim form As New MapLink.Form1
    form.Show()
    Application.DoEvents()
    Return form
  End Function

  Private Shared Function Find(form As Form, name As String) As Control
    ' Searches nested panels too and takes the first match; a missing name throws rather than
    ' returning Nothing.
    Return form.Controls.Find(name, True)(0)
  End Function

  Private Shared Sub Press(form As Form, name As String)
    CType(Find(form, name), Button).PerformClick()
  End Sub

  ' Opens the window with both buttons showing and the given choices made in its combos.
  Private Shared Function OpenPaid(maps As String) As MapLink.Form1
    ' Set before opening, because the window decides at opening whether the main panel shows, as
    ' the first test checks by opening twice.
    Main.ext2 = True
    Dim form = Open()
    ' The choice combos are hidden until this button shows them.
    Press(form, "SettingsBtn")
    Find(form, "MapsOption").Text = maps
    Find(form, "Action").Text = "Copy Link only"
    Return form
  End Function

  Private Shared Function MLinks() As List(Of OziDotNet.Waypoint)
    ' Marks are told apart by the name MLink; the clearing test relies on this to keep other
    ' waypoints.
    Return OziDotNet.Waypoints.FindAll(Function(w) w.Name = "MLink")
  End Function

  <Fact>
  Public Sub OpeningRegistersTheWindowAndShowsTheNoteWithoutProPack()
    Dim form = Open()
    Assert.True(Main.hsh.ContainsKey("MapLink"))
    Dim version = GetType(MapLink.Form1).Assembly.GetName().Version.ToString(3)
    Assert.Equal("Map Link v" & version, form.Text)
    Assert.False(Find(form, "MainP").Visible)
    Assert.Equal("Pro Pack subscription required", Find(form, "Notes").Text)
    Assert.True(Find(form, "Notes").Visible)
    form.Close()

    Main.ext2 = True
    form = Open()
    Assert.True(Find(form, "MainP").Visible)
    Assert.Equal("Version " & version, Find(form, "Notes").Text)
    form.Close()
  End Sub

  <Fact>
  Public Sub ClosingUnregistersTheWindow()
    Open().Close()
    Assert.False(Main.hsh.ContainsKey("MapLink"))
  End Sub

  <Fact>
  Public Sub TheWindowReopensWhereItWasLeftAndIsCentredWhenOffTheScreen()
    Dim form = Open()
    form.Location = New Point(40, 30)
    form.Close()
    form = Open()
    Assert.Equal(New Point(40, 30), form.Location)

    ' A spot right of the screen and above it. On reopening, the screen's centre must fall inside
    ' the form: with winW 1920 the centre is 960, so Left must lie between 960 - Width and 960.
    form.Location = New Point(Main.winW + 10, -20)
    form.Close()
    form = Open()
    Assert.InRange(Main.winW \ 2 - form.Left, 0, form.Width)
    Assert.InRange(Main.winH \ 2 - form.Top, 0, form.Height)
    form.Close()
  End Sub

  <Fact>
  Public Sub PickingAPointMarksItAndCopiesTheGoogleLinkOnce()
    Dim culture = Thread.CurrentThread.CurrentCulture
    ' German culture writes 51,5 with a comma, so the dotted link below shows the numbers are
    ' formatted without the current culture.
    Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
    Try
      Dim form = OpenPaid("Google Maps")
      Press(form, "PickBtn")
      OziDotNet.ClickMap(51.5, -0.25)
      Dim marks = MLinks()
      Assert.Single(marks)
      Assert.Equal(51.5, marks(0).Lat)
      Assert.Equal(-0.25, marks(0).Lon)
      ' Under ColourToRGB's byte order, &HFF00FF has red FF, green 00 and blue FF.
      Assert.Equal(&HFFFFFF, marks(0).ForeColour)
      Assert.Equal(&HFF00FF, marks(0).BackColour)
      Assert.Equal("Made by oziTarget", marks(0).Description)
      Assert.Equal("https://www.google.com/maps/search/?api=1&query=51.5,-0.25", Clipboard.GetText())

      ' The pick is armed once: after the first mark, a later map or waypoint click adds no second
      ' mark.
      OziDotNet.ClickMap(10, 10)
      OziDotNet.ClickWaypoint(marks(0))
      Assert.Single(MLinks())
      form.Close()
    Finally
      Thread.CurrentThread.CurrentCulture = culture
    End Try
  End Sub

  <Fact>
  Public Sub PickingAWaypointMarksItAndCopiesTheAppleLink()
    OziDotNet.oziCreateWP("Camp", -1, -33.75, 151.125, -1, -1, -1, -1, -1, 0, 0, 0, "", -1, -1, -1)
    Dim form = OpenPaid("Apple Maps")
    Press(form, "PickBtn")
    ' The mark takes the clicked waypoint's position, and the link puts it after ll=.
    OziDotNet.ClickWaypoint(OziDotNet.Waypoints(0))
    Dim marks = MLinks()
    Assert.Single(marks)
    Assert.Equal(-33.75, marks(0).Lat)
    Assert.Equal(151.125, marks(0).Lon)
    Assert.Equal("https://maps.apple.com/?q=oziTarget&ll=-33.75,151.125", Clipboard.GetText())
    form.Close()
  End Sub

  <Fact>
  Public Sub ClearingRemovesOnlyTheMLinkWaypoints()
    Dim form = OpenPaid("Google Maps")
    Press(form, "PickBtn")
    OziDotNet.ClickMap(1, 2)
    OziDotNet.oziCreateWP("Camp", -1, 3, 4, -1, -1, -1, -1, -1, 0, 0, 0, "", -1, -1, -1)
    Press(form, "PickBtn")
    OziDotNet.ClickMap(5, 6)
    ' Both marks go and Camp, made between the picks, stays.
    Press(form, "ClearWptBtn")
    Assert.Equal({"Camp"}, OziDotNet.Waypoints.ConvertAll(Function(w) w.Name))
    OziDotNet.Waypoints.Clear()
    ' Clearing an empty list must not fail.
    Press(form, "ClearWptBtn")
    Assert.Empty(OziDotNet.Waypoints)
    form.Close()
  End Sub

  <Fact>
  Public Sub TheSettingsButtonShowsAndHidesTheChoices()
    Main.ext2 = True
    Dim form = Open()
    Press(form, "SettingsBtn")
    Assert.True(Find(form, "MapsOption").Visible And Find(form, "Action").Visible)
    Press(form, "SettingsBtn")
    Assert.False(Find(form, "MapsOption").Visible Or Find(form, "Action").Visible)
    form.Close()
  End Sub

  <Fact>
  Public Sub WithoutTheMapProgramPickAndClearDoNothing()
    Dim form = OpenPaid("Google Maps")
    Press(form, "PickBtn")
    OziDotNet.ClickMap(1, 2)
    ' With the map program gone after one mark, clear removes nothing and a new pick adds nothing.
    Main.OEfound = False
    Press(form, "ClearWptBtn")
    Press(form, "PickBtn")
    OziDotNet.ClickMap(3, 4)
    Assert.Single(MLinks())
    form.Close()
  End Sub

  <Fact>
  Public Sub TheReadmeCommandSaysSoWhenNoReadmeIsBesideTheProgram()
    ' The test host's folder has no Extensions\GoogleMaps Readme.txt: the command opens a box, closed here.
    Dim form = Open()
    Dim boxes As Integer = 0
    ' PerformClick blocks while the box is open, and the box's own message loop still runs this
    ' timer's ticks. Each tick closes any open form other than Form1 and counts it, so exactly one
    ' box must appear.
    Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
    AddHandler closer.Tick, Sub()
                              For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot MapLink.Form1).ToList()
                                boxes += 1
                                box.Close()
                              Next
                            End Sub
    closer.Start()
    form.ContextMenuStrip.Items(0).PerformClick()
    closer.Stop()
    form.Close()
    Assert.Equal(1, boxes)
  End Sub
End Class
