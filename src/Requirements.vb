''' <summary>
''' Help window for the airflow that electric heaters need.
''' </summary>
Public NotInheritable Class Requirements
End Class
