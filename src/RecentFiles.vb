Imports System.IO
Imports System.Windows.Forms


Public Class RecentFiles

    Private aVersions() As String
    Private sVersionName As String
    Private sSelectedVersion As String
    Private sAppPath As String

#Region "Private Subs N Functions"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub BuildGrid(ByRef aRecentlyOpened() As String, ByRef sXVersion As String, ByRef sPath As String)
        'aRecentlyOpened  contains the settings
        Dim nRowCount As Integer = 0

        ' Each entry is "key;path". The file name is the text after the last "\", or the whole
        ' path if there is none.
        For Each sLine As String In aRecentlyOpened
            Dim sKey As String 'Holds the key number
            Dim sSettings As String 'Holds the settings for the key
            'The key is everthing left of the ";"
            sKey = Microsoft.VisualBasic.Left(sLine, InStr(sLine, ";") - 1)
            'The settings are everything to the right of the ";"
            sSettings = Mid(sLine, InStr(sLine, ";") + 1)

            Dim aFilePathBits() As String 'Holds the parts of the file path
            aFilePathBits = Split(sSettings, "\")
            'The last file bit is the furthest to the right
            Dim nFBC As Integer = aFilePathBits.Length - 1
            Dim sFN As String = aFilePathBits(nFBC)


            'File info vars
            Dim sFileSize As String
            Dim sLastModified As String

            Dim img As System.Drawing.Image

            Dim sAppToRun As String

            'Attempt to read the file info
            'If success, show the info
            'If the file is not found.
            'Show the name with info as FILE NOT FOUND
            sAppToRun = sXVersion

            Try
                ' Counted before the file is read, so rows that fail still keep their place in the
                ' numbering.
                nRowCount = nRowCount + 1

                Dim fInfo As IO.FileInfo
                fInfo = My.Computer.FileSystem.GetFileInfo(sSettings)
                sFileSize = fInfo.Length
                sLastModified = fInfo.LastWriteTime
                img = getThumbnail(sSettings)


                ' Any exception here, including a size that does not fit an Integer, sends the row
                ' to the not-found branch.
                dgvRecentFiles.Rows.Add(nRowCount, sFN, CDate(sLastModified), sSettings, CInt(sFileSize), sAppToRun, _
                                                                                            sPath, sKey, img)

            Catch ex As Exception
                ' Not-found rows get a 1900 date and size 0, and no image is passed, so the
                ' Thumbnail cell stays empty. The path cell's Tag keeps the path for reSequence.
                dgvRecentFiles.Rows.Add(nRowCount, sFN, CDate("01/01/1900"), "FILE NOT FOUND", 0, sAppToRun, _
                                                                                                                    sPath, sKey)
                dgvRecentFiles.Rows(dgvRecentFiles.RowCount - 1).DefaultCellStyle.ForeColor = Color.Red
                dgvRecentFiles.Rows(dgvRecentFiles.RowCount - 1).Cells("FilePath").Tag = sSettings
            End Try

        Next

    End Sub

    ''' <summary>
    ''' The version fields must be set before refreshGrid, which reads them.
    ''' </summary>
    Private Sub RecentFiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim bSetting As Boolean = My.Settings.ShowThumbnails()

        cbxShowThumbnails.Checked = bSetting
        'Get the current path for XaRa
        sAppPath = RWRegistry.GetAppPath(ZalraNor.SelectedVersion)
        'Hold on to the Version name and Selected version in the Registry.
        sSelectedVersion = ZalraNor.SelectedVersion
        sVersionName = ZalraNor.VersionName

        refreshGrid()

        cbxOpenWith.Text = cbxOpenWith.Text & ZalraNor.VersionName
        Dim open As Boolean = My.Settings.StartWith()
        cbxOpenWith.Checked = open

    End Sub

    Private Sub dgvRecentFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                    Handles dgvRecentFiles.DoubleClick
        'User has double clicked into the DG
        'This should open the Recently Opened file in  
        'It's default app
        ' or
        'The associated version of XaRa.exe as identified by 
        'ZalraNor in the Add\Delete .xar  tab
        If dgvRecentFiles.SelectedRows.Count = 0 Then Exit Sub
        Dim sFile As String = dgvRecentFiles.SelectedCells.Item(3).Value.ToString()

        If cbxOpenWith.Checked = True Then


            Dim sParameter As String = """" & sFile & """"

            ' The quotes keep a path with spaces as a single argument.
            System.Diagnostics.Process.Start(sAppPath, sParameter)

        Else
            ' Opens with whatever program the shell associates with the file.
            DesktopOpener.Open(sFile)
        End If


    End Sub


    Private Sub dgvRecentFiles_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                Handles dgvRecentFiles.SelectionChanged

        If Me.dgvRecentFiles.SelectedRows.Count > 0 Then

            btnRemove.Enabled = True
            If cbxShowThumbnails.Checked = True Then
                ' Can be Nothing for a file with no thumbnail, which leaves the picture box blank.
                Me.PictureBox1.Image = Me.dgvRecentFiles.SelectedRows.Item(0).Cells("Thumbnail").Value()
            End If

        Else
            btnRemove.Enabled = False
            Me.PictureBox1.Image = My.Resources.Resources.blank_preview()
        End If


    End Sub

    Private Sub btndeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndeselect.Click
        dgvRecentFiles.ClearSelection()
        Me.PictureBox1.Image = My.Resources.Resources.blank_preview()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        If dgvRecentFiles.SelectedRows.Count > 0 Then

            ' The selected rows are copied first, as removing a row can select another one.
            Dim aSelected(Me.dgvRecentFiles.SelectedRows.Count - 1) As DataGridViewRow
            Me.dgvRecentFiles.SelectedRows.CopyTo(aSelected, 0)
            For Each oRow As DataGridViewRow In aSelected
                With oRow.Cells("RegPath")
                    RWRegistry.DeleteKey(.Value(), oRow.Cells("KeyName").Value())
                    dgvRecentFiles.Rows.Remove(oRow)
                End With

            Next

            If Me.dgvRecentFiles.RowCount > 0 Then
                reSequence()
            End If

        End If
    End Sub


    Private Sub refreshGrid()
        dgvRecentFiles.RowCount = 0

        Dim sPath As String = Me.sSelectedVersion

        Dim sXVersion As String = sVersionName


        Me.Text = sXVersion & " Recently Opened Files"

        ' With no version name the grid stays empty and the registry is not read.
        If sXVersion <> "" Then
            Dim aRecentlyOpened() As String
            aRecentlyOpened = RWRegistry.GetROList(sPath)

            Me.BuildGrid(aRecentlyOpened, sXVersion, sPath)

            ' Leaves no row selected, so Remove starts disabled.
            Me.dgvRecentFiles.ClearSelection()


        End If

    End Sub

    ''' <summary>
    ''' Rewrites the registry list as File1..FileN in grid order, e.g. rows holding File2 and File5
    ''' become File1 and File2.
    ''' </summary>
    Private Sub reSequence()
        If dgvRecentFiles.RowCount > 0 Then
            ' All old keys are deleted before any are created. Creating first would let a later
            ' delete remove a newly written key with the same name.
            For Each row As DataGridViewRow In dgvRecentFiles.Rows

                With row.Cells("RegPath")
                    RWRegistry.DeleteKey(.Value(), row.Cells("KeyName").Value())
                End With

            Next

        End If
        If dgvRecentFiles.RowCount > 0 Then
            Dim nRes As Integer = 1
            For Each row As DataGridViewRow In dgvRecentFiles.Rows

                With row.Cells("RegPath")
                    RWRegistry.CreateKey(.Value(), "File" & nRes, If(row.Cells("FilePath").Tag, row.Cells("FilePath").Value()))
                End With

                nRes = nRes + 1

            Next

            ' Re-reads the registry so the KeyName cells match the renumbered keys before any
            ' further delete.
            refreshGrid()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Expected layout: 4 id chars, 4 skipped bytes, an Int32, a text length and that many bytes,
    ''' an Int32, then an image length and that many image bytes.
    ''' </summary>
    Public Function getThumbnail(ByRef sFilePath As Object) As System.Drawing.Image

        Dim RawBinaryData As BinaryReader
        ' Opened outside the Try, so a missing or unreadable file throws to the caller. In
        ' BuildGrid that makes the row show as not found.
        RawBinaryData = New BinaryReader(File.Open(sFilePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

        Try


            Dim sID As New [String](RawBinaryData.ReadChars(4))

            Dim chk() As Byte

            chk = RawBinaryData.ReadBytes(4)

            'get the length, 
            Dim TextHeader As Integer
            TextHeader = RawBinaryData.ReadInt32()
            Dim SizeOfTextInBytes As Integer
            SizeOfTextInBytes = RawBinaryData.ReadInt32()
            'get the text.

            Dim TextData As [Byte]() = RawBinaryData.ReadBytes(SizeOfTextInBytes)


            Dim ImageHeader As Integer
            ImageHeader = RawBinaryData.ReadInt32()
            Dim SizeOfImageInBytes As Integer
            SizeOfImageInBytes = RawBinaryData.ReadInt32()

            Dim ImageData As [Byte]() = RawBinaryData.ReadBytes(SizeOfImageInBytes)

            ' The stream is left open because Image.FromStream needs it for as long as the image
            ' is used.
            Dim memImage As New IO.MemoryStream(ImageData)

            Return System.Drawing.Image.FromStream(memImage)
        Catch ex As Exception

        Finally
            RawBinaryData.Close()
        End Try

    End Function


    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        refreshGrid()

    End Sub

    Private Sub btnWriteList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteList.Click
        reSequence()
    End Sub

    Private Sub cbxShowThumbnails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxShowThumbnails.Click
        ' Click fires after Checked has already toggled, so this reads the new state.
        If cbxShowThumbnails.Checked = True Then
            If Me.dgvRecentFiles.SelectedRows.Count > 0 Then
                Me.PictureBox1.Image = Me.dgvRecentFiles.SelectedRows.Item(0).Cells("Thumbnail").Value()
            End If
            My.Settings.ShowThumbnails() = True
        Else
            Me.PictureBox1.Image = My.Resources.Resources.blank_preview()
            My.Settings.ShowThumbnails() = False
        End If
    End Sub

    Private Sub cbxOpenWith_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxOpenWith.Click
        If cbxOpenWith.Checked = True Then

            My.Settings.StartWith() = True

        Else
            My.Settings.StartWith = False

        End If
    End Sub
End Class
