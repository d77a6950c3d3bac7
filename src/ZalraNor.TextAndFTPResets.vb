' Code-behind for the form's settings page, where each option is read from and written to a
' registry key through RWRegistry. Every write follows the same steps: take the selected TreeView
' node, read its Tag as the path string, call the matching RWRegistry setter with that path and a
' value, then store the path back into the Tag. A right-click on an enabled control asks for
' confirmation, writes a fixed default and updates the control to show it. Key events go through
' Set_Control_Active_State, and the KeyUp handlers then read the shared k_Control_Active field:
' Enter with it False stores the control's current value, and Enter with it True asks to reset.
' CheckFTP loads the FTP values for a path into the controls and treats -1 as "disable this
' control". SelectedIndexChanged is guarded by ContainsFocus so that values loaded from code are
' not written back.
#Region "Imports"
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

#End Region

Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

#Region "List Sub Menus"
    ''' <summary>
    ''' Right-click reset for the list-sub-menus option. After Yes, 1 is written for the selected
    ''' node's path and the box is shown checked. After No nothing is written, but k_Control_Active
    ''' is still cleared.
    ''' </summary>
    Private Sub cbListSubMenus_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbListSubMenus.MouseUp
        ' MouseButtons.Right formats as "Right", so only right-button releases pass this test, and
        ' a disabled box ignores them. And evaluates both operands, which here are two plain
        ' property reads.
        If e.Button.ToString = "Right" And cbListSubMenus.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to reset " & cbListSubMenus.Text & " to default", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warning! " & cbListSubMenus.Text)
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                ' This needs a selected node whose Tag holds the path string. With no selection,
                ' nCurNode is Nothing and reading its Tag throws a NullReferenceException.
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                ' CType throws InvalidCastException if the Tag holds something other than a
                ' String. A Tag of Nothing gives a Path of Nothing.
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetFontListSubMenus(Path, 1)
                ' Path goes back into the Tag after the registry call, so the node carries
                ' whatever Path holds once the setter has returned.
                nCurNode.Tag = Path
                ' Setting Checked from code does not raise Click, so this only brings the display
                ' in line with the stored 1.
                cbListSubMenus.Checked = True
            End If
            ' Cleared whether the answer was Yes or No. The KeyUp handlers below treat a True
            ' value on Enter as a reset request.
            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "List Top Section"
    ''' <summary>
    ''' Same confirm-then-reset steps for the top-section option, with 1 written through
    ''' SetFontListTopSection.
    ''' </summary>
    Private Sub cbListTopSection_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbListTopSection.MouseUp
        If e.Button.ToString = "Right" And cbListTopSection.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to reset " & cbListTopSection.Text & " to default", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warning! " & cbListTopSection.Text)
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                ' The default for this option is 1, shown as a checked box.
                RWRegistry.SetFontListTopSection(Path, 1)
                nCurNode.Tag = Path
                cbListTopSection.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "List Type List Icons"
    ''' <summary>
    ''' Same reset steps for the type-list icon option; its default, 1, goes through
    ''' SetFontListTypeIcons.
    ''' </summary>
    Private Sub cbListTypeIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbListTypeIcon.MouseUp
        If e.Button.ToString = "Right" And cbListTypeIcon.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to reset " & cbListTypeIcon.Text & " to default", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warning! " & cbListTypeIcon.Text)
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                ' The box is checked right after this, to mirror the stored 1.
                RWRegistry.SetFontListTypeIcons(Path, 1)
                nCurNode.Tag = Path
                cbListTypeIcon.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "Live Preview"
    ''' <summary>
    ''' Right-click reset for live preview, storing 1 through SetLivePreview.
    ''' </summary>
    Private Sub cbLivePreview_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbLivePreview.MouseUp
        If e.Button.ToString = "Right" And cbLivePreview.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to reset " & cbLivePreview.Text & " to default", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warning! " & cbLivePreview.Text)
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetLivePreview(Path, 1)
                nCurNode.Tag = Path
                cbLivePreview.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "Use Smart Quotes"
    ''' <summary>
    ''' Right-click reset for smart quotes, storing 1 through SetUseSmartQuotes.
    ''' </summary>
    Private Sub cbSmartQuotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbSmartQuotes.MouseUp
        If e.Button.ToString = "Right" And cbSmartQuotes.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to reset " & cbSmartQuotes.Text & " to default", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warning! " & cbSmartQuotes.Text)
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetUseSmartQuotes(Path, 1)
                nCurNode.Tag = Path
                cbSmartQuotes.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "GroupBox Arrows"
    ''' <summary>
    ''' Both key-down and key-up are passed to Set_Control_Active_State while this group box has
    ''' focus. No setting is written here.
    ''' </summary>
    Private Sub gbArrows_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbArrows.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub gbArrows_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbArrows.KeyUp
        Call Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox Bitmap Fills"
    ''' <summary>
    ''' Same forwarding as the other group boxes. Dropping the Call keyword makes no difference in
    ''' Visual Basic.
    ''' </summary>
    Private Sub gbBitmapFills_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Set_Control_Active_State(e)
    End Sub

    Private Sub gbBitmapFills_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox FillBlob HitDetection "
    ''' <summary>
    ''' Key events on this group box only reach Set_Control_Active_State.
    ''' </summary>
    Private Sub gbFillBlobHitDetect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbFillBlobHitDetect.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub gbFillBlobHitDetect_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbFillBlobHitDetect.KeyUp
        Call Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox FontList"
    ''' <summary>
    ''' Forwards key events from the font-list group box; nothing is stored.
    ''' </summary>
    Private Sub gbFontList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbFontList.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub gbFontList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbFontList.KeyUp
        Call Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox FreehandEnd HitDetection"
    ''' <summary>
    ''' Any key pressed while this group box has focus opens a reset prompt for the zoom-to-fit
    ''' option, not only Enter. Set_Control_Active_State is not called here, and k_Control_Active is
    ''' left unchanged.
    ''' </summary>
    Private Sub gbFreehandEndHitDetect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbFreehandEndHitDetect.KeyDown
        Dim answer As MsgBoxResult

        ' vbCr puts the question on two lines. The option's caption fills both the prompt and the
        ' title.
        answer = MsgBox("Are you sure you want to" & vbCr _
         & "set " & cbZoomToFit.Text & " to Default?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "WARNING: " & cbZoomToFit.Text)

        If answer = MsgBoxResult.Yes Then
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)

            ' Yes stores 1 through SetZoomToFitOnImport for the selected node's path, and
            ' cbZoomToFit is then checked to match.
            RWRegistry.SetZoomToFitOnImport(Path, 1)

            nCurNode.Tag = Path
            cbZoomToFit.Checked = True
        End If

    End Sub

#End Region

#Region "GroupBox MultiStroke Selected Blobs"
    ''' <summary>
    ''' Key events here are forwarded to Set_Control_Active_State only.
    ''' </summary>
    Private Sub gbMSSelectedBlobs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbMSSelectedBlobs.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub gbMSSelectedBlobs_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbMSSelectedBlobs.KeyUp
        Call Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox Selection Blobs"
    ''' <summary>
    ''' Forwarding only; selection-blob values are not touched.
    ''' </summary>
    Private Sub gbSelectionBlobs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbSelectionBlobs.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub gbSelectionBlobs_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbSelectionBlobs.KeyUp
        Call Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox Version"
    ''' <summary>
    ''' Key events on the version group box are forwarded and nothing else.
    ''' </summary>
    Private Sub gbVersion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbVersion.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub gbVersion_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gbVersion.KeyUp
        Call Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox1"
    ''' <summary>
    ''' Forwards key-down and key-up from GroupBox1.
    ''' </summary>
    Private Sub GroupBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GroupBox1.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub GroupBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GroupBox1.KeyUp
        Call Set_Control_Active_State(e)
    End Sub

#End Region

#Region "GroupBox2"
    ''' <summary>
    ''' Forwards key-down and key-up from GroupBox2.
    ''' </summary>
    Private Sub GroupBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GroupBox2.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub GroupBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GroupBox2.KeyUp
        Set_Control_Active_State(e)
    End Sub

#End Region

#Region "FTP Connection Type"
    ''' <summary>
    ''' Key-down only updates the active-state tracking; storing and resetting both happen on
    ''' key-up.
    ''' </summary>
    Private Sub FTPConnectionType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FTPConnectionType.KeyDown
        Call Set_Control_Active_State(e)
    End Sub

    Private Sub FTPConnectionType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FTPConnectionType.KeyUp
        ' This runs before the Enter tests, so the tests read k_Control_Active as this key event
        ' leaves it.
        Call Set_Control_Active_State(e)
        Dim answer As MsgBoxResult

        ' Plain Enter stores the currently selected index as the connection type.
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            ' The zero-based position of the chosen entry is stored as the connection type, so the
            ' third entry stores 2.
            RWRegistry.SetFTPConnectionType(Path, FTPConnectionType.SelectedIndex)
            nCurNode.Tag = Path
        End If

        ' The block above does not assign k_Control_Active, so both Enter tests see the same value
        ' and only one of them matches.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            answer = MsgBox("Are you sure you want to set FTP Connection Type to default", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Warning!: FTP Connection Type")
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                ' The default connection type is index 2, the third entry in the list.
                RWRegistry.SetFTPConnectionType(Path, 2)
                nCurNode.Tag = Path
                ' If the combo box has focus and the index actually changes, this assignment
                ' raises SelectedIndexChanged, which writes 2 again for the same path.
                FTPConnectionType.SelectedIndex = 2
            End If
            ' Cleared after the prompt whatever the answer, so the next plain Enter stores the
            ' selection instead of asking again.
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Right-click version of the Enter reset: on Yes, index 2 is stored and shown.
    ''' </summary>
    Private Sub FTPConnectionType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FTPConnectionType.MouseUp
        Dim answer As MsgBoxResult

        If e.Button.ToString = "Right" And FTPConnectionType.Enabled = True Then
            answer = MsgBox("Are you sure you want to set FTP Connection Type to default", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Warning!: FTP Connection Type")
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetFTPConnectionType(Path, 2)
                nCurNode.Tag = Path
                FTPConnectionType.SelectedIndex = 2
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' This fires both for the user's picks and for code that sets SelectedIndex, such as CheckFTP.
    ''' Testing ContainsFocus stops a load done while focus is elsewhere from writing back the value
    ''' it has just read.
    ''' </summary>
    Private Sub FTPConnectionType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTPConnectionType.SelectedIndexChanged
        If FTPConnectionType.ContainsFocus = True Then
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            ' Choosing the first entry stores 0, and choosing the second stores 1.
            RWRegistry.SetFTPConnectionType(Path, FTPConnectionType.SelectedIndex)
            nCurNode.Tag = Path
        End If
    End Sub

#End Region

#Region "Color Line PopUp"
    ''' <summary>
    ''' The checkbox maps to 1 when checked and 0 when unchecked. With the default AutoCheck, a
    ''' CheckBox flips Checked before raising Click, so this reads the new state.
    ''' </summary>
    Private Sub cbColorLinePopUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbColorLinePopUp.Click
        If cbColorLinePopUp.Checked = True Then
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            ' Checked becomes 1 for the selected node's path.
            RWRegistry.SetColorLinePopup(Path, 1)
            nCurNode.Tag = Path
        Else
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            ' Unchecked becomes 0 for the same path.
            RWRegistry.SetColorLinePopup(Path, 0)
            nCurNode.Tag = Path
        End If
    End Sub

#End Region

#Region "FTP Trace"
    ''' <summary>
    ''' Hands a fixed web address to DesktopOpener.Open. The form reads nothing back from it.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        DesktopOpener.Open("http://live.sysinternals.com/Dbgview.exe")
    End Sub

    ''' <summary>
    ''' Fills the FTP controls from the values stored under Path, one getter per control. A getter
    ''' result of -1 disables its control and leaves its shown value as it was. Any other number
    ''' enables the control and shows that number.
    ''' </summary>
    Private Sub CheckFTP(ByRef Path As String)
        Dim FTPConnectionTypeValue As Integer
        FTPConnectionTypeValue = RWRegistry.GetFTPConnectionType(Path)
        Select Case FTPConnectionTypeValue
            Case -1
                FTPConnectionType.Enabled = False
            Case Else
                FTPConnectionType.Enabled = True
                ' SelectedIndex takes the stored number directly, so it has to match an entry in
                ' the list. The assignment also raises SelectedIndexChanged, where the
                ' ContainsFocus test keeps the value from being written back.
                FTPConnectionType.SelectedIndex = FTPConnectionTypeValue
        End Select

        Dim FTPConnectTimeoutValue As Integer
        FTPConnectTimeoutValue = RWRegistry.GetFTPConnectTimeout(Path)
        Select Case FTPConnectTimeoutValue
            Case -1
                nFTPConnectTimeout.Enabled = False
            Case Else
                nFTPConnectTimeout.Enabled = True
                ' Value takes the stored number unchanged; there is no range check in this method.
                nFTPConnectTimeout.Value = FTPConnectTimeoutValue
        End Select

        Dim FTPConnectRetriesValue As Integer
        ' CInt converts the getter's result to Integer before it is compared with -1.
        FTPConnectRetriesValue = CInt(RWRegistry.GetFTPConnectRetries(Path))
        Select Case FTPConnectRetriesValue
            Case -1
                nFTPConnectRetries.Enabled = False
            Case Else
                nFTPConnectRetries.Enabled = True
                nFTPConnectRetries.Value = FTPConnectRetriesValue
        End Select

        Dim FTPSendTimeout As Integer
        ' Send timeout follows the same rule: -1 disables the control, and anything else is shown.
        FTPSendTimeout = RWRegistry.GetFTPSendTimeout(Path)
        Select Case FTPSendTimeout
            Case -1
                nFTPSendTimeout.Enabled = False
            Case Else
                nFTPSendTimeout.Enabled = True
                nFTPSendTimeout.Value = FTPSendTimeout
        End Select

        Dim FTPDataSendTimeout As Integer
        FTPDataSendTimeout = RWRegistry.GetFTPDataSendTimeout(Path)
        Select Case FTPDataSendTimeout
            Case -1
                nFTPDataSendTimeout.Enabled = False
            Case Else
                nFTPDataSendTimeout.Enabled = True
                nFTPDataSendTimeout.Value = FTPDataSendTimeout
        End Select

        Dim FTPPutFileAttempts As Integer
        ' Put-file attempts use the same -1 test as the timeouts.
        FTPPutFileAttempts = RWRegistry.GetFTPPutFileAttempts(Path)
        Select Case FTPPutFileAttempts
            Case -1
                nFTPPutFileAttempts.Enabled = False
            Case Else
                nFTPPutFileAttempts.Enabled = True
                nFTPPutFileAttempts.Value = FTPPutFileAttempts
        End Select

        Dim FTPReceiveTimeout As Integer
        FTPReceiveTimeout = RWRegistry.GetFTPReceiveTimeout(Path)
        Select Case FTPReceiveTimeout
            Case -1
                nFTPReceiveTimeout.Enabled = False
            Case Else
                nFTPReceiveTimeout.Enabled = True
                nFTPReceiveTimeout.Value = FTPReceiveTimeout
        End Select

        Dim FTPDataReceiveTimeout As Integer
        FTPDataReceiveTimeout = RWRegistry.GetFTPDataReceiveTimeout(Path)
        Select Case FTPDataReceiveTimeout
            Case -1
                nFTPDataReceiveTimeout.Enabled = False
            Case Else
                nFTPDataReceiveTimeout.Enabled = True
                nFTPDataReceiveTimeout.Value = FTPDataReceiveTimeout
        End Select

        ' For the trace flag, -1 disables the box and also unchecks it. Any other value enables
        ' it, but only exactly 1 shows as checked, so 0 and 2 both appear unchecked.
        Dim FTPTrace As Integer
        FTPTrace = RWRegistry.GetFTPTrace(Path)
        Select Case FTPTrace
            Case -1
                cbFTPTrace.Enabled = False
                cbFTPTrace.Checked = False
            Case Else
                cbFTPTrace.Enabled = True
                Select Case FTPTrace
                    Case 1
                        cbFTPTrace.Checked = True
                    Case Else
                        cbFTPTrace.Checked = False
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Key-down on the colour-line checkbox only updates the active-state tracking.
    ''' </summary>
    Private Sub cbColorLinePopUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbColorLinePopUp.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbColorLinePopUp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbColorLinePopUp.KeyUp
        Call Set_Control_Active_State(e)
        Dim answer As MsgBoxResult

        ' Only the reset path reacts to Enter here; toggling the box by mouse or Space raises
        ' Click, and that handler stores 1 or 0.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set " & cbColorLinePopUp.Text & " to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: " & cbColorLinePopUp.Text)
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                ' The default is 1, the checked state, so the box is then checked to agree with
                ' it.
                RWRegistry.SetColorLinePopup(Path, 1)
                nCurNode.Tag = Path
                cbColorLinePopUp.Checked = True
            End If

            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Right-click reset, doing the same as the Enter reset above.
    ''' </summary>
    Private Sub cbColorLinePopUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbColorLinePopUp.MouseUp
        If e.Button.ToString = "Right" And cbColorLinePopUp.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set " & cbColorLinePopUp.Text & " to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: " & cbColorLinePopUp.Text)
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetColorLinePopup(Path, 1)
                nCurNode.Tag = Path
                cbColorLinePopUp.Checked = True
            End If

            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "Bitmap Fill Behavior"
    ''' <summary>
    ''' Dim with an upper bound of 2 makes a three-element array, indices 0 to 2, and only the first
    ''' two are filled. Checked stores {0,0,0} and unchecked stores {1,1,0}, because the third slot
    ''' keeps the Integer default of 0.
    ''' </summary>
    Private Sub cbBitmapFillBehaviour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBitmapFillBehaviour.Click
        Dim BitmapFillBehaviourValue(2) As Integer
        If cbBitmapFillBehaviour.Checked = True Then
            BitmapFillBehaviourValue(0) = 0
            BitmapFillBehaviourValue(1) = 0

            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            RWRegistry.SetBitmapFillBehaviour(Path, BitmapFillBehaviourValue)
            nCurNode.Tag = Path
        Else
            BitmapFillBehaviourValue(0) = 1
            BitmapFillBehaviourValue(1) = 1

            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            RWRegistry.SetBitmapFillBehaviour(Path, BitmapFillBehaviourValue)
            nCurNode.Tag = Path
        End If
    End Sub

    Private Sub cbBitmapFillBehaviour_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbBitmapFillBehaviour.KeyDown
        Set_Control_Active_State(e)
    End Sub

    ''' <summary>
    ''' Enter while k_Control_Active is True asks to reset the bitmap fill behaviour. Other keys
    ''' only update the active-state tracking.
    ''' </summary>
    Private Sub cbBitmapFillBehaviour_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbBitmapFillBehaviour.KeyUp
        Call Set_Control_Active_State(e)
        Dim answer As MsgBoxResult

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set " & cbBitmapFillBehaviour.Text & " to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: " & cbBitmapFillBehaviour.Text)
            If answer = MsgBoxResult.Yes Then
                ' The default is the unchecked pattern {1,1,0}, which is why the box is cleared
                ' afterwards.
                Dim BitmapFillBehaviourValue(2) As Integer
                BitmapFillBehaviourValue(0) = 1
                BitmapFillBehaviourValue(1) = 1

                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetBitmapFillBehaviour(Path, BitmapFillBehaviourValue)
                nCurNode.Tag = Path
                ' Setting Checked from code raises no Click, so the {1,1,0} just stored is not
                ' overwritten.
                cbBitmapFillBehaviour.Checked = False
            End If

            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Right-click reset that stores {1,1,0} and clears the box, as the Enter reset does.
    ''' </summary>
    Private Sub cbBitmapFillBehaviour_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbBitmapFillBehaviour.MouseUp
        If e.Button.ToString = "Right" And cbBitmapFillBehaviour.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set " & cbBitmapFillBehaviour.Text & " to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: " & cbBitmapFillBehaviour.Text)
            If answer = MsgBoxResult.Yes Then
                Dim BitmapFillBehaviourValue(2) As Integer
                BitmapFillBehaviourValue(0) = 1
                BitmapFillBehaviourValue(1) = 1

                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetBitmapFillBehaviour(Path, BitmapFillBehaviourValue)
                nCurNode.Tag = Path
                cbBitmapFillBehaviour.Checked = False
            End If

            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "FTP Connect Retries"
    ''' <summary>
    ''' Stores the control's current Value for the selected node's path when the control is clicked.
    ''' CInt rounds any fractional part, with halves going to the even number, so 2.5 becomes 2.
    ''' </summary>
    Private Sub nFTPConnectRetries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nFTPConnectRetries.Click
        Dim nCurNode As TreeNode
        nCurNode = TreeView1.SelectedNode
        Dim Path As String
        Path = CType(nCurNode.Tag, String)
        RWRegistry.SetFTPConnectRetries(Path, CInt(nFTPConnectRetries.Value))
        nCurNode.Tag = Path
    End Sub

    Private Sub nFTPConnectRetries_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPConnectRetries.KeyDown
        Set_Control_Active_State(e)
    End Sub

    ''' <summary>
    ''' Enter with k_Control_Active False stores the current number; with it True, Enter asks to
    ''' reset the number to 2.
    ''' </summary>
    Private Sub nFTPConnectRetries_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPConnectRetries.KeyUp
        Call Set_Control_Active_State(e)
        Dim answer As MsgBoxResult

        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            RWRegistry.SetFTPConnectRetries(Path, CInt(nFTPConnectRetries.Value))
            nCurNode.Tag = Path

        End If

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set FTP Connect Retries to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: FTP Connect Retries")
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                ' The default for connect retries is 2, and it is written before the control is
                ' updated to show it.
                RWRegistry.SetFTPConnectRetries(Path, 2)
                nCurNode.Tag = Path
                nFTPConnectRetries.Value = 2
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Right-click on the enabled control offers the same reset to 2.
    ''' </summary>
    Private Sub nFTPConnectRetries_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFTPConnectRetries.MouseUp
        If e.Button.ToString = "Right" And nFTPConnectRetries.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set FTP Connect Retries to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: FTP Connect Retries")
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetFTPConnectRetries(Path, 2)
                nCurNode.Tag = Path
                nFTPConnectRetries.Value = 2
            End If

            ' Cleared whatever the answer was.
            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "FTP Connect Timeout"
    ''' <summary>
    ''' Clicking the control stores its Value, converted with CInt, as the connect timeout.
    ''' </summary>
    Private Sub nFTPConnectTimeout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nFTPConnectTimeout.Click
        Dim nCurNode As TreeNode
        nCurNode = TreeView1.SelectedNode
        Dim Path As String
        Path = CType(nCurNode.Tag, String)
        RWRegistry.SetFTPConnectTimeout(Path, CInt(nFTPConnectTimeout.Value))
        nCurNode.Tag = Path
    End Sub

    Private Sub nFTPConnectTimeout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPConnectTimeout.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub nFTPConnectTimeout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPConnectTimeout.KeyUp
        Call Set_Control_Active_State(e)
        Dim answer As MsgBoxResult

        ' A plain Enter stores whatever number the control holds at that moment.
        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            RWRegistry.SetFTPConnectTimeout(Path, CInt(nFTPConnectTimeout.Value))
            nCurNode.Tag = Path
        End If

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set FTP Connect Timeout to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: FTP Connect Timeout")
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                ' The connect timeout default is also 2.
                RWRegistry.SetFTPConnectTimeout(Path, 2)
                nCurNode.Tag = Path
                nFTPConnectTimeout.Value = 2
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Right-click reset for the connect timeout, storing and showing 2.
    ''' </summary>
    Private Sub nFTPConnectTimeout_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nFTPConnectTimeout.MouseUp
        If e.Button.ToString = "Right" And nFTPConnectTimeout.Enabled = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set FTP Connect Timeout to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: FTP Connect Timeout")
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                RWRegistry.SetFTPConnectTimeout(Path, 2)
                nCurNode.Tag = Path
                nFTPConnectTimeout.Value = 2
            End If

            k_Control_Active = False
        End If
    End Sub

#End Region

#Region "FTPDataReceiveTimeout"
    ''' <summary>
    ''' Stores the data receive timeout from the control's Value when the control is clicked.
    ''' </summary>
    Private Sub nFTPDataReceiveTimeout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nFTPDataReceiveTimeout.Click
        Dim nCurNode As TreeNode
        nCurNode = TreeView1.SelectedNode
        Dim Path As String
        Path = CType(nCurNode.Tag, String)
        RWRegistry.SetFTPDataReceiveTimeout(Path, CInt(nFTPDataReceiveTimeout.Value))
        nCurNode.Tag = Path
    End Sub

    Private Sub nFTPDataReceiveTimeout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPDataReceiveTimeout.KeyDown
        Set_Control_Active_State(e)
    End Sub

    ''' <summary>
    ''' Same Enter handling as the other numeric controls: with k_Control_Active False Enter stores
    ''' the value, and with it True Enter asks to reset.
    ''' </summary>
    Private Sub nFTPDataReceiveTimeout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nFTPDataReceiveTimeout.KeyUp
        Call Set_Control_Active_State(e)
        Dim answer As MsgBoxResult


        If e.KeyCode = Keys.Enter And k_Control_Active = False Then
            Dim nCurNode As TreeNode
            nCurNode = TreeView1.SelectedNode
            Dim Path As String
            Path = CType(nCurNode.Tag, String)
            RWRegistry.SetFTPDataReceiveTimeout(Path, CInt(nFTPDataReceiveTimeout.Value))
            nCurNode.Tag = Path
        End If

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            answer = MsgBox("Are you sure you want to" & vbCr & _
                                  "set FTP Data Receive Timeout to Default?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "WARNING: FTP Data Receive Timeout")
            If answer = MsgBoxResult.Yes Then
                Dim nCurNode As TreeNode
                nCurNode = TreeView1.SelectedNode
                Dim Path As String
                Path = CType(nCurNode.Tag, String)
                ' The default for the data receive timeout is 1, not the 2 used for connect
                ' retries and connect timeout.
                RWRegistry.SetFTPDataReceiveTimeout(Path, 1)
                nCurNode.Tag = Path
                ' The control is given the same 1, so the display matches the stored value.
                nFTPDataReceiveTimeout.Value = 1
            End If
            ' Cleared after the prompt, so the next plain Enter stores the shown value.
            k_Control_Active = False
        End If
    End Sub


#End Region

End Class
