''' <summary>
''' Help window for the LED error codes of the SCB.
''' </summary>
Public NotInheritable Class LED_Error_Codes
End Class
