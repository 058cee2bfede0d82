Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMail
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
    Friend WithEvents lTo As System.Windows.Forms.Label
    Friend WithEvents tTo As System.Windows.Forms.TextBox
    Friend WithEvents lSubject As System.Windows.Forms.Label
    Friend WithEvents tSubject As System.Windows.Forms.TextBox
    Friend WithEvents tMessage As System.Windows.Forms.TextBox
    Friend WithEvents lFiles As System.Windows.Forms.ListBox
    Friend WithEvents bSend As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lTo = New System.Windows.Forms.Label
        Me.tTo = New System.Windows.Forms.TextBox
        Me.lSubject = New System.Windows.Forms.Label
        Me.tSubject = New System.Windows.Forms.TextBox
        Me.tMessage = New System.Windows.Forms.TextBox
        Me.lFiles = New System.Windows.Forms.ListBox
        Me.bSend = New System.Windows.Forms.Button
        Me.bCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lTo
        '
        Me.lTo.Location = New System.Drawing.Point(8, 11)
        Me.lTo.Name = "lTo"
        Me.lTo.Size = New System.Drawing.Size(56, 20)
        Me.lTo.Text = "To"
        '
        'tTo
        '
        Me.tTo.Location = New System.Drawing.Point(64, 8)
        Me.tTo.Name = "tTo"
        Me.tTo.Size = New System.Drawing.Size(320, 20)
        '
        'lSubject
        '
        Me.lSubject.Location = New System.Drawing.Point(8, 37)
        Me.lSubject.Name = "lSubject"
        Me.lSubject.Size = New System.Drawing.Size(56, 20)
        Me.lSubject.Text = "Subject"
        '
        'tSubject
        '
        Me.tSubject.Location = New System.Drawing.Point(64, 34)
        Me.tSubject.Name = "tSubject"
        Me.tSubject.Size = New System.Drawing.Size(320, 20)
        '
        'tMessage
        '
        Me.tMessage.Location = New System.Drawing.Point(8, 60)
        Me.tMessage.Multiline = True
        Me.tMessage.Name = "tMessage"
        Me.tMessage.Size = New System.Drawing.Size(376, 120)
        '
        'lFiles
        '
        Me.lFiles.Location = New System.Drawing.Point(8, 186)
        Me.lFiles.Name = "lFiles"
        Me.lFiles.Size = New System.Drawing.Size(376, 82)
        '
        'bSend
        '
        Me.bSend.Location = New System.Drawing.Point(228, 274)
        Me.bSend.Name = "bSend"
        Me.bSend.Size = New System.Drawing.Size(75, 24)
        Me.bSend.Text = "Send"
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(309, 274)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 24)
        Me.bCancel.Text = "Cancel"
        '
        'fMail
        '
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(392, 306)
        Me.Controls.Add(Me.lTo)
        Me.Controls.Add(Me.tTo)
        Me.Controls.Add(Me.lSubject)
        Me.Controls.Add(Me.tSubject)
        Me.Controls.Add(Me.tMessage)
        Me.Controls.Add(Me.lFiles)
        Me.Controls.Add(Me.bSend)
        Me.Controls.Add(Me.bCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email"
        Me.ResumeLayout(False)

    End Sub

End Class
