''' <summary>
''' Help window for the Options menu.
''' </summary>
Public NotInheritable Class Options
End Class
