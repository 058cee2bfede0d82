''' <summary>
''' Shows one picture scaled down into PictureBox1 with its file name on the fName check box, and
''' raises CheckedChanged with that picture's path whenever the box changes.
''' </summary>
Public Class ThumbnailControl

    'full path of the picture
    Public source As String

    Public Event CheckedChanged(ByVal src As String)

    Public Sub SetPic(ByVal src As String)

        source = src
        fName.Text = Path.GetFileName(src)
        PictureBox1.Image = getPic(src, PictureBox1.Width, PictureBox1.Height, True)

    End Sub

    Private Sub fName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fName.CheckedChanged

        RaiseEvent CheckedChanged(source)

    End Sub

End Class
