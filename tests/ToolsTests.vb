''' <summary>The Tools windows, About and its links, and launching Xara on exit.</summary>
Public Class ToolsTests
    Inherits FormTest

    Private Function OpenWindow(Of T As Form)(ByVal oItem As ToolStripItem) As T
        oItem.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Private Shared Function WaitForLine(ByVal sLog As String, ByVal sText As String) As Boolean
        For i As Integer = 1 To 40
            If File.Exists(sLog) AndAlso File.ReadAllText(sLog).Contains(sText) Then Return True
            Threading.Thread.Sleep(250)
        Next
        Return False
    End Function

    Private ReadOnly Property OpenerLog As String
        Get
            Return Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log")
        End Get
    End Property

    <Fact>
    Public Sub RecentFilesListsTheFilesAndRenumbersWhatIsLeft()
        Dim oWindow = OpenWindow(Of Global.ZalraNor.RecentFiles)(SelectVersion("xtreme pro").RecentlyOpenedFilesToolStripMenuItem)
        Dim oGrid = oWindow.dgvRecentFiles
        Dim aNames = oGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FileName").Value)).ToArray()
        Assert.Equal({"drawing1.xar", "drawing2.xar", "gone.xar", "photo.png"}, aNames.OrderBy(Function(s) s).ToArray())
        Dim oGone = oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "gone.xar")
        Assert.Equal(Color.Red, oGone.DefaultCellStyle.ForeColor)
        Dim oDrawing = oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "drawing1.xar")
        Assert.True(CInt(oDrawing.Cells("FileSize").Value) > 0)
        Assert.IsAssignableFrom(Of Image)(oDrawing.Cells("Thumbnail").Value)

        oGrid.ClearSelection()
        oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "photo.png").Selected = True
        oWindow.btnRemove.PerformClick()
        Dim sList As String = Pro & "\\Options\\Recent File List"
        Assert.Equal(3, oGrid.RowCount)
        Assert.Null(RegValue(sList, "File4"))
        Assert.Equal({"drawing1.xar", "drawing2.xar", "FILE NOT FOUND"},
                     {1, 2, 3}.Select(Function(i) CStr(RegValue(sList, "File" & i)).Split("\"c).Last()).OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub RecentFileOpensInXaraOrInItsDefaultProgram()
        Dim oWindow = OpenWindow(Of Global.ZalraNor.RecentFiles)(SelectVersion("xtreme pro").RecentlyOpenedFilesToolStripMenuItem)
        Dim oRow = oWindow.dgvRecentFiles.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = "drawing1.xar")
        oWindow.dgvRecentFiles.ClearSelection()
        oRow.Selected = True
        oWindow.cbxOpenWith.Checked = False
        Raise(oWindow.cbxOpenWith, "OnClick", EventArgs.Empty)
        Assert.True(Global.ZalraNor.My.Settings.StartWith())
        Raise(oWindow.dgvRecentFiles, "OnDoubleClick", EventArgs.Empty)
        Assert.True(WaitForLine(Path.Combine(Folder, "xara", "xtreme.log"), "recent\drawing1.xar"))
        Raise(oWindow.cbxOpenWith, "OnClick", EventArgs.Empty)
        Raise(oWindow.dgvRecentFiles, "OnDoubleClick", EventArgs.Empty)
        Assert.True(WaitForLine(OpenerLog, Folder & "\recent\drawing1.xar"))
    End Sub

    Private Shared Function Descriptions(ByVal oGrid As DataGridView) As String()
        Return oGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Description").Value)).ToArray()
    End Function

    ''' <summary>The list is written in grid order: row N becomes gallery N.</summary>
    Private Shared Sub AssertWrittenInGridOrder(ByVal oGrid As DataGridView, ByVal sKey As String)
        For i As Integer = 0 To oGrid.RowCount - 1
            Assert.Equal(oGrid.Rows(i).Cells("Description").Value, RegValue(sKey & "GalleryDescriptions", CStr(i + 1)))
            Assert.Equal(oGrid.Rows(i).Cells("FolderPath").Value, RegValue(sKey & "Gallery", CStr(i + 1)))
        Next
    End Sub

    <Fact>
    Public Sub DesignGalleryListsMovesAndWritesTheGalleries()
        Dim oWindow = OpenWindow(Of Global.ZalraNor.DesignGallery)(SelectVersion("xtreme pro").DesignClipArtGalleryToolStripMenuItem)
        Dim oGrid = oWindow.dgvDesignGallery
        Dim aBefore = Descriptions(oGrid)
        Assert.Equal({"Animals", "Buildings", "People"}, aBefore.OrderBy(Function(s) s).ToArray())
        oWindow.cbxShowThumbs.Checked = True
        oGrid.CurrentCell = oGrid(0, 0)
        Dim sFirst As String = aBefore(0).ToLower
        Assert.Equal({sFirst & "1.xar", sFirst & "2.xar"}, oWindow.lstvGallery.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray())
        oWindow.btnMoveDown.PerformClick()
        Assert.Equal({aBefore(1), aBefore(0), aBefore(2)}, Descriptions(oGrid))
        oWindow.btnWrite.PerformClick()
        AssertWrittenInGridOrder(oGrid, Pro & "\\Gallery\\Clipart")
    End Sub

    <Fact>
    Public Sub FillsGalleryMovesARowToTheChosenRowAndWrites()
        Dim oWindow = OpenWindow(Of Global.ZalraNor.FillsGallery)(SelectVersion("xtreme pro").FillsGalleryToolStripMenuItem)
        Dim oGrid = oWindow.dgvFillsGallery
        Dim aBefore = Descriptions(oGrid)
        Assert.Equal({"Stone", "Wood"}, aBefore.OrderBy(Function(s) s).ToArray())
        oGrid.CurrentCell = oGrid(0, 0)
        oWindow.cboRows.Text = "2"
        oWindow.btnDoIt.PerformClick()
        Assert.Equal({aBefore(1), aBefore(0)}, Descriptions(oGrid))
        oWindow.btnWrite.PerformClick()
        AssertWrittenInGridOrder(oGrid, Pro & "\\Gallery\\Fills")
    End Sub

    <Fact>
    Public Sub RenamingAGalleryRenamesItInTheRegistryAndItsXaraInfoFile()
        Dim oWindow = OpenWindow(Of Global.ZalraNor.FillsGallery)(SelectVersion("xtreme pro").FillsGalleryToolStripMenuItem)
        Dim oGrid = oWindow.dgvFillsGallery
        Dim oStone = oGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Description").Value) = "Stone")
        oGrid.CurrentCell = oStone.Cells("Description")
        oGrid.BeginEdit(True)
        oGrid.EditingControl.Text = "Marble"
        Assert.Equal(1, Answering(DialogResult.Yes, Sub() oGrid.EndEdit()))
        Assert.Equal("Marble", RegValue(Pro & "\\Gallery\\FillsGalleryDescriptions", CStr(oStone.Cells(0).Value)))
        Dim sInfo As String = File.ReadAllText(Path.Combine(Folder, "fills", "stone", "XaraInfo", "XaraInfo.txt"))
        Assert.Contains("Marble", sInfo)
        Assert.DoesNotContain("Stone", sInfo)
    End Sub

    <Fact>
    Public Sub AboutShowsAndLinksOpenInTheBrowser()
        Dim f = Main()
        f.Help_About.PerformClick()
        Assert.Same(f.tabAbout, f.TabControl2.SelectedTab)
        Raise(f.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel2.Links(0)))
        Raise(f.PictureBox17, "OnClick", EventArgs.Empty)
        Assert.True(WaitForLine(OpenerLog, "http://www.xara.com"))
        Assert.True(WaitForLine(OpenerLog, "https://www.paypal.com/"))
    End Sub

    <Fact>
    Public Sub ExitStartsTheSelectedXaraWhenAsked()
        Dim f = SelectVersion("xtreme pro")
        f.cbLaunchSelected.Checked = True
        f.cmdExit.PerformClick()
        Assert.False(f.Visible)
        Assert.True(WaitForLine(Path.Combine(Folder, "xara", "xtreme.log"), vbLf))
    End Sub
End Class
