' Does the host's part: opens MapLink as the host opens an installed extension.
Module Program
  Sub Main()
    System.Windows.Forms.Application.Run(New MapLink.Form1)
  End Sub
End Module
