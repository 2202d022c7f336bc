''' <summary>
''' Help window for the model panel on the Main tab.
''' </summary>
Public NotInheritable Class Model_Number
End Class
