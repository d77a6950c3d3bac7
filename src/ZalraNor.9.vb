Imports Microsoft.Win32

Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

#Region "Item Settings: Selection"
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

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click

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
                Call RWRegistry.SetAutoDeselectFreehand(tmpstr, 0)
                treeNode.Tag = tmpstr
                ' Setting Checked from code does not raise Click, so the default is not written a
                ' second time.
                Me.cbAutoDeselectFreehand.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub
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
    Private Sub cbFreehandPtrCrosshair_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbFreehandPtrCrosshair.KeyDown
        Call Set_Control_Active_State(e)
    End Sub
    Private Sub cbFreehandPtrCrosshair_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbFreehandPtrCrosshair.KeyUp
        Call Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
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
        Dim treeNode As TreeNode = TreeView1.SelectedNode
        Dim tmpstr As String = treeNode.Tag
        Call RWRegistry.SetAutoJoinDelay(tmpstr, nAutoJoinDelay.Value)
        treeNode.Tag = tmpstr
    End Sub
    Private Sub nAutoJoinDelay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nAutoJoinDelay.KeyDown
        Call Set_Control_Active_State(e)
    End Sub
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
                nAutoJoinDelay.Value = 500
            End If
        End If
    End Sub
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

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("http://www.xara.com")
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("http://www.talkgraphics.com")
    End Sub

    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem1.Click

    End Sub

    Private Sub nExportJPEGCompression_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nExportJPEGCompression.Click
        Dim treeNode As TreeNode = TreeView1.SelectedNode
        Dim tmpstr As String = treeNode.Tag
        Call RWRegistry.SetExportJPEGCompression(tmpstr, nExportJPEGCompression.Value)
        treeNode.Tag = tmpstr
    End Sub
    Private Sub nExportJPEGCompression_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nExportJPEGCompression.KeyDown
        Call Set_Control_Active_State(e)
    End Sub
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
        End If
    End Sub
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

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_Exit.Click
        ' The application path is read from the selected version before the form closes. Shell is
        ' called without waiting, with style 1 (normal window with focus), so the launched program
        ' runs on after this tool exits.
        If cbLaunchSelected.Checked = True Then
            Dim treeNode As TreeNode = TreeView1.SelectedNode
            Dim tmpstr As String = treeNode.Tag
            Dim apppath As String
            ' The same tag key is used to find the executable for the chosen version.
            apppath = RWRegistry.GetAppPath(tmpstr)
            treeNode.Tag = tmpstr
            Shell(apppath, 1, False)
        End If
        Me.Close()
    End Sub

End Class
