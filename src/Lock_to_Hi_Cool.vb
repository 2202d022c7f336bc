''' <summary>
''' Help window for the Lock to Hi Cool boxes on the Main tab.
''' </summary>
Public NotInheritable Class Lock_to_Hi_Cool
End Class
