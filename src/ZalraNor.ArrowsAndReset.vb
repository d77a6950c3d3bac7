' Handles the arrow-scale previews and the reset-to-defaults button on this settings form. Each of
' the four picture boxes paints a left-pointing arrow whose head grows with its paired numeric
' up-down. A left press on boxes 1, 2 or 4 moves focus to that up-down. A right release asks
' Yes/No and then puts the up-down back to 3, 8, 13 or 18. cmdReset_Click writes defaults through
' RWRegistry under the Tag of the selected TreeView1 node and then copies each value into its
' control, so the stored settings and the form change together. Setting a check box in code raises
' its CheckedChanged event, so cbSmartQuotes_CheckedChanged can write the smart-quotes value a
' second time, with the same value.
Option Strict Off
Option Explicit On

Partial Public Class ZalraNor
    Inherits System.Windows.Forms.Form

#Region "ZalraNor Declarations"

    '#############################################################################################################################################
    ' ZalraNor Declarations
    '#############################################################################################################################################

#End Region

#Region "ZalraNor Variables"

    '#############################################################################################################################################
    ' ZalraNor Variables
    '#############################################################################################################################################

#End Region

#Region "Canvas Related"

    '#############################################################################################################################################
    ' Canvas Related
    '#############################################################################################################################################

    Private Sub pbArrow3_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pbArrow3.MouseUp
        '======================================================================
        ' Name......: pbArrow3_MouseUp
        '======================================================================

        If eventArgs.Button.ToString = "Right" And Me.pbArrow3.Enabled = True Then
            ' Reached only for a right release on an enabled box. Button.ToString yields the enum
            ' name "Right", and the non-short-circuit And still requires Enabled to be True.
            Dim Response As MsgBoxResult
            ' The prompt returns Yes or No. On No the up-down is left unchanged.
            Response = MsgBox("Are you sure you want to" & vbCr & "set Arrow Scale 3 to Default?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "WARNING: Arrow Scale 3")

            If Response = MsgBoxResult.Yes Then
                ' 13 is the same scale-3 default that cmdReset_Click stores. It must lie between
                ' nupArrow3's Minimum and Maximum, or NumericUpDown throws
                ' ArgumentOutOfRangeException. This method itself writes nothing to the registry.
                Me.nupArrow3.Value = 13
            Else
            End If
            ' Cleared after the prompt whichever answer was given, and only on this right-click
            ' path.
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>
    ''' Paints scale 3 as a horizontal shaft plus a filled triangular head pointing left, centred
    ''' vertically in the box. Only the head's size depends on the up-down value.
    ''' </summary>
    Private Sub pbArrow3_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles pbArrow3.Paint
        '======================================================================
        ' Name......: pbArrow3_Paint
        '======================================================================

        Dim Ratio, Length_Cm As Double
        ' Multiplier stays 1, so the term Length_Cm * Multiplier - Multiplier below reduces to
        ' Length_Cm - 1.
        Dim Multiplier As Double
        Dim X, Y As Integer

        ' The head's length is Length_Cm times Ratio. At the default 13 that is about 15.17
        ' pixels.
        Ratio = 1.16666667
        Length_Cm = Me.nupArrow3.Value
        Multiplier = 1

        ' Width and Height are read at paint time, so every position is relative to the box's
        ' current size.
        X = Me.pbArrow3.Width
        Y = Me.pbArrow3.Height

        ' The shaft runs from X*3/4 to X/2, both shifted right by half the length, so it is always
        ' X/4 long whatever the scale. CInt rounds half to even. For a 100x40 box and length 13,
        ' 81.5 gives 82 and 56.5 gives 56, so the line spans x 82 to 56 at y 20.
        eventArgs.Graphics.DrawLine(Pens.Black, CInt((X * 3 / 4) + (Length_Cm / 2)), CInt(Y / 2), CInt(X / 2 + (Length_Cm / 2)), CInt(Y / 2))

        ' Five points, the last repeating the first, outline a triangle. Its flat base sits at the
        ' shaft's left end and its tip points left.
        Dim apt(0 To 4) As Point
        ' With Option Strict Off each Double is converted to Integer on assignment with the same
        ' half-to-even rounding. So 56.5 becomes 56 and the base meets the shaft end.
        apt(0).X = (X / 2) + (Length_Cm / 2)
        apt(0).Y = Y / 2

        apt(1).X = (X / 2) + (Length_Cm / 2)
        ' The half-height is (Length_Cm - 1) / 2 + 1. For 13 that is 7, giving y 13 above and 27
        ' below centre 20, a base 14 pixels tall.
        apt(1).Y = (Y / 2) - (((Length_Cm * Multiplier) - Multiplier) / 2 + 1)

        ' The tip lies Length_Cm * Ratio left of the base. For 13 that is 56.5 - 15.17 = 41.33,
        ' stored as 41.
        apt(2).X = ((X / 2) + (Length_Cm / 2)) - (((Length_Cm * Multiplier)) * Ratio)
        apt(2).Y = Y / 2

        apt(3).X = (X / 2) + (Length_Cm / 2)
        apt(3).Y = (Y / 2) + (((Length_Cm * Multiplier) - Multiplier) / 2 + 1)

        ' Returns to the start point, closing the outline at the middle of the base.
        apt(4).X = (X / 2) + (Length_Cm / 2)
        apt(4).Y = Y / 2

        ' Only a fill is drawn, with no separate outline. The shaft drawn first meets the base at
        ' the same x.
        eventArgs.Graphics.FillPolygon(Brushes.Black, apt)

    End Sub

    ''' <summary>
    ''' Any mouse button pressed on the preview moves focus to its up-down, including the right
    ''' button that a reset starts with.
    ''' </summary>
    Private Sub pbArrow4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pbArrow4.MouseDown
        '======================================================================
        ' Name......: pbArrow4_MouseDown
        '======================================================================

        Me.nupArrow4.Focus()
    End Sub

    Private Sub pbArrow4_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pbArrow4.MouseUp
        '======================================================================
        ' Name......: pbArrow4_MouseUp
        '======================================================================

        If eventArgs.Button.ToString = "Right" And Me.pbArrow4.Enabled = True Then
            ' Same right-button and Enabled test as scale 3, applied to pbArrow4.
            Dim Response As MsgBoxResult
            ' Nothing changes unless the answer is Yes.
            Response = MsgBox("Are you sure you want to" & vbCr & "set Arrow Scale 4 to Default?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "WARNING: Arrow Scale 4")

            If Response = MsgBoxResult.Yes Then
                ' 18 matches the scale-4 default in cmdReset_Click. It is subject to the same
                ' Minimum/Maximum rule as scale 3.
                Me.nupArrow4.Value = 18
            Else
            End If
            ' Cleared whichever answer was given.
            k_Control_Active = False
        End If

    End Sub

    ''' <summary>
    ''' Same geometry as pbArrow3_Paint, reading nupArrow4. At 18 the half-height is 9.5, so each
    ''' point's Y rounding sets the pixel height, and the head is 18 * 1.16666667, about 21 pixels,
    ''' long.
    ''' </summary>
    Private Sub pbArrow4_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles pbArrow4.Paint
        '======================================================================
        ' Name......: pbArrow4_Paint
        '======================================================================

        Dim Ratio, Length_Cm As Double
        Dim Multiplier As Double
        Dim X, Y As Integer

        Ratio = 1.16666667
        ' The up-down's Decimal Value is widened to Double, so fractional values shift points by
        ' half-pixel amounts before rounding.
        Length_Cm = Me.nupArrow4.Value
        Multiplier = 1

        X = Me.pbArrow4.Width
        Y = Me.pbArrow4.Height

        ' The shaft is again X/4 long. Its right end moves right by half the length as the scale
        ' grows.
        eventArgs.Graphics.DrawLine(Pens.Black, CInt((X * 3 / 4) + (Length_Cm / 2)), CInt(Y / 2), CInt(X / 2 + (Length_Cm / 2)), CInt(Y / 2))

        Dim apt(0 To 4) As Point
        apt(0).X = (X / 2) + (Length_Cm / 2)
        apt(0).Y = Y / 2

        apt(1).X = (X / 2) + (Length_Cm / 2)
        apt(1).Y = (Y / 2) - (((Length_Cm * Multiplier) - Multiplier) / 2 + 1)

        ' With length 18, the tip sits about 21 pixels left of a base at X/2 + 9.
        apt(2).X = ((X / 2) + (Length_Cm / 2)) - (((Length_Cm * Multiplier)) * Ratio)
        apt(2).Y = Y / 2

        apt(3).X = (X / 2) + (Length_Cm / 2)
        apt(3).Y = (Y / 2) + (((Length_Cm * Multiplier) - Multiplier) / 2 + 1)

        apt(4).X = (X / 2) + (Length_Cm / 2)
        apt(4).Y = Y / 2

        ' Filled black. apt(4) repeats apt(0), as in scale 3.
        eventArgs.Graphics.FillPolygon(Brushes.Black, apt)

    End Sub

#End Region

#Region "Arrow Scales 1 and 2"

    ''' <summary>
    ''' One handler serves both boxes. Any sender other than pbArrow1 is treated as pbArrow2, so
    ''' another box wired here would focus nupArrow2.
    ''' </summary>
    Private Sub pbArrow1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pbArrow1.MouseDown, pbArrow2.MouseDown
        If eventSender Is pbArrow1 Then Me.nupArrow1.Focus() Else Me.nupArrow2.Focus()
    End Sub

    ' Right-click resets scale 1 to 3 and scale 2 to 8, the defaults cmdReset_Click uses.
    Private Sub pbArrow1_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pbArrow1.MouseUp, pbArrow2.MouseUp
        ' The sender decides the scale number shown in the prompt and the default chosen below.
        Dim iScale As Integer = If(eventSender Is pbArrow1, 1, 2)
        ' CType to PictureBox holds for both wired senders. It checks the Enabled of the box
        ' actually clicked.
        If eventArgs.Button.ToString = "Right" And CType(eventSender, PictureBox).Enabled = True Then
            If MsgBox("Are you sure you want to" & vbCr & "set Arrow Scale " & iScale & " to Default?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "WARNING: Arrow Scale " & iScale) = MsgBoxResult.Yes Then
                ' Scale 1 goes back to 3 and scale 2 to 8, each within its up-down's range or
                ' setting Value throws.
                If iScale = 1 Then Me.nupArrow1.Value = 3 Else Me.nupArrow2.Value = 8
            End If
            ' Cleared whichever answer was given, as in the scale 3 and 4 handlers.
            k_Control_Active = False
        End If
    End Sub

    ''' <summary>Draws the arrow head of scale 1 or 2 the way pbArrow3_Paint draws scale 3.</summary>
    Private Sub pbArrow1_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles pbArrow1.Paint, pbArrow2.Paint
        ' There is no Multiplier here. The formulas are those of pbArrow3_Paint with it fixed at
        ' 1.
        Dim Ratio As Double = 1.16666667
        ' If() over two Decimal values yields Decimal, widened to Double on assignment.
        Dim Length_Cm As Double = If(eventSender Is pbArrow1, Me.nupArrow1.Value, Me.nupArrow2.Value)
        Dim X As Integer = CType(eventSender, PictureBox).Width
        Dim Y As Integer = CType(eventSender, PictureBox).Height
        ' The shaft is always X/4 long. Only its position shifts with the length.
        eventArgs.Graphics.DrawLine(Pens.Black, CInt((X * 3 / 4) + (Length_Cm / 2)), CInt(Y / 2), CInt(X / 2 + (Length_Cm / 2)), CInt(Y / 2))
        Dim apt(0 To 4) As Point
        ' New Point takes Integer arguments, so each Double is converted implicitly under Option
        ' Strict Off, rounding half to even.
        apt(0) = New Point((X / 2) + (Length_Cm / 2), Y / 2)
        ' At scale 1's default 3 the half-height is (3 - 1) / 2 + 1 = 2, a base 4 pixels tall. At
        ' scale 2's 8 it is 4.5.
        apt(1) = New Point((X / 2) + (Length_Cm / 2), (Y / 2) - ((Length_Cm - 1) / 2 + 1))
        ' At 3 the tip is 3.5 pixels left of the base. At 8 it is about 9.33.
        apt(2) = New Point(((X / 2) + (Length_Cm / 2)) - (Length_Cm * Ratio), Y / 2)
        apt(3) = New Point((X / 2) + (Length_Cm / 2), (Y / 2) + ((Length_Cm - 1) / 2 + 1))
        ' Point is a structure, so this copies the start point's values to close the outline.
        apt(4) = apt(0)
        eventArgs.Graphics.FillPolygon(Brushes.Black, apt)
    End Sub

#End Region

#Region "Reset Button Related"

    '#############################################################################################################################################
    ' Reset Button Related
    '#############################################################################################################################################

    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        '======================================================================
        ' Name......: cmdReset_Click
        '======================================================================

        Dim BitmapFillBehaviour() As Integer = New Integer(2) {}
        ' RGB has four elements, 0 to 3. The first three are set to 255, 0, 0 and the fourth keeps
        ' 0. The whole array goes to SetGuidesLayerColor, alongside the Red given to btnColour.
        Dim RGB As Integer() = New Integer(3) {}
        Dim Response As MsgBoxResult

        ' One variable is reused for the mask, deactivation, selection and stripe defaults, each
        ' assigned just before use.
        Dim DefaultColour As Integer
        Dim Colour As System.Drawing.Color
        Dim TranslatedColor As System.Drawing.Color

        ' New Integer(2) gives three elements. Elements 0 and 1 become 1 and element 2 keeps 0,
        ' giving the array {1, 1, 0}.
        BitmapFillBehaviour(0) = 1
        BitmapFillBehaviour(1) = 1
        RGB(0) = 255
        RGB(1) = 0
        RGB(2) = 0

        ' Nothing is written unless the user answers Yes. No falls through to the empty Else.
        Response = MsgBox("Are you sure you want to" & vbCr & "reset to Defaults?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "WARNING")

        ' Every write below is keyed by TreeView1.SelectedNode.Tag. If no node is selected,
        ' SelectedNode is Nothing and the first Tag access throws NullReferenceException.
        If Response = MsgBoxResult.Yes Then

            ' Most settings follow one pattern: write only when the control is enabled, then copy
            ' the value into it. Settings whose control is disabled keep their stored value.
            If Me.cbAllPagesTheSame.Enabled = True Then
                RWRegistry.SetAllPagesTheSame(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbAllPagesTheSame.Checked = True
            End If

            ' The four arrow scales and the guides layer colour are written with no Enabled check.
            ' 3, 8, 13 and 18 are the same defaults the right-click handlers restore.
            RWRegistry.SetArrowScale1(Me.TreeView1.SelectedNode.Tag, 3)
            Me.nupArrow1.Value = 3
            RWRegistry.SetArrowScale2(Me.TreeView1.SelectedNode.Tag, 8)
            Me.nupArrow2.Value = 8
            RWRegistry.SetArrowScale3(Me.TreeView1.SelectedNode.Tag, 13)
            Me.nupArrow3.Value = 13
            RWRegistry.SetArrowScale4(Me.TreeView1.SelectedNode.Tag, 18)
            Me.nupArrow4.Value = 18

            If Me.cbBitmapFillBehaviour.Enabled = True Then
                ' The registry receives {1, 1, 0} while the check box is cleared.
                RWRegistry.SetBitmapFillBehaviour(Me.TreeView1.SelectedNode.Tag, BitmapFillBehaviour)
                Me.cbBitmapFillBehaviour.Checked = False
            End If

            If Me.cbCreateBitmapDPI.Enabled = True Then
                RWRegistry.SetCreateBitmapDPI(Me.TreeView1.SelectedNode.Tag, 96)
                ' The DPI box is set through Text, so "96" is shown as text rather than chosen by
                ' index.
                Me.cbCreateBitmapDPI.Text = "96"
            End If

            If Me.cbCreateCurve.Enabled = True Then
                RWRegistry.SetCreateCurved(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbCreateCurve.Checked = True
            End If

            If Me.cbCreateCusp.Enabled = True Then
                RWRegistry.SetCreateCusp(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbCreateCusp.Checked = False
            End If

            If Me.gbFillBlobHitDetect.Enabled = True Then
                RWRegistry.SetFillBlobHitDetect(Me.TreeView1.SelectedNode.Tag, 4)
                ' The group box's Enabled gates the up-down inside it.
                Me.nFillBlobHitDetect.Value = 4
            End If

            If Me.cbListFullNames.Enabled = True Then
                RWRegistry.SetFontListFullNames(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbListFullNames.Checked = False
            End If

            If Me.cbListInFonts.Enabled = True Then
                RWRegistry.SetFontListInFonts(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbListInFonts.Checked = True
            End If

            If Me.cbListSubMenus.Enabled = True Then
                RWRegistry.SetFontListSubMenus(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbListSubMenus.Checked = True
            End If

            If Me.cbListTopSection.Enabled = True Then
                RWRegistry.SetFontListTopSection(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbListTopSection.Checked = True
            End If

            If Me.cbListTypeIcon.Enabled = True Then
                RWRegistry.SetFontListTypeIcons(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbListTypeIcon.Checked = True
            End If

            If Me.cbInstantPreview.Enabled = True Then
                RWRegistry.SetInstantPreview(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbInstantPreview.Checked = False
            End If

            If Me.cbLivePreview.Enabled = True Then
                RWRegistry.SetLivePreview(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbLivePreview.Checked = True
            End If

            If Me.cbSmartQuotes.Enabled = True Then
                RWRegistry.SetUseSmartQuotes(Me.TreeView1.SelectedNode.Tag, 1)
                ' Setting Checked raises cbSmartQuotes_CheckedChanged only if the box was
                ' unchecked. That handler then writes 1 again.
                Me.cbSmartQuotes.Checked = True
            End If

            If Me.gbFreehandEndHitDetect.Enabled = True Then
                RWRegistry.SetFreehandEndHitDetect(Me.TreeView1.SelectedNode.Tag, 12)
                Me.nFreehandEndHitDetect.Value = 12
            End If

            RWRegistry.SetGuidesLayerColor(Me.TreeView1.SelectedNode.Tag, RGB)
            Me.btnColour.BackColor = System.Drawing.Color.Red

            If Me.btnMaskColor.Enabled = True Then
                ' FromWin32 reads this integer in Win32 colour byte order. The three colours below
                ' go through FromHtml instead.
                DefaultColour = 8355839
                RWRegistry.SetMaskColor(Me.TreeView1.SelectedNode.Tag, DefaultColour)
                Me.btnMaskColor.BackColor = ColorTranslator.FromWin32(DefaultColour)
            End If

            If Me.nMaskTrans.Enabled = True Then
                ' The stored value &H7F (127) and the displayed value &H32 (50) differ, so a
                ' change to this default has to keep both in step.
                RWRegistry.SetMaskTransparency(Me.TreeView1.SelectedNode.Tag, &H7F)
                Me.nMaskTrans.Value = &H32 'Translate 50%
            End If

            If Me.btnDeactivationColor.Enabled = True Then
                DefaultColour = 14474460
                RWRegistry.SetDeactivationColor(Me.TreeView1.SelectedNode.Tag, DefaultColour)
                ' FromHtml takes a String, so Option Strict Off first converts the Integer to its
                ' decimal text.
                TranslatedColor = ColorTranslator.FromHtml(DefaultColour)
                ' Only R, G and B are kept and alpha is forced to 255, so the button colour is
                ' opaque whatever alpha FromHtml returned.
                Colour = System.Drawing.Color.FromArgb(255, TranslatedColor.R, TranslatedColor.G, TranslatedColor.B)
                Me.btnDeactivationColor.BackColor = Colour
            End If

            If Me.btnSelectionColor.Enabled = True Then
                DefaultColour = 8240895
                RWRegistry.SetSelectionColor(Me.TreeView1.SelectedNode.Tag, DefaultColour)
                ' Same conversion and opaque rebuild as the deactivation colour.
                TranslatedColor = ColorTranslator.FromHtml(DefaultColour)
                Colour = System.Drawing.Color.FromArgb(255, TranslatedColor.R, TranslatedColor.G, TranslatedColor.B)
                Me.btnSelectionColor.BackColor = Colour
            End If

            If Me.btnStripeColor.Enabled = True Then
                DefaultColour = 16382457
                RWRegistry.SetStripeColor(Me.TreeView1.SelectedNode.Tag, DefaultColour)
                ' Same conversion and opaque rebuild again, for the stripe colour.
                TranslatedColor = ColorTranslator.FromHtml(DefaultColour)
                Colour = System.Drawing.Color.FromArgb(255, TranslatedColor.R, TranslatedColor.G, TranslatedColor.B)
                Me.btnStripeColor.BackColor = Colour
            End If

            If Me.cbHarderToDock.Enabled = True Then
                RWRegistry.SetHarderToDock(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbHarderToDock.Checked = False
            End If

            If Me.cbHighQualityAA.Enabled = True Then
                RWRegistry.SetHQAA(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbHighQualityAA.Checked = False
            End If

            If Me.cbLoadCurrentAttributes.Enabled = True Then
                RWRegistry.SetLoadCurrentAttributes(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbLoadCurrentAttributes.Checked = False
            End If

            If Me.cbMakeBak.Enabled = True Then
                RWRegistry.SetMakeBak(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbMakeBak.Checked = False
            End If

            If Me.gbMSSelectedBlobs.Enabled = True Then
                ' Both blob sizes share one group box check: 4 for selected and 3 for unselected.
                RWRegistry.SetMSSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, 4)
                Me.nMSselectedBlobs.Value = 4

                RWRegistry.SetMSUnSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, 3)
                Me.nMSunselectedBlobs.Value = 3
            End If

            If Me.cbPressureMode.Enabled = True Then
                RWRegistry.SetPressureMode(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbPressureMode.Checked = False
            End If

            If Me.gbSelectionBlobs.Enabled = True Then
                ' These are a separate pair from the MS blob sizes above: 3 selected, 2
                ' unselected.
                RWRegistry.SetSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, 3)
                Me.nSelectedBlobs.Value = 3

                RWRegistry.SetUnSelectedBlobSize(Me.TreeView1.SelectedNode.Tag, 2)
                Me.nUnselectedBlobs.Value = 2
            End If

            If Me.cbTransparencyBecomesCurrent.Enabled = True Then
                RWRegistry.SetTransparencyBecomesCurrent(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbTransparencyBecomesCurrent.Checked = False
            End If

            If Me.cbZoomToFit.Enabled = True Then
                RWRegistry.SetZoomToFitOnImport(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbZoomToFit.Checked = True
            End If

            'FTP Options
            If Me.FTPConnectionType.Enabled = True Then
                ' The same index 2 is stored and selected. The combo box needs at least three
                ' items, or SelectedIndex throws ArgumentOutOfRangeException.
                RWRegistry.SetFTPConnectionType(Me.TreeView1.SelectedNode.Tag, 2)
                Me.FTPConnectionType.SelectedIndex = 2
            End If

            If Me.nFTPConnectTimeout.Enabled = True Then
                ' Each FTP number must fall within its up-down's Minimum and Maximum, or setting
                ' Value throws before the following settings are reached.
                RWRegistry.SetFTPConnectTimeout(Me.TreeView1.SelectedNode.Tag, 2)
                Me.nFTPConnectTimeout.Value = 2
            End If

            If Me.nFTPConnectRetries.Enabled = True Then
                RWRegistry.SetFTPConnectRetries(Me.TreeView1.SelectedNode.Tag, 2)
                Me.nFTPConnectRetries.Value = 2
            End If

            If Me.nFTPSendTimeout.Enabled = True Then
                RWRegistry.SetFTPSendTimeout(Me.TreeView1.SelectedNode.Tag, 1)
                Me.nFTPSendTimeout.Value = 1
            End If

            If Me.nFTPDataSendTimeout.Enabled = True Then
                RWRegistry.SetFTPDataSendTimeout(Me.TreeView1.SelectedNode.Tag, 1)
                Me.nFTPDataSendTimeout.Value = 1
            End If

            If Me.nFTPPutFileAttempts.Enabled = True Then
                RWRegistry.SetFTPPutFileAttempts(Me.TreeView1.SelectedNode.Tag, 3)
                Me.nFTPPutFileAttempts.Value = 3
            End If

            If Me.nFTPReceiveTimeout.Enabled = True Then
                RWRegistry.SetFTPReceiveTimeout(Me.TreeView1.SelectedNode.Tag, 1)
                Me.nFTPReceiveTimeout.Value = 1
            End If

            If Me.nFTPDataReceiveTimeout.Enabled = True Then
                RWRegistry.SetFTPDataReceiveTimeout(Me.TreeView1.SelectedNode.Tag, 1)
                Me.nFTPDataReceiveTimeout.Value = 1
            End If

            If Me.cbFTPTrace.Enabled = True Then
                RWRegistry.SetFTPTrace(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbFTPTrace.Checked = False
            End If

            'Bitmap Import Options
            If Me.cbResizeToPixelSize.Enabled = True Then
                RWRegistry.SetResizeToPixelSize(Me.TreeView1.SelectedNode.Tag, 1)
                Me.cbResizeToPixelSize.Checked = True
            End If

            If Me.cboMaxImportPixelSize.Enabled = True Then
                RWRegistry.SetMaxImportPixelSize(Me.TreeView1.SelectedNode.Tag, 500)
                ' The text "500" matches the integer written, so the box shows the stored value.
                Me.cboMaxImportPixelSize.Text = "500"
            End If

            If Me.cbAutoDeselectFreehand.Enabled Then
                ' Enabled is tested directly as a Boolean, with the same effect as the = True
                ' tests above.
                RWRegistry.SetAutoDeselectFreehand(Me.TreeView1.SelectedNode.Tag, 0)
                Me.cbAutoDeselectFreehand.Checked = False
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' The KeyEventArgs of a key press while the button has focus goes to Set_Control_Active_State.
    ''' </summary>
    Private Sub cmdReset_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdReset.KeyDown
        '======================================================================
        ' Name......: cmdReset_KeyDown
        '======================================================================

        Set_Control_Active_State(eventArgs)
    End Sub

    ''' <summary>
    ''' Key release goes to the same method, so it sees both the press and the release.
    ''' </summary>
    Private Sub cmdReset_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdReset.KeyUp
        '======================================================================
        ' Name......: cmdReset_KeyUp
        '======================================================================

        Set_Control_Active_State(eventArgs)
    End Sub


    ''' <summary>
    ''' On hover the button turns red with white text.
    ''' </summary>
    Private Sub cmdReset_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.MouseEnter
        '======================================================================
        ' Name......: cmdReset_MouseEnter
        '======================================================================

        Me.cmdReset.BackColor = System.Drawing.Color.Red
        Me.cmdReset.ForeColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Restores fixed silver and black. Any other starting colours are not remembered by
    ''' MouseEnter.
    ''' </summary>
    Private Sub cmdReset_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.MouseLeave
        '======================================================================
        ' Name......: cmdReset_MouseLeave
        '======================================================================

        Me.cmdReset.BackColor = System.Drawing.Color.Silver
        Me.cmdReset.ForeColor = System.Drawing.Color.Black
    End Sub

#End Region

#Region "Smart Quotes Related"

    '#############################################################################################################################################
    ' Smart Quotes Related
    '#############################################################################################################################################

    Private Sub cbSmartQuotes_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbSmartQuotes.CheckedChanged
        '======================================================================
        ' Name......: cbSmartQuotes_CheckedChanged
        '======================================================================

        If Me.cbSmartQuotes.Checked = True Then
            ' Written on every change, including changes made in code such as by cmdReset_Click,
            ' since WinForms raises CheckedChanged for programmatic changes too. The selected
            ' node's Tag picks where the value is stored, so a node must be selected.
            RWRegistry.SetUseSmartQuotes(Me.TreeView1.SelectedNode.Tag, 1)
        Else
            RWRegistry.SetUseSmartQuotes(Me.TreeView1.SelectedNode.Tag, 0)
        End If
    End Sub

#End Region

End Class
