''' <summary>
''' Checks what the form's Load does with the registry. StartTests seeds two versions and expects
''' exactly two tree nodes, each tagged with its key path. The Shared and WebDesigner keys are not
''' listed. Node order is not fixed, so the names are sorted before comparing, and the version
''' labels are checked against whichever node comes first. NoXaraTests seeds nothing.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub LoadListsTheVersionsAndSelectsTheFirst()
        Dim oMain = Main()
        Dim aNames = oMain.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & "=" & CStr(n.Tag)).ToArray()
        Assert.Equal({"xarax=Software\\Xara\\xarax", "xtreme pro=Software\\Xara\\xtreme\\pro"}, aNames.OrderBy(Function(s) s).ToArray())
        Assert.Same(oMain.TreeView1.Nodes(0), oMain.TreeView1.SelectedNode)
        Assert.Equal(oMain.TreeView1.Nodes(0).Text, oMain.VersionName)
        Dim bPro As Boolean = oMain.VersionName = "xtreme pro"
        Assert.Equal(If(bPro, "4.0.1", "1.0a"), oMain.lblVersion.Text)
        Assert.Equal(If(bPro, "12", "7"), oMain.lblIniVersion.Text)
        Assert.Equal("1.04", oMain.MyVersion.Text)
    End Sub
End Class

''' <summary>Run on its own, with a HOME whose registry has no Xara key (test.sh).</summary>
Public Class NoXaraTests
    Inherits FormTest

    ''' <summary>
    ''' Left empty so that no Xara key exists when the form loads.
    ''' </summary>
    Protected Overrides Sub SeedData()
    End Sub

    <Fact>
    Public Sub WithoutXaraTheMessageShowsAndTheWindowCloses()
        ' Main() itself shows and loads the form, so its one message box is answered inside
        ' Answering.
        Dim iShown As Integer = Answering(DialogResult.OK, Sub() Main())
        Assert.Equal(1, iShown)
        Assert.Empty(Main().TreeView1.Nodes)
        Assert.False(Main().Visible)
    End Sub
End Class
