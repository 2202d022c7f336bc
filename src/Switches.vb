''' <summary>
''' Help window for the Switches tab.
''' </summary>
Public NotInheritable Class Switches
End Class
