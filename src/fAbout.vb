''' <summary>
''' On load, puts the program name and the application's product version in lName.
''' </summary>
Public Class fAbout

    Private Sub fAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lName.Text = "burnPix " & Application.ProductVersion

    End Sub

End Class
