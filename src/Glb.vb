Public Module Glb
  ' The timeline's zoom in pixels per second, set by the main window's zoom control.
  Public Zoom As Double = 10
End Module
