''' <summary>
''' Help window for the modes of operation on the Main tab.
''' </summary>
Public NotInheritable Class Modes_of_Operation
End Class
