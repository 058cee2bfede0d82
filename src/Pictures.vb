Module Pictures

    'the program's own temporary folder
    Public Function tempPath() As String
        Return Path.Combine(Path.GetTempPath(), "burnpix")
    End Function

    ''' <summary>
    ''' Returns a new image of src that fits inside width x height with its proportions kept.
    ''' thumb takes the fast thumbnail route; else the picture is redrawn at full quality.
    ''' The file is released before returning.
    ''' </summary>
    Public Function getPic(ByVal src As String, ByVal width As Integer, ByVal height As Integer, ByVal thumb As Boolean) As Image

        Using img As Image = Image.FromFile(src)

            Dim r As Double = Math.Min(1, Math.Min(width / img.Width, height / img.Height))
            Dim w As Integer = CInt(img.Width * r)
            Dim h As Integer = CInt(img.Height * r)

            If thumb Then Return img.GetThumbnailImage(w, h, Nothing, IntPtr.Zero)

            Dim x As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(x)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.DrawImage(img, 0, 0, w, h)
            End Using
            Return x

        End Using

    End Function

    'writes a mail-sized JPEG copy of src into tempPath() and returns its path
    Public Function SavePicEmail(ByVal src As String) As String

        Directory.CreateDirectory(tempPath())
        Dim dest As String = Path.Combine(tempPath(), Path.GetFileName(src))

        Using img As Image = getPic(src, 640, 480, False)
            img.Save(dest, Imaging.ImageFormat.Jpeg)
        End Using

        Return dest

    End Function

End Module
