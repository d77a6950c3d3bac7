' Replaces every occurrence of one description with another in a text file, returning 0 on success
' or -1 if any step throws.
Imports System.IO
Module updateXaraInfotxt

    Function UpdateDescription(ByRef FilePath As String, ByVal oldDescription As String, ByVal newDescription As String) As Integer
        Dim pass As Integer


        Dim txtContents As String

        pass = 0
        Try
            Dim sr As StreamReader = New StreamReader(FilePath)
            txtContents = sr.ReadToEnd

            sr.Close()

            ' Replace matches case-sensitively by default.
            Dim updateDesc As String = Replace(txtContents, oldDescription, newDescription)

            ' Written beside the file first, so the file is only replaced once the new text is
            ' complete.
            Using sw As StreamWriter = New StreamWriter(FilePath & ".new")
                sw.Write(updateDesc)
                sw.Close()
            End Using

            ' The original is deleted first because File.Move fails when the destination already
            ' exists.
            File.Delete(FilePath)
            File.Move(FilePath & ".new", FilePath)


        Catch ex As Exception
            pass = -1
        End Try


        Return pass
    End Function

End Module
