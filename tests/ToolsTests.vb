''' <summary>The Tools windows, About and its links, and launching Xara on exit.</summary>
Public Class ToolsTests
    Inherits FormTest

    ''' <summary>
    ''' Clicks the menu item, lets the message loop run so the form can show, then returns the one
    ''' open form of type T. Single throws if none or more than one is open, so a window left over
    ''' from an earlier step fails the test here.
    ''' </summary>
    Private Function OpenWindow(Of T As Form)(ByVal oItem As ToolStripItem) As T
        oItem.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' Polls up to 40 times, 250 ms apart, for about 10 seconds in all, rereading the whole file
    ''' each time. On timeout it returns False rather than throwing, so each caller wraps it in
    ''' Assert.True.
    ''' </summary>
    Private Shared Function WaitForLine(ByVal sLog As String, ByVal sText As String) As Boolean
        For i As Integer = 1 To 40
            If File.Exists(sLog) AndAlso File.ReadAllText(sLog).Contains(sText) Then Return True
            Threading.Thread.Sleep(250)
        Next
        Return False
    End Function

    Private ReadOnly Property OpenerLog As String
        Get
            ' Built from HOME, so if HOME is unset, Path.Combine receives Nothing and throws. The
            ' default-program and browser checks below look for their lines in this log.
            Return Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        End Get
    End Property

    <Fact>
    Public Sub RecentFilesListsTheFilesAndRenumbersWhatIsLeft()
        ' A file that another program holds open is still listed.
        Dim oOther As FileStream = File.Open(Path.Combine(Folder, "recent", "drawing1.xar"), FileMode.Open, FileAccess.Read, FileShare.Read)
        ' drawing1.xar is still held open by oOther while the window loads, and it stays open
        ' until the checks below are done.
        Dim oWindow = OpenWindow(Of Global.ZalraNor.RecentFiles)(SelectVersion("xtreme pro").RecentlyOpenedFilesToolStripMenuItem)
        Dim oGrid = oWindow.dgvRecentFiles
        ' Write List keeps the path of a file that is not found.
        oWindow.btnWriteList.PerformClick()
        ' The names are sorted before comparing because only the set of rows is checked, not the
        ' grid's order.
        Dim aNames = oGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FileName").Value)).ToArray()
        Assert.Equal({"drawing1.xar", "drawing2.xar", "gone.xar", "photo.png"}, aNames.OrderBy(Function(s) s).ToArray())
        Dim oGone = oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "gone.xar")
        ' Pressing Write List leaves the missing file in the grid, marked in red, rather than
        ' dropping it.
        Assert.Equal(Color.Red, oGone.DefaultCellStyle.ForeColor)
        Dim oDrawing = oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "drawing1.xar")
        ' The size and the thumbnail are read even though another handle has the file open.
        Assert.True(CInt(oDrawing.Cells("FileSize").Value) > 0)
        Assert.IsAssignableFrom(Of Image)(oDrawing.Cells("Thumbnail").Value)
        oOther.Close()

        ' Under Mono, removing a selected row selects the next one.
        oGrid.ClearSelection()
        ' Selects two of the four rows, so one Remove press should delete both and leave 2.
        oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "photo.png").Selected = True
        oGone.Selected = True
        oWindow.btnRemove.PerformClick()
        Dim sList As String = Pro & "\\Options\\Recent File List"
        Assert.Equal(2, oGrid.RowCount)
        ' Four entries minus two leaves File1 and File2, so File3 must be gone. This is the
        ' renumbering the test name refers to.
        Assert.Null(RegValue(sList, "File3"))
        ' Only the last backslash-separated segment of each stored path is compared, sorted, so
        ' the order in which the entries were renumbered is not fixed.
        Assert.Equal({"drawing1.xar", "drawing2.xar"}, {1, 2}.Select(Function(i) CStr(RegValue(sList, "File" & i)).Split("\"c).Last()).OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub RecentFileOpensInXaraOrInItsDefaultProgram()
        Dim oWindow = OpenWindow(Of Global.ZalraNor.RecentFiles)(SelectVersion("xtreme pro").RecentlyOpenedFilesToolStripMenuItem)
        ' With no row selected, a double-click opens nothing.
        Raise(oWindow.dgvRecentFiles, "OnDoubleClick", EventArgs.Empty)
        Dim oRow = oWindow.dgvRecentFiles.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "drawing1.xar")
        oWindow.dgvRecentFiles.ClearSelection()
        oRow.Selected = True
        ' Checked is set to False directly, and then the click handler is run. The assertion that
        ' follows shows that this click leaves StartWith True.
        oWindow.cbxOpenWith.Checked = False
        Raise(oWindow.cbxOpenWith, "OnClick", EventArgs.Empty)
        Assert.True(Global.ZalraNor.My.Settings.StartWith())
        Raise(oWindow.dgvRecentFiles, "OnDoubleClick", EventArgs.Empty)
        ' With StartWith on, the Xara program receives the file, and its log records the relative
        ' recent\drawing1.xar.
        Assert.True(WaitForLine(Path.Combine(Folder, "xara", "xtreme.log"), "recent\drawing1.xar"))
        ' A second click switches back, so the next double-click goes to the default program,
        ' which logs the full path under Folder.
        Raise(oWindow.cbxOpenWith, "OnClick", EventArgs.Empty)
        Raise(oWindow.dgvRecentFiles, "OnDoubleClick", EventArgs.Empty)
        Assert.True(WaitForLine(OpenerLog, Folder & "\recent\drawing1.xar"))
    End Sub

    Private Shared Function Descriptions(ByVal oGrid As DataGridView) As String()
        Return oGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Description").Value)).ToArray()
    End Function

    ''' <summary>The list is written in grid order (row N becomes gallery N), and the grid then shows the numbers written.</summary>
    Private Shared Sub AssertWrittenInOrder(ByVal oGrid As DataGridView, ByVal sKey As String, ByVal aOrder() As String)
        ' Gallery descriptions are numbered from 1, so aOrder(0) must be stored under "1".
        For i As Integer = 0 To aOrder.Length - 1
            Assert.Equal(aOrder(i), RegValue(sKey & "GalleryDescriptions", CStr(i + 1)))
        Next
        ' Column 0 holds the number each row was written under, and the Gallery value with that
        ' number must match the row's folder.
        For Each oRow As DataGridViewRow In oGrid.Rows
            Assert.Equal(oRow.Cells("FolderPath").Value, RegValue(sKey & "Gallery", CStr(oRow.Cells(0).Value)))
        Next
    End Sub

    ''' <summary>With Preview remembered, the window lists every gallery and previews the current one.</summary>
    <Fact>
    Public Sub DesignGalleryListsMovesWritesAndThenRenamesTheGalleries()
        ' Set before opening, so the preview is filled while the window loads.
        Global.ZalraNor.My.Settings.PreviewClipart = True
        Dim oWindow As Global.ZalraNor.DesignGallery = Nothing
        ' Files that another program holds open are still previewed.
        Dim aOther = Directory.GetFiles(Path.Combine(Folder, "clipart"), "*.xar", SearchOption.AllDirectories).Select(Function(s) File.Open(s, FileMode.Open, FileAccess.Read, FileShare.Read)).ToArray()
        ' The dialog answer is OK, and the assertion expects Answering to return 0 while the
        ' window opens.
        Assert.Equal(0, Answering(DialogResult.OK, Sub() oWindow = OpenWindow(Of Global.ZalraNor.DesignGallery)(SelectVersion("xtreme pro").DesignClipArtGalleryToolStripMenuItem)))
        Dim oGrid = oWindow.dgvDesignGallery
        Dim aBefore = Descriptions(oGrid)
        Assert.Equal({"Animals", "Buildings", "People"}, aBefore.OrderBy(Function(s) s).ToArray())
        ' The preview lists the files of the selected gallery, which are named after its
        ' lowercased description plus 1 or 2.
        Dim sCurrent As String = CStr(oGrid.SelectedRows(0).Cells("Description").Value).ToLower
        Assert.Equal({sCurrent & "1.xar", sCurrent & "2.xar"}, oWindow.lstvGallery.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray())
        Array.ForEach(aOther, Sub(s) s.Close())
        ' Each click moves the row that the last move highlighted.
        oGrid.CurrentCell = oGrid(0, 0)
        oWindow.btnMoveDown.PerformClick()
        oWindow.btnMoveDown.PerformClick()
        Assert.Equal({aBefore(1), aBefore(2), aBefore(0)}, Descriptions(oGrid))
        oWindow.btnMoveUp.PerformClick()
        Assert.Equal({aBefore(1), aBefore(0), aBefore(2)}, Descriptions(oGrid))
        oWindow.btnWrite.PerformClick()
        ' B, A, C is the order expected as galleries 1 to 3.
        AssertWrittenInOrder(oGrid, Pro & "\\Gallery\\Clipart", {aBefore(1), aBefore(0), aBefore(2)})

        Dim oAnimals = oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Description").Value) = "Animals")
        oGrid.CurrentCell = oAnimals.Cells("Description")
        oGrid.BeginEdit(True)
        oGrid.EditingControl.Text = "Beasts"
        ' The assertion expects Answering to return 1 for the rename, answered Yes, committed by
        ' EndEdit.
        Assert.Equal(1, Answering(DialogResult.Yes, Sub() oGrid.EndEdit()))
        ' Each entry pairs the third backslash-separated part of a Gallery value with its
        ' description, for example animals=Beasts, so the rename changes only the description and
        ' keeps the folder.
        Dim aWritten = {"1", "2", "3"}.Select(Function(n) CStr(RegValue(Pro & "\\Gallery\\ClipartGallery", n)).Split("\"c)(2) & "=" &
                                                       CStr(RegValue(Pro & "\\Gallery\\ClipartGalleryDescriptions", n))).OrderBy(Function(s) s).ToArray()
        Assert.Equal({"animals=Beasts", "buildings=Buildings", "people=People"}, aWritten)
        ' The rename is also written into the gallery folder's XaraInfo.txt, replacing the old
        ' name.
        Dim sInfo As String = File.ReadAllText(Path.Combine(Folder, "clipart", "animals", "XaraInfo", "XaraInfo.txt"))
        Assert.Contains("Beasts", sInfo)
        Assert.DoesNotContain("Animals", sInfo)
    End Sub

    <Fact>
    Public Sub FillsGalleryMovesARowToTheChosenRowAndWrites()
        Global.ZalraNor.My.Settings.PreviewFills = True
        Dim oWindow As Global.ZalraNor.FillsGallery = Nothing
        ' Opening the window and refreshing both happen inside one Answering call, which is
        ' expected to return 0.
        Assert.Equal(0, Answering(DialogResult.OK, Sub()
                                                       oWindow = OpenWindow(Of Global.ZalraNor.FillsGallery)(SelectVersion("xtreme pro").FillsGalleryToolStripMenuItem)
                                                       oWindow.btnRefresh.PerformClick()
                                                   End Sub))
        Dim oGrid = oWindow.dgvFillsGallery
        Dim aBefore = Descriptions(oGrid)
        Assert.Equal({"Stone", "Wood"}, aBefore.OrderBy(Function(s) s).ToArray())
        oGrid.CurrentCell = oGrid(0, 0)
        ' With no row number chosen, nothing moves.
        oWindow.btnDoIt.PerformClick()
        Assert.Equal(aBefore, Descriptions(oGrid))
        ' Row numbers count from 1, so "2" moves the current first row to second: Stone, Wood
        ' becomes Wood, Stone.
        oWindow.cboRows.Text = "2"
        oWindow.btnDoIt.PerformClick()
        Assert.Equal({aBefore(1), aBefore(0)}, Descriptions(oGrid))
        oWindow.btnWrite.PerformClick()
        AssertWrittenInOrder(oGrid, Pro & "\\Gallery\\Fills", {aBefore(1), aBefore(0)})
    End Sub

    <Fact>
    Public Sub AboutShowsAndLinksOpenInTheBrowser()
        Dim f = Main()
        f.Help_About.PerformClick()
        ' Help About switches the main window to the About tab instead of opening a separate form.
        Assert.Same(f.tabAbout, f.TabControl2.SelectedTab)
        Raise(f.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel2.Links(0)))
        Raise(f.PictureBox17, "OnClick", EventArgs.Empty)
        ' Each wait rereads the whole log, so the order in which the two links were opened is not
        ' checked.
        Assert.True(WaitForLine(OpenerLog, "http://www.xara.com"))
        Assert.True(WaitForLine(OpenerLog, "https://www.paypal.com/"))
    End Sub

    <Fact>
    Public Sub ExitStartsTheSelectedXaraWhenAsked()
        Dim f = SelectVersion("xtreme pro")
        f.cbLaunchSelected.Checked = True
        f.cmdExit.PerformClick()
        ' Exit hides the main window, and launching the selected Xara adds at least one line to
        ' its log.
        Assert.False(f.Visible)
        Assert.True(WaitForLine(Path.Combine(Folder, "xara", "xtreme.log"), vbLf))
    End Sub
End Class
