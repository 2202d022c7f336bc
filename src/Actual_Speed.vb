''' <summary>
''' When loaded, takes the application Title as a title, falling back to the extension-less assembly
''' name if that Title is empty.
''' </summary>
Public NotInheritable Class Actual_Speed
    Private Sub Actual_Speed_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim Title = If(My.Application.Info.Title <> "", My.Application.Info.Title,
            System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
