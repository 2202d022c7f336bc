''' <summary>
''' Help window on estimating the fresh air that a home needs.
''' </summary>
Public NotInheritable Class Help
End Class
