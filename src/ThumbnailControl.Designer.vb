Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThumbnailControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents fName As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.fName = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.Size = New System.Drawing.Size(150, 150)
        '
        'fName
        '
        Me.fName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fName.Name = "fName"
        Me.fName.Size = New System.Drawing.Size(150, 24)
        '
        'ThumbnailControl
        '
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.fName)
        Me.Name = "ThumbnailControl"
        Me.Size = New System.Drawing.Size(150, 174)
        Me.ResumeLayout(False)

    End Sub

End Class
