''' <summary>
''' A sealed form that chooses a title from assembly metadata on load and closes itself when OK is
''' clicked.
''' </summary>
Public NotInheritable Class Fixed_Mode
    Private Sub Fixed_Mode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim applicationTitle As String
        ' The Title attribute wins whenever it is non-empty, so the assembly name serves only as a
        ' fallback.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
