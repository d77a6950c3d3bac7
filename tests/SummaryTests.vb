''' <summary>File > Print and File > Save / Load > Settings: the summary that buildsParagraph makes.</summary>
Public Class SummaryTests
    Inherits FormTest

    <Fact>
    Public Sub PrintAndPrintPreviewPutTheSummaryOnTheirPageWhicheverRanFirst()
        Dim f = SelectVersion("xtreme pro")
        Dim aBefore = PrintedFiles()
        ' The print dialog counts as one dialog and is answered OK through its accept button.
        Assert.Equal(1, Answering(DialogResult.OK, Sub() f.File_Print.PerformClick()))
        ' sFirst is the PDF of this first print, so the second print must yield a different file.
        Dim sFirst As String = WaitForSummary(aBefore)
        ' The preview runs after a print and must still draw the summary: over 1000 dark samples.
        Assert.True(PreviewInk(f) > 1000)
        Assert.Equal(1, Answering(DialogResult.OK, Sub() f.File_Print.PerformClick()))
        ' Excluding sFirst makes this wait for the second print's own PDF.
        WaitForSummary(aBefore.Concat({sFirst}).ToArray())
        Assert.Equal(2, PrintedFiles().Except(aBefore).Count())
    End Sub

    ''' <summary>Waits for the printer's next PDF and checks that it holds the summary.</summary>
    Private Shared Function WaitForSummary(ByVal aBefore() As String) As String
        Dim sPdf As String = Nothing
        ' Up to 60 tries of 500 ms, about 30 seconds, until a new PDF with a nonzero length
        ' appears.
        For i As Integer = 1 To 60
            sPdf = PrintedFiles().Except(aBefore).FirstOrDefault()
            If sPdf IsNot Nothing AndAlso New FileInfo(sPdf).Length > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(sPdf)
        ' A nonzero length alone does not show the file is complete, so it gets another second
        ' before pdftotext reads it.
        Threading.Thread.Sleep(1000)
        ' With "-" as its output, pdftotext writes the text to standard output. The path is quoted
        ' in case it has spaces.
        Dim oText = Process.Start(New ProcessStartInfo("pdftotext", """" & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim sText As String = oText.StandardOutput.ReadToEnd()
        ' The expected values come from the seeded full version: 4.0.1, ini version 12,
        ' ArrowScale4 20 and FTPConnectRetries 4.
        Assert.Contains("xtreme pro: 4.0.1, Ini File Version: 12", sText)
        Assert.Contains("Arrow Scale 4 value: 20", sText)
        Assert.Contains("FTP Connection Retries: 4 attempts", sText)
        Return sPdf
    End Function

    ''' <summary>Shows Print Preview and counts the dark pixels of what it shows.</summary>
    Private Shared Function PreviewInk(ByVal f As Global.ZalraNor.ZalraNor) As Integer
        Dim iInk As Integer = 0
        ' The tick fires inside the modal preview's message loop. It stops itself so it runs once,
        ' and setting DialogResult closes the preview, which lets PerformClick return.
        Using oTimer As New Timer With {.Interval = 500}
            AddHandler oTimer.Tick, Sub()
                                        oTimer.Stop()
                                        Dim oPreview As Control = f.PrintPreviewDialog1.PrintPreviewControl
                                        Using oShot As New Bitmap(oPreview.Width, oPreview.Height)
                                            oPreview.DrawToBitmap(oShot, New Rectangle(Point.Empty, oShot.Size))
                                            ' Stepping by 2 samples a quarter of the pixels.
                                            ' Brightness under 0.3 counts as ink.
                                            For x As Integer = 0 To oShot.Width - 1 Step 2
                                                For y As Integer = 0 To oShot.Height - 1 Step 2
                                                    If oShot.GetPixel(x, y).GetBrightness() < 0.3 Then iInk += 1
                                                Next
                                            Next
                                        End Using
                                        f.PrintPreviewDialog1.DialogResult = DialogResult.OK
                                    End Sub
            oTimer.Start()
            f.File_Print_Preview.PerformClick()
        End Using
        Return iInk
    End Function

    ''' <summary>The cups-pdf printer writes to ~/PDF of the user who prints.</summary>
    Private Shared Function PrintedFiles() As String()
        Dim sHome As String = Environment.GetEnvironmentVariable("HOME")
        ' Both HOME's PDF folder and /root/PDF are searched, whichever exist, since the printing
        ' user may be root.
        Return {Path.Combine(sHome, "PDF"), "/root/PDF"}.Where(Function(d) Directory.Exists(d)).SelectMany(Function(d) Directory.GetFiles(d, "*.pdf")).ToArray()
    End Function

    <Fact>
    Public Sub SettingsSavedFromOneVersionLoadIntoAnother()
        ' The file lives in the per-test temp folder, which Dispose deletes.
        Dim sFile As String = Path.Combine(Folder, "settings.txt")
        SelectVersion("xtreme pro").SaveSettings(sFile)
        Assert.Contains("Make Bak Files: Yes", File.ReadAllText(sFile))
        Dim f = SelectVersion("xarax")
        ' An unknown line must be skipped by LoadSettings without error.
        File.AppendAllText(sFile, "Not an option: Yes" & vbCrLf)
        f.LoadSettings(sFile)
        ' Values are compared as strings, since the stored types may differ. For example,
        ' MakeBakFiles is 1 in the full version and seeded 0 in xarax, so equality shows the value
        ' was copied.
        For Each sValue As String In {"Filters:MakeBakFiles", "Filters:ZoomToFitOnImport", "Filters:CreateBitmapDPI", "Layers:GuideLayerGreen", "Preferences:AllPagesTheSame",
                                      "Selection Blob Sizes:Selected Blobs", "Selection Blob Sizes:Freehand end Hit-detect", "ShapeEditorTool:CreateCusp",
                                      "TextTool:FontListFullNames", "TextTool:UseSmartQuotes", "Dragging:SmartDropBehaviour", "Attributes:TransparencyBecomesCurrent",
                                      "Displays:ArrowScale2", "ColourLine:PopupMenu"}
            Dim a() As String = sValue.Split(":"c)
            Assert.Equal(CStr(RegValue(Pro & "\\Options\\" & a(0), a(1))), CStr(RegValue(XaraX & "\\Options\\" & a(0), a(1))))
        Next
        ' What the second version does not store stays absent, and its controls show the loaded values.
        Assert.Null(RegValue(XaraX & "\\Options\\TextTool", "LivePreview"))
        Assert.Null(RegValue(XaraX & "\\Options\\Displays", "ArrowScale4"))
        ' The controls show the loaded values: MakeBakFiles now checked, and arrow 2 at the full
        ' version's 9 instead of 8.
        Assert.True(f.cbMakeBak.Checked)
        Assert.Equal(9D, f.nupArrow2.Value)
    End Sub
End Class
