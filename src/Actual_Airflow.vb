''' <summary>
''' On load, derives a title from the application Title, or from the assembly name without its
''' extension when Title is empty.
''' </summary>
Public NotInheritable Class Actual_Airflow
    Private Sub Actual_Airflow_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim Title = If(My.Application.Info.Title <> "", My.Application.Info.Title,
            System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
