' Resets single settings of the node selected in TreeView1 to fixed defaults. Each control offers
' two gestures: a right mouse click, or Enter pressed while Ctrl is held. Ctrl is tracked in the
' form-level flag k_Control_Active, which each KeyDown and KeyUp handler here updates through
' Set_Control_Active_State before it tests anything, and which each reset path clears afterwards.
' After a Yes answer, the node's Tag string goes to the matching RWRegistry setter with the
' default, is written back to the Tag, and the control is set to show that default. Two numeric
' controls also store their current value when Enter is pressed without Ctrl.
Imports Microsoft.Win32

Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right-click reset for cbCreateCurve. The stored default is 1, shown as a ticked box. Nothing
    ''' is stored unless the user answers Yes in the confirmation box.
    ''' </summary>
    Private Sub cbCreateCurve_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbCreateCurve.MouseUp
        ' Button.ToString returns the enum member name, so only a right-button release matches the
        ' string "Right". Left or middle releases fall through and leave the Ctrl flag as it was.
        If e.Button.ToString = "Right" And cbCreateCurve.Enabled = True Then
            ' The prompt text and the title both take the checkbox caption, so changing the
            ' control's Text also changes what the user is asked to confirm.
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbCreateCurve.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbCreateCurve.Text)
            ' Only an explicit Yes writes anything. A No answer skips the setter and the checkbox
            ' update, but still reaches the flag reset below.
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                ' Requires TreeView1 to have a selected node. The Tag object is converted
                ' implicitly to String, so it is expected to hold text that the setter
                ' understands.
                Temp = TheSelNode.Tag
                ' The setter receives the node's Tag string together with the default. In every
                ' checkbox handler in this file, 1 pairs with Checked = True and 0 with Checked =
                ' False, so the stored number and the on-screen state agree.
                RWRegistry.SetCreateCurved(Temp, 1)
                ' Temp is written back to the Tag, so if the setter changes the string it receives
                ' by reference, the node keeps the changed value for later reads.
                TheSelNode.Tag = Temp
                ' Sets the checkbox so the screen matches what was just stored, without waiting
                ' for the node to be reselected.
                cbCreateCurve.Checked = True
            End If
            ' Cleared whether or not the user confirmed, so a right-click also drops any Ctrl
            ' state left over from earlier key events.
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Like each KeyDown handler here, this only updates the Ctrl flag. Whether to reset is decided
    ''' later, on KeyUp.
    ''' </summary>
    Private Sub cbCreateCusp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbCreateCusp.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset for cbCreateCusp. Refreshing the flag first keeps it correct when this
    ''' KeyUp is the release of the Ctrl key itself.
    ''' </summary>
    Private Sub cbCreateCusp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbCreateCusp.KeyUp
        Set_Control_Active_State(e)
        ' KeyCode has the modifier bits removed, so Enter matches even while Ctrl is down. Whether
        ' Ctrl was held is judged only from k_Control_Active.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbCreateCusp.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbCreateCusp.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                ' The default for this option is 0, so the checkbox is cleared rather than ticked.
                RWRegistry.SetCreateCusp(Temp, 0)
                TheSelNode.Tag = Temp
                cbCreateCusp.Checked = False
            End If
            ' After this, another Ctrl+Enter reset works only once a KeyDown reporting Ctrl has
            ' set the flag again.
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Mouse counterpart of the handler above. It writes the same default 0 and clears the box.
    ''' </summary>
    Private Sub cbCreateCusp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbCreateCusp.MouseUp
        If e.Button.ToString = "Right" And cbCreateCusp.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbCreateCusp.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbCreateCusp.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetCreateCusp(Temp, 0)
                TheSelNode.Tag = Temp
                cbCreateCusp.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbTransparencyBecomesCurrent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbTransparencyBecomesCurrent.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset for cbTransparencyBecomesCurrent. Its default is 0, so a confirmed reset
    ''' leaves the box unticked.
    ''' </summary>
    Private Sub cbTransparencyBecomesCurrent_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbTransparencyBecomesCurrent.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbTransparencyBecomesCurrent.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbTransparencyBecomesCurrent.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                ' Default 0 is stored; the checkbox is cleared to match.
                RWRegistry.SetTransparencyBecomesCurrent(Temp, 0)
                TheSelNode.Tag = Temp
                cbTransparencyBecomesCurrent.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click reset for cbTransparencyBecomesCurrent, with the same effect as the keyboard
    ''' path.
    ''' </summary>
    Private Sub cbTransparencyBecomesCurrent_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbTransparencyBecomesCurrent.MouseUp
        If e.Button.ToString = "Right" And cbTransparencyBecomesCurrent.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbTransparencyBecomesCurrent.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbTransparencyBecomesCurrent.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetTransparencyBecomesCurrent(Temp, 0)
                TheSelNode.Tag = Temp
                cbTransparencyBecomesCurrent.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbZoomToFit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbZoomToFit.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset for cbZoomToFit. The stored default is 1, so the box ends up ticked.
    ''' </summary>
    Private Sub cbZoomToFit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbZoomToFit.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbZoomToFit.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbZoomToFit.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                ' SetZoomToFitOnImport takes the same pair of Tag string and value as the other
                ' setters.
                RWRegistry.SetZoomToFitOnImport(Temp, 1)
                TheSelNode.Tag = Temp
                cbZoomToFit.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click path for cbZoomToFit. It also stores 1 and ticks the box.
    ''' </summary>
    Private Sub cbZoomToFit_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbZoomToFit.MouseUp
        If e.Button.ToString = "Right" And cbZoomToFit.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbZoomToFit.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbZoomToFit.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetZoomToFitOnImport(Temp, 1)
                TheSelNode.Tag = Temp
                cbZoomToFit.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' The colour button tracks Ctrl the same way as the checkboxes.
    ''' </summary>
    Private Sub btnColour_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnColour.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset for the guides colour. The control is a button without a suitable caption,
    ''' so the prompt takes its wording from lblGuidesColor.
    ''' </summary>
    Private Sub btnColour_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnColour.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & lblGuidesColor.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & lblGuidesColor.Text)
            If Result = MsgBoxResult.Yes Then
                ' VB array bounds are inclusive, so c(3) has four elements, indexes 0 to 3. Only
                ' the first three are assigned, and c(3) keeps Int32's default of 0. The array
                ' passed is {255, 0, 0, 0}.
                Dim c(3) As Int32
                ' Color.Red has components R=255, G=0, B=0, the same numbers placed in c(0) to
                ' c(2). The button colour set below therefore matches the stored values.
                c(0) = 255
                c(1) = 0
                c(2) = 0
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                ' The whole array goes to SetGuidesLayerColor with the node's Tag string, in the
                ' same Tag-in, Tag-out pattern the checkbox setters use.
                RWRegistry.SetGuidesLayerColor(Temp, c)
                TheSelNode.Tag = Temp
                ' Update the Colour Button's BackColor to reflect the Default Colour
                btnColour.BackColor = Color.Red

            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click path for the colour button. It stores the same four-element array and paints the
    ''' button red.
    ''' </summary>
    Private Sub btnColour_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnColour.MouseUp
        If e.Button.ToString = "Right" And btnColour.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & lblGuidesColor.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & lblGuidesColor.Text)
            If Result = MsgBoxResult.Yes Then
                ' Four elements again (0 to 3), with c(3) left at 0, exactly as on the keyboard
                ' path.
                Dim c(3) As Int32
                c(0) = 255
                c(1) = 0
                c(2) = 0
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetGuidesLayerColor(Temp, c)
                TheSelNode.Tag = Temp
                ' Update the Colour Button's BackColor to reflect the Default Colour
                btnColour.BackColor = Color.Red
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Arms or disarms the Ctrl+Enter gesture using KeyData, which combines the key code with the
    ''' modifier bits held at that moment. When Ctrl goes down, KeyCode is ControlKey and the
    ''' Control modifier is set, so KeyData is ControlKey Or Control. When Ctrl is released the
    ''' modifier is already gone, so KeyData is ControlKey alone. Any other key, including Enter
    ''' with Ctrl held (Enter Or Control), matches neither test and leaves the flag as it was.
    ''' </summary>
    Private Sub Set_Control_Active_State(ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyData = (Keys.ControlKey Or Keys.Control) Then
            k_Control_Active = True
        End If
        ' Releasing Ctrl while Shift is still held gives ControlKey Or Shift, which matches
        ' neither test. In that case the flag stays True until a reset handler clears it.
        If e.KeyData = Keys.ControlKey Then
            k_Control_Active = False
        End If
    End Sub

    Private Sub nFillBlobHitDetect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFillBlobHitDetect.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Enter does two jobs for nFillBlobHitDetect. Enter alone stores the control's current value,
    ''' while Ctrl+Enter asks to restore the default of 4.
    ''' </summary>
    Private Sub nFillBlobHitDetect_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFillBlobHitDetect.KeyUp
        Set_Control_Active_State(e)
        ' The two Enter tests cannot both run. The first block never changes the flag, so when it
        ' runs the flag is still False and the second test fails.
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim TheSelNode As TreeNode
            Dim Temp As String
            TheSelNode = TreeView1.SelectedNode
            Temp = TheSelNode.Tag
            ' Value is passed as it stands, whereas the freehand handler below converts its value
            ' with Convert.ToInt32 first.
            RWRegistry.SetFillBlobHitDetect(Temp, nFillBlobHitDetect.Value)
            TheSelNode.Tag = Temp
        End If
        ' Ctrl+Enter path: confirmation first, then the fixed default replaces whatever the
        ' control currently shows.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set Fill Blobs Hit Detect to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: Fill Blobs Hit Detect")
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                ' The default 4 is stored before the control is set, so the screen and the stored
                ' value both read 4 when the handler ends.
                RWRegistry.SetFillBlobHitDetect(Temp, 4)
                TheSelNode.Tag = Temp
                nFillBlobHitDetect.Value = 4
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click path for nFillBlobHitDetect, restoring 4. Unlike Enter, the mouse gesture never
    ''' stores the current value.
    ''' </summary>
    Private Sub nFillBlobHitDetect_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFillBlobHitDetect.MouseUp
        If e.Button.ToString = "Right" And nFillBlobHitDetect.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set Fill Blobs Hit Detect to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: Fill Blobs Hit Detect")
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFillBlobHitDetect(Temp, 4)
                TheSelNode.Tag = Temp
                nFillBlobHitDetect.Value = 4
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub nFreehandEndHitDetect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFreehandEndHitDetect.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Same two-way Enter handling as nFillBlobHitDetect, with 12 as the default.
    ''' </summary>
    Private Sub nFreehandEndHitDetect_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFreehandEndHitDetect.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim TheSelNode As TreeNode
            Dim Temp As String
            TheSelNode = TreeView1.SelectedNode
            Temp = TheSelNode.Tag
            ' If the control holds a fraction, Convert.ToInt32 rounds it to the nearest integer,
            ' sending halves to the even neighbour. For example, 12.5 is stored as 12 and 13.5 as
            ' 14.
            RWRegistry.SetFreehandEndHitDetect(Temp, Convert.ToInt32(nFreehandEndHitDetect.Value))
            TheSelNode.Tag = Temp
        End If
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set Freehand End Hit Detect to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: Freehand End Hit Detect")
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                ' Default 12 is stored first, then shown in the control.
                RWRegistry.SetFreehandEndHitDetect(Temp, 12)
                TheSelNode.Tag = Temp
                nFreehandEndHitDetect.Value = 12
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click path for nFreehandEndHitDetect, restoring 12 after confirmation.
    ''' </summary>
    Private Sub nFreehandEndHitDetect_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFreehandEndHitDetect.MouseUp
        If e.Button.ToString = "Right" And nFreehandEndHitDetect.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set Freehand End Hit Detect to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: Freehand End Hit Detect")
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFreehandEndHitDetect(Temp, 12)
                TheSelNode.Tag = Temp
                nFreehandEndHitDetect.Value = 12
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbListFullNames_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListFullNames.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset for cbListFullNames to the default 1, which ticks the box.
    ''' </summary>
    Private Sub cbListFullNames_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListFullNames.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbListFullNames.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbListFullNames.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFontListFullNames(Temp, 1)
                TheSelNode.Tag = Temp
                cbListFullNames.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click path for cbListFullNames, storing 1 as well.
    ''' </summary>
    Private Sub cbListFullNames_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbListFullNames.MouseUp
        If e.Button.ToString = "Right" And cbListFullNames.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & _
                "set " & cbListFullNames.Text & " to Default?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                "WARNING: " & cbListFullNames.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFontListFullNames(Temp, 1)
                TheSelNode.Tag = Temp
                cbListFullNames.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbListInFonts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListInFonts.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' From here on the prompts use a Critical icon and different wording, but the steps after a
    ''' Yes answer are the same as above.
    ''' </summary>
    Private Sub cbListInFonts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListInFonts.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbListInFonts.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbListInFonts.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                ' Default 1 is stored, matched by a ticked box.
                RWRegistry.SetFontListInFonts(Temp, 1)
                TheSelNode.Tag = Temp
                cbListInFonts.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click reset of cbListInFonts, also storing 1.
    ''' </summary>
    Private Sub cbListInFonts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbListInFonts.MouseUp
        If e.Button.ToString = "Right" And cbListInFonts.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbListInFonts.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbListInFonts.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFontListInFonts(Temp, 1)
                TheSelNode.Tag = Temp
                cbListInFonts.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbListSubMenus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListSubMenus.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset of cbListSubMenus, with default 1 stored through SetFontListSubMenus.
    ''' </summary>
    Private Sub cbListSubMenus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListSubMenus.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbListSubMenus.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbListSubMenus.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFontListSubMenus(Temp, 1)
                TheSelNode.Tag = Temp
                cbListSubMenus.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbListTopSection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListTopSection.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset of cbListTopSection, with default 1.
    ''' </summary>
    Private Sub cbListTopSection_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListTopSection.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbListTopSection.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbListTopSection.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFontListTopSection(Temp, 1)
                TheSelNode.Tag = Temp
                cbListTopSection.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbListTypeIcon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListTypeIcon.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset of cbListTypeIcon. The setter called is SetFontListTypeIcons, with default
    ''' 1.
    ''' </summary>
    Private Sub cbListTypeIcon_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbListTypeIcon.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbListTypeIcon.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbListTypeIcon.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetFontListTypeIcons(Temp, 1)
                TheSelNode.Tag = Temp
                cbListTypeIcon.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbLivePreview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbLivePreview.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset of cbLivePreview, with default 1 and a ticked box.
    ''' </summary>
    Private Sub cbLivePreview_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbLivePreview.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbLivePreview.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbLivePreview.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetLivePreview(Temp, 1)
                TheSelNode.Tag = Temp
                cbLivePreview.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbInstantPreview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbInstantPreview.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset of cbInstantPreview. Unlike live preview, its default is 0, so the box is
    ''' cleared.
    ''' </summary>
    Private Sub cbInstantPreview_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbInstantPreview.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbInstantPreview.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbInstantPreview.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetInstantPreview(Temp, 0)
                TheSelNode.Tag = Temp
                cbInstantPreview.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click path for cbInstantPreview, also storing 0.
    ''' </summary>
    Private Sub cbInstantPreview_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbInstantPreview.MouseUp
        If e.Button.ToString = "Right" And cbInstantPreview.Enabled = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbInstantPreview.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbInstantPreview.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetInstantPreview(Temp, 0)
                TheSelNode.Tag = Temp
                cbInstantPreview.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbSmartQuotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbSmartQuotes.KeyDown
        Set_Control_Active_State(e)
    End Sub
    ''' <summary>
    ''' Ctrl+Enter reset of cbSmartQuotes. The default 1 is stored through SetUseSmartQuotes and the
    ''' box is ticked.
    ''' </summary>
    Private Sub cbSmartQuotes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbSmartQuotes.KeyUp
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim Result As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbSmartQuotes.Text & " to default", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                "Warning! " & cbSmartQuotes.Text)
            If Result = MsgBoxResult.Yes Then
                Dim TheSelNode As TreeNode
                Dim Temp As String
                TheSelNode = TreeView1.SelectedNode
                Temp = TheSelNode.Tag
                RWRegistry.SetUseSmartQuotes(Temp, 1)
                TheSelNode.Tag = Temp
                cbSmartQuotes.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

End Class
