' Stand-in for the host program's Main module: only the members that MapLink calls.

Public Module Main
  ' The host's table of open extension windows.
  Public hsh As New Hashtable
  ' The area an extension window has to stay in.
  Public winW As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
  Public winH As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
  ' The map program was found: the stand-in map is always there.
  Public OEfound As Boolean = True
  ' The Pro Pack subscription: unpaid. Only a test's own call sets it True.
  Public ext2 As Boolean = False
End Module
