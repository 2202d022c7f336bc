''' <summary>
''' A form whose load handler takes the application title from the assembly info, falling back to
''' the assembly name without its extension when the title is empty; its OK handler closes the form.
''' </summary>
Public NotInheritable Class Requested_Airflow

    Private Sub Requested_Airflow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
