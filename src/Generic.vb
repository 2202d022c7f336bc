''' <summary>
''' A simple dialog form. On load it picks an application title from the assembly info, then centers
''' its OK button horizontally from the form's width. When closing, it blanks the caption text.
''' </summary>
Public NotInheritable Class Generic

	Private Sub Generic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Dim applicationTitle As String
		' An empty Title attribute falls back to the assembly name, with any extension removed by
		' GetFileNameWithoutExtension.
		If My.Application.Info.Title <> "" Then
			applicationTitle = My.Application.Info.Title
		Else
			applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
		End If

		' Centers the OK Button horizontally on the form.
		Me.OKButton.Location = New System.Drawing.Point((Me.Width / 2) - (Me.OKButton.Width / 2), Me.OKButton.Location.Y)

	End Sub

	Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	''' <summary>
	''' Runs on every close request, so the caption is cleared however the form is closed.
	''' </summary>
	Private Sub Generic_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' Removes the form title.

		Me.Text = ""

	End Sub

End Class
