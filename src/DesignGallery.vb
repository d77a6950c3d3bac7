''' <summary>
''' A form that lists the clipart and design galleries stored as registry subkeys under the chosen
''' version's path. It lets the user rename a gallery's description, reorder the rows and write that
''' order back. Load reads the version values and fills the grid through BuildGrid. Choosing a grid
''' row fills the list view with 32-pixel thumbnails of that gallery's folder, and choosing a list
''' item shows a 128-pixel preview. The move flags stop that thumbnail rebuild while a row is being
''' removed and reinserted. Writing saves every row under subkeys numbered from 1 in grid order,
''' then rebuilds the grid from the registry.
''' </summary>
Public Class DesignGallery
    Private sGalleryName As String
    Private sFolderPath As String
    Private sRegPath As String
    Private sVersion As String
    ''' <summary>
    ''' Holds the cell text from before an edit, so CellEndEdit can show it in the prompt and put it
    ''' back when the change is refused.
    ''' </summary>
    Private oldDescription As String
    Private newDescription As String
    ''' <summary>
    ''' True only while a move button handler runs, so that SelectionChanged returns at once during
    ''' the Remove and Insert calls.
    ''' </summary>
    Private moveup As Boolean = False
    Private movedown As Boolean = False


    Private Sub DesignGallery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The base registry path kept here is reused by BuildGrid, CellEndEdit and btnWrite_Click.
        sRegPath = ZalraNor.SelectedVersion
        sVersion = ZalraNor.VersionName
        Me.Text = sVersion + " Design/ClipArt Gallery"
        ' The grid is still empty at this point, so if this raises CheckedChanged, the thumbnail
        ' refresh finds no selected row and only clears the list.
        cbxShowThumbs.Checked = My.Settings.PreviewClipart
        picThumbnail.Image = My.Resources.blank_preview
        BuildGrid()
    End Sub

    Private Sub BuildGrid()
        Dim sGalleries() As String
        Dim aGallery() As String
        Dim ret As String
        Dim count As Integer = 0
        Dim regpath As String = sRegPath + "\\Gallery\\Clipart"
        Try
            sGalleries = RWRegistry.GetGallerySubKeys(regpath)
            For Each ret In sGalleries
                ' Each subkey value is split on ";" and needs at least four fields. A shorter
                ' value throws in the Catch below, which stops the loop but keeps the rows already
                ' added.
                aGallery = Split(ret, ";")
                ' The row holds its values before it is added, as adding it can make it current.
                Dim oRow As New DataGridViewRow
                oRow.CreateCells(dgvDesignGallery, aGallery(0), aGallery(1), aGallery(2), aGallery(3))
                dgvDesignGallery.Rows.Add(oRow)
                count += 1
                ' The combo gets "1" to the row count, and btnDoIt_Click accepts only these
                ' numbers as targets.
                cboRows.Items.Add(count.ToString)
            Next
        Catch ex As Exception
            MsgBox("You must have opened the Clipart/Designs Gallery in " & sVersion & _
                " to create the Gallery Registry entries.", MsgBoxStyle.Exclamation, "No Galleries")
        End Try
        ' This runs whether or not reading the registry failed.
        SplitContainer1.SplitterDistance = 220
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub dgvDesignGallery_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDesignGallery.CellBeginEdit
        ' Relies on CurrentCell being the cell that is about to be edited.
        oldDescription = dgvDesignGallery.CurrentCell.Value
    End Sub

    Private Sub dgvDesignGallery_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDesignGallery.CellEndEdit
        Dim Ans As MsgBoxResult
        newDescription = dgvDesignGallery.CurrentCell.Value
        ' A cleared cell reads back as Nothing, and in VB Nothing equals "", so it takes the blank
        ' branch below. An unchanged value takes neither branch and leaves nothing to undo.
        If newDescription <> "" And newDescription <> oldDescription Then
            Ans = MsgBox("Do you wish to replace the description" & vbCrLf & _
                oldDescription + vbCrLf + "with" & vbCrLf + _
                newDescription + "?", MsgBoxStyle.YesNo, "Rename Gallery")
            If Ans = MsgBoxResult.Yes Then
                ' The first cell of the selected row is the key the registry write uses. The
                ' description file under the row's folder path is updated to match.
                With dgvDesignGallery.SelectedRows(0).Cells(0)
                    RWRegistry.WriteDescription(.Value, newDescription, sRegPath + "\\Gallery\\ClipartGalleryDescriptions")
                    updateXaraInfotxt.UpdateDescription(CStr(dgvDesignGallery.SelectedRows(0).Cells("FolderPath").Value), oldDescription, newDescription)
                End With
            Else
                ' On No, the old text goes back into the cell, so the grid keeps matching the
                ' registry.
                dgvDesignGallery.CurrentCell.Value = oldDescription
            End If
        ElseIf newDescription = "" Then
            Ans = MsgBox("Descriptions cannot be blank", MsgBoxStyle.Exclamation, "Null String Error")
            dgvDesignGallery.CurrentCell.Value = oldDescription
        End If
    End Sub

    Private Sub dgvDesignGallery_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDesignGallery.SelectionChanged
        ' Without this early return, each Remove and Insert in a move would reload the folder's
        ' thumbnails.
        If moveup Or movedown Then Exit Sub

        Dim oFileInfo As System.IO.FileInfo
        Dim sFolder, sPath As String
        Dim oItem As System.Windows.Forms.ListViewItem
        Dim oDirInfo As System.IO.DirectoryInfo
        Dim sSubItem As Windows.Forms.ListViewItem.ListViewSubItem()
        Dim bit32 As Drawing.Image

        If cbxShowThumbs.Checked Then
            Cursor = Cursors.WaitCursor
            picThumbnail.Image = My.Resources.blank_preview

            ' Lets the wait cursor and the blank preview paint before the file loop, which may be
            ' slow.
            Application.DoEvents()
            lstvGallery.Items.Clear()
            lstvGallery.View = View.LargeIcon
            Dim imgListImages As New ImageList
            imgListImages.ImageSize = New System.Drawing.Size(32, 32)

            If dgvDesignGallery.SelectedRows.Count > 0 Then
                sPath = dgvDesignGallery.SelectedRows(0).Cells("FolderPath").Value
                ' The folder is the part of the path before the separator that comes before
                ' "XaraInfo". For "C:\G\XaraInfo\f", InStr gives 6 and Left keeps 4 characters,
                ' "C:\G". The path must contain "XaraInfo", or Left gets a negative length and
                ' throws.
                sFolder = Microsoft.VisualBasic.Left(sPath, InStr(sPath, "XaraInfo") - 2)
                oDirInfo = New System.IO.DirectoryInfo(sFolder)
                oItem = Nothing

                ' The list of the gallery shown before is released.
                If lstvGallery.LargeImageList IsNot Nothing Then lstvGallery.LargeImageList.Dispose()
                lstvGallery.LargeImageList = imgListImages
                Try
                    ' Files whose names contain "_msi" are skipped.
                    For Each oFileInfo In oDirInfo.GetFiles
                        If InStr(oFileInfo.Name, "_msi") = 0 Then
                            oItem = New System.Windows.Forms.ListViewItem(oFileInfo.Name, 1)

                            bit32 = Thumbnails.getThumbnail(oFileInfo.FullName, 32)

                            ' The image key and the key passed to Items.Add on the next lines are
                            ' the same string, so each entry finds its icon.
                            ' A file with no thumbnail is listed without one.
                            If bit32 IsNot Nothing Then imgListImages.Images.Add(oItem.ToString, bit32)

                            'sSubItem for the FileListView
                            sSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem() _
                                {New System.Windows.Forms.ListViewItem.ListViewSubItem(oItem, "File"), _
                                New System.Windows.Forms.ListViewItem.ListViewSubItem(oItem, oFileInfo.LastWriteTime.ToShortDateString())}

                            oItem.SubItems.AddRange(sSubItem)
                            lstvGallery.Items.Add(oFileInfo.Name, oItem.ToString)
                        End If
                    Next
                Catch ex As Exception
                    ' Any failure while reading the folder or a thumbnail ends the loop. Items
                    ' listed before it stay.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Gallery Preview")
                End Try
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lstvGallery_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvGallery.SelectedIndexChanged
        Dim sPath As String
        Dim sFolder As String
        ' Each selected item replaces the preview in turn, so with several items selected, the
        ' last one is what is shown.
        For Each oFile As System.Windows.Forms.ListViewItem In lstvGallery.SelectedItems
            ' Assumes a grid row is selected, and gets the folder the same way SelectionChanged
            ' does.
            sPath = dgvDesignGallery.SelectedRows(0).Cells("FolderPath").Value
            sFolder = Microsoft.VisualBasic.Left(sPath, InStr(sPath, "XaraInfo") - 2)
            ' The preview shown before is released.
            If picThumbnail.Image IsNot Nothing Then picThumbnail.Image.Dispose()
            Try
                Dim sFullPath As String = sFolder + "\" + oFile.Text
                ' If the thumbnail call throws, the catch below builds the preview with
                ' bmpThumbnail at the same 128-pixel size.
                picThumbnail.Image = Thumbnails.getThumbnail(sFullPath, 128)
            Catch ex As Exception
                Dim sFullPath As String = sFolder + "\" + oFile.Text

                picThumbnail.Image = Thumbnails.bmpThumbnail(sFullPath, 128)
            End Try
        Next
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Setting RowCount to zero empties the grid. The combo is cleared too, so that BuildGrid
        ' numbers it again from 1.
        dgvDesignGallery.RowCount = 0
        cboRows.Items.Clear()
        BuildGrid()
    End Sub

    Private Sub cbxShowThumbs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxShowThumbs.CheckedChanged
        If Not cbxShowThumbs.Checked Then
            ' Clear empties the list view's items and columns. The unchecked state is saved for
            ' the next time the form opens.
            lstvGallery.Clear()
            picThumbnail.Image = My.Resources.blank_preview
            My.Settings.PreviewClipart = False
        Else
            My.Settings.PreviewClipart = True
            ' Turning previews back on rebuilds the list for the row that is already selected.
            dgvDesignGallery_SelectionChanged(sender, e)
        End If
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        moveup = True
        Dim intIndex As Integer = dgvDesignGallery.CurrentCell.RowIndex
        Dim moveRow As DataGridViewRow = dgvDesignGallery.CurrentRow
        ' The top row wraps to the bottom. With 5 rows, index 0 is re-added at the end and index 4
        ' becomes current.
        If intIndex > 0 Then
            dgvDesignGallery.Rows.Remove(moveRow)
            dgvDesignGallery.Rows.Insert(intIndex - 1, moveRow)
            ' Setting CurrentCell selects the moved row, so a following move acts on it again.
            dgvDesignGallery.CurrentCell = dgvDesignGallery(0, intIndex - 1)
        Else
            dgvDesignGallery.Rows.Remove(moveRow)
            dgvDesignGallery.Rows.Add(moveRow)
            dgvDesignGallery.CurrentCell = dgvDesignGallery(0, dgvDesignGallery.RowCount - 1)
        End If
        moveup = False
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        movedown = True
        Dim intIndex As Integer = dgvDesignGallery.CurrentCell.RowIndex
        Dim moveRow As DataGridViewRow = dgvDesignGallery.CurrentRow
        ' The last row wraps to the top. With 5 rows, index 4 is inserted at 0.
        If intIndex < dgvDesignGallery.Rows.Count - 1 Then
            dgvDesignGallery.Rows.Remove(moveRow)
            dgvDesignGallery.Rows.Insert(intIndex + 1, moveRow)
            dgvDesignGallery.CurrentCell = dgvDesignGallery(0, intIndex + 1)
        Else
            dgvDesignGallery.Rows.Remove(moveRow)
            dgvDesignGallery.Rows.Insert(0, moveRow)
            dgvDesignGallery.CurrentCell = dgvDesignGallery(0, 0)
        End If
        movedown = False
    End Sub

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        Dim i As Integer
        Dim galRegPath As String = sRegPath + "\\Gallery\\Clipart"
        ' Row i is saved under subkey i + 1, so the grid's top-to-bottom order becomes the stored
        ' numbering.
        For i = 0 To dgvDesignGallery.RowCount - 1
            RWRegistry.SetGallerySubKeys(galRegPath, CStr(i + 1), CStr(dgvDesignGallery.Rows(i).Cells("Description").Value), CStr(dgvDesignGallery.Rows(i).Cells("FolderPath").Value), CStr(dgvDesignGallery.Rows(i).Cells("GalleryType").Value))
        Next
        ' Re-reads the list, so that each row shows the number it was just written under.
        btnRefresh_Click(sender, e)

    End Sub

    Private Sub btnDoIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoIt.Click
        Dim intTo As Integer

        ' The entered number is 1-based, so row 1 inserts at index 0. Only a listed row number
        ' moves the row.
        If Not cboRows.Items.Contains(cboRows.Text) Then Exit Sub
        ' For example, entering "3" gives an insert index of 2.
        intTo = CInt(cboRows.Text) - 1
        ' The row that is current when the button is pressed is the one that moves.
        Dim moveRow As DataGridViewRow = dgvDesignGallery.CurrentRow
        dgvDesignGallery.Rows.Remove(moveRow)
        dgvDesignGallery.Rows.Insert(intTo, moveRow)

    End Sub


End Class
