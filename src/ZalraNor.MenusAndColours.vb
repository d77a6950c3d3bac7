' Handles the main form's menu, print, colour-preference and gallery events, mostly by turning a
' user action into a registry write through RWRegistry keyed by the Tag of the node selected in
' TreeView1. Print and Print Preview both call buildsParagraph first and then let
' PrintDocument1_PrintPage draw the resulting sParagraph, so the text is rebuilt on every request.
' The three colour buttons share one ColourDialog and store each picked colour as a packed RGB
' integer. Their key handlers pass every key event to Set_Control_Active_State and read the
' k_Control_Active flag, while a right-click or a flagged Enter resets a colour to a fixed
' default. The picture boxes and the remaining menu items open a fixed web address or new modeless
' windows.
Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form


#Region "Define Menu Bar Events Subroutines"

    ''' <summary>
    ''' Rebuilds the summary text, names the print job after the selected tree node, and prints only
    ''' if the user confirms the printer dialog; cancelling leaves nothing queued.
    ''' </summary>
    Private Sub File_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_Print.Click
        ' This must run first because PrintPage only reads sParagraph and never rebuilds it.
        buildsParagraph()

        ' Set the Document property to the PrintDocument for 
        ' which the PrintPage Event has been handled. To display the
        ' dialog, either this property or the PrinterSettings property 
        ' must be set.

        Me.PrintDocument1.DocumentName = Me.TreeView1.SelectedNode.Text & " List of Registry Tweaks"
        Me.PrintDialog1.Document = Me.PrintDocument1
        ' Printing starts from the printer's controller, whatever a preview left on the document.
        Me.PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController()

        ' ShowDialog blocks until the user closes the dialog, and the printer choices made there
        ' are written into PrintDocument1's settings before Print uses them.
        Dim result As DialogResult = PrintDialog1.ShowDialog()

        ' If the result is OK then print the document.
        If (result = DialogResult.OK) Then
            ' Print raises PrintPage once; because the handler never sets HasMorePages, the job is
            ' always a single page.
            PrintDocument1.Print()
        End If


    End Sub

    ''' <summary>
    ''' Shows the same summary in a preview sized to the form; any exception while setting up the
    ''' preview is reported in a message box instead of being thrown to the caller.
    ''' </summary>
    Private Sub File_Print_Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_Print_Preview.Click
        buildsParagraph()
        Try
            PrintPreviewDialog1.Document = PrintDocument1
            ' The preview starts from its own controller, whatever a print left on the document.
            PrintDocument1.PrintController = New System.Drawing.Printing.PreviewPrintController()
            PrintPreviewDialog1.Height = Me.Height
            ' Width is about four thirds of the form's height, so a 600-pixel-tall form gives
            ' CInt(600 * 1.3334) = CInt(800.04) = 800 pixels.
            PrintPreviewDialog1.Width = CInt(Me.Height * 1.3334)
            ' Zoom 1 shows the page at 100 percent rather than fitting it to the window.
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
            ' Modal, so this handler waits here until the preview window is closed.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>Prints the summary that buildsParagraph made, for Print and Print Preview alike.</summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The font is created for each page and disposed by Using; DrawString wraps sParagraph
        ' inside the margin rectangle, and text that does not fit is cut off at the bottom margin
        ' rather than carried to another page.
        Using oFont As New Font("Arial", 9)
            e.Graphics.DrawString(sParagraph, oFont, Brushes.Black, e.MarginBounds)
        End Using
    End Sub

    Private Sub Help_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_About.Click
        ' Shows the About tab in TabControl2 instead of opening a separate window.
        TabControl2.SelectedTab = tabAbout
    End Sub

    Private Sub cmdDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Process.Start hands the fixed address to the system's default handler for that kind of
        ' address.
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    ''' <summary>
    ''' When cbLaunchSelected is checked, starts the program whose path RWRegistry looks up from the
    ''' selected node's Tag, then closes the form.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        If cbLaunchSelected.Checked Then
            Dim shellString As String = RWRegistry.GetAppPath(TreeView1.SelectedNode.Tag)
            ' Shell starts the program with a normal, focused window and returns without waiting
            ' for it to finish.
            Shell(shellString, vbNormalFocus)
        End If
        ' Close runs whether or not a program was launched.
        Me.Close()
    End Sub

#End Region
    
#Region "Preferences Color and Mouse Wheel Zoom"

    ''' <summary>
    ''' Lets the user pick the deactivation colour, starting from the button's current colour, then
    ''' shows the choice on the button and stores it in the registry as one integer.
    ''' </summary>
    Private Sub btnDeactivationColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeactivationColor.Click
        ColourDialog.FullOpen = True
        ColourDialog.Color = btnDeactivationColor.BackColor
        If ColourDialog.ShowDialog() = DialogResult.OK Then
            btnDeactivationColor.BackColor = ColourDialog.Color
            Dim ColorSelected As Color = ColourDialog.Color
            Dim newColorDWORD As Int32
            Dim newColorString As String
            ' Rebuilding from A, R, G and B drops any known-colour name, so ToHtml returns #RRGGBB
            ' instead of a name such as Red that the hex parse below could not read; ToHtml keeps
            ' only RGB, so alpha is never stored.
            If InStr(ColourDialog.Color.Name, "#") = 0 Then
                newColorString = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(ColorSelected.A, ColorSelected.R, ColorSelected.G, ColorSelected.B))
            Else
                newColorString = System.Drawing.ColorTranslator.ToHtml(ColourDialog.Color)
            End If
            newColorString = Replace(newColorString, "#", "")
            ' Parses the six hex digits as one integer with red in the high byte: R=255, G=128,
            ' B=0 gives #FF8000, then FF8000, then 16744448.
            newColorDWORD = Convert.ToInt32(newColorString, 16)
            RWRegistry.SetDeactivationColor(TreeView1.SelectedNode.Tag, newColorDWORD)
        End If
    End Sub
    ' btnSelectionColor control -------------------------------------------------------------------------------------------
    Private Sub btnSelectionColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectionColor.Click
        ' Same pick, convert and store flow as the deactivation button, written through
        ' SetSelectionColor.
        ColourDialog.FullOpen = True
        ColourDialog.Color = btnSelectionColor.BackColor
        If ColourDialog.ShowDialog = DialogResult.OK Then
            btnSelectionColor.BackColor = ColourDialog.Color
            Dim ColorSelected As Color = ColourDialog.Color
            Dim newColorDWORD As Int32
            Dim newColorString As String
            If InStr(ColourDialog.Color.Name, "#") = 0 Then
                newColorString = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(ColorSelected.A, ColorSelected.R, ColorSelected.G, ColorSelected.B))
            Else
                ' The button's BackColor was set from the dialog a few lines above, so this
                ' converts the same colour the dialog holds.
                newColorString = System.Drawing.ColorTranslator.ToHtml(btnSelectionColor.BackColor)
            End If
            newColorString = Replace(newColorString, "#", "")
            newColorDWORD = Convert.ToInt32(newColorString, 16)
            RWRegistry.SetSelectionColor(TreeView1.SelectedNode.Tag, newColorDWORD)
        End If
    End Sub

    ''' <summary>
    ''' Same flow again, storing the stripe colour with SetStripeColor.
    ''' </summary>
    Private Sub btnStripeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStripeColor.Click
        ColourDialog.FullOpen = True
        ColourDialog.Color = btnStripeColor.BackColor
        If ColourDialog.ShowDialog = DialogResult.OK Then
            btnStripeColor.BackColor = ColourDialog.Color
            Dim ColorSelected As Color = ColourDialog.Color
            Dim newColorDWORD As Int32
            Dim newColorString As String
            If InStr(ColourDialog.Color.Name, "#") = 0 Then
                newColorString = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(ColorSelected.A, ColorSelected.R, ColorSelected.G, ColorSelected.B))
            Else
                newColorString = System.Drawing.ColorTranslator.ToHtml(btnStripeColor.BackColor)
            End If
            newColorString = Replace(newColorString, "#", "")
            newColorDWORD = Convert.ToInt32(newColorString, 16)
            RWRegistry.SetStripeColor(TreeView1.SelectedNode.Tag, newColorDWORD)
        End If
    End Sub
   
    ''' <summary>
    ''' Each of the three colour buttons hands its key events to Set_Control_Active_State, on key
    ''' down and again on key up, before any Enter handling.
    ''' </summary>
    Private Sub btnDeactivationColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnDeactivationColor.KeyDown
        Set_Control_Active_State(e)
    End Sub
    Private Sub btnSelectionColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSelectionColor.KeyDown
        Set_Control_Active_State(e)
    End Sub
    Private Sub btnStripeColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnStripeColor.KeyDown
        Set_Control_Active_State(e)
    End Sub

    Private Sub btnDeactivationColor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnDeactivationColor.KeyUp
        Set_Control_Active_State(e)
        ' And evaluates both operands here; the reset prompt appears only for Enter while
        ' k_Control_Active is True.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim myReturnValue As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set the Guides Layer Deactivation (locked) Color to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Deactivation Color")
            If myReturnValue = MsgBoxResult.Yes Then
                ' The registry gets the default integer first, and the button colour is then
                ' derived from that same number.
                RWRegistry.SetDeactivationColor(TreeView1.SelectedNode.Tag, 14474460)
                Dim defaultColor As Color
                Dim newColor As Color = ColorTranslator.FromHtml(CStr(14474460))
                ' Alpha is forced to 255 so the button is painted with an opaque colour whatever
                ' FromHtml returned.
                defaultColor = Drawing.Color.FromArgb(255, newColor.R, newColor.G, newColor.B)
                btnDeactivationColor.BackColor = defaultColor
            End If
            ' The flag is cleared whether the user answered Yes or No, so a further Enter shows no
            ' prompt until the flag is True again.
            k_Control_Active = False
        End If
    End Sub
    Private Sub btnSelectionColor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSelectionColor.KeyUp
        Set_Control_Active_State(e)
        ' Same confirm-and-reset sequence as the deactivation button, using the selection default
        ' and SetSelectionColor.
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim myReturnValue As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set the Guides Layer Selection Color to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Selection Color")
            If myReturnValue = MsgBoxResult.Yes Then
                RWRegistry.SetSelectionColor(TreeView1.SelectedNode.Tag, 8240895)
                Dim defaultColor As Color
                Dim newColor As Color = ColorTranslator.FromHtml(CStr(8240895))
                defaultColor = Drawing.Color.FromArgb(255, newColor.R, newColor.G, newColor.B)
                btnSelectionColor.BackColor = defaultColor
            End If
            k_Control_Active = False
        End If
    End Sub

    Private Sub btnStripeColor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnStripeColor.KeyUp
        ' Same confirm-and-reset sequence, using the stripe default and SetStripeColor.
        Set_Control_Active_State(e)
        If e.KeyCode = Keys.Enter And k_Control_Active = True Then
            Dim myReturnValue As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set the Guides Layer Stripe Color to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Stripe Color")
            If myReturnValue = MsgBoxResult.Yes Then
                RWRegistry.SetStripeColor(TreeView1.SelectedNode.Tag, 16382457)
                Dim defaultColor As Color
                Dim newColor As Color = ColorTranslator.FromHtml(CStr(16382457))
                defaultColor = Drawing.Color.FromArgb(255, newColor.R, newColor.G, newColor.B)
                btnStripeColor.BackColor = defaultColor
            End If
            k_Control_Active = False
        End If
    End Sub
    ' set default value for these properties when buttons are right clicked. -----------------------------------------------

    Private Sub btnDeactivationColor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDeactivationColor.MouseUp
        ' e.Button.ToString compares the mouse button by its enum name, so only a right-button
        ' release prompts, and a disabled button never prompts.
        If e.Button.ToString = "Right" And btnDeactivationColor.Enabled = True Then
            Dim myReturnValue As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set the Guides Layer Deactivation (locked) Color to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Deactivation Color")
            If myReturnValue = MsgBoxResult.Yes Then
                ' Tag is an Object converted to String here; writing tweakTag back afterwards
                ' means the node keeps any value the registry call assigns to the variable it was
                ' handed.
                Dim tweakTag As String = Me.TreeView1.SelectedNode.Tag
                RWRegistry.SetDeactivationColor(tweakTag, 14474460)
                Me.TreeView1.SelectedNode.Tag = tweakTag
                Dim defaultColor As Color
                Dim newColor As Color = ColorTranslator.FromHtml(CStr(14474460))
                defaultColor = Drawing.Color.FromArgb(255, newColor.R, newColor.G, newColor.B)
                btnDeactivationColor.BackColor = defaultColor
            End If
        End If
    End Sub
    ''' <summary>
    ''' Right-click reset for the selection colour, following the same steps as the deactivation
    ''' button.
    ''' </summary>
    Private Sub btnSelectionColor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSelectionColor.MouseUp
        If e.Button.ToString = "Right" And btnSelectionColor.Enabled = True Then
            Dim myReturnValue As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set the Guides Layer Selection Color to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Selection Color")
            If myReturnValue = MsgBoxResult.Yes Then
                Dim tweakTag As String = Me.TreeView1.SelectedNode.Tag
                RWRegistry.SetSelectionColor(tweakTag, 8240895)
                Me.TreeView1.SelectedNode.Tag = tweakTag
                Dim defaultColor As Color
                Dim newColor As Color = ColorTranslator.FromHtml(CStr(8240895))
                defaultColor = Drawing.Color.FromArgb(255, newColor.R, newColor.G, newColor.B)
                btnSelectionColor.BackColor = defaultColor
            End If
        End If
    End Sub
    ''' <summary>
    ''' Right-click reset for the stripe colour, following the same steps as the deactivation
    ''' button.
    ''' </summary>
    Private Sub btnStripeColor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnStripeColor.MouseUp
        If e.Button.ToString = "Right" And btnStripeColor.Enabled = True Then
            Dim myReturnValue As MsgBoxResult = MsgBox("Are you sure you want to" & vbCr & "set the Guides Layer Stripe Color to Default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "WARNING: Stripe Color")
            If myReturnValue = MsgBoxResult.Yes Then
                Dim tweakTag As String = Me.TreeView1.SelectedNode.Tag
                RWRegistry.SetStripeColor(tweakTag, 16382457)
                Me.TreeView1.SelectedNode.Tag = tweakTag
                Dim defaultColor As Color
                Dim newColor As Color = ColorTranslator.FromHtml(CStr(16382457))
                defaultColor = Drawing.Color.FromArgb(255, newColor.R, newColor.G, newColor.B)
                btnStripeColor.BackColor = defaultColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes 1 when the box reads checked and 0 otherwise, for the tweak named by the selected
    ''' node's Tag.
    ''' </summary>
    Private Sub cbMouseWheelZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMouseWheelZoom.Click
        If cbMouseWheelZoom.Checked Then
            Dim tweakTag As String = Me.TreeView1.SelectedNode.Tag
            RWRegistry.SetMouseWheelZoom(tweakTag, 1)
            Me.TreeView1.SelectedNode.Tag = tweakTag
        Else
            Dim tweakTag As String = Me.TreeView1.SelectedNode.Tag
            RWRegistry.SetMouseWheelZoom(tweakTag, 0)
            Me.TreeView1.SelectedNode.Tag = tweakTag
        End If
    End Sub

#End Region

#Region "About the Author Picture Box Click"

    ''' <summary>
    ''' All seven picture-box handlers in this region open the same fixed address through
    ''' DesktopOpener.
    ''' </summary>
    Private Sub PictureBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        DesktopOpener.Open("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub PictureBox12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        DesktopOpener.Open("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub PictureBox13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        DesktopOpener.Open("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub PictureBox14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        DesktopOpener.Open("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub PictureBox15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        DesktopOpener.Open("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub PictureBox16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        DesktopOpener.Open("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub PictureBox17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox17.Click
        DesktopOpener.Open("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

#End Region

#Region "File Menu"


    ''' <summary>
    ''' Handles both the menu item and RecentlyOpenedFiles; each click creates a new modeless
    ''' RecentFiles window, so repeated clicks open several at once.
    ''' </summary>
    Private Sub RecentlyOpenedFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecentlyOpenedFilesToolStripMenuItem.Click, RecentlyOpenedFiles.Click
        Dim newForm As Form = New RecentFiles
        newForm.Show()
    End Sub

    ''' <summary>
    ''' Same pattern: a fresh modeless DesignGallery on each click, leaving the main form usable.
    ''' </summary>
    Private Sub DesignClipArtGalleryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesignClipArtGalleryToolStripMenuItem.Click
        Dim newForm As Form = New DesignGallery
        newForm.Show()
    End Sub

    ''' <summary>
    ''' Opens a new FillsGallery without blocking the main form.
    ''' </summary>
    Private Sub FillsGalleryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillsGalleryToolStripMenuItem.Click
        Dim newForm As Form = New FillsGallery
        newForm.Show()
    End Sub

#End Region

#Region "Multilayer clipboard"

    ''' <summary>
    ''' Same on/off registry write as the mouse-wheel zoom box, sent through SetMultiLayerClipboard
    ''' with 1 for checked and 0 for unchecked.
    ''' </summary>
    Private Sub cbMultiLayerClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMultiLayerClipboard.Click
        If cbMultiLayerClipboard.Checked Then
            Dim tweakTag As String = Me.TreeView1.SelectedNode.Tag
            RWRegistry.SetMultiLayerClipboard(tweakTag, 1)
            Me.TreeView1.SelectedNode.Tag = tweakTag
        Else
            Dim tweakTag As String = Me.TreeView1.SelectedNode.Tag
            RWRegistry.SetMultiLayerClipboard(tweakTag, 0)
            Me.TreeView1.SelectedNode.Tag = tweakTag
        End If
    End Sub

#End Region

End Class
