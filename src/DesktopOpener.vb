''' <summary>
''' Opens a web address or a document in its default program, as Process.Start does on Windows.
''' Where the runtime cannot hand the name to the desktop (Mono on Linux gives up with a
''' Win32Exception), the desktop's opener, xdg-open, is asked directly.
''' </summary>
Module DesktopOpener
    Public Sub Open(ByVal sTarget As String)
        Try
            System.Diagnostics.Process.Start(sTarget)
        Catch ex As System.ComponentModel.Win32Exception When Environment.OSVersion.Platform = PlatformID.Unix
            System.Diagnostics.Process.Start("xdg-open", """" & sTarget & """")
        End Try
    End Sub
End Module
