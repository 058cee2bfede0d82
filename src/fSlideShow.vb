''' <summary>
''' Shows the given pictures one at a time, each fitted to PictureBox1 and redrawn at full quality.
''' The first picture appears when the form is first shown, and each timer tick brings the next. A
''' click on the picture, or a key press on the form, closes it.
''' </summary>
Public Class fSlideShow

    'full paths of the pictures, and the number of the one shown
    Private pics As Collection
    Private current As Integer = 0

    Public Sub New(ByVal col As Collection)

        InitializeComponent()
        pics = col

    End Sub

    Private Sub fSlideShow_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        showNext()
        Timer1.Start()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        showNext()

    End Sub

    Private Sub showNext()

        'to start over after the last
        If current = pics.Count Then current = 0
        ' Collection indexes from 1, so with 3 pictures current runs 1, 2, 3, 1, and so on.
        current += 1

        PictureBox1.Image = getPic(pics(current), PictureBox1.Width, PictureBox1.Height, False)

    End Sub

    Private Sub fSlideShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, MyBase.KeyDown

        Close()

    End Sub

End Class
