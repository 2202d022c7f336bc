''' <summary>
''' Form that, on load, derives a title from the assembly's Title attribute or else its name, and
''' closes itself from the OK handler.
''' </summary>
Public NotInheritable Class Communication

    Private Sub Communication_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            ' GetFileNameWithoutExtension drops text after the last dot, so an assembly name such
            ' as "Suite.Tools" yields "Suite".
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
