Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAbout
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
    Friend WithEvents lName As System.Windows.Forms.Label
    Friend WithEvents lLimit As System.Windows.Forms.Label
    Friend WithEvents bOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lName = New System.Windows.Forms.Label
        Me.lLimit = New System.Windows.Forms.Label
        Me.bOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lName
        '
        Me.lName.Location = New System.Drawing.Point(12, 12)
        Me.lName.Name = "lName"
        Me.lName.Size = New System.Drawing.Size(320, 20)
        '
        'lLimit
        '
        Me.lLimit.Location = New System.Drawing.Point(12, 40)
        Me.lLimit.Name = "lLimit"
        Me.lLimit.Size = New System.Drawing.Size(320, 20)
        Me.lLimit.Text = "This version shows the first 10 pictures of a folder."
        '
        'bOK
        '
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Location = New System.Drawing.Point(257, 70)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(75, 24)
        Me.bOK.Text = "OK"
        '
        'fAbout
        '
        Me.AcceptButton = Me.bOK
        Me.ClientSize = New System.Drawing.Size(344, 106)
        Me.Controls.Add(Me.lName)
        Me.Controls.Add(Me.lLimit)
        Me.Controls.Add(Me.bOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About burnPix"
        Me.ResumeLayout(False)

    End Sub

End Class
