' Drives Form1 through its own controls and handlers; modal dialogs are answered by a timer.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own empty temp folder, so pictures from one test never show up in
    ''' another.
    ''' </summary>
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "burnpix-test-" & Guid.NewGuid.ToString("N"))).FullName
    Private ReadOnly f As New Form1
    ''' <summary>
    ''' Ok presses the dialog's AcceptButton, and Cancel sets DialogResult, which closes a modal
    ''' dialog.
    ''' </summary>
    Private ReadOnly Ok As Action(Of Form) = Sub(d) d.AcceptButton.PerformClick()
    Private ReadOnly Cancel As Action(Of Form) = Sub(d) d.DialogResult = DialogResult.Cancel

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs backwards because closing a form removes it from OpenForms and shifts the later
        ' indexes.
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Application.OpenForms(i).Close()
        Next
        Directory.Delete(dir, True)
    End Sub

    'makes n pictures, red and blue in turn, in dir\folder and returns the folder
    Private Function Pics(ByVal folder As String, ByVal n As Integer) As String
        Dim p As String = Path.Combine(dir, folder)
        Directory.CreateDirectory(p)
        For i As Integer = 1 To n
            ' 1600x1200 scales by min(640/1600, 480/1200) = 0.4 to exactly 640x480 for the mail
            ' copies.
            Using b As New Bitmap(1600, 1200), g As Graphics = Graphics.FromImage(b)
                g.Clear(If(i Mod 2 = 1, Color.Red, Color.Blue))
                b.Save(Path.Combine(p, "p" & i & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        Return p
    End Function

    'runs act; the first modal dialog it opens is answered by press, and returned
    Private Function Answer(ByVal act As Action, ByVal press As Action(Of Form)) As Form
        Dim seen As Form = Nothing
        ' This is a WinForms timer, so its ticks run on the UI thread while act's modal dialog
        ' pumps messages.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               ' If the last open form is not modal yet, it waits for the next
                               ' tick.
                               If Not d.Modal Then Exit Sub
                               ' Stopping before press means that a nested Answer started inside
                               ' press will catch the next dialog, not this one.
                               t.Stop()
                               seen = d
                               press(d)
                           End Sub
        t.Start()
        act()
        t.Stop()
        ' Returns Nothing when act opened no modal dialog.
        Return seen
    End Function

    'shows Form1 and chooses dir in its folder dialog
    Private Sub Start()
        ' Presetting SelectedPath lets Ok on the folder dialog choose dir.
        f.FolderBrowserDialog1.SelectedPath = dir
        Answer(AddressOf f.Show, Ok)
    End Sub

    'shows Form1 with dir chosen, selects the node of folder and returns the dialog that it opened
    Private Function Browse(ByVal folder As String) As Form
        Start()
        ' The test expects that selecting the node opens a modal dialog, which Ok answers.
        Return Answer(Sub()
                          For Each n As TreeNode In f.TreeView1.Nodes(0).Nodes
                              If n.Text = folder Then f.TreeView1.SelectedNode = n
                          Next
                      End Sub, Ok)
    End Function

    Private Function Thumb(ByVal i As Integer) As ThumbnailControl
        Return CType(f.PicsPanel.Controls(i), ThumbnailControl)
    End Function

    <Fact>
    Public Sub StartAndClose()
        Directory.CreateDirectory(tempPath())
        ' Cancelling the folder dialog should still clear tempPath and leave the tree empty.
        Assert.NotNull(Answer(AddressOf f.Show, Cancel))
        Assert.False(Directory.Exists(tempPath()))
        Assert.Equal(0, f.TreeView1.Nodes.Count)
        ' The folder is made again so the test can check that closing the form removes it too.
        Directory.CreateDirectory(tempPath())
        f.Close()
        Assert.False(Directory.Exists(tempPath()))
    End Sub

    <Fact>
    Public Sub ChooseFolder()
        Pics("a", 1)
        Pics(Path.Combine("b", "c"), 1)
        Directory.CreateDirectory(Path.Combine(dir, "empty"))
        'a folder that may not be read (tests/run takes root's right to read any folder away)
        Dim locked As String = Directory.CreateDirectory(Path.Combine(dir, "b", "locked")).FullName
        ' With mode 0, Start must list the tree without reading locked. The mode is set back
        ' afterwards so Dispose can delete it.
        Diagnostics.Process.Start("chmod", "0 " & locked).WaitForExit()
        Start()
        Diagnostics.Process.Start("chmod", "700 " & locked).WaitForExit()
        Assert.Equal(dir, f.folder.Text)
        Assert.Equal(1, f.TreeView1.Nodes.Count)
        Dim names As New List(Of String)
        For Each n As TreeNode In f.TreeView1.Nodes(0).Nodes
            names.Add(n.Text)
        Next
        names.Sort()
        ' The test expects only a and b in the tree: b holds pictures only in c, and empty has
        ' none.
        Assert.Equal({"a", "b"}, names)
    End Sub

    <Fact>
    Public Sub BrowseShowsTenAfterAbout()
        Pics("a", 11)
        Dim about As Form = Browse("a")
        ' The dialog is expected to be the About box, closed by Ok, and the panel to hold only 10
        ' of the 11 pictures.
        Assert.IsType(Of fAbout)(about)
        Assert.False(about.Visible)
        Assert.Equal(10, f.PicsPanel.Controls.Count)
    End Sub

    <Fact>
    Public Sub CheckShowsPreviewAndEnablesButtons()
        Pics("a", 2)
        Browse("a")
        ' Nothing is previewed until a picture is checked.
        Assert.Null(f.PictureBox1.Image)
        Thumb(1).fName.Checked = True
        Assert.NotNull(f.PictureBox1.Image)
        Assert.True(f.bMail.Enabled And f.bDelete.Enabled)
        Thumb(1).fName.Checked = False
        Assert.False(f.bMail.Enabled Or f.bDelete.Enabled)
    End Sub

    <Fact>
    Public Sub PreviewOffWrapsRows()
        Pics("a", 10)
        Browse("a")
        ' With preview off, the panel is expected to wrap the 10 thumbnails onto more than one
        ' row. With preview on, they stay in one row.
        f.bPreview.Checked = False
        Assert.True(Thumb(9).Top > Thumb(0).Top)
        f.bPreview.Checked = True
        Assert.Equal(Thumb(0).Top, Thumb(9).Top)
    End Sub

    <Fact>
    Public Sub DeleteRemovesCheckedFiles()
        Dim p As String = Pics("a", 3)
        Browse("a")
        Thumb(0).fName.Checked = True
        Thumb(2).fName.Checked = True
        ' Ok confirms the delete. p1 and p3 should go, leaving p2 as the only file and the only
        ' thumbnail.
        Answer(AddressOf f.bDelete.PerformClick, Ok)
        Assert.Equal({Path.Combine(p, "p2.jpg")}, Directory.GetFiles(p))
        Assert.Equal(1, f.PicsPanel.Controls.Count)
        Assert.Equal(Path.Combine(p, "p2.jpg"), Thumb(0).source)
    End Sub

    'fills To and Subject in the mail dialog of the checked pictures and presses Send;
    'returns the error box that it showed, if any
    Private Function Mail(ByVal [to] As String, ByVal subject As String) As Form
        Dim err As Form = Nothing
        Answer(AddressOf f.bMail.PerformClick, Sub(d)
                                                   Dim m As fMail = CType(d, fMail)
                                                   m.tTo.Text = [to]
                                                   m.tSubject.Text = subject
                                                   ' A failed Send shows an error box. This inner
                                                   ' Answer presses Ok on it and keeps it.
                                                   err = Answer(AddressOf m.bSend.PerformClick, Ok)
                                                   ' After a failure the mail dialog stays open, so
                                                   ' Cancel closes it and lets the outer Answer return.
                                                   If m.Visible Then Cancel(m)
                                               End Sub)
        Return err
    End Function

    <Fact>
    Public Sub MailSendsCheckedPictures()
        ' The test expects each sent mail to appear as one new file in the new folder under
        ' MAILDIR.
        Dim box As String = Path.Combine(Environment.GetEnvironmentVariable("MAILDIR"), "new")
        Pics("a", 2)
        Browse("a")
        Thumb(0).fName.Checked = True
        Thumb(1).fName.Checked = True
        ' A random subject picks out this message from any others already in the box.
        Dim subject As String = Guid.NewGuid.ToString
        Dim before As Integer = Directory.GetFiles(box).Length
        Assert.Null(Mail("friend@example.com", subject))
        Dim sent As String() = Directory.GetFiles(box)
        Assert.Equal(before + 1, sent.Length)
        Dim msg As String = ""
        For Each x As String In sent
            If File.ReadAllText(x).Contains(subject) Then msg = File.ReadAllText(x)
        Next
        Assert.Contains("To: friend@example.com", msg)
        ' Captures the base64 body that follows each attachment's filename header.
        Dim parts = Text.RegularExpressions.Regex.Matches(msg, "attachment; filename=\S+\s+([A-Za-z0-9+/=\s]+)")
        Assert.Equal(2, parts.Count)
        For Each x As Text.RegularExpressions.Match In parts
            Using img As Image = Image.FromStream(New MemoryStream(Convert.FromBase64String(x.Groups(1).Value)))
                Assert.Equal(Imaging.ImageFormat.Jpeg, img.RawFormat)
                Assert.Equal(New Size(640, 480), img.Size)
            End Using
        Next

        ' An empty To address should fail with an error box and add no file to the box.
        Assert.NotNull(Mail("", subject))
        Assert.Equal(sent.Length, Directory.GetFiles(box).Length)
    End Sub

    Private Function Centre(ByVal img As Image) As Color
        ' Integer division picks the middle pixel. The test pictures are single colours, so one
        ' pixel tells red from blue.
        Return CType(img, Bitmap).GetPixel(img.Width \ 2, img.Height \ 2)
    End Function

    <Fact>
    Public Sub SlideShowShowsEachPictureInTurn()
        Pics("a", 2)
        Browse("a")
        f.bSlideShow.PerformClick()
        ' Form1 is OpenForms(0), so the slide show just opened is index 1.
        Dim s As fSlideShow = CType(Application.OpenForms(1), fSlideShow)
        s.Timer1.Interval = 10
        ' The timer stops after one tick, so each pass of the loop advances exactly one picture.
        AddHandler s.Timer1.Tick, Sub() s.Timer1.Stop()
        'the first, the second after a tick, and the first again after the last
        For i As Integer = 0 To 2
            ' i = 0, 1, 2 compares against thumbnails 0, 1 and 0: red, blue, then red again after
            ' wrapping.
            Assert.Equal(Centre(Thumb(i Mod 2).PictureBox1.Image), Centre(s.PictureBox1.Image))
            s.Timer1.Start()
            ' DoEvents lets the tick run until the added handler stops the timer.
            Do While s.Timer1.Enabled
                Application.DoEvents()
            Loop
        Next
    End Sub

    <Fact>
    Public Sub SlideShowWithoutFilesSaysSo()
        Start()
        ' The folder has no pictures, so the slide show button should show a box that Ok answers,
        ' and no slide show form opens.
        Assert.NotNull(Answer(AddressOf f.bSlideShow.PerformClick, Ok))
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub
End Class
