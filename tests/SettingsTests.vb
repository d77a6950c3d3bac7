''' <summary>Selecting a version shows its settings; each tab's controls write them back.</summary>
Public Class SettingsTests
    Inherits FormTest

    Private Const ProOptions As String = Pro & "\\Options\\"

    <Fact>
    Public Sub SelectingAVersionShowsItsValuesAndDisablesWhatItLacks()
        ' The full version was seeded with a=1, b=0: MakeBakFiles 1, AllPagesTheSame 0, guide
        ' layer 0/128/255, Transparency "51" showing as 20, blob sizes 5, 4, 6, 5, 6 and 9, and
        ' arrow scales 4, 9, 14 and 20.
        Dim f = SelectVersion("xtreme pro")
        Assert.Equal({True, False, True, True}, {f.cbMakeBak.Checked, f.cbAllPagesTheSame.Checked, f.cbBitmapFillBehaviour.Checked, f.cbMultiLayerClipboard.Checked})
        Assert.Equal(Color.FromArgb(0, 128, 255).ToArgb(), f.btnColour.BackColor.ToArgb())
        Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), f.btnMaskColor.BackColor.ToArgb())
        Assert.Equal(Color.FromArgb(51, 51, 51).ToArgb(), f.btnDeactivationColor.BackColor.ToArgb())
        Assert.Equal({20D, 5D, 4D, 6D, 5D, 6D, 9D, 250D}, {f.nMaskTrans.Value, f.nSelectedBlobs.Value, f.nUnselectedBlobs.Value, f.nMSselectedBlobs.Value,
                                                          f.nMSunselectedBlobs.Value, f.nFillBlobHitDetect.Value, f.nFreehandEndHitDetect.Value, f.nAutoJoinDelay.Value})
        Assert.Equal({True, True, False}, {f.cbListFullNames.Checked, f.cbInstantPreview.Checked, f.cbLivePreview.Checked})
        Assert.Equal({"150", "800"}, {f.cbCreateBitmapDPI.Text, f.cboMaxImportPixelSize.Text})
        Assert.Equal({80D, 4D, 9D, 14D, 20D, 3D}, {f.nExportJPEGCompression.Value, f.nupArrow1.Value, f.nupArrow2.Value, f.nupArrow3.Value, f.nupArrow4.Value, f.nFTPConnectTimeout.Value})

        ' SelectVersion returns the same default form, so f now shows xarax, seeded with a=0, b=1:
        ' Selected Blobs "4", arrows "3" and "8", and DPI "72".
        f = SelectVersion("xarax")
        Assert.Equal({False, False, False, True}, {f.cbMakeBak.Checked, f.cbBitmapFillBehaviour.Checked, f.cbListFullNames.Checked, f.cbAllPagesTheSame.Checked})
        Assert.Equal({4D, 3D, 8D}, {f.nSelectedBlobs.Value, f.nupArrow1.Value, f.nupArrow2.Value})
        Assert.Equal("72", f.cbCreateBitmapDPI.Text)
        ' Each of these controls reads a section or value that only the full version was given, so
        ' for xarax it must be disabled; the control's name labels any failure.
        For Each oLacking As Control In {f.btnMaskColor, f.btnStripeColor, f.nMaskTrans, f.cbMouseWheelZoom, f.nMSselectedBlobs, f.nAutoJoinDelay,
                                         f.cbLivePreview, f.nExportJPEGCompression, f.cboMaxImportPixelSize, f.nupArrow4, f.nFTPConnectTimeout}
            Assert.False(oLacking.Enabled, oLacking.Name)
        Next
        ' Controls whose values xarax does store stay enabled.
        Assert.True(f.cbMakeBak.Enabled And f.nSelectedBlobs.Enabled And f.nupArrow3.Enabled And f.cbListFullNames.Enabled)
    End Sub

    <Fact>
    Public Sub GeneralCheckBoxesWriteTheirSetting()
        Dim f = SelectVersion("xtreme pro")
        ' Raising OnClick toggles each box, so the stored integers go from 1 to 0, 1 to 0 and 0 to
        ' 1.
        Raise(f.cbMakeBak, "OnClick", EventArgs.Empty)
        Raise(f.cbMultiLayerClipboard, "OnClick", EventArgs.Empty)
        Raise(f.cbAllPagesTheSame, "OnClick", EventArgs.Empty)
        Assert.Equal({0, 0, 1}, {RegValue(ProOptions & "Filters", "MakeBakFiles"), RegValue(ProOptions & "Clipboard", "MultiLayerClipboard"), RegValue(ProOptions & "Preferences", "AllPagesTheSame")})
        ' xarax has no Clipboard section, so its box is disabled.
        Assert.False(SelectVersion("xarax").cbMultiLayerClipboard.Enabled)
    End Sub

    ''' <summary>
    ''' Returns the spin box's inner text box, which receives typing and KeyUp under Mono.
    ''' </summary>
    Private Shared Function TextBoxOf(ByVal oSpinBox As NumericUpDown) As Control
        Return oSpinBox.Controls.OfType(Of TextBox)().Single()
    End Function

    ''' <summary>Mono raises a spin box's KeyUp and Click only on its inner text box and buttons, and KeyDown on the box.</summary>
    <Fact>
    Public Sub SpinBoxesStoreWhatIsTypedOnEnterAndWhatIsSpunOnClick()
        Dim f = SelectVersion("xtreme pro")
        ' Typing goes into the inner box, and Enter on KeyUp stores the text as a string.
        TextBoxOf(f.nSelectedBlobs).Text = "7"
        Raise(TextBoxOf(f.nSelectedBlobs), "OnKeyUp", EnterKey)
        Assert.Equal("7", RegValue(ProOptions & "Selection Blob Sizes", "Selected Blobs"))
        ' Value is set first. Then the spin box's one child that is not the text box is clicked,
        ' which stores the current value "7".
        f.nFTPConnectRetries.Value = 7
        Raise(f.nFTPConnectRetries.Controls.Cast(Of Control).Single(Function(c) Not TypeOf c Is TextBox), "OnClick", EventArgs.Empty)
        Assert.Equal("7", RegValue(ProOptions & "Publish", "FTPConnectRetries"))
        ' Ctrl held on the box, then Ctrl+Enter on its text box, shows one reset prompt. Yes puts
        ' back the default 4 in both the control and the registry.
        Raise(f.nFillBlobHitDetect, "OnKeyDown", New KeyEventArgs(Keys.ControlKey Or Keys.Control))
        Assert.Equal(1, Answering(DialogResult.Yes, Sub() Raise(TextBoxOf(f.nFillBlobHitDetect), "OnKeyUp", New KeyEventArgs(Keys.Enter Or Keys.Control))))
        Assert.Equal({4D, "4"}, {f.nFillBlobHitDetect.Value, RegValue(ProOptions & "Selection Blob Sizes", "Fill Blobs Hit-detect")})
        ' The reset prompt takes the Ctrl release, so the next plain Enter stores what is typed.
        For Each oBox As NumericUpDown In {f.nFillBlobHitDetect, f.nFreehandEndHitDetect}
            Raise(oBox, "OnKeyDown", New KeyEventArgs(Keys.ControlKey Or Keys.Control))
            Answering(DialogResult.No, Sub() Raise(TextBoxOf(oBox), "OnKeyUp", New KeyEventArgs(Keys.Enter Or Keys.Control)))
            TextBoxOf(oBox).Text = "6"
            ' After the declined prompt, typing 6 and pressing a plain Enter shows no dialog and
            ' stores "6" for each box.
            Assert.Equal(0, Answering(DialogResult.No, Sub() Raise(TextBoxOf(oBox), "OnKeyUp", EnterKey)))
        Next
        Assert.Equal({"6", "6"}, {RegValue(ProOptions & "Selection Blob Sizes", "Fill Blobs Hit-detect"), RegValue(ProOptions & "Selection Blob Sizes", "Freehand end Hit-detect")})
        ' Once xarax is selected, the shared form disables the multi-stage group and the FTP
        ' retries box, since xarax was seeded without those values.
        Assert.False(SelectVersion("xarax").gbMSSelectedBlobs.Enabled)
        Assert.False(f.nFTPConnectRetries.Enabled)
    End Sub

    <Fact>
    Public Sub TextCheckBoxesWriteTheirSetting()
        Dim f = SelectVersion("xtreme pro")
        ' LivePreview and FontListTypeIcons were both seeded 0, so each click turns them to 1.
        Raise(f.cbLivePreview, "OnClick", EventArgs.Empty)
        Raise(f.cbListTypeIcon, "OnClick", EventArgs.Empty)
        Assert.Equal({1, 1}, {RegValue(ProOptions & "TextTool", "LivePreview"), RegValue(ProOptions & "TextTool", "FontListTypeIcons")})
        ' xarax lacks InstantPreview, so its box is disabled.
        Assert.False(SelectVersion("xarax").cbInstantPreview.Enabled)
    End Sub

    <Fact>
    Public Sub BitmapCopyDpiIsStoredWhenChosen()
        Dim f = SelectVersion("xtreme pro")
        ' Choosing an item stores it at once as the string "300". FindStringExact gives -1 if the
        ' list lacks that item.
        f.cbCreateBitmapDPI.SelectedIndex = f.cbCreateBitmapDPI.FindStringExact("300")
        Assert.Equal("300", RegValue(ProOptions & "Filters", "CreateBitmapDPI"))
        ' Enter on a pixel size that is no number stores nothing.
        f.cboMaxImportPixelSize.Text = "abc"
        Raise(f.cboMaxImportPixelSize, "OnKeyUp", EnterKey)
        Assert.Equal("800", RegValue(ProOptions & "Filters", "MaxImportPixelSize"))
        ' xarax has no ExportJPEG value, so the compression box is disabled.
        Assert.False(SelectVersion("xarax").nExportJPEGCompression.Enabled)
    End Sub

    <Fact>
    Public Sub ArrowScalesAreStoredAndTheRightClickResetStoresTheDefault()
        Dim f = SelectVersion("xtreme pro")
        ' Setting Value alone stores "12", with no key or click needed.
        f.nupArrow1.Value = 12
        Assert.Equal("12", RegValue(ProOptions & "Displays", "ArrowScale1"))
        ' Releasing the right button on the second arrow picture asks once. Yes turns the seeded 9
        ' into the default 8.
        Assert.Equal(1, Answering(DialogResult.Yes, Sub() Raise(f.pbArrow2, "OnMouseUp", RightClick)))
        Assert.Equal({8D, "8"}, {f.nupArrow2.Value, RegValue(ProOptions & "Displays", "ArrowScale2")})
        Assert.False(SelectVersion("xarax").nupArrow4.Enabled)
    End Sub

    <Fact>
    Public Sub ResetToDefaultsWritesAndShowsTheDefaults()
        Dim f = SelectVersion("xtreme pro")
        ' One confirmation is shown. Yes writes defaults whose types differ from the seed: Mask
        ' Colour becomes the integer 8355839 where "65280" was a string, and FTPConnectionType
        ' goes from 1 to 2.
        Assert.Equal(1, Answering(DialogResult.Yes, Sub() f.cmdReset.PerformClick()))
        Assert.Equal({0, "3", "4", "12", 8355839, 2}, {RegValue(ProOptions & "Filters", "MakeBakFiles"), RegValue(ProOptions & "Displays", "ArrowScale1"),
                                                      RegValue(ProOptions & "Selection Blob Sizes", "Fill Blobs Hit-detect"), RegValue(ProOptions & "Selection Blob Sizes", "Freehand end Hit-detect"),
                                                      RegValue(ProOptions & "Mask", "Colour"), RegValue(ProOptions & "Publish", "FTPConnectionType")})
        ' The spin boxes reload the defaults too: 4, 12 and 3.
        Assert.Equal({4D, 12D, 3D}, {f.nFillBlobHitDetect.Value, f.nFreehandEndHitDetect.Value, f.nupArrow1.Value})
        ' Declining changes nothing.
        f.cbMakeBak.Checked = True
        ' The click writes MakeBakFiles through the box's own handler, and the declined reset must
        ' leave that value as it is.
        Raise(f.cbMakeBak, "OnClick", EventArgs.Empty)
        Answering(DialogResult.No, Sub() f.cmdReset.PerformClick())
        Assert.Equal(0, RegValue(ProOptions & "Filters", "MakeBakFiles"))
    End Sub
End Class
