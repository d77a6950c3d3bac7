' Builds a plain-text summary of the option controls on this form and lets the user reset single
' checkbox options to fixed defaults. buildsParagraph overwrites the shared field sParagraph from
' the selected TreeView1 node's text, the version labels and each control it covers, and writes
' nothing back to any control. Each checkbox below has a KeyDown and a KeyUp handler that both
' pass the key event to Set_Control_Active_State, and KeyUp then asks for confirmation on Enter
' only while k_Control_Active is true; most also have a MouseUp handler, where a right-button
' release on an enabled checkbox asks without consulting that flag. On Yes, the selected node's
' Tag string goes through the matching setter with the option's default value, is stored back in
' Tag, and the checkbox is set to agree; k_Control_Active is cleared after each prompt whatever
' the answer.
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports ZalraNor.RWRegistry
Imports System.Drawing.Imaging
Imports System.Diagnostics


Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds sParagraph from scratch on each call, so repeated calls never pile up text. Lines
    ''' appear in the fixed order of the checks below, each ending in vbCrLf. TreeView1.SelectedNode
    ''' is read without a check, so with no node selected the header line throws a
    ''' NullReferenceException and sParagraph is left as Nothing.
    ''' </summary>
    Public Sub buildsParagraph()

        sParagraph = Nothing
        ' Header: the selected node's text, then the contents of lblVersion and lblIniVersion,
        ' followed by two line breaks so a blank line separates it from the option lines.
        sParagraph = TreeView1.SelectedNode.Text & ": " & lblVersion.Text & ", Ini File Version: " & lblIniVersion.Text & vbCrLf & vbCrLf

        ' Each checkbox follows the same two-level rule: Enabled decides whether the option is
        ' listed at all, Checked only picks Yes or No. A disabled checkbox therefore adds no line
        ' rather than a No line; for example, an enabled, unchecked cbAllPagesTheSame adds "All
        ' Pages the Same: No", while a disabled one adds nothing.
        If cbAllPagesTheSame.Enabled = True Then
            If cbAllPagesTheSame.Checked = True Then
                sParagraph = sParagraph & "All Pages the Same: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "All Pages the Same: No" & vbCrLf
            End If
        End If

        If cbColorLinePopUp.Enabled = True Then
            If cbColorLinePopUp.Checked = True Then
                sParagraph = sParagraph & "Color Line Popup Menu enabled: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Color Line Popup Menu enabled: No" & vbCrLf
            End If
        End If

        If cbHarderToDock.Enabled = True Then
            If cbHarderToDock.Checked = True Then
                sParagraph = sParagraph & "Galleries Harder to Dock: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Galleries Harder to Dock: No" & vbCrLf
            End If
        End If

        If cbHighQualityAA.Enabled = True Then
            If cbHighQualityAA.Checked = True Then
                sParagraph = sParagraph & "High Quality Anti Aliasing: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "High Quality Anti Aliasing: No" & vbCrLf
            End If
        End If

        If cbLoadCurrentAttributes.Enabled = True Then
            If cbLoadCurrentAttributes.Checked = True Then
                sParagraph = sParagraph & "Load Current Attributes: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Load Current Attributes: No" & vbCrLf
            End If
        End If

        If cbMakeBak.Enabled = True Then
            If cbMakeBak.Checked = True Then
                sParagraph = sParagraph & "Make Bak Files: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Make Bak Files: No" & vbCrLf
            End If
        End If


        If cbPressureMode.Enabled = True Then
            If cbPressureMode.Checked = True Then
                sParagraph = sParagraph & "Pen Support Pressure Mode: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Pen Support Pressure Mode: No" & vbCrLf
            End If
        End If

        If cbCreateCurve.Enabled = True Then
            If cbCreateCurve.Checked = True Then
                sParagraph = sParagraph & "Shape Editor Create Curve: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Shape Editor Create Curve: No" & vbCrLf
            End If
        End If

        If cbCreateCusp.Enabled = True Then
            If cbCreateCusp.Checked = True Then
                sParagraph = sParagraph & "Shape Editor Create Cusp: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Shape Editor Create Cusp: No" & vbCrLf
            End If
        End If

        If cbTransparencyBecomesCurrent.Enabled = True Then
            If cbTransparencyBecomesCurrent.Checked = True Then
                sParagraph = sParagraph & "Transparency Becomes Current: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Transparency Becomes Current: No" & vbCrLf
            End If
        End If

        If cbZoomToFit.Enabled = True Then
            If cbZoomToFit.Checked = True Then
                sParagraph = sParagraph & "Zoom to Fit on Import: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Zoom to Fit on Import: No" & vbCrLf
            End If
        End If

        ' Unlike the other checkboxes, this one reports one of two modes instead of Yes or No:
        ' checked gives Zoom, unchecked gives Scroll.
        If cbMouseWheelZoom.Enabled = True Then
            If cbMouseWheelZoom.Checked = True Then
                sParagraph = sParagraph & "Mouse Wheel set to Zoom" & vbCrLf
            Else
                sParagraph = sParagraph & "Mouse Wheel set to Scroll" & vbCrLf
            End If
        End If

        ' sColor through sColor4 hold the trimmed text of the guides, mask, deactivation,
        ' selection and stripe colours; only sColor is always assigned, the others only when their
        ' button is enabled.
        Dim sColor As String
        Dim sColor1 As String
        Dim sColor2 As String
        Dim sColor3 As String
        Dim sColor4 As String

        ' Color.ToString gives "Color [Name]" for a named colour and "Color [A=.., R=.., G=..,
        ' B=..]" for one built from components. InStr returns 0 when there is no comma, which
        ' equals Nothing for an Integer, so named colours are kept as they are. Otherwise Mid
        ' starts two characters past the first comma, skipping the comma and its space, and "Color
        ' [" is put back in front. Example: "Color [A=255, R=10, G=20, B=30]" has its first comma
        ' at position 13, Mid from 15 gives "R=10, G=20, B=30]", and the result is "Color [R=10,
        ' G=20, B=30]", with the alpha part dropped.
        If InStr(btnColour.BackColor.ToString, ",") = Nothing Then
            sColor = btnColour.BackColor.ToString
        Else
            sColor = "Color [" & Mid(btnColour.BackColor.ToString, (InStr(btnColour.BackColor.ToString, ",")) + 2)
        End If

        ' The guides colour line is always written, whatever btnColour's Enabled state, while the
        ' four colours below are each gated by their own button's Enabled.
        sParagraph = sParagraph & "Guides Color = " & sColor & vbCrLf


        ' Same comma trimming as for the guides colour; a disabled btnMaskColor adds no line.
        If btnMaskColor.Enabled = True Then

            If InStr(btnMaskColor.BackColor.ToString, ",") = Nothing Then
                sColor1 = btnMaskColor.BackColor.ToString
            Else
                sColor1 = "Color [" & Mid(btnMaskColor.BackColor.ToString, (InStr(btnMaskColor.BackColor.ToString, ",")) + 2)
            End If

            sParagraph = sParagraph & "Mask Color = " & sColor1 & vbCrLf

        End If

        ' Deactivation, selection and stripe colours repeat the same trimming, each skipped when
        ' its button is disabled, so any of these lines may be absent independently.
        If btnDeactivationColor.Enabled = True Then
            If InStr(btnDeactivationColor.BackColor.ToString, ",") = Nothing Then
                sColor2 = btnDeactivationColor.BackColor.ToString
            Else
                sColor2 = "Color [" & Mid(btnDeactivationColor.BackColor.ToString, (InStr(btnDeactivationColor.BackColor.ToString, ",")) + 2)
            End If

            sParagraph = sParagraph & "Deactivation Color = " & sColor2 & vbCrLf

        End If

        If btnSelectionColor.Enabled = True Then
            If InStr(btnSelectionColor.BackColor.ToString, ",") = Nothing Then
                sColor3 = btnSelectionColor.BackColor.ToString
            Else
                sColor3 = "Color [" & Mid(btnSelectionColor.BackColor.ToString, (InStr(btnSelectionColor.BackColor.ToString, ",")) + 2)
            End If

            sParagraph = sParagraph & "Selection Color = " & sColor3 & vbCrLf

        End If

        If btnStripeColor.Enabled = True Then

            If InStr(btnStripeColor.BackColor.ToString, ",") = Nothing Then
                sColor4 = btnStripeColor.BackColor.ToString
            Else
                sColor4 = "Color [" & Mid(btnStripeColor.BackColor.ToString, (InStr(btnStripeColor.BackColor.ToString, ",")) + 2)
            End If

            sParagraph = sParagraph & "Stripe Color = " & sColor4 & vbCrLf

        End If

        If cbBitmapFillBehaviour.Enabled = True Then
            If cbBitmapFillBehaviour.Checked = True Then
                sParagraph = sParagraph & "Retain Previous Bitmap Fill Settings on Drag-n-Drop: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Retain Previous Bitmap Fill Settings on Drag-n-Drop: No" & vbCrLf
            End If
        End If

        ' These four blob values are always listed, with no Enabled test, unlike the numeric
        ' controls after them. Value is a Decimal that & turns into its string form under the
        ' current culture.
        sParagraph = sParagraph & "Selection Blobs Selected value: " & nSelectedBlobs.Value & vbCrLf
        sParagraph = sParagraph & "Selection Blobs UnSelected value: " & nUnselectedBlobs.Value & vbCrLf
        sParagraph = sParagraph & "Multi Stage Selection Blobs Selected value: " & nMSselectedBlobs.Value & vbCrLf
        sParagraph = sParagraph & "Multi Stage Selection Blobs UnSelected value: " & nMSunselectedBlobs.Value & vbCrLf

        ' Hit detect values are gated by Enabled, so a disabled control adds no line even though
        ' it still holds a value.
        If nFillBlobHitDetect.Enabled = True Then
            sParagraph = sParagraph & "Fill Blobs Hit Detect value: " & nFillBlobHitDetect.Value & vbCrLf
        End If

        If nFreehandEndHitDetect.Enabled = True Then
            sParagraph = sParagraph & "Freehand End Hit Detect value: " & nFreehandEndHitDetect.Value & vbCrLf
        End If

        ' cbCreateBitmapDPI, like cboMaxImportPixelSize and FTPConnectionType further down,
        ' contributes its Text, so the summary shows whatever text the control currently displays
        ' rather than a parsed number.
        If cbCreateBitmapDPI.Enabled = True Then
            sParagraph = sParagraph & "Create Bitmap Copy DPI: " & cbCreateBitmapDPI.Text & vbCrLf
        End If

        If nExportJPEGCompression.Enabled = True Then
            sParagraph = sParagraph & "Export JPEG Quality: " & nExportJPEGCompression.Value.ToString & vbCrLf
        End If

        ' The four arrow scale values are each gated on their own, so any mix of enabled and
        ' disabled arrow controls simply drops the disabled ones.
        If nupArrow1.Enabled = True Then
            sParagraph = sParagraph & "Arrow Scale 1 value: " & nupArrow1.Value & vbCrLf
        End If

        If nupArrow2.Enabled = True Then
            sParagraph = sParagraph & "Arrow Scale 2 value: " & nupArrow2.Value & vbCrLf
        End If

        If nupArrow3.Enabled = True Then
            sParagraph = sParagraph & "Arrow Scale 3 value: " & nupArrow3.Value & vbCrLf
        End If

        If nupArrow4.Enabled = True Then
            sParagraph = sParagraph & "Arrow Scale 4 value: " & nupArrow4.Value & vbCrLf
        End If

        ' The font list, preview, smart quotes and resize options follow the same
        ' Enabled-then-Checked rule, and their lines appear in this order whatever the layout of
        ' the controls.
        If cbListFullNames.Enabled = True Then
            If cbListFullNames.Checked = True Then
                sParagraph = sParagraph & "List Full Names in Text Tool Font List: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "List Full Names in Text Tool Font List: No" & vbCrLf
            End If
        End If

        If cbListInFonts.Enabled = True Then
            If cbListInFonts.Checked = True Then
                sParagraph = sParagraph & "Use Font to list it in the Text Tool Font List: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Use Font to list it in the Text Tool Font List: No" & vbCrLf
            End If
        End If

        If cbListSubMenus.Enabled = True Then
            If cbListSubMenus.Checked = True Then
                sParagraph = sParagraph & "Use Submenus to list Font Styles: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Use Submenus to list Font Styles: No" & vbCrLf
            End If
        End If

        If cbListTopSection.Enabled = True Then
            If cbListTopSection.Checked = True Then
                sParagraph = sParagraph & "List Used Fonts in Top Section of Text Tool Font List: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "List Used Fonts in Top Section of Text Tool Font List: No" & vbCrLf
            End If
        End If

        If cbListTypeIcon.Enabled = True Then
            If cbListTypeIcon.Checked = True Then
                sParagraph = sParagraph & "Show Type Icon in Text Tool Font List: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Show Type Icon in Text Tool Font List: No" & vbCrLf
            End If
        End If

        If cbInstantPreview.Enabled = True Then
            If cbInstantPreview.Checked = True Then
                sParagraph = sParagraph & "Use Instant Preview: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Use Instant Preview: No" & vbCrLf
            End If
        End If

        If cbLivePreview.Enabled = True Then
            If cbLivePreview.Checked = True Then
                sParagraph = sParagraph & "Use Live Preview: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Use Live Preview: No" & vbCrLf
            End If
        End If

        If cbSmartQuotes.Enabled = True Then
            If cbSmartQuotes.Checked = True Then
                sParagraph = sParagraph & "Use Smart Quotes: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Use Smart Quotes: No" & vbCrLf
            End If
        End If

        If cbResizeToPixelSize.Enabled = True Then
            If cbResizeToPixelSize.Checked = True Then
                sParagraph = sParagraph & "Resize to Pixel Size: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "Resize to Pixel Size: No" & vbCrLf
            End If
        End If

        If cboMaxImportPixelSize.Enabled = True Then
            sParagraph = sParagraph & "Max Import Pixel Size: " & cboMaxImportPixelSize.Text & vbCrLf
        End If

        If FTPConnectionType.Enabled = True Then
            sParagraph = sParagraph & "FTP Connection Type: " & FTPConnectionType.Text & vbCrLf
        End If

        ' The FTP timeout and retry lines append a unit word and are each listed only when their
        ' control is enabled; for example, an enabled nFTPConnectTimeout holding 30 yields "FTP
        ' Connection Timeout: 30 seconds".
        If nFTPConnectTimeout.Enabled = True Then
            sParagraph = sParagraph & "FTP Connection Timeout: " & nFTPConnectTimeout.Value & " seconds" & vbCrLf
        End If

        If nFTPConnectRetries.Enabled = True Then
            sParagraph = sParagraph & "FTP Connection Retries: " & nFTPConnectRetries.Value & " attempts" & vbCrLf
        End If

        If nFTPSendTimeout.Enabled = True Then
            sParagraph = sParagraph & "FTP Send Timeout: " & nFTPSendTimeout.Value & " seconds" & vbCrLf
        End If

        If nFTPDataSendTimeout.Enabled = True Then
            sParagraph = sParagraph & "FTP Send Data Timeout: " & nFTPDataSendTimeout.Value & " seconds" & vbCrLf
        End If

        If nFTPPutFileAttempts.Enabled = True Then
            sParagraph = sParagraph & "FTP Put File Attempts: " & nFTPPutFileAttempts.Value & " attempts" & vbCrLf
        End If

        If nFTPReceiveTimeout.Enabled = True Then
            sParagraph = sParagraph & "FTP Receive Timeout: " & nFTPReceiveTimeout.Value & " seconds" & vbCrLf
        End If

        If nFTPDataReceiveTimeout.Enabled = True Then
            sParagraph = sParagraph & "FTP Data Receive Timeout: " & nFTPDataReceiveTimeout.Value & " seconds" & vbCrLf
        End If

        If cbFTPTrace.Enabled = True Then
            If cbFTPTrace.Checked = True Then
                sParagraph = sParagraph & "FTP Trace Enabled: Yes" & vbCrLf
            Else
                sParagraph = sParagraph & "FTP Trace Enabled: No" & vbCrLf
            End If
        End If

        ' Footer: three line breaks leave two blank lines after the last option, then the current
        ' local date and time from Now() in the culture's default string form, five spaces, the
        ' fixed text ZalraNor and MyVersion.Text.
        sParagraph = sParagraph & vbCrLf & vbCrLf & vbCrLf & "Printed: " & Now() & "     " & "ZalraNor" & " " & MyVersion.Text & vbCrLf


    End Sub

#Region "Checkbox Warnings"

    ''' <summary>
    ''' KeyDown only passes the event to Set_Control_Active_State; any reset waits for KeyUp, so
    ''' holding Enter down does not prompt until the key is released.
    ''' </summary>
    Private Sub cbAllPagesTheSame_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbAllPagesTheSame.KeyDown
        Set_Control_Active_State(e)
    End Sub

    ''' <summary>
    ''' The event goes to Set_Control_Active_State before k_Control_Active is tested, so whatever
    ''' that call does to the flag for this key release decides whether a prompt appears.
    ''' </summary>
    Private Sub cbAllPagesTheSame_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbAllPagesTheSame.KeyUp

        Set_Control_Active_State(e)

        ' A prompt needs both the released key to be Enter and k_Control_Active to be true at that
        ' moment; Enter alone does nothing.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            ' The checkbox's own Text appears in both the question and the title, so the prompt
            ' always names the option being reset.
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbAllPagesTheSame.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbAllPagesTheSame.Text)
            If answer = MsgBoxResult.Yes Then
                ' The default written for this option is 1, which matches the checkbox being
                ' checked a few lines later; change the two together or the stored value and the
                ' control will disagree.
                Dim iAllPagesTheSame As Integer = 1
                ' If no node is selected, Node is Nothing and reading its Tag throws. Tag is an
                ' Object and is converted to String on assignment to Path.
                Dim Node As TreeNode = TreeView1.SelectedNode
                ' The selected node's Tag is read into Path, the setter is given Path, and
                ' the result is written back to Tag. Any change the setter makes to Path is
                ' stored only through this write-back.
                Dim Path As String = Node.Tag
                SetAllPagesTheSame(Path, iAllPagesTheSame)
                Node.Tag = Path
                cbAllPagesTheSame.Checked = True
            End If
            ' The flag is cleared whether the answer was Yes or No, so another Enter release
            ' prompts only once the flag is true again.
            k_Control_Active = False
        End If

    End Sub

    ''' <summary>
    ''' Right-click path: e.Button is compared by its enum name, so only a release of the right
    ''' button matches, and the checkbox must be enabled. k_Control_Active is not consulted here,
    ''' though it is still cleared after the prompt as in the key path.
    ''' </summary>
    Private Sub cbAllPagesTheSame_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbAllPagesTheSame.MouseUp

        If e.Button.ToString = "Right" And cbAllPagesTheSame.Enabled = True Then
            ' The prompt and the Yes branch repeat the KeyUp handler's, so a change to this
            ' option's default has to be made in both handlers.
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbAllPagesTheSame.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbAllPagesTheSame.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iAllPagesTheSame As Integer = 1
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetAllPagesTheSame(Path, iAllPagesTheSame)
                Node.Tag = Path
                cbAllPagesTheSame.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Harder to dock uses the same key and mouse flow as All Pages the Same, but its default is 0
    ''' and the checkbox is cleared instead of checked.
    ''' </summary>
    Private Sub cbHarderToDock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbHarderToDock.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbHarderToDock_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbHarderToDock.KeyUp

        Set_Control_Active_State(e)

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbHarderToDock.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbHarderToDock.Text)
            If answer = MsgBoxResult.Yes Then
                ' 0 is this option's default; it pairs with Checked = False below.
                Dim iHarderToDock As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetHarderToDock(Path, iHarderToDock)
                Node.Tag = Path
                cbHarderToDock.Checked = False
            End If
            k_Control_Active = False
        End If

    End Sub

    Private Sub cbHarderToDock_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbHarderToDock.MouseUp

        ' Mirrors the KeyUp reset above; keep the default value and the Checked assignment in step
        ' between the two handlers.
        If e.Button.ToString = "Right" And cbHarderToDock.Enabled = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbHarderToDock.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbHarderToDock.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iHarderToDock As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetHarderToDock(Path, iHarderToDock)
                Node.Tag = Path
                cbHarderToDock.Checked = False
            End If
            k_Control_Active = False
        End If

    End Sub

    ''' <summary>
    ''' High quality anti-aliasing resets through SetHQAA with a default of 0, leaving the checkbox
    ''' unchecked.
    ''' </summary>
    Private Sub cbHighQualityAA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbHighQualityAA.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbHighQualityAA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbHighQualityAA.KeyUp

        Set_Control_Active_State(e)

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbHighQualityAA.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbHighQualityAA.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iHighQuality As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetHQAA(Path, iHighQuality)
                Node.Tag = Path
                cbHighQualityAA.Checked = False
            End If
            k_Control_Active = False
        End If

    End Sub

    Private Sub cbHighQualityAA_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbHighQualityAA.MouseUp

        ' Same default of 0 and unchecked result as the keyboard path for this checkbox.
        If e.Button.ToString = "Right" And cbHighQualityAA.Enabled = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbHighQualityAA.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbHighQualityAA.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iHighQuality As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetHQAA(Path, iHighQuality)
                Node.Tag = Path
                cbHighQualityAA.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbLoadCurrentAttributes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbLoadCurrentAttributes.KeyDown
        Set_Control_Active_State(e)
    End Sub

    ''' <summary>
    ''' Same flow as the other KeyUp handlers, but the prompt built here differs from the
    ''' right-click prompt for the same checkbox.
    ''' </summary>
    Private Sub cbLoadCurrentAttributes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbLoadCurrentAttributes.KeyUp

        Set_Control_Active_State(e)

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            ' This prompt uses YesNo with the Critical style, no line break and the title prefix
            ' "Warning! ", while the right-click handler below uses the shared wording and the
            ' "WARNING: " title; in both, only MsgBoxResult.Yes triggers the reset to 0.
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to reset " & cbLoadCurrentAttributes.Text & " to default", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Warning! " & cbLoadCurrentAttributes.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iLoadCurrent As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetLoadCurrentAttributes(Path, iLoadCurrent)
                Node.Tag = Path
                cbLoadCurrentAttributes.Checked = False
            End If
            k_Control_Active = False
        End If

    End Sub

    Private Sub cbLoadCurrentAttributes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbLoadCurrentAttributes.MouseUp

        If e.Button.ToString = "Right" And cbLoadCurrentAttributes.Enabled = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbLoadCurrentAttributes.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbLoadCurrentAttributes.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iLoadCurrent As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetLoadCurrentAttributes(Path, iLoadCurrent)
                Node.Tag = Path
                cbLoadCurrentAttributes.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Make Bak resets to an unchecked state through SetMakeBak, with the same confirmation flow as
    ''' the other checkboxes.
    ''' </summary>
    Private Sub cbMakeBak_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbMakeBak.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbMakeBak_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbMakeBak.KeyUp

        Set_Control_Active_State(e)

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbMakeBak.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbMakeBak.Text)
            If answer = MsgBoxResult.Yes Then
                ' iMakeBak has no initializer; a VB Integer local starts at 0, so the setter
                ' receives 0, consistent with the checkbox being cleared below. Changing this
                ' default means changing the declaration and the Checked assignment together.
                Dim iMakeBak As Integer
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetMakeBak(Path, iMakeBak)
                Node.Tag = Path
                cbMakeBak.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbMakeBak_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbMakeBak.MouseUp

        If e.Button.ToString = "Right" And cbMakeBak.Enabled = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbMakeBak.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbMakeBak.Text)
            If answer = MsgBoxResult.Yes Then
                ' As in the KeyUp handler, iMakeBak starts at 0 because Integer locals default to
                ' 0.
                Dim iMakeBak As Integer
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetMakeBak(Path, iMakeBak)
                Node.Tag = Path
                cbMakeBak.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Pen pressure mode resets through SetPressureMode with a default of 0 and leaves the checkbox
    ''' unchecked.
    ''' </summary>
    Private Sub cbPressureMode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbPressureMode.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbPressureMode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbPressureMode.KeyUp

        Set_Control_Active_State(e)

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbPressureMode.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbPressureMode.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iPressureMode As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetPressureMode(Path, iPressureMode)
                Node.Tag = Path
                cbPressureMode.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub cbPressureMode_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPressureMode.MouseUp
        ' Same default of 0 as the keyboard path; the checkbox must be enabled for the right-click
        ' prompt to appear.
        If e.Button.ToString = "Right" And cbPressureMode.Enabled = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbPressureMode.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbPressureMode.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iPressureMode As Integer = 0
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                SetPressureMode(Path, iPressureMode)
                Node.Tag = Path
                cbPressureMode.Checked = False
            End If
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Create Curve is the second option in this region whose default is on: 1 is passed to the
    ''' setter and the checkbox ends up checked.
    ''' </summary>
    Private Sub cbCreateCurve_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbCreateCurve.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub cbCreateCurve_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbCreateCurve.KeyUp

        Set_Control_Active_State(e)

        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim answer As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set " & cbCreateCurve.Text & " to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: " & cbCreateCurve.Text)
            If answer = MsgBoxResult.Yes Then
                Dim iCreateCurve As Integer = 1
                Dim Node As TreeNode = TreeView1.SelectedNode
                Dim Path As String = Node.Tag
                ' The setter name here is SetCreateCurved. As with the other setters, the updated
                ' Path is written back to the node's Tag.
                SetCreateCurved(Path, iCreateCurve)
                Node.Tag = Path
                cbCreateCurve.Checked = True
            End If
            k_Control_Active = False
        End If
    End Sub

#End Region

End Class
