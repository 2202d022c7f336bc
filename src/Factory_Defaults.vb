''' <summary>
''' Help window for the factory default settings.
''' </summary>
Public NotInheritable Class Factory_Defaults
End Class
