Public Class fMail

    'paths of the pictures to attach
    Private files As Collection

    Public Sub New(ByVal x As Collection)

        InitializeComponent()
        files = x

        'to list the attached pictures
        Dim y As String
        For Each y In files
            lFiles.Items.Add(Path.GetFileName(y))
        Next

    End Sub

    Private Sub bSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSend.Click

        ' Server, port and sender come from the config file. On an error the dialog stays open.
        Try
            Using m As New MailMessage, c As New SmtpClient
                m.To.Add(tTo.Text)
                m.Subject = tSubject.Text
                m.Body = tMessage.Text

                Dim y As String
                For Each y In files
                    m.Attachments.Add(New Attachment(y))
                Next

                c.Send(m)
            End Using
            Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
