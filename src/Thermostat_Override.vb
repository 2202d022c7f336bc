''' <summary>
''' Help window for the thermostat override boxes on the Main tab.
''' </summary>
Public NotInheritable Class Thermostat_Override
End Class
