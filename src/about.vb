''' <summary>
''' About box: on load it takes the application Title, or the assembly name without extension if
''' Title is empty, and clicking the link label hands a fixed web address to Process.Start.
''' </summary>
Public NotInheritable Class About
    Private Sub About_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Title = If(My.Application.Info.Title <> "", My.Application.Info.Title,
            System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
    End Sub
    Private Sub OKButton_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub lnkGalritec_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGalritec.LinkClicked
        System.Diagnostics.Process.Start("www.airsystems.example")
    End Sub
End Class
