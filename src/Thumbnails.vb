' Produces a thumbnail image for a file on disk. getThumbnail first tries to read an image stored
' inside the file after a header: a 4-character marker, 4 bytes, an integer, a length-prefixed
' block, another integer, and then the length-prefixed image bytes, which are decoded. The header
' values are read only to move the stream forward. If any read or decode throws, bmpThumbnail
' loads the whole file as an image instead and scales it down using DeterminePercentageForResize.
Imports System.IO
Module Thumbnails

    Function getThumbnail(ByRef sFilePath As String, ByVal thumbSize As Integer) As System.Drawing.Image

        ' FileShare.ReadWrite lets the file be opened even while another process has it open for
        ' writing.
        Dim br As New BinaryReader(File.Open(sFilePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
        Try
            Dim mark As String = New String(br.ReadChars(4))
            Dim xmlNumber() As Byte = br.ReadBytes(4)
            Dim headerInt As Integer = br.ReadInt32()
            Dim lenItems As Integer = br.ReadInt32()
            Dim overview() As Byte = br.ReadBytes(lenItems)
            Dim imageHeaderInt As Integer = br.ReadInt32()
            Dim lenImage As Integer = br.ReadInt32()
            Dim byteStream() As Byte = br.ReadBytes(lenImage)
            Dim ms As New MemoryStream(byteStream)
            Dim thumbImage As Image = Image.FromStream(ms)
            br.Close()
            Return thumbImage
        Catch e As Exception
            br.Close()
            ' The reader is closed before the fallback, because the fallback opens the same file
            ' again.
            Return bmpThumbnail(sFilePath, thumbSize)
        End Try


    End Function

    Function ThumbnailCallBack() As Image.GetThumbnailImageAbort
        'needed by bmp and gif images to resize me thinks
        Return Nothing
    End Function

    ''' <summary>
    ''' The scale factor makes the longer side equal thumbSize: height 600, width 800 and thumbSize
    ''' 200 give 200 / 800 = 0.25, so the result is 200x150.
    ''' </summary>
    Function DeterminePercentageForResize(ByRef height As Integer, ByRef width As Integer, ByRef thumbSize As Integer) As Double
        Dim sizer As Integer
        Dim percentage As Double

        If height > width Then
            sizer = height
        Else
            sizer = width
        End If

        percentage = thumbSize / sizer


        Return percentage

    End Function

    Function bmpThumbnail(ByRef imageFile As String, ByRef thumbSize As Integer) As Image
        Dim thumbImage As Image
        Dim newwidth As Double
        Dim newheight As Double
        Dim multiplier As Double
        Dim newwidthInt As Integer
        Dim newheightInt As Integer
        Dim img As Image

        ' If loading or scaling throws, the function returns Nothing.
        Try
            img = Image.FromFile(imageFile)

            ' Images are only ever shrunk; one that already fits within thumbSize on both sides
            ' keeps its size.
            If img.Height > thumbSize Or img.Width > thumbSize Then

                multiplier = DeterminePercentageForResize(img.Height, img.Width, thumbSize)

                newwidth = img.Width * multiplier
                newheight = img.Height * multiplier

                newwidthInt = CInt(newwidth)
                newheightInt = CInt(newheight)

            Else

                newwidthInt = img.Width
                newheightInt = img.Height

            End If


            ' ThumbnailCallBack supplies Nothing as the abort delegate.
            thumbImage = img.GetThumbnailImage(newwidthInt, newheightInt, ThumbnailCallBack(), IntPtr.Zero)
            ' The thumbnail is a copy, so the full-size image is released along with its file.
            img.Dispose()
            Return thumbImage
        Catch ex As Exception
        End Try

    End Function

End Module
