Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is the designer's container for non-visual components such as ToolTip1 and the dialogs;
    ''' disposing it disposes them.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pbArrow2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbArrow1 As System.Windows.Forms.PictureBox
    Friend WithEvents nupArrow3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupArrow4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupArrow2 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The order in which these fields are declared has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents nupArrow1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cbSmartQuotes As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cbBitmapFillBehaviour As System.Windows.Forms.CheckBox
    Friend WithEvents gbFTP As System.Windows.Forms.GroupBox
    Friend WithEvents cbColorLinePopUp As System.Windows.Forms.CheckBox
    Friend WithEvents FTPConnectionType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nFTPConnectTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nFTPConnectRetries As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nFTPSendTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nFTPDataSendTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nFTPPutFileAttempts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents nFTPDataReceiveTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents RecentlyOpenedFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignClipArtGalleryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FillsGalleryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbMultiLayerClipboard As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' This is Nothing until assigned. Concatenating it with &amp; treats Nothing as an empty
    ''' string, but calling .Length or other members on it throws.
    ''' </summary>
    Private sParagraph As String
    ''' <summary>
    ''' This starts as False.
    ''' </summary>
    Private k_Control_Active As Boolean
    ''' <summary>
    ''' This array is Nothing until it is assigned, so indexing it or reading Length before then
    ''' throws NullReferenceException. Because it is Public, code outside this assembly can replace
    ''' the array or change its elements.
    ''' </summary>
    Public XaraNames As String()
    ''' <summary>
    ''' This is Public and Nothing until set. Check it with String.IsNullOrEmpty before using it as
    ''' a key or path.
    ''' </summary>
    Public SelectedVersion As String
    Public VersionName As String
    ''' <summary>
    ''' This starts at 0 until assigned, so it cannot show whether an earlier value was ever stored.
    ''' </summary>
    Private OldIndex As Integer

    ''' <summary>
    ''' Fills the tree with one node per registered version and selects the first one, which loads
    ''' its settings into the controls. MyVersion's designer text must hold {0} and {1}
    ''' placeholders: with version 2.5, "Version {0}.{1}" becomes "Version 2.5". XaraNames is
    ''' replaced on every load, and a Nothing result from ReadXara would make the loop throw.
    ''' </summary>
    Private Sub ZalraNor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyVersion.Text = String.Format(MyVersion.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        XaraNames = RWRegistry.ReadXara()
        ' Each entry is "name;path": the node shows the name and keeps the registry path in its Tag.
        For Each sXara As String In XaraNames
            ' In Visual Basic, Nothing compares equal to "", so Nothing entries are skipped along
            ' with empty ones.
            If sXara <> "" Then
                ' Each kept entry must contain a ";", or aXara(1) throws IndexOutOfRangeException.
                ' Any fields after the second are ignored: "A;B;C" gives the node text A and the
                ' Tag B.
                Dim aXara() As String = Split(sXara, ";")
                ' Nodes.Add returns the new TreeNode, so its Tag is set in the same statement.
                TreeView1.Nodes.Add(aXara(0)).Tag = aXara(1)
            End If
        Next
        ' Selecting a node raises AfterSelect, which fills every control. With no versions,
        ' SelectedNode stays Nothing. The arrow handlers check for that, but the other writing
        ' handlers read SelectedNode.Tag directly.
        If TreeView1.Nodes.Count > 0 Then
            TreeView1.SelectedNode = TreeView1.Nodes(0)
        End If
        ' This runs only on the Unix platform. On Windows the spin boxes already receive these
        ' events themselves.
        If Environment.OSVersion.Platform = PlatformID.Unix Then HandOnSpinBoxEvents(Me)
    End Sub

    ''' <summary>
    ''' Mono raises a spin box's KeyUp and Click only on its inner text box and up/down buttons;
    ''' Windows hands them on to the spin box, where its handlers wait. This hands them on.
    ''' </summary>
    Private Sub HandOnSpinBoxEvents(ByVal oParent As Control)
        ' OnKeyUp is Protected, so one control cannot call it on another directly. Reflection
        ' fetches it once here, and it is reused for every spin box found in the recursion.
        Dim oOnKeyUp = GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each oControl As Control In oParent.Controls
            If TypeOf oControl Is NumericUpDown Then
                ' This local copy is what the two lambdas capture, so each inner control forwards
                ' to its own spin box.
                Dim oSpinBox As Control = oControl
                For Each oInner As Control In oSpinBox.Controls
                    ' Invoking the spin box's OnKeyUp raises its KeyUp event, which is what the
                    ' nXxx_KeyUp handlers below listen for.
                    AddHandler oInner.KeyUp, Sub(s As Object, e As KeyEventArgs) oOnKeyUp.Invoke(oSpinBox, New Object() {e})
                    ' InvokeOnClick raises the Click event on the target control (the spin box)
                    ' with the given arguments.
                    AddHandler oInner.Click, Sub(s As Object, e As EventArgs) InvokeOnClick(oSpinBox, e)
                Next
            Else
                ' Containers such as group boxes are searched recursively. A NumericUpDown's own
                ' children are only wired up, never searched further.
                HandOnSpinBoxEvents(oControl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' SelectedVersion must be set first, because the two labels and ShowSettings all read it. The
    ''' Tag is an Object and is converted implicitly to String.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        SelectedVersion = e.Node.Tag
        VersionName = e.Node.Text
        lblVersion.Text = RWRegistry.GetVersion(SelectedVersion)
        lblIniVersion.Text = RWRegistry.GetIniVersion(SelectedVersion)
        ShowSettings(SelectedVersion)
    End Sub

    ''' <summary>
    ''' Shows the version's stored value in every control. A control whose value the version does
    ''' not store (the getter returns -1) is disabled and keeps what it showed.
    ''' </summary>
    Private Sub ShowSettings(ByVal Path As String)
        ' Setting Checked from code does not raise Click, so showing a check box does not write it
        ' back to the registry.
        ShowCheckBox(cbAllPagesTheSame, RWRegistry.GetAllPagesTheSame(Path))
        ShowCheckBox(cbHarderToDock, RWRegistry.GetHarderToDock(Path))
        ShowCheckBox(cbHighQualityAA, RWRegistry.GetHQAA(Path))
        ShowCheckBox(cbLoadCurrentAttributes, RWRegistry.GetLoadCurrentAttributes(Path))
        ShowCheckBox(cbMakeBak, RWRegistry.GetMakeBak(Path))
        ShowCheckBox(cbPressureMode, RWRegistry.GetPressureMode(Path))
        ShowCheckBox(cbCreateCurve, RWRegistry.GetCreateCurved(Path))
        ShowCheckBox(cbCreateCusp, RWRegistry.GetCreateCusp(Path))
        ShowCheckBox(cbTransparencyBecomesCurrent, RWRegistry.GetTransparencyBecomesCurrent(Path))
        ShowCheckBox(cbZoomToFit, RWRegistry.GetZoomToFitOnImport(Path))
        ShowCheckBox(cbMouseWheelZoom, RWRegistry.GetMouseWheelZoom(Path))
        ShowCheckBox(cbMultiLayerClipboard, RWRegistry.GetMultiLayerClipboard(Path))
        ShowCheckBox(cbColorLinePopUp, RWRegistry.GetColorLinePopup(Path))
        ' Stored inverted: 0 means the box is checked.
        Dim aFill() As Integer = RWRegistry.GetBitmapFillBehaviour(Path)
        ' For example, a stored 0 becomes 1 and checks the box, and a stored 1 becomes 0 and
        ' clears it. A stored -1 passes through unchanged and disables the box.
        ShowCheckBox(cbBitmapFillBehaviour, If(aFill(0) = -1, -1, 1 - aFill(0)))

        ' The array holds red, green and blue in that order, and -1 in the first slot means the
        ' version lacks the colour. Color.FromArgb throws if any part is outside 0 to 255.
        Dim aGuides() As Integer = RWRegistry.GetGuidesLayerColor(Path)
        btnColour.Enabled = aGuides(0) <> -1
        If aGuides(0) <> -1 Then btnColour.BackColor = Color.FromArgb(aGuides(0), aGuides(1), aGuides(2))
        ' FromWin32 takes red from the lowest byte, so a stored 255 shows as pure red.
        ' btnMaskColor_Click writes the colour back in the same form.
        Dim iColour As Integer = RWRegistry.GetMaskColor(Path)
        btnMaskColor.Enabled = iColour <> -1
        If iColour <> -1 Then btnMaskColor.BackColor = ColorTranslator.FromWin32(iColour)
        ShowColour(btnDeactivationColor, RWRegistry.GetDeactivationColor(Path))
        ShowColour(btnSelectionColor, RWRegistry.GetSelectionColor(Path))
        ShowColour(btnStripeColor, RWRegistry.GetStripeColor(Path))
        Dim iMaskTrans As Integer = RWRegistry.GetMaskTransparency(Path)
        ' The stored 0 to 255 is shown as a percentage. For 128, 128 * 100 / 255 = 50.2, which
        ' CInt rounds to 50, and 255 shows as 100. The spin box is passed as both holder and box,
        ' so only it is disabled when the value is absent.
        ShowNumber(nMaskTrans, nMaskTrans, If(iMaskTrans = -1, -1, CInt(iMaskTrans * 100 / 255)))

        ShowBlobs(gbSelectionBlobs, nSelectedBlobs, RWRegistry.GetSelectedBlobSize(Path), nUnselectedBlobs, RWRegistry.GetUnSelectedBlobSize(Path))
        ShowBlobs(gbMSSelectedBlobs, nMSselectedBlobs, RWRegistry.GetMSSelectedBlobSize(Path), nMSunselectedBlobs, RWRegistry.GetMSUnSelectedBlobSize(Path))
        ShowNumber(gbFillBlobHitDetect, nFillBlobHitDetect, RWRegistry.GetFillBlobHitDetect(Path))
        ShowNumber(gbFreehandEndHitDetect, nFreehandEndHitDetect, RWRegistry.GetFreehandEndHitDetect(Path))
        ShowCheckBox(cbAutoDeselectFreehand, RWRegistry.GetAutoDeselectFreehand(Path))
        ShowNumber(nAutoJoinDelay, nAutoJoinDelay, RWRegistry.GetAutoJoinDelay(Path))
        ShowCheckBox(cbFreehandPtrCrosshair, RWRegistry.GetFreehandPtrCrosshair(Path))

        ShowCheckBox(cbListFullNames, RWRegistry.GetFontListFullNames(Path))
        ShowCheckBox(cbListInFonts, RWRegistry.GetFontListInFonts(Path))
        ShowCheckBox(cbListSubMenus, RWRegistry.GetFontListSubMenus(Path))
        ShowCheckBox(cbListTopSection, RWRegistry.GetFontListTopSection(Path))
        ShowCheckBox(cbListTypeIcon, RWRegistry.GetFontListTypeIcons(Path))
        ShowCheckBox(cbInstantPreview, RWRegistry.GetInstantPreview(Path))
        ShowCheckBox(cbLivePreview, RWRegistry.GetLivePreview(Path))
        ShowCheckBox(cbSmartQuotes, RWRegistry.GetUseSmartQuotes(Path))

        ' The DPI is shown as the combo box's text rather than through its selected index.
        Dim iDPI As Integer = RWRegistry.GetCreateBitmapDPI(Path)
        cbCreateBitmapDPI.Enabled = iDPI <> -1
        If iDPI <> -1 Then cbCreateBitmapDPI.Text = CStr(iDPI)
        ShowNumber(nExportJPEGCompression, nExportJPEGCompression, RWRegistry.GetExportJPEGCompression(Path))
        CheckImportResize(Path)

        ' Setting a spin box's Value raises ValueChanged. If the value differs, the arrow handlers
        ' therefore write the loaded scale straight back to the same version and repaint the
        ' preview.
        ShowNumber(pbArrow1, nupArrow1, RWRegistry.GetArrowScale1(Path))
        ShowNumber(pbArrow2, nupArrow2, RWRegistry.GetArrowScale2(Path))
        ShowNumber(pbArrow3, nupArrow3, RWRegistry.GetArrowScale3(Path))
        ShowNumber(pbArrow4, nupArrow4, RWRegistry.GetArrowScale4(Path))
        ' The spin boxes are separate from the preview pictures, so each one copies the Enabled
        ' state that ShowNumber just gave its preview.
        nupArrow1.Enabled = pbArrow1.Enabled
        nupArrow2.Enabled = pbArrow2.Enabled
        nupArrow3.Enabled = pbArrow3.Enabled
        nupArrow4.Enabled = pbArrow4.Enabled

        CheckFTP(Path)
    End Sub

    ''' <summary>
    ''' Any value other than 1 and -1, such as 2, enables the box and leaves it cleared.
    ''' </summary>
    Private Sub ShowCheckBox(ByVal cbBox As CheckBox, ByVal iValue As Integer)
        cbBox.Enabled = iValue <> -1
        If iValue <> -1 Then cbBox.Checked = (iValue = 1)
    End Sub

    ''' <summary>Shows a number; oHolder, the box or the group that holds it, is disabled when it is absent.</summary>
    Private Sub ShowNumber(ByVal oHolder As Control, ByVal nBox As NumericUpDown, ByVal iValue As Integer)
        ' Assigning Value throws ArgumentOutOfRangeException when the number lies outside the
        ' box's Minimum to Maximum range.
        oHolder.Enabled = iValue <> -1
        If iValue <> -1 Then nBox.Value = iValue
    End Sub

    ''' <summary>The blob sizes are stored as text; "-1" or no text means the version lacks them.</summary>
    Private Sub ShowBlobs(ByVal gbBlobs As GroupBox, ByVal nSelected As NumericUpDown, ByVal sSelected As String, ByVal nUnselected As NumericUpDown, ByVal sUnselected As String)
        ' A Nothing string also equals "" here, so a missing value disables the group. Only the
        ' selected size is tested against "-1". CInt throws InvalidCastException on text that is
        ' not a number.
        gbBlobs.Enabled = sSelected <> "-1" And sSelected <> "" And sUnselected <> ""
        If gbBlobs.Enabled Then
            nSelected.Value = CInt(sSelected)
            nUnselected.Value = CInt(sUnselected)
        End If
    End Sub

    ''' <summary>Shows a stored colour the way the reset handlers turn one into a colour.</summary>
    Private Sub ShowColour(ByVal btnColor As Button, ByVal iValue As Integer)
        btnColor.Enabled = iValue <> -1
        If iValue <> -1 Then
            ' The number is passed as decimal text, which the converter reads as a packed ARGB
            ' integer, so blue comes from the lowest byte. For example, 16711680 gives red 255.
            ' Alpha is forced to 255 because the high byte of such values is usually 0, which
            ' would make the colour fully transparent.
            Dim TranslatedColor As Color = ColorTranslator.FromHtml(CStr(iValue))
            btnColor.BackColor = Color.FromArgb(255, TranslatedColor.R, TranslatedColor.G, TranslatedColor.B)
        End If
    End Sub

#Region "Writing the settings"

    ' Each check box stores 1 when checked and 0 when cleared.
    Private Sub cbAllPagesTheSame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAllPagesTheSame.Click
        ' Click is raised after a user click has toggled the box, so Checked already holds the new
        ' state. SelectedNode.Tag, the version's path, is passed on as an Object.
        RWRegistry.SetAllPagesTheSame(Me.TreeView1.SelectedNode.Tag, If(cbAllPagesTheSame.Checked, 1, 0))
    End Sub
    Private Sub cbHarderToDock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHarderToDock.Click
        RWRegistry.SetHarderToDock(Me.TreeView1.SelectedNode.Tag, If(cbHarderToDock.Checked, 1, 0))
    End Sub
    Private Sub cbHighQualityAA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHighQualityAA.Click
        RWRegistry.SetHQAA(Me.TreeView1.SelectedNode.Tag, If(cbHighQualityAA.Checked, 1, 0))
    End Sub
    Private Sub cbLoadCurrentAttributes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLoadCurrentAttributes.Click
        RWRegistry.SetLoadCurrentAttributes(Me.TreeView1.SelectedNode.Tag, If(cbLoadCurrentAttributes.Checked, 1, 0))
    End Sub
    Private Sub cbMakeBak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMakeBak.Click
        RWRegistry.SetMakeBak(Me.TreeView1.SelectedNode.Tag, If(cbMakeBak.Checked, 1, 0))
    End Sub
    Private Sub cbPressureMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPressureMode.Click
        RWRegistry.SetPressureMode(Me.TreeView1.SelectedNode.Tag, If(cbPressureMode.Checked, 1, 0))
    End Sub
    Private Sub cbCreateCurve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCreateCurve.Click
        ' The control is named for Curve, but it writes the same CreateCurved value that
        ' GetCreateCurved shows in ShowSettings.
        RWRegistry.SetCreateCurved(Me.TreeView1.SelectedNode.Tag, If(cbCreateCurve.Checked, 1, 0))
    End Sub
    Private Sub cbCreateCusp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCreateCusp.Click
        RWRegistry.SetCreateCusp(Me.TreeView1.SelectedNode.Tag, If(cbCreateCusp.Checked, 1, 0))
    End Sub
    Private Sub cbTransparencyBecomesCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTransparencyBecomesCurrent.Click
        RWRegistry.SetTransparencyBecomesCurrent(Me.TreeView1.SelectedNode.Tag, If(cbTransparencyBecomesCurrent.Checked, 1, 0))
    End Sub
    Private Sub cbZoomToFit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZoomToFit.Click
        ' This writes the value that GetZoomToFitOnImport reads back.
        RWRegistry.SetZoomToFitOnImport(Me.TreeView1.SelectedNode.Tag, If(cbZoomToFit.Checked, 1, 0))
    End Sub
    Private Sub cbListFullNames_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbListFullNames.Click
        RWRegistry.SetFontListFullNames(Me.TreeView1.SelectedNode.Tag, If(cbListFullNames.Checked, 1, 0))
    End Sub
    Private Sub cbListInFonts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbListInFonts.Click
        RWRegistry.SetFontListInFonts(Me.TreeView1.SelectedNode.Tag, If(cbListInFonts.Checked, 1, 0))
    End Sub
    Private Sub cbListSubMenus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbListSubMenus.Click
        RWRegistry.SetFontListSubMenus(Me.TreeView1.SelectedNode.Tag, If(cbListSubMenus.Checked, 1, 0))
    End Sub
    Private Sub cbListTopSection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbListTopSection.Click
        RWRegistry.SetFontListTopSection(Me.TreeView1.SelectedNode.Tag, If(cbListTopSection.Checked, 1, 0))
    End Sub
    Private Sub cbListTypeIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbListTypeIcon.Click
        RWRegistry.SetFontListTypeIcons(Me.TreeView1.SelectedNode.Tag, If(cbListTypeIcon.Checked, 1, 0))
    End Sub
    Private Sub cbLivePreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLivePreview.Click
        RWRegistry.SetLivePreview(Me.TreeView1.SelectedNode.Tag, If(cbLivePreview.Checked, 1, 0))
    End Sub
    Private Sub cbInstantPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInstantPreview.Click
        RWRegistry.SetInstantPreview(Me.TreeView1.SelectedNode.Tag, If(cbInstantPreview.Checked, 1, 0))
    End Sub

    ' Each number is stored when Enter is pressed, as nFillBlobHitDetect stores its value.
    Private Sub nSelectedBlobs_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nSelectedBlobs.KeyUp
        ' The helper runs first so that k_Control_Active reflects this key event before the test.
        ' The value is stored on Enter's release, and only while that flag is False.
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            ' Value is a Decimal and is converted implicitly when passed to the setter.
            RWRegistry.SetSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, nSelectedBlobs.Value)
        End If
    End Sub
    Private Sub nUnselectedBlobs_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nUnselectedBlobs.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            RWRegistry.SetUnSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, nUnselectedBlobs.Value)
        End If
    End Sub
    Private Sub nMSselectedBlobs_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nMSselectedBlobs.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            RWRegistry.SetMSSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, nMSselectedBlobs.Value)
        End If
    End Sub
    Private Sub nMSunselectedBlobs_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nMSunselectedBlobs.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            RWRegistry.SetMSUnSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, nMSunselectedBlobs.Value)
        End If
    End Sub

    ' A scale is stored whenever it changes, so the preview's right-click reset stores its default too.
    Private Sub nupArrow1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupArrow1.ValueChanged
        ' ValueChanged can fire while the designer sets initial values, before Load has selected
        ' any node. The check keeps those early changes from being written anywhere.
        If Me.TreeView1.SelectedNode IsNot Nothing Then
            RWRegistry.SetArrowScale1(Me.TreeView1.SelectedNode.Tag, nupArrow1.Value)
        End If
        ' The preview is repainted even when nothing was stored.
        pbArrow1.Invalidate()
    End Sub
    Private Sub nupArrow2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupArrow2.ValueChanged
        If Me.TreeView1.SelectedNode IsNot Nothing Then
            RWRegistry.SetArrowScale2(Me.TreeView1.SelectedNode.Tag, nupArrow2.Value)
        End If
        pbArrow2.Invalidate()
    End Sub
    Private Sub nupArrow3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupArrow3.ValueChanged
        If Me.TreeView1.SelectedNode IsNot Nothing Then
            RWRegistry.SetArrowScale3(Me.TreeView1.SelectedNode.Tag, nupArrow3.Value)
        End If
        pbArrow3.Invalidate()
    End Sub
    Private Sub nupArrow4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupArrow4.ValueChanged
        If Me.TreeView1.SelectedNode IsNot Nothing Then
            RWRegistry.SetArrowScale4(Me.TreeView1.SelectedNode.Tag, nupArrow4.Value)
        End If
        pbArrow4.Invalidate()
    End Sub

    Private Sub cbCreateBitmapDPI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCreateBitmapDPI.SelectedIndexChanged
        Dim TmpTag As String
        ' The node's path is held in TmpTag across the registry call and then assigned back to the
        ' node.
        TmpTag = TreeView1.SelectedNode.Tag
        ' CInt throws InvalidCastException if the combo box text is not a number.
        Call RWRegistry.SetCreateBitmapDPI(TmpTag, CInt(Me.cbCreateBitmapDPI.Text))
        TreeView1.SelectedNode.Tag = TmpTag
    End Sub

    Private Sub btnColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColour.Click
        ' The dialog opens at the button's current colour. Cancelling leaves both the button and
        ' the stored value unchanged.
        ColourDialog.FullOpen = True
        ColourDialog.Color = btnColour.BackColor
        If ColourDialog.ShowDialog() = DialogResult.OK Then
            btnColour.BackColor = ColourDialog.Color
            ' Only red, green and blue are stored, in the same three-element form that
            ' GetGuidesLayerColor returns; alpha is dropped.
            RWRegistry.SetGuidesLayerColor(TreeView1.SelectedNode.Tag, New Integer() {btnColour.BackColor.R, btnColour.BackColor.G, btnColour.BackColor.B})
        End If
    End Sub

    ' The mask colour is stored as a Win32 colour, the way cmdReset_Click shows it.
    Private Sub btnMaskColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaskColor.Click
        ColourDialog.FullOpen = True
        ColourDialog.Color = btnMaskColor.BackColor
        If ColourDialog.ShowDialog() = DialogResult.OK Then
            btnMaskColor.BackColor = ColourDialog.Color
            ' ToWin32 puts red in the lowest byte, so pure red stores as 255 and pure blue as
            ' 16711680. This matches the FromWin32 call in ShowSettings.
            RWRegistry.SetMaskColor(TreeView1.SelectedNode.Tag, ColorTranslator.ToWin32(btnMaskColor.BackColor))
        End If
    End Sub

#End Region

End Class
