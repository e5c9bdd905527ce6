''' <summary>
''' Has no members here; Form1's Shortcuts menu shows it modelessly.
''' </summary>
Public Class Shortcuts

End Class
