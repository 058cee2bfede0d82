Option Strict On
Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents bFolder As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents bMail As System.Windows.Forms.Button
    Friend WithEvents bDelete As System.Windows.Forms.Button
    Friend WithEvents PicsPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bPreview As System.Windows.Forms.CheckBox
    Friend WithEvents bSlideShow As System.Windows.Forms.Button
    Friend WithEvents bAbout As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.bSlideShow = New System.Windows.Forms.Button
        Me.bPreview = New System.Windows.Forms.CheckBox
        Me.bDelete = New System.Windows.Forms.Button
        Me.bMail = New System.Windows.Forms.Button
        Me.bFolder = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.PicsPanel = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.bAbout = New System.Windows.Forms.Button
        Me.folder = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.folder)
        Me.Panel1.Controls.Add(Me.bAbout)
        Me.Panel1.Controls.Add(Me.bSlideShow)
        Me.Panel1.Controls.Add(Me.bPreview)
        Me.Panel1.Controls.Add(Me.bDelete)
        Me.Panel1.Controls.Add(Me.bMail)
        Me.Panel1.Controls.Add(Me.bFolder)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 24)
        Me.Panel1.TabIndex = 0
        '
        'bSlideShow
        '
        Me.bSlideShow.Dock = System.Windows.Forms.DockStyle.Right
        Me.bSlideShow.Location = New System.Drawing.Point(255, 0)
        Me.bSlideShow.Name = "bSlideShow"
        Me.bSlideShow.Size = New System.Drawing.Size(75, 24)
        Me.bSlideShow.TabIndex = 7
        Me.bSlideShow.Text = "Slideshow"
        '
        'bPreview
        '
        Me.bPreview.Checked = True
        Me.bPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bPreview.Dock = System.Windows.Forms.DockStyle.Right
        Me.bPreview.Location = New System.Drawing.Point(330, 0)
        Me.bPreview.Name = "bPreview"
        Me.bPreview.Size = New System.Drawing.Size(64, 24)
        Me.bPreview.TabIndex = 5
        Me.bPreview.Text = "Preview"
        '
        'bDelete
        '
        Me.bDelete.Dock = System.Windows.Forms.DockStyle.Right
        Me.bDelete.Enabled = False
        Me.bDelete.Location = New System.Drawing.Point(394, 0)
        Me.bDelete.Name = "bDelete"
        Me.bDelete.Size = New System.Drawing.Size(75, 24)
        Me.bDelete.TabIndex = 3
        Me.bDelete.Text = "Delete"
        '
        'bMail
        '
        Me.bMail.Dock = System.Windows.Forms.DockStyle.Right
        Me.bMail.Enabled = False
        Me.bMail.Location = New System.Drawing.Point(469, 0)
        Me.bMail.Name = "bMail"
        Me.bMail.Size = New System.Drawing.Size(75, 24)
        Me.bMail.TabIndex = 2
        Me.bMail.Text = "Email"
        '
        'bFolder
        '
        Me.bFolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.bFolder.Location = New System.Drawing.Point(0, 0)
        Me.bFolder.Name = "bFolder"
        Me.bFolder.Size = New System.Drawing.Size(24, 24)
        Me.bFolder.TabIndex = 1
        Me.bFolder.Text = "..."
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TreeView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(128, 421)
        Me.Panel2.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.ImageIndex = -1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = -1
        Me.TreeView1.Size = New System.Drawing.Size(128, 421)
        Me.TreeView1.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(128, 24)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 421)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'PicsPanel
        '
        Me.PicsPanel.AutoScroll = True
        Me.PicsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicsPanel.Location = New System.Drawing.Point(131, 229)
        Me.PicsPanel.Name = "PicsPanel"
        Me.PicsPanel.Size = New System.Drawing.Size(413, 216)
        Me.PicsPanel.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(131, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(413, 205)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'bAbout
        '
        Me.bAbout.Dock = System.Windows.Forms.DockStyle.Right
        Me.bAbout.Location = New System.Drawing.Point(231, 0)
        Me.bAbout.Name = "bAbout"
        Me.bAbout.Size = New System.Drawing.Size(24, 24)
        Me.bAbout.TabIndex = 9
        Me.bAbout.Text = "?"
        '
        'folder
        '
        Me.folder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.folder.Location = New System.Drawing.Point(24, 0)
        Me.folder.Name = "folder"
        Me.folder.Size = New System.Drawing.Size(207, 24)
        Me.folder.TabIndex = 10
        Me.folder.Text = "C:\"
        Me.folder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(544, 445)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PicsPanel)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.Text = "burnPix"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents folder As System.Windows.Forms.Label

End Class
