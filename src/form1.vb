Imports System.IO
Public Class Form1

    Private currentPath As String
    Private srcPreview As String = ""

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any error here, such as the folder not existing yet, is ignored.
        Try
            'to delete temp directory
            System.IO.Directory.Delete(tempPath(), True)
        Catch
        End Try

        folder.Text = ""

        'find clipboard
        Dim x As IDataObject = Clipboard.GetDataObject

        ' If the dialog is cancelled, the tree stays empty.
        chgFolder()

    End Sub

    Public Sub majTree()

        With TreeView1

            .Nodes.Clear()

            'use object treenode to declare new treenode
            Dim myTreenode As TreeNode

            'to add treenode in treeview

            '1st Level
            myTreenode = New TreeNode(New DirectoryInfo(folder.Text).Name, majPath(folder.Text))
            myTreenode.Tag = folder.Text
            .Nodes.Add(myTreenode)
        End With

    End Sub

    ''' <summary>
    ''' This recurses through every subfolder, but only keeps those where isAnyFileInto finds
    ''' pictures. A folder whose pictures lie two or more levels down is left out, with all its
    ''' children.
    ''' </summary>
    Function majPath(ByVal x As String) As TreeNode()

        Dim t As New ArrayList
        Dim myTreenode As TreeNode

        Dim y As String
        For Each y In Directory.GetDirectories(x)
            If isAnyFileInto(y) Then 'control si presence de photos
                'to add treenode in treeview
                'next level
                myTreenode = New TreeNode(Path.GetFileName(y), majPath(y))
                myTreenode.Tag = y
                t.Add(myTreenode)
            End If
        Next

        ' A typed TreeNode array is needed for the TreeNode constructor. An empty result gives a
        ' node with no children.
        Return CType(t.ToArray(GetType(TreeNode)), TreeNode())

    End Function

    ''' <summary>
    ''' This looks only in the folder itself and its direct subfolders.
    ''' </summary>
    Function isAnyFileInto(ByVal x As String) As Boolean
        'return true if any file in folder or subfolder
        'current directory; a folder that may not be read counts as empty
        Try
            If Directory.GetFiles(x, "*.jpg").Length > 0 Then Return True
        Catch ex As UnauthorizedAccessException
            Return False
        End Try

        'just one and a half level
        Dim y As String
        For Each y In Directory.GetDirectories(x)
            Try
                If Directory.GetFiles(y, "*.jpg").Length > 0 Then Return True
            Catch ex As UnauthorizedAccessException
            End Try
        Next

        Return False

    End Function

    Public Sub chgFolder()

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then

            folder.Text = FolderBrowserDialog1.SelectedPath
            majTree()

        End If

    End Sub

    Private Sub bFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFolder.Click
        chgFolder()
    End Sub

    Public Sub majPics()

        'to clear pics, releasing the old ones
        For i As Integer = PicsPanel.Controls.Count - 1 To 0 Step -1
            PicsPanel.Controls(i).Dispose()
        Next
        PicsPanel.Controls.Clear()

        Dim x As String

        'get file pic
        Dim y() As String = Directory.GetFiles(currentPath, "*.jpg")

        'if no file in folder, just quit
        If y.Length = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim z As ThumbnailControl

        ' a and b are the x and y of the next thumbnail. Rows wrap only when the preview is off.
        ' With the preview on, every thumbnail stays on row 0 and the panel scrolls sideways.
        Dim a As Int64 = 0 'to w
        Dim b As Int64 = 0 'to h
        Dim nbfile As Integer = 0
        For Each x In y

            nbfile += 1
            'check number of files
            If nbfile > 10 Then
                Dim f As New fAbout
                f.ShowDialog()
                Exit For
            End If

            'create a new img control
            z = New ThumbnailControl

            z.SetPic(x)

            'to check if a new line is required
            If a + z.Width > PicsPanel.Width And bPreview.Checked = False Then

                b = b + z.Height
                a = 0

            End If

            z.Left = CInt(a)
            z.Top = CInt(b)

            'to increase the width
            a = a + z.Width

            'to add pic in pics
            PicsPanel.Controls.Add(z)
            PicsPanel.Refresh()
            AddHandler z.CheckedChanged, AddressOf checkedItem

        Next

        'update screen just for sure
        majScreen()

        GC.Collect()

        Me.Cursor = Cursors.Default

    End Sub

    Public Sub checkedItem(ByVal src As String)

        srcPreview = src

        'to enable or disable menu
        bMail.Enabled = (CheckedItems.Count > 0)
        bDelete.Enabled = bMail.Enabled

        'to show preview
        majPreview()

    End Sub

    Public Sub majPreview()

        If bPreview.Checked = True Then

            Try
                'show preview
                PictureBox1.Image = getPic(srcPreview, PictureBox1.Width, PictureBox1.Height, False)
            Catch ex As Exception
                PictureBox1.Image = Nothing
            End Try

        End If

    End Sub

    Public Function CheckedItems() As Collection

        Dim x As New Collection
        Dim y As ThumbnailControl

        ' Every control in PicsPanel must be a ThumbnailControl, or this loop throws a cast
        ' exception.
        For Each y In PicsPanel.Controls
            If y.fName.Checked Then
                x.Add(y.source)
            End If
        Next

        Return x

    End Function

    Public Function CheckedControls() As Collection

        Dim x As New Collection
        Dim y As ThumbnailControl

        For Each y In PicsPanel.Controls
            If y.fName.Checked Then
                x.Add(y)
            End If
        Next

        Return x

    End Function

    ''' <summary>
    ''' This must lay out exactly as majPics does, since it re-places the same thumbnails after
    ''' resizes and preview toggles.
    ''' </summary>
    Public Sub majScreen()

        'to reorganise screen
        Dim y As ThumbnailControl
        Dim a As Int64 = 0 'to w
        Dim b As Int64 = 0 'to h
        For Each y In PicsPanel.Controls

            'to check if a new line is required
            If a + y.Width > PicsPanel.Width And bPreview.Checked = False Then

                b = b + y.Height
                a = 0

            End If

            'to reorganise screen
            y.Left = CInt(a)
            y.Top = CInt(b)

            'to increase the width
            a = a + y.Width

        Next


    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        ' Tag holds the full folder path set in majTree or majPath.
        currentPath = CType(e.Node.Tag, String)
        majPics()

    End Sub

    Private Sub Pics_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicsPanel.Resize

        majScreen()

    End Sub

    Private Sub bMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMail.Click

        Dim x As Collection = New Collection

        Dim y As String
        For Each y In CheckedItems()

            ' fMail receives what SavePicEmail returns, not the checked source paths.
            x.Add(SavePicEmail(y))

        Next

        'to show the new window
        Dim Mail As New fMail(x)
        Mail.ShowDialog()
        Mail.Dispose()

    End Sub

    Private Sub bDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDelete.Click

        If MsgBox("Are you sure to delete the selected picture(s) : " & CheckedItems.Count & " item(s)", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then

            Dim x As ThumbnailControl
            ' This loops over a separate collection, so removing controls from PicsPanel inside
            ' the loop is allowed. A file that fails to delete keeps its thumbnail.
            For Each x In CheckedControls()
                Try
                    Kill(x.source)
                    PicsPanel.Controls.Remove(x)
                    x.Dispose()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next

        End If

    End Sub

    Private Sub bPreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPreview.CheckedChanged

        PictureBox1.Visible = bPreview.Checked

        'to resize the panel
        PicsPanel.Dock = DockStyle.None

        PicsPanel.Height = 216
        If (bPreview.Checked) Then
            PicsPanel.Dock = DockStyle.Bottom
        Else
            PicsPanel.Dock = DockStyle.Fill
        End If

        'reorganise pics.controls
        majScreen()

    End Sub

    ''' <summary>
    ''' The preview is redrawn at the new size.
    ''' </summary>
    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize

        majPreview()

    End Sub

    Private Sub bSlideShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSlideShow.Click


        Dim col As New Collection
        Dim x As ThumbnailControl
        'to get files
        For Each x In PicsPanel.Controls
            col.Add(x.source)
        Next

        If col.Count = 0 Then
            MsgBox("There is no file")
            Exit Sub
        End If

        'to load slideshow
        Dim y As New fSlideShow(col)
        ' The slideshow is modeless, so browsing goes on while it runs.
        y.Show()

    End Sub

    Private Sub Form1_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            'to delete temp directory
            System.IO.Directory.Delete(tempPath(), True)
        Catch
        End Try

    End Sub

    Private Sub bAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAbout.Click

        Dim f As New fAbout
        f.ShowDialog()
        f.Dispose()

    End Sub

End Class
