''' <summary>
''' Splash form shown at startup. Its constructor sets the application's minimum splash display time
''' to 4000 milliseconds before the designer builds its controls.
''' </summary>
Public NotInheritable Class SplashScreen

    Public Sub New()
		My.Application.MinimumSplashScreenDisplayTime = 4000
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

    Private Sub SplashScreen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim byteOne As Byte

        byteOne = byteOne
    End Sub

    Private Sub SplashScreen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
