''' <summary>
''' A sealed form that works out a title from assembly metadata on load and closes on OK.
''' </summary>
Public NotInheritable Class Fresh_Air_Monitor
    Private Sub Fresh_Air_Monitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closing the form ends its display; no result value is set before it closes.
        Me.Close()
    End Sub

End Class
