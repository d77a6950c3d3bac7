Imports Microsoft.Win32

Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

#Region "Item Settings: Selection"
    ''' <summary>
    ''' Enter does two things in this handler. A plain Enter stores the typed percentage, and Enter
    ''' with k_Control_Active set asks before writing the default. Keys other than Enter only
    ''' refresh the flag.
    ''' </summary>
    Private Sub nMaskTrans_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nMaskTrans.KeyUp
        ' The flag is refreshed from this key event before Enter is tested. When it is set, Enter
        ' offers to restore the default; when it is clear, Enter saves the current value.
        Call Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            ' The percentage becomes a 0 to 255 value, and the Integer conversion rounds halves to
            ' even. For example, 100 gives 255, while 50 gives 127.5, which is stored as 128.
            Dim i_MaskTrans As Integer = (nMaskTrans.Value / 100) * 255
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            ' The selected node's tag is the key every registry call works on. It is written back
            ' after the call, so the node keeps whatever string the call leaves in tmpstr.
            Dim tmpstr As String = treeNode.Tag
            Call RWRegistry.SetMaskTransparency(tmpstr, i_MaskTrans)
            treeNode.Tag = tmpstr
        End If
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            ' Nothing is written unless the answer is Yes. A No leaves both the registry value and
            ' the box as they were.
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set Mask Transparency to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Mask Transparency")
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                ' The default is stored as 127. This handler then sets the box to 50 directly, so
                ' that value is never converted and saved on its own.
                Call RWRegistry.SetMaskTransparency(tmpstr, 127) 'default 50% transparent
                treeNode.Tag = tmpstr
                nMaskTrans.Value = 50
            End If
            ' The flag is cleared whichever way the prompt is answered, so the next plain Enter
            ' saves.
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' A right click gives the same reset as a flagged Enter, with the same prompt and values: 127
    ''' is stored and 50 is shown. Other buttons fall through and do nothing here.
    ''' </summary>
    Private Sub nMaskTrans_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nMaskTrans.MouseUp
        ' The button is compared by its enum name. Only a right click on an enabled control offers
        ' the reset, so a greyed-out control never writes.
        If e.Button.ToString = "Right" And nMaskTrans.Enabled = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set Mask Transparency to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Mask Transparency")
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                Call RWRegistry.SetMaskTransparency(tmpstr, 127) 'default 50% transparent
                treeNode.Tag = tmpstr
                nMaskTrans.Value = 50
            End If
            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "Item Settings"

    ''' <summary>
    ''' Two menu entries share this handler. Cancelling the dialog writes nothing. On OK the chosen
    ''' path goes to SaveSettings, and WriteAllText replaces any existing file instead of appending
    ''' to it.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click, File_Save_Settings.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            SaveSettings(SaveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>Writes the summary that buildsParagraph makes for the selected version.</summary>
    Public Sub SaveSettings(ByVal FileName As String)
        ' buildsParagraph must run first because it fills the shared sParagraph field. Writing
        ' before it would save whatever text an earlier call left there. LoadSettings reads this
        ' same text back.
        buildsParagraph()
        System.IO.File.WriteAllText(FileName, sParagraph)
    End Sub

    Private Sub cbAutoDeselectFreehand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAutoDeselectFreehand.Click
        ' Click is raised after the box has toggled, so Checked already holds the new state. That
        ' state is written as 1 or 0.
        If cbAutoDeselectFreehand.Checked = True Then
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Call RWRegistry.SetAutoDeselectFreehand(tmpstr, 1)
            treeNode.Tag = tmpstr
        Else
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Call RWRegistry.SetAutoDeselectFreehand(tmpstr, 0)
            treeNode.Tag = tmpstr
        End If
    End Sub
    ''' <summary>
    ''' KeyDown and KeyUp both call Set_Control_Active_State. The flag is therefore refreshed on
    ''' both edges of a key press, and KeyUp tests the value from its own call.
    ''' </summary>
    Private Sub cbAutoDeselectFreehand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbAutoDeselectFreehand.KeyDown
        Call Set_Control_Active_State(e)
    End Sub
    Private Sub cbAutoDeselectFreehand_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbAutoDeselectFreehand.KeyUp
        Call Set_Control_Active_State(e)
        ' This control has no plain-Enter save, because a click already stores the checkbox. Enter
        ' matters here only as a reset when the flag is set.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set " & Me.cbAutoDeselectFreehand.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & Me.cbAutoDeselectFreehand.Text)
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                ' The default for this option is 0, the same value an unticked box writes. A reset
                ' therefore matches unticking the box by hand.
                Call RWRegistry.SetAutoDeselectFreehand(tmpstr, 0)
                treeNode.Tag = tmpstr
                ' Setting Checked from code does not raise Click, so the default is not written a
                ' second time.
                Me.cbAutoDeselectFreehand.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' This is the right-click reset for the same option. After Yes it writes 0 and unticks the
    ''' box, and any answer clears the flag. A right click on a disabled checkbox does nothing.
    ''' </summary>
    Private Sub cbAutoDeselectFreehand_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbAutoDeselectFreehand.MouseUp
        If e.Button.ToString = "Right" And Me.cbAutoDeselectFreehand.Enabled = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set " & Me.cbAutoDeselectFreehand.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & Me.cbAutoDeselectFreehand.Text)
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                Call RWRegistry.SetAutoDeselectFreehand(tmpstr, 0)
                treeNode.Tag = tmpstr
                Me.cbAutoDeselectFreehand.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' This uses the same scheme as the auto-deselect checkbox. Each toggle writes 1 when ticked
    ''' and 0 when not, to the key in the selected node's tag, and the tag is put back after the
    ''' call.
    ''' </summary>
    Private Sub cbFreehandPtrCrosshair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFreehandPtrCrosshair.Click
        If cbFreehandPtrCrosshair.Checked = True Then
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Call RWRegistry.SetFreehandPtrCrosshair(tmpstr, 1)
            treeNode.Tag = tmpstr
        Else
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Call RWRegistry.SetFreehandPtrCrosshair(tmpstr, 0)
            treeNode.Tag = tmpstr
        End If
    End Sub
    ''' <summary>
    ''' The flag is refreshed on key-down, and KeyUp refreshes it again before testing Enter.
    ''' </summary>
    Private Sub cbFreehandPtrCrosshair_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbFreehandPtrCrosshair.KeyDown
        Call Set_Control_Active_State(e)
    End Sub
    Private Sub cbFreehandPtrCrosshair_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbFreehandPtrCrosshair.KeyUp
        Call Set_Control_Active_State(e)
        ' Only a flagged Enter does anything here. A plain Enter is ignored because the Click
        ' handler has already stored the box's state.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set " & Me.cbFreehandPtrCrosshair.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & Me.cbFreehandPtrCrosshair.Text)
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                ' The reset writes 0, so the default is the unticked state, which the next line
                ' shows on the form.
                Call RWRegistry.SetFreehandPtrCrosshair(tmpstr, 0)
                treeNode.Tag = tmpstr
                cbFreehandPtrCrosshair.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' This is the right-click reset for the crosshair option. It is guarded by Enabled and uses
    ''' the same 0 default and the same flag clearing as the Enter path.
    ''' </summary>
    Private Sub cbFreehandPtrCrosshair_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbFreehandPtrCrosshair.MouseUp
        If e.Button.ToString = "Right" And cbFreehandPtrCrosshair.Enabled = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set " & Me.cbFreehandPtrCrosshair.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & Me.cbFreehandPtrCrosshair.Text)
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                Call RWRegistry.SetFreehandPtrCrosshair(tmpstr, 0)
                treeNode.Tag = tmpstr
                cbFreehandPtrCrosshair.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Each click stores the value the control shows at that moment. Typed values are stored
    ''' through Enter in the KeyUp handler.
    ''' </summary>
    Private Sub nAutoJoinDelay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nAutoJoinDelay.Click
        ' The control's current Value goes to the registry without scaling. The mask transparency
        ' box is different: it converts a percentage first.
        Dim treeNode As TreeNode = TreeView1.SelectedNode
        Dim tmpstr As String = treeNode.Tag
        Call RWRegistry.SetAutoJoinDelay(tmpstr, nAutoJoinDelay.Value)
        treeNode.Tag = tmpstr
    End Sub
    Private Sub nAutoJoinDelay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nAutoJoinDelay.KeyDown
        Call Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' A plain Enter stores the value typed into the box, and a flagged Enter asks before resetting
    ''' it to 500. The two tests are separate If blocks, and each checks the flag on its own.
    ''' </summary>
    Private Sub nAutoJoinDelay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nAutoJoinDelay.KeyUp
        Call Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Call RWRegistry.SetAutoJoinDelay(tmpstr, nAutoJoinDelay.Value)
            treeNode.Tag = tmpstr
        End If
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set Auto Join Delay to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Auto Join Delay")
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                ' The default delay is written first and then shown in the control, so the
                ' registry and the form agree afterwards.
                Call RWRegistry.SetAutoJoinDelay(tmpstr, 500)
                treeNode.Tag = tmpstr
                ' Setting Value from code raises ValueChanged, not Click. So showing 500 here does
                ' not start a second write through nAutoJoinDelay_Click.
                nAutoJoinDelay.Value = 500
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' This is the right-click reset to the same 500 default as the Enter path. The default is
    ''' shown in the box after it is written.
    ''' </summary>
    Private Sub nAutoJoinDelay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nAutoJoinDelay.MouseUp
        If e.Button.ToString = "Right" And nAutoJoinDelay.Enabled = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set Auto Join Delay to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Auto Join Delay")
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                Call RWRegistry.SetAutoJoinDelay(tmpstr, 500)
                treeNode.Tag = tmpstr
                nAutoJoinDelay.Value = 500
            End If
            k_Control_Active = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Both link labels open a fixed address through DesktopOpener.Open. The link data in e is not
    ''' read.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        DesktopOpener.Open("http://www.xara.com")
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        DesktopOpener.Open("http://www.talkgraphics.com")
    End Sub

    ''' <summary>
    ''' Two menu entries share this handler. Cancelling the dialog loads nothing, so the registry
    ''' stays as it was.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem1.Click, File_Load_Settings.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            LoadSettings(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Applies a summary written by SaveSettings to the selected version, then shows its settings
    ''' again. A line is applied only where the version stores that option (its control is
    ''' enabled); a line that names no option is skipped.
    ''' </summary>
    Public Sub LoadSettings(ByVal FileName As String)
        ' The key is read once, before any line is applied, and every write in the loop uses it.
        ' Unlike the single-setting handlers, the key is not written back to the node's tag
        ' afterwards.
        Dim Path As String = TreeView1.SelectedNode.Tag
        ' The whole file is read at once, and each line is handled alone. When a name appears
        ' twice, both lines are written in file order, so the later one is written last.
        For Each sLine As String In System.IO.File.ReadAllLines(FileName)
            ' A line with no separator keeps the whole line as its name and an empty value. This
            ' is how the two mouse wheel lines are matched, since they carry the choice in the
            ' name itself.
            Dim sName As String = sLine
            Dim sValue As String = ""
            ' ": " is tried before " = ", so a line that holds both splits at the colon. InStr is
            ' 1-based. In "Make Bak Files: Yes" the separator starts at 15, Left takes 14
            ' characters for the name, and Mid from 17 gives "Yes".
            If InStr(sLine, ": ") > 0 Then
                sName = Microsoft.VisualBasic.Left(sLine, InStr(sLine, ": ") - 1)
                sValue = Mid(sLine, InStr(sLine, ": ") + 2)
            ElseIf InStr(sLine, " = ") > 0 Then
                sName = Microsoft.VisualBasic.Left(sLine, InStr(sLine, " = ") - 1)
                sValue = Mid(sLine, InStr(sLine, " = ") + 3)
            End If
            ' iYes is 1 only for exactly "Yes". Values such as "yes", "No" or an empty value all
            ' give 0, so an unclear yes/no line writes the off state.
            Dim iYes As Integer = If(sValue = "Yes", 1, 0)
            ' Val reads the leading number, ignoring spaces, and stops at the first character it
            ' cannot use; it gives 0 when there is none. So "80" gives 80, "12 px" gives 12 and
            ' "Yes" gives 0. CInt then rounds halves to even, so "2.5" gives 2. Both values are
            ' worked out for every line, and each case uses the one it needs.
            Dim iValue As Integer = CInt(Val(sValue))
            Select Case sName
                Case "All Pages the Same" : If cbAllPagesTheSame.Enabled Then RWRegistry.SetAllPagesTheSame(Path, iYes)
                Case "Color Line Popup Menu enabled" : If cbColorLinePopUp.Enabled Then RWRegistry.SetColorLinePopup(Path, iYes)
                Case "Galleries Harder to Dock" : If cbHarderToDock.Enabled Then RWRegistry.SetHarderToDock(Path, iYes)
                Case "High Quality Anti Aliasing" : If cbHighQualityAA.Enabled Then RWRegistry.SetHQAA(Path, iYes)
                Case "Load Current Attributes" : If cbLoadCurrentAttributes.Enabled Then RWRegistry.SetLoadCurrentAttributes(Path, iYes)
                Case "Make Bak Files" : If cbMakeBak.Enabled Then RWRegistry.SetMakeBak(Path, iYes)
                Case "Pen Support Pressure Mode" : If cbPressureMode.Enabled Then RWRegistry.SetPressureMode(Path, iYes)
                Case "Shape Editor Create Curve" : If cbCreateCurve.Enabled Then RWRegistry.SetCreateCurved(Path, iYes)
                Case "Shape Editor Create Cusp" : If cbCreateCusp.Enabled Then RWRegistry.SetCreateCusp(Path, iYes)
                Case "Transparency Becomes Current" : If cbTransparencyBecomesCurrent.Enabled Then RWRegistry.SetTransparencyBecomesCurrent(Path, iYes)
                Case "Zoom to Fit on Import" : If cbZoomToFit.Enabled Then RWRegistry.SetZoomToFitOnImport(Path, iYes)
                ' Two names share one setting. The name that matched picks the value: 1 for zoom
                ' and 0 for scroll.
                Case "Mouse Wheel set to Zoom", "Mouse Wheel set to Scroll" : If cbMouseWheelZoom.Enabled Then RWRegistry.SetMouseWheelZoom(Path, If(sName = "Mouse Wheel set to Zoom", 1, 0))
                Case "Guides Color"
                    ' The guides colour is stored as three separate integers in R, G, B order, not
                    ' as one packed number. ReadColour runs before the Enabled test, so the line
                    ' is parsed even when the value is not written.
                    Dim oGuides As Color = ReadColour(sValue)
                    If btnColour.Enabled Then RWRegistry.SetGuidesLayerColor(Path, New Integer() {oGuides.R, oGuides.G, oGuides.B})
                ' The mask colour is packed with ColorTranslator.ToWin32, which puts red in the
                ' low byte. For example, R=1, G=2, B=3 becomes 3*65536 + 2*256 + 1 = 197121.
                Case "Mask Color" : If btnMaskColor.Enabled Then RWRegistry.SetMaskColor(Path, ColorTranslator.ToWin32(ReadColour(sValue)))
                ' These three colours are packed the other way round. ToArgb gives &HFF010203 for
                ' R=1, G=2, B=3. The mask with &HFFFFFF drops the alpha byte and leaves &H010203,
                ' which is 66051.
                Case "Deactivation Color" : If btnDeactivationColor.Enabled Then RWRegistry.SetDeactivationColor(Path, ReadColour(sValue).ToArgb() And &HFFFFFF)
                Case "Selection Color" : If btnSelectionColor.Enabled Then RWRegistry.SetSelectionColor(Path, ReadColour(sValue).ToArgb() And &HFFFFFF)
                Case "Stripe Color" : If btnStripeColor.Enabled Then RWRegistry.SetStripeColor(Path, ReadColour(sValue).ToArgb() And &HFFFFFF)
                ' The stored pair is the inverse of the Yes/No text. "Yes" writes {0, 0}, and
                ' anything else writes {1, 1}.
                Case "Retain Previous Bitmap Fill Settings on Drag-n-Drop" : If cbBitmapFillBehaviour.Enabled Then RWRegistry.SetBitmapFillBehaviour(Path, New Integer() {1 - iYes, 1 - iYes})
                ' From here on, blob sizes, hit-detect distances, DPI, quality, arrow scales and
                ' most FTP values take iValue. A non-numeric value on any of these lines is
                ' written as 0.
                Case "Selection Blobs Selected value" : If gbSelectionBlobs.Enabled Then RWRegistry.SetSelectedBlobSize(Path, iValue)
                Case "Selection Blobs UnSelected value" : If gbSelectionBlobs.Enabled Then RWRegistry.SetUnSelectedBlobSize(Path, iValue)
                Case "Multi Stage Selection Blobs Selected value" : If gbMSSelectedBlobs.Enabled Then RWRegistry.SetMSSelectedBlobSize(Path, iValue)
                Case "Multi Stage Selection Blobs UnSelected value" : If gbMSSelectedBlobs.Enabled Then RWRegistry.SetMSUnSelectedBlobSize(Path, iValue)
                Case "Fill Blobs Hit Detect value" : If nFillBlobHitDetect.Enabled Then RWRegistry.SetFillBlobHitDetect(Path, iValue)
                Case "Freehand End Hit Detect value" : If nFreehandEndHitDetect.Enabled Then RWRegistry.SetFreehandEndHitDetect(Path, iValue)
                Case "Create Bitmap Copy DPI" : If cbCreateBitmapDPI.Enabled Then RWRegistry.SetCreateBitmapDPI(Path, iValue)
                Case "Export JPEG Quality" : If nExportJPEGCompression.Enabled Then RWRegistry.SetExportJPEGCompression(Path, iValue)
                Case "Arrow Scale 1 value" : If nupArrow1.Enabled Then RWRegistry.SetArrowScale1(Path, iValue)
                Case "Arrow Scale 2 value" : If nupArrow2.Enabled Then RWRegistry.SetArrowScale2(Path, iValue)
                Case "Arrow Scale 3 value" : If nupArrow3.Enabled Then RWRegistry.SetArrowScale3(Path, iValue)
                Case "Arrow Scale 4 value" : If nupArrow4.Enabled Then RWRegistry.SetArrowScale4(Path, iValue)
                Case "List Full Names in Text Tool Font List" : If cbListFullNames.Enabled Then RWRegistry.SetFontListFullNames(Path, iYes)
                Case "Use Font to list it in the Text Tool Font List" : If cbListInFonts.Enabled Then RWRegistry.SetFontListInFonts(Path, iYes)
                Case "Use Submenus to list Font Styles" : If cbListSubMenus.Enabled Then RWRegistry.SetFontListSubMenus(Path, iYes)
                Case "List Used Fonts in Top Section of Text Tool Font List" : If cbListTopSection.Enabled Then RWRegistry.SetFontListTopSection(Path, iYes)
                Case "Show Type Icon in Text Tool Font List" : If cbListTypeIcon.Enabled Then RWRegistry.SetFontListTypeIcons(Path, iYes)
                Case "Use Instant Preview" : If cbInstantPreview.Enabled Then RWRegistry.SetInstantPreview(Path, iYes)
                Case "Use Live Preview" : If cbLivePreview.Enabled Then RWRegistry.SetLivePreview(Path, iYes)
                Case "Use Smart Quotes" : If cbSmartQuotes.Enabled Then RWRegistry.SetUseSmartQuotes(Path, iYes)
                Case "Resize to Pixel Size" : If cbResizeToPixelSize.Enabled Then RWRegistry.SetResizeToPixelSize(Path, iYes)
                Case "Max Import Pixel Size" : If cboMaxImportPixelSize.Enabled Then RWRegistry.SetMaxImportPixelSize(Path, iValue)
                ' The connection type is stored as the index of the list entry whose text matches
                ' the value, found with FindStringExact. When no entry matches, the index is -1,
                ' and that is what gets written.
                Case "FTP Connection Type" : If FTPConnectionType.Enabled Then RWRegistry.SetFTPConnectionType(Path, FTPConnectionType.FindStringExact(sValue))
                Case "FTP Connection Timeout" : If nFTPConnectTimeout.Enabled Then RWRegistry.SetFTPConnectTimeout(Path, iValue)
                Case "FTP Connection Retries" : If nFTPConnectRetries.Enabled Then RWRegistry.SetFTPConnectRetries(Path, iValue)
                Case "FTP Send Timeout" : If nFTPSendTimeout.Enabled Then RWRegistry.SetFTPSendTimeout(Path, iValue)
                Case "FTP Send Data Timeout" : If nFTPDataSendTimeout.Enabled Then RWRegistry.SetFTPDataSendTimeout(Path, iValue)
                Case "FTP Put File Attempts" : If nFTPPutFileAttempts.Enabled Then RWRegistry.SetFTPPutFileAttempts(Path, iValue)
                Case "FTP Receive Timeout" : If nFTPReceiveTimeout.Enabled Then RWRegistry.SetFTPReceiveTimeout(Path, iValue)
                Case "FTP Data Receive Timeout" : If nFTPDataReceiveTimeout.Enabled Then RWRegistry.SetFTPDataReceiveTimeout(Path, iValue)
                Case "FTP Trace Enabled" : If cbFTPTrace.Enabled Then RWRegistry.SetFTPTrace(Path, iYes)
            End Select
        Next
        ' After all lines are applied, ShowSettings gets the same key. The form is refreshed once
        ' from what the loop wrote, not once per line.
        ShowSettings(Path)
    End Sub

    ''' <summary>Reads a colour as buildsParagraph writes it: "Color [Red]" or "Color [R=1, G=2, B=3]".</summary>
    Private Function ReadColour(ByVal sValue As String) As Color
        ' Everything after the first "[" is kept, and trailing "]" characters are trimmed, so
        ' "Color [Red]" gives "Red". If there is no "[", InStr returns 0 and Mid starts at 1, so
        ' the whole string is used.
        Dim sInside As String = Mid(sValue, InStr(sValue, "[") + 1).TrimEnd("]"c)
        ' Text without "R=" is taken as a colour name. Color.FromName does not fail on an unknown
        ' name; it returns a colour whose components are all 0.
        If InStr(sInside, "R=") = 0 Then
            Return Color.FromName(sInside)
        End If
        ' Any component not found in the text stays 0.
        Dim aParts() As Integer = {0, 0, 0}
        ' "A=255, R=1, G=2, B=3" splits into four parts. The position of each part's first letter
        ' in "RGB" picks the slot, so R, G and B land at 0, 1 and 2. "A" gives 0 and is skipped,
        ' which drops alpha. Mid from 3 skips the letter and "=", so "G=2" gives 2.
        For Each sPart As String In Split(sInside, ", ")
            Dim iPart As Integer = InStr("RGB", Microsoft.VisualBasic.Left(sPart, 1))
            If iPart > 0 Then aParts(iPart - 1) = CInt(Mid(sPart, 3))
        Next
        ' FromArgb with three arguments sets alpha to 255. It throws ArgumentException for any
        ' component outside 0 to 255.
        Return Color.FromArgb(aParts(0), aParts(1), aParts(2))
    End Function

    ''' <summary>
    ''' This uses the same store-on-click scheme as the auto join delay box: the shown Value is
    ''' written unchanged.
    ''' </summary>
    Private Sub nExportJPEGCompression_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nExportJPEGCompression.Click
        Dim treeNode As TreeNode = TreeView1.SelectedNode
        Dim tmpstr As String = treeNode.Tag
        Call RWRegistry.SetExportJPEGCompression(tmpstr, nExportJPEGCompression.Value)
        treeNode.Tag = tmpstr
    End Sub
    Private Sub nExportJPEGCompression_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nExportJPEGCompression.KeyDown
        Call Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' A plain Enter saves the typed quality, and a flagged Enter asks before restoring 75.
    ''' </summary>
    Private Sub nExportJPEGCompression_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nExportJPEGCompression.KeyUp
        Call Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Call RWRegistry.SetExportJPEGCompression(tmpstr, nExportJPEGCompression.Value)
            treeNode.Tag = tmpstr
        End If
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set Export JPEG Quality to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Export JPEG Quality")
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                ' The default export quality is 75. It is written to the registry and then shown
                ' in the control.
                Call RWRegistry.SetExportJPEGCompression(tmpstr, 75)
                treeNode.Tag = tmpstr
                nExportJPEGCompression.Value = 75
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' This right-click path leads to the same 75 default and runs only on an enabled control.
    ''' </summary>
    Private Sub nExportJPEGCompression_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nExportJPEGCompression.MouseUp
        If e.Button.ToString = "Right" And nExportJPEGCompression.Enabled = True Then
            Dim MBres As MsgBoxResult
            MBres = MsgBox("Are you sure you want to" & vbCr & "set Export JPEG Quality to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Export JPEG Quality")
            If MBres = MsgBoxResult.Yes Then
                Dim treeNode As TreeNode = TreeView1.SelectedNode
                Dim tmpstr As String = treeNode.Tag
                Call RWRegistry.SetExportJPEGCompression(tmpstr, 75)
                treeNode.Tag = tmpstr
                nExportJPEGCompression.Value = 75
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub File_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_Exit.Click
        ' The application path is read from the selected version before the form closes. Shell is
        ' called without waiting, with vbNormalFocus (normal window with focus), so the launched program
        ' runs on after this tool exits.
        If cbLaunchSelected.Checked = True Then
            ' The launch path is looked up under the same key as the settings. As in the setting
            ' handlers, the tag is put back after the call.
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Dim apppath As String
            ' The same tag key is used to find the executable for the chosen version.
            apppath = RWRegistry.GetAppPath(tmpstr)
            treeNode.Tag = tmpstr
            Shell(apppath, vbNormalFocus, False)
        End If
        ' The form closes whether or not the box is ticked. When the launch happens, it comes
        ' first.
        Me.Close()
    End Sub

End Class
