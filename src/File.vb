''' <summary>
''' A sealed form whose load handler picks a title from assembly metadata and whose OK handler
''' closes the form.
''' </summary>
Public NotInheritable Class File
    Private Sub File_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            ' With an empty Title, the assembly name is used, after GetFileNameWithoutExtension
            ' drops any text from its last dot onward.
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
