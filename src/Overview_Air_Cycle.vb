''' <summary>
''' Help window for the Air Cycle tab.
''' </summary>
Public NotInheritable Class Overview_Air_Cycle
End Class
