''' <summary>
''' Window that tells the user a value lies outside the range allowed for this model.
''' </summary>
Public NotInheritable Class Parameter_Error
End Class
