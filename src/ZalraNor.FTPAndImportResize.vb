' Saves per-node FTP and import-resize settings from the form's controls through RWRegistry, keyed
' by the Tag of the node selected in TreeView1. Each setting saves its current value on a click or
' a plain Enter. After a confirmation prompt, a right-click or an Enter while k_Control_Active is
' set resets the setting to a fixed default. Set_Control_Active_State updates that flag on every
' key event before the Enter checks read it. Every write copies the node's Tag into a String,
' calls a setter with it and stores it back on the node, so all handlers assume a node is
' selected. CheckImportResize loads the two import-resize controls, treating -1 from the registry
' as a missing setting.
Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

    Private Sub nFTPDataReceiveTimeout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFTPDataReceiveTimeout.MouseUp
        Dim TmpTag As String

        ' A right-click on an enabled control is the mouse route to a reset, and the button is
        ' matched by the name of its MouseButtons value. The default for this timeout is 1.
        If e.Button.ToString = "Right" And nFTPDataReceiveTimeout.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Data Receive Timeout to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Data Receive Timeout")

            If result = MsgBoxResult.Yes Then

                ' The Tag goes through a String local and back onto the node around the setter
                ' call, the same round trip every write in this file makes. If the setter changes
                ' that string through a ByRef parameter, the change reaches the node.
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPDataReceiveTimeout(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                ' Setting Value from code raises no Click, so the registry write above is done
                ' explicitly and this line only brings the control in line with it.
                Me.nFTPDataReceiveTimeout.Value = 1
            End If
            ' The flag is cleared whether or not the user confirmed, so a flag left set by earlier
            ' key events does not turn the next plain Enter into a reset prompt.
            Me.k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Each click on the control saves the Value it holds at that moment, with no confirmation.
    ''' </summary>
    Private Sub nFTPDataSendTimeout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nFTPDataSendTimeout.Click
        Dim TmpTag As String

        TmpTag = TreeView1.SelectedNode.Tag
        Call RWRegistry.SetFTPDataSendTimeout(TmpTag, Me.nFTPDataSendTimeout.Value)
        TreeView1.SelectedNode.Tag = TmpTag
    End Sub

    Private Sub nFTPDataSendTimeout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPDataSendTimeout.KeyDown
        ' KeyDown only updates k_Control_Active. Saving waits for KeyUp, which updates the flag
        ' again before reading it.
        Set_Control_Active_State(e)
    End Sub

    Private Sub nFTPDataSendTimeout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPDataSendTimeout.KeyUp
        Dim TmpTag As String

        ' The flag is refreshed first so the two Enter branches below see the key state of this
        ' event. They test opposite values and the first branch does not change the flag, so at
        ' most one of them runs.
        Set_Control_Active_State(e)
        ' A plain Enter stores the typed value as it stands, with no prompt.
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = False Then
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetFTPDataSendTimeout(TmpTag, Me.nFTPDataSendTimeout.Value)
            TreeView1.SelectedNode.Tag = TmpTag
        End If
        ' The flag is cleared after the prompt, as in the checkbox and size handlers, because the
        ' prompt can take the Ctrl release.
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Data Send Timeout to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Data Send Timeout")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPDataSendTimeout(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPDataSendTimeout.Value = 1
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' This is the same right-click reset as the Enter-with-flag branch above, with the same
    ''' default of 1 and the same prompt text.
    ''' </summary>
    Private Sub nFTPDataSendTimeout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFTPDataSendTimeout.MouseUp
        Dim TmpTag As String

        If e.Button.ToString = "Right" And nFTPDataSendTimeout.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Data Send Timeout to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Data Send Timeout")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPDataSendTimeout(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPDataSendTimeout.Value = 1
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' The put-file setting follows the timeout pattern, but its default is 3 rather than 1.
    ''' </summary>
    Private Sub nFTPPutFileAttempts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nFTPPutFileAttempts.Click
        Dim TmpTag As String

        TmpTag = TreeView1.SelectedNode.Tag
        Call RWRegistry.SetFTPPutFileAttempts(TmpTag, Me.nFTPPutFileAttempts.Value)
        TreeView1.SelectedNode.Tag = TmpTag
    End Sub

    Private Sub nFTPPutFileAttempts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPPutFileAttempts.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub nFTPPutFileAttempts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPPutFileAttempts.KeyUp
        Dim TmpTag As String

        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = False Then
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetFTPPutFileAttempts(TmpTag, Me.nFTPPutFileAttempts.Value)
            TreeView1.SelectedNode.Tag = TmpTag
        End If
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Put File Retries to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Put File Retries")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                ' This is the reset value for retries, and it must match the 3 in the right-click
                ' handler below so that both routes give the same default.
                Call RWRegistry.SetFTPPutFileAttempts(TmpTag, 3)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPPutFileAttempts.Value = 3
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub nFTPPutFileAttempts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFTPPutFileAttempts.MouseUp
        Dim TmpTag As String

        If e.Button.ToString = "Right" And nFTPPutFileAttempts.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Put File Retries to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Put File Retries")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPPutFileAttempts(TmpTag, 3)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPPutFileAttempts.Value = 3
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' A click saves the control's current Value for the selected node.
    ''' </summary>
    Private Sub nFTPReceiveTimeout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nFTPReceiveTimeout.Click
        Dim TmpTag As String

        TmpTag = TreeView1.SelectedNode.Tag
        Call RWRegistry.SetFTPReceiveTimeout(TmpTag, Me.nFTPReceiveTimeout.Value)
        TreeView1.SelectedNode.Tag = TmpTag
    End Sub

    Private Sub nFTPReceiveTimeout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPReceiveTimeout.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub nFTPReceiveTimeout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPReceiveTimeout.KeyUp
        Dim TmpTag As String

        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = False Then
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetFTPReceiveTimeout(TmpTag, Me.nFTPReceiveTimeout.Value)
            TreeView1.SelectedNode.Tag = TmpTag
        End If
        ' The reset branch writes 1 to the registry first and then moves the control to 1, so both
        ' agree even if the user answers No to nothing further.
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Receive Timeout to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Receive Timeout")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPReceiveTimeout(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPReceiveTimeout.Value = 1
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub nFTPReceiveTimeout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFTPReceiveTimeout.MouseUp
        Dim TmpTag As String

        ' This handler refers to the control through Me, unlike the data-timeout handlers above,
        ' and it behaves the same way.
        If e.Button.ToString = "Right" And Me.nFTPReceiveTimeout.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Receive Timeout to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Receive Timeout")
            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPReceiveTimeout(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPReceiveTimeout.Value = 1
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' A click saves the control's current Value for the selected node.
    ''' </summary>
    Private Sub nFTPSendTimeout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nFTPSendTimeout.Click
        Dim TmpTag As String

        TmpTag = TreeView1.SelectedNode.Tag
        Call RWRegistry.SetFTPSendTimeout(TmpTag, Me.nFTPSendTimeout.Value)
        TreeView1.SelectedNode.Tag = TmpTag
    End Sub

    Private Sub nFTPSendTimeout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPSendTimeout.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub nFTPSendTimeout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPSendTimeout.KeyUp
        Dim TmpTag As String

        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = False Then
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetFTPSendTimeout(TmpTag, Me.nFTPSendTimeout.Value)
            TreeView1.SelectedNode.Tag = TmpTag
        End If
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Send Timeout to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Send Timeout")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                ' The default send timeout is 1, the same as every other timeout in this file.
                Call RWRegistry.SetFTPSendTimeout(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPSendTimeout.Value = 1
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub nFTPSendTimeout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFTPSendTimeout.MouseUp
        Dim TmpTag As String

        If e.Button.ToString = "Right" And Me.nFTPSendTimeout.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Send Timeout to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Send Timeout")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPSendTimeout(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.nFTPSendTimeout.Value = 1
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Click fires after the check box has toggled, so Checked is already the new state: checked
    ''' stores 1 and unchecked stores 0.
    ''' </summary>
    Private Sub cbFTPTrace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFTPTrace.Click
        Dim TmpTag As String

        If Me.cbFTPTrace.Checked = True Then
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetFTPTrace(TmpTag, 1)
            TreeView1.SelectedNode.Tag = TmpTag
        Else
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetFTPTrace(TmpTag, 0)
            TreeView1.SelectedNode.Tag = TmpTag
        End If
    End Sub

    Private Sub cbFTPTrace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbFTPTrace.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbFTPTrace_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbFTPTrace.KeyUp
        Dim TmpTag As String

        Set_Control_Active_State(e)
        ' The check box has no plain-Enter save. Only Enter with the flag set does anything here,
        ' and it resets tracing to off, stored as 0.
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Trace to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Trace")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPTrace(TmpTag, 0)
                TreeView1.SelectedNode.Tag = TmpTag
                ' Assigning Checked from code does not raise Click, so cbFTPTrace_Click does not
                ' write the value a second time.
                Me.cbFTPTrace.Checked = False
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub cbFTPTrace_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbFTPTrace.MouseUp
        Dim TmpTag As String

        ' A right-click resets to the same unchecked default as the Enter route.
        If e.Button.ToString = "Right" And Me.cbFTPTrace.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set FTP Trace to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: FTP Trace")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetFTPTrace(TmpTag, 0)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.cbFTPTrace.Checked = False
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close runs the form's normal closing sequence on this form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the resize check box and the max-size box for the selected node. Each control is
    ''' disabled and emptied when its value comes back as -1.
    ''' </summary>
    Private Sub CheckImportResize(ByRef Path As String)
        Dim TmpPixelSize As Integer
        Dim TmpResize As Integer


        ' A value of 1 checks the box and any other value except -1 clears it. With -1, the box is
        ' both disabled and cleared.
        TmpResize = RWRegistry.GetResizeToPixelSize(TreeView1.SelectedNode.Tag)

        If TmpResize <> -1 Then
            Me.cbResizeToPixelSize.Enabled = True
            If TmpResize = 1 Then
                Me.cbResizeToPixelSize.Checked = True
            Else
                Me.cbResizeToPixelSize.Checked = False
            End If
        Else
            Me.cbResizeToPixelSize.Enabled = False
            Me.cbResizeToPixelSize.Checked = False
        End If

        ' The size box follows the check box's Enabled state, not its Checked state, so this step
        ' must run after the one above. For example, resize 0 and size 800 give an enabled,
        ' unchecked box and an enabled size box showing 800. Resize -1 and size 800 leave both
        ' controls disabled and the size box blank.
        TmpPixelSize = RWRegistry.GetMaxImportPixelSize(TreeView1.SelectedNode.Tag)

        If TmpPixelSize <> -1 Then
            If Me.cbResizeToPixelSize.Enabled = True Then
                Me.cboMaxImportPixelSize.Enabled = True
                ' The Integer becomes text by implicit conversion. Text that matches a list item
                ' can change the selection and so run cboMaxImportPixelSize_SelectedIndexChanged,
                ' which writes the same value back.
                Me.cboMaxImportPixelSize.Text = TmpPixelSize
            Else
                Me.cboMaxImportPixelSize.Enabled = False
                Me.cboMaxImportPixelSize.Text = ""
            End If
        Else
            Me.cboMaxImportPixelSize.Enabled = False
            Me.cboMaxImportPixelSize.Text = ""
        End If

    End Sub

    Private Sub cbResizeToPixelSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbResizeToPixelSize.Click
        Dim TmpTag As String

        ' Checked stores 1 and unchecked stores 0, read after Click has already toggled the box.
        If Me.cbResizeToPixelSize.Checked = True Then
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetResizeToPixelSize(TmpTag, 1)
            TreeView1.SelectedNode.Tag = TmpTag
        Else
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetResizeToPixelSize(TmpTag, 0)
            TreeView1.SelectedNode.Tag = TmpTag
        End If
    End Sub

    Private Sub cbResizeToPixelSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbResizeToPixelSize.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbResizeToPixelSize_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbResizeToPixelSize.KeyUp
        Dim TmpTag As String

        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = True Then
            ' The prompt and its title use the check box caption, so changing the caption changes
            ' both.
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & Me.cbResizeToPixelSize.Text & " to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: " & Me.cbResizeToPixelSize.Text)

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                ' The default here is 1, the checked state, unlike FTP Trace, whose default is
                ' unchecked.
                Call RWRegistry.SetResizeToPixelSize(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.cbResizeToPixelSize.Checked = True
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub cbResizeToPixelSize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbResizeToPixelSize.MouseUp
        Dim TmpTag As String

        ' A right-click on the enabled box resets it to checked, the same default as the Enter
        ' route.
        If e.Button.ToString = "Right" And Me.cbResizeToPixelSize.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & Me.cbResizeToPixelSize.Text & " to Default?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "WARNING: " & Me.cbResizeToPixelSize.Text)

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetResizeToPixelSize(TmpTag, 1)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.cbResizeToPixelSize.Checked = True
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub cboMaxImportPixelSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMaxImportPixelSize.KeyDown
        ' KeyDown only refreshes k_Control_Active for the KeyUp that follows.
        Set_Control_Active_State(e)
    End Sub

    Private Sub cboMaxImportPixelSize_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMaxImportPixelSize.KeyUp
        Dim TmpTag As String

        Set_Control_Active_State(e)
        ' Empty or non-numeric text is not saved. A fractional entry is rounded to even, so
        ' "500.5" saves 500 and "501.5" saves 502.
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = False And IsNumeric(Me.cboMaxImportPixelSize.Text) Then
            TmpTag = TreeView1.SelectedNode.Tag
            Call RWRegistry.SetMaxImportPixelSize(TmpTag, CInt(Me.cboMaxImportPixelSize.Text))
            TreeView1.SelectedNode.Tag = TmpTag
        End If
        ' Enter with the flag set resets the size to 500 instead of saving the typed text. The
        ' first branch leaves the flag unchanged, so both branches cannot run for one key release.
        If e.KeyCode = Keys.Enter And Me.k_Control_Active = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to set Max Import Pixel Size to default", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Warning!: Max Import Pixel Size")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetMaxImportPixelSize(TmpTag, 500)
                TreeView1.SelectedNode.Tag = TmpTag
                ' Setting Text to "500" can also select a matching list item and fire
                ' SelectedIndexChanged, which stores 500 a second time.
                Me.cboMaxImportPixelSize.Text = "500"
            End If
            Me.k_Control_Active = False
        End If
    End Sub

    Private Sub cboMaxImportPixelSize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboMaxImportPixelSize.MouseUp
        Dim TmpTag As String

        ' A right-click resets the size to 500 only while the box is enabled, that is, while the
        ' resize setting exists for the node.
        If e.Button.ToString = "Right" And cboMaxImportPixelSize.Enabled = True Then
            Dim result As MsgBoxResult = MsgBox("Are you sure you want to set Max Import Pixel Size to default", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Warning!: Max Import Pixel Size")

            If result = MsgBoxResult.Yes Then
                TmpTag = TreeView1.SelectedNode.Tag
                Call RWRegistry.SetMaxImportPixelSize(TmpTag, 500)
                TreeView1.SelectedNode.Tag = TmpTag
                Me.cboMaxImportPixelSize.Text = "500"
            End If
            Me.k_Control_Active = False
        End If

    End Sub

    ''' <summary>
    ''' Picking an item from the list saves it at once, with no Enter needed.
    ''' </summary>
    Private Sub cboMaxImportPixelSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMaxImportPixelSize.SelectedIndexChanged
        Dim TmpTag As String

        TmpTag = TreeView1.SelectedNode.Tag
        ' This also runs when the box is blanked for a version without the setting, which saves
        ' nothing, as in the Enter save.
        If IsNumeric(Me.cboMaxImportPixelSize.Text) Then Call RWRegistry.SetMaxImportPixelSize(TmpTag, CInt(Me.cboMaxImportPixelSize.Text))
        TreeView1.SelectedNode.Tag = TmpTag
    End Sub

    ''' <summary>
    ''' Hands a fixed web address to Process.Start, which opens it with whatever program the system
    ''' associates with that kind of address.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")

    End Sub

End Class
