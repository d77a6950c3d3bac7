' Shows the fill gallery entries stored under a registry path taken from another form, and lets
' the user rename, reorder and renumber them and preview the files in each entry's folder.
' BuildGrid reads the semicolon-separated entries into the grid and fills cboRows with 1-based row
' numbers; Refresh and Write both end by calling it again. Selecting a row lists the files in the
' folder above its XaraInfo path with 32-pixel thumbnails, and selecting one of those files shows
' a 128-pixel preview. Reordering changes only the grid until Write stores every row under its new
' position. The moveup and movedown flags are raised around row moves so that the selection
' handler skips rebuilding the file list.
Option Explicit On 
Public Class FillsGallery
    Private sGalleryName As String
    Private sFolderPath As String
    Private sRegPath As String
    Private sVersion As String
    ''' <summary>
    ''' Hold a cell's value from the start of an edit and at its end, so CellEndEdit can compare
    ''' them and restore the old one.
    ''' </summary>
    Private oldDescription As String
    Private newDescription As String
    ''' <summary>
    ''' True only while btnMoveUp_Click or btnMoveDown_Click is running, so the SelectionChanged
    ''' events raised by their Remove and Insert do not reload the preview list.
    ''' </summary>
    Private moveup As Boolean = False
    Private movedown As Boolean = False

    Private Sub FillsGallery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both values are read from the open instance of the other form, so that form must have
        ' set them before this one loads.
        sRegPath = My.Forms.ZalraNor.SelectedVersion
        sVersion = My.Forms.ZalraNor.VersionName
        Me.Text = sVersion + " Fills Gallery"
        ' If the saved setting differs from the check box's current state, this raises
        ' cbxPreview_CheckedChanged before the grid has any rows.
        cbxPreview.Checked = My.Settings.PreviewFills
        picPreview.Image = My.Resources.blank_preview
        'Loop through the fills gallery entries and display.
        BuildGrid()
    End Sub
    Private Sub BuildGrid()
        ' Visual Basic strings have no escape sequences, so each "\\" stays two characters in the
        ' key path.
        Dim sKeyPath As String = sRegPath + "\\Gallery\\Fills"
        Dim iKeycount As Integer = 0
        Dim sGalleryArray As String()
        ' The combo box is rebuilt together with the grid, so its numbers always run from 1 to the
        ' number of rows read.
        cboRows.Items.Clear()
        Try
            sGalleryArray = RWRegistry.GetGallerySubKeys(sKeyPath)
            For Each sEntry As String In sGalleryArray
                Dim sEntryArray As String() = Split(sEntry, ";")
                ' Each entry must split into at least four fields, in the column order Number,
                ' Description, FolderPath, GalleryType. Fewer fields throws, and the catch below
                ' stops the loop.
                ' The row holds its values before it is added, as adding it can make it current.
                Dim dgvr As New DataGridViewRow
                dgvr.CreateCells(dgvFillsGallery, sEntryArray(0), sEntryArray(1), sEntryArray(2), sEntryArray(3))
                dgvFillsGallery.Rows.Add(dgvr)
                iKeycount = iKeycount + 1
                cboRows.Items.Add(iKeycount.ToString())
            Next
        Catch ex As Exception
            ' Any failure, including a missing key, shows this one message, and rows added before
            ' the failure stay in the grid.
            MsgBox("You must have opened the Fills Gallery in " + sVersion + " to create the Gallery Registry entries.", MsgBoxStyle.Exclamation, "No Galleries")
        End Try
        SplitContainer1.SplitterDistance = 220
    End Sub
    Private Sub dgvFillsGallery_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvFillsGallery.CellBeginEdit
        oldDescription = dgvFillsGallery.CurrentCell.Value
    End Sub
    Private Sub dgvFillsGallery_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFillsGallery.CellEndEdit
        ' Nothing is written when the text is unchanged; a blank result is refused and the old
        ' text is put back.
        newDescription = dgvFillsGallery.CurrentCell.Value
        Dim msgResult As MsgBoxResult
        If newDescription <> "" And newDescription <> oldDescription Then
            msgResult = MsgBox("Do you wish to replace the description" + vbCrLf + oldDescription + vbCrLf + "with" + vbCrLf + newDescription + "?", MsgBoxStyle.YesNo, "Rename Gallery")
            If msgResult = MsgBoxResult.Yes Then
                ' Cell 0 holds the Number column. The registry description is keyed by that
                ' number, and the info file in the entry's folder is then updated from old to new
                ' text.
                Dim desc As DataGridViewCell = dgvFillsGallery.SelectedRows(0).Cells(0)
                RWRegistry.WriteDescription(desc.Value, newDescription, sRegPath + "\\Gallery\\FillsGalleryDescriptions")
                updateXaraInfotxt.UpdateDescription(CStr(dgvFillsGallery.SelectedRows(0).Cells("FolderPath").Value), oldDescription, newDescription)
            Else
                dgvFillsGallery.CurrentCell.Value = oldDescription
            End If
        ElseIf newDescription = "" Then
            msgResult = MsgBox("Descriptions cannot be blank", MsgBoxStyle.Exclamation, "Null String Error")
            dgvFillsGallery.CurrentCell.Value = oldDescription
        End If
    End Sub
    Private Sub dgvFillsGallery_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvFillsGallery.SelectionChanged
        ' Row moves raise selection events part way through; returning here keeps the file list
        ' from being rebuilt for a row that is about to move again.
        If moveup = True Or movedown = True Then
            Exit Sub
        End If
        If cbxPreview.Checked = True Then
            Me.Cursor = Cursors.WaitCursor
            picPreview.Image = My.Resources.blank_preview
            picPreview.BackgroundImage = Nothing
            ' Lets the blank preview and wait cursor paint before the file listing, which may be
            ' slow.
            Application.DoEvents()
            lstvFills.Items.Clear()
            lstvFills.View = View.LargeIcon
            Dim imgListImages As New ImageList
            With imgListImages
                .ImageSize = New Size(32, 32)
            End With
            Dim strFolderPath As String
            Dim strXIFFilesPath As String
            If dgvFillsGallery.SelectedRows.Count > 0 Then
                Application.DoEvents()
                strFolderPath = dgvFillsGallery.SelectedRows(0).Cells("FolderPath").Value
                ' The path must contain "XaraInfo" with a separator before it; otherwise Left gets
                ' a negative length and throws. For "D:\Fills\XaraInfo" the text starts at
                ' position 10, so Left keeps 8 characters, "D:\Fills".
                strXIFFilesPath = Microsoft.VisualBasic.Left(strFolderPath, InStr(strFolderPath, "XaraInfo") - 2)
                Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(strXIFFilesPath)
                Dim xiFileInfo As System.IO.FileInfo = Nothing
                Dim lstvItem As ListViewItem = Nothing

                Dim imgThumbnail As Image

                ' The list of the gallery shown before is released.
                If lstvFills.LargeImageList IsNot Nothing Then lstvFills.LargeImageList.Dispose()
                lstvFills.LargeImageList = imgListImages
                Try
                    ' Any failure ends the listing with a message and keeps the items already
                    ' shown.
                    For Each xiFileInfo In di.GetFiles()
                        ' Files whose names contain "_msi" are left out of the list.
                        If InStr(xiFileInfo.Name, "_msi") = 0 Then
                            lstvItem = New ListViewItem(xiFileInfo.Name, 1)
                            imgThumbnail = Thumbnails.getThumbnail(xiFileInfo.FullName, 32)
                            ' The image key is the item's ToString text, and the Add below uses
                            ' the same text, so the two lines must stay in step or thumbnails will
                            ' not match.
                            ' A file with no thumbnail is listed without one.
                            If imgThumbnail IsNot Nothing Then imgListImages.Images.Add(lstvItem.ToString(), imgThumbnail)
                            Dim lstvSubItems(1) As ListViewItem.ListViewSubItem
                            lstvSubItems(0) = New ListViewItem.ListViewSubItem(lstvItem, "File")
                            lstvSubItems(1) = New ListViewItem.ListViewSubItem(lstvItem, xiFileInfo.LastWriteTime.ToShortDateString())

                            lstvItem.SubItems.AddRange(lstvSubItems)
                            lstvFills.Items.Add(xiFileInfo.Name, lstvItem.ToString())
                        End If
                    Next xiFileInfo
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Fills Preview")
                End Try
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub lstvFills_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvFills.SelectedIndexChanged
        Dim foldpath As String
        Dim lItem As ListViewItem
        For Each lItem In lstvFills.SelectedItems
            Dim strFolderPath As String
            Dim strXIFFilesPath As String
            strFolderPath = dgvFillsGallery.SelectedRows(0).Cells("FolderPath").Value
            strXIFFilesPath = Microsoft.VisualBasic.Left(strFolderPath, InStr(strFolderPath, "XaraInfo") - 2)
            ' The preview shown before is released.
            If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
            Try
                foldpath = strXIFFilesPath + "\" + lItem.Text
                ' If the first thumbnail call throws, the same path is passed to bmpThumbnail
                ' instead.
                picPreview.Image = Thumbnails.getThumbnail(foldpath, 128)
            Catch ex As Exception
                foldpath = strXIFFilesPath + "\" + lItem.Text
                picPreview.Image = Thumbnails.bmpThumbnail(foldpath, 128)
            End Try
            ' The tile option reuses the same image object as the background, so no second copy is
            ' loaded.
            If cbxTilePreview.Checked = True Then
                picPreview.BackgroundImage = picPreview.Image
                Application.DoEvents()
            Else
                picPreview.BackgroundImage = Nothing
                Application.DoEvents()
            End If
        Next
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Setting RowCount to zero empties the grid; without it BuildGrid would append a second
        ' copy of every entry.
        dgvFillsGallery.RowCount = 0
        BuildGrid()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        moveup = True
        Dim iRow As Integer = dgvFillsGallery.CurrentCell.RowIndex
        Dim dgvr As DataGridViewRow = dgvFillsGallery.CurrentRow
        ' Moving up from the top row wraps it to the bottom. With 5 rows, row 0 is removed and
        ' added back as row 4.
        If iRow > 0 Then
            dgvFillsGallery.Rows.Remove(dgvr)
            dgvFillsGallery.Rows.Insert(iRow - 1, dgvr)
            ' With FullRowSelect, the current cell's whole row is selected.
            dgvFillsGallery.CurrentCell = dgvFillsGallery(0, iRow - 1)

        Else
            dgvFillsGallery.Rows.Remove(dgvr)
            dgvFillsGallery.Rows.Add(dgvr)
            dgvFillsGallery.CurrentCell = dgvFillsGallery(0, dgvFillsGallery.RowCount - 1)
        End If
        moveup = False
    End Sub
    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        movedown = True
        Dim iRow As Integer = dgvFillsGallery.CurrentCell.RowIndex
        Dim dgvr As DataGridViewRow = dgvFillsGallery.CurrentRow
        ' Moving down from the last row wraps it to the top. With 5 rows, row 4 is reinserted at
        ' index 0.
        If iRow < dgvFillsGallery.Rows.Count - 1 Then
            dgvFillsGallery.Rows.Remove(dgvr)
            dgvFillsGallery.Rows.Insert(iRow + 1, dgvr)
            dgvFillsGallery.CurrentCell = dgvFillsGallery(0, iRow + 1)
        Else
            dgvFillsGallery.Rows.Remove(dgvr)
            dgvFillsGallery.Rows.Insert(0, dgvr)
            dgvFillsGallery.CurrentCell = dgvFillsGallery(0, 0)
        End If
        movedown = False
    End Sub
    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        Dim sKeyPath As String = sRegPath + "\\Gallery\\Fills"
        For x As Integer = 0 To dgvFillsGallery.RowCount - 1
            ' Entries are renumbered 1 to RowCount in grid order, so the row at index 0 is written
            ' as number 1 whatever number it was read with.
            RWRegistry.SetGallerySubKeys(sKeyPath, x + 1, dgvFillsGallery.Rows(x).Cells("Description").Value, dgvFillsGallery.Rows(x).Cells("FolderPath").Value, dgvFillsGallery.Rows(x).Cells("GalleryType").Value)
        Next
        ' Re-reads the list, so that each row shows the number it was just written under.
        btnRefresh_Click(sender, e)
    End Sub
    Private Sub cbxPreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxPreview.CheckedChanged
        If cbxPreview.Checked = False Then
            'Blank the listview
            lstvFills.Clear()
            'Blank the preview window.
            picPreview.Image = My.Resources.blank_preview
            My.Settings.PreviewFills = False
        Else
            My.Settings.PreviewFills = True
            ' Calling the selection handler directly rebuilds the file list for the row that is
            ' already selected, since turning the option on does not change the selection.
            dgvFillsGallery_SelectionChanged(sender, e)
        End If
    End Sub
    Private Sub cbxTilePreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTilePreview.CheckedChanged
        If cbxTilePreview.Checked = True Then
            ' Turning tiling on or off takes effect at once on the image already shown.
            picPreview.BackgroundImage = picPreview.Image
        Else
            picPreview.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub btnDoIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoIt.Click
        ' cboRows lists 1-based numbers, so subtract one to get a grid index. Only a listed
        ' number moves the row.
        If Not cboRows.Items.Contains(cboRows.Text) Then Exit Sub
        ' After the current row is removed, the other indices shift up by one. Inserting at the
        ' chosen index still places it at that 1-based position: with 5 rows, choosing "5" gives
        ' index 4, which appends the row to the remaining four.
        Dim iRow As Integer = CInt(cboRows.Text) - 1
        ' No move flag is set here, so the selection handler may rebuild the preview list while
        ' the row is moved.
        Dim dgvr As DataGridViewRow = dgvFillsGallery.CurrentRow
        dgvFillsGallery.Rows.Remove(dgvr)
        dgvFillsGallery.Rows.Insert(iRow, dgvr)
    End Sub
End Class
