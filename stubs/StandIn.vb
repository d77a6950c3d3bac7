' Stand-in for the Xara drawing programs, the host that ZalraNor edits: Xara itself is not rebuilt.
'   XaraStandIn.exe seed FOLDER   writes to the current user's registry what installed and used Xara
'                                 versions leave there, and the files those values name, in FOLDER
'                                 (FOLDER in lower case: GetAppPath lower-cases the program's path).
'   xtreme.exe ARGS               the copy that seed puts beside the templates folder stands in for
'                                 the Xara program: it appends its arguments to xtreme.log beside it.
Public Module StandIn

    Public Function Main(ByVal args() As String) As Integer
        Dim sSelf As String = Reflection.Assembly.GetExecutingAssembly().Location
        If Path.GetFileName(sSelf).ToLower = "xtreme.exe" Then
            File.AppendAllText(Path.Combine(Path.GetDirectoryName(sSelf), "xtreme.log"), Join(args, " ") & vbLf)
        ElseIf args.Length = 2 AndAlso args(0) = "seed" Then
            Seed(args(1))
        Else
            Console.Error.WriteLine("usage: XaraStandIn.exe seed FOLDER")
            Return 2
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Writes under HKCU\Software\Xara two listed versions, "xarax" (lacking some sections and
    ''' values) and the nested "xtreme\pro" (every value ZalraNor reads), plus a key that is no Xara
    ''' version and a version key without Options, neither of which ZalraNor lists.
    ''' </summary>
    Public Sub Seed(ByVal sFolder As String)
        ' Paths below the folder use Windows separators, as Xara writes them.
        Dim sBase As String = sFolder.TrimEnd("/"c) & "\"
        ' Keys are named with "\\", as ZalraNor names them: in Mono's registry a key opened as
        ' "a\\b" and as "a\b" are two handles, and a program seeded in-process must share ZalraNor's.
        SetValues("Software\\Xara\\Shared\\Options", "Unused", 1)
        SetValues("Software\\Xara\\WebDesigner", "NewestVersion", "1.0")
        WriteVersion("Software\\Xara\\xarax", sBase, "1.0a", False)
        WriteVersion("Software\\Xara\\xtreme\\pro", sBase, "4.0.1", True)
        MakeFiles(sFolder, sBase)
    End Sub

    Private Sub WriteVersion(ByVal sKey As String, ByVal sBase As String, ByVal sVersion As String, ByVal bFull As Boolean)
        Dim o As String = sKey & "\\Options\\"
        SetValues(sKey, "NewestVersion", sVersion)
        SetValues(o & "DebugFlags", "IniFileVersion", If(bFull, "12", "7"))
        ' The two versions store different values, so that a setting copied from one to the other shows.
        Dim a As Integer = If(bFull, 1, 0), b As Integer = 1 - a
        SetValues(o & "Filters", "MakeBakFiles", a, "ZoomToFitOnImport", b, "LoadCurrentAttributes", a, "CreateBitmapDPI", If(bFull, "150", "72"))
        SetValues(o & "Galleries", "HarderToDock", a)
        SetValues(o & "Layers", "GuideLayerRed", 0, "GuideLayerGreen", 128 * a, "GuideLayerBlue", 255)
        SetValues(o & "PenSupport", "PressureMode", a)
        SetValues(o & "Preferences", "AllPagesTheSame", b)
        SetValues(o & "Rendering", "HighQualityAA", a)
        SetValues(o & "Selection Blob Sizes", "Selected Blobs", CStr(4 + a), "UnSelected Blobs", CStr(3 + a), "Fill Blobs Hit-detect", CStr(5 + a), "Freehand end Hit-detect", CStr(8 + a))
        SetValues(o & "ShapeEditorTool", "CreateCurved", b, "CreateCusp", a)
        SetValues(o & "TextTool", "FontListFullNames", a, "FontListInFonts", b, "FontListSubMenus", b, "FontListTopSection", b, "FontListTypeIcons", b, "UseSmartQuotes", b)
        SetValues(o & "Dragging", "SmartDropBehaviour", b)
        SetValues(o & "Attributes", "ForceGeometryFitShapeDrop", b, "TransparencyBecomesCurrent", CStr(a))
        SetValues(o & "Displays", "ArrowScale1", CStr(3 + a), "ArrowScale2", CStr(8 + a), "ArrowScale3", CStr(13 + a))
        SetValues(o & "ColourLine", "PopupMenu", b)
        SetValues(o & "NewTemplates", "DefaultDrawingFile", sBase & "xara\templates\drawing.xar")
        SetValues(o & "Recent File List", "FileListSize", 4, "File1", sBase & "recent\drawing1.xar", "File2", sBase & "recent\photo.png", "File3", sBase & "recent\gone.xar", "File4", sBase & "recent\drawing2.xar")
        WriteGallery(sKey & "\\Gallery\\Clipart", sBase & "clipart\", "Animals", "Buildings", "People")
        WriteGallery(sKey & "\\Gallery\\Fills", sBase & "fills\", "Wood", "Stone")
        If bFull Then
            SetValues(o & "Displays", "ArrowScale4", "20")
            SetValues(o & "Filters", "ExportJPEG\Compression", "80", "ResizeToPixelSize", 0, "MaxImportPixelSize", "800")
            SetValues(o & "Selection Blob Sizes", "Multi Stage Selected Blobs", "6", "Multi Stage UnSelected Blobs", "5")
            SetValues(o & "TextTool", "InstantPreview", 1, "LivePreview", 0)
            SetValues(o & "Publish", "FTPConnectionType", 1, "FTPConnectTimeout", "30000", "FTPConnectRetries", "4", "FTPSendTimeout", "50000",
                      "FTPDataSendTimeout", "60000", "FTPPutFileAttempts", "5", "FTPReceiveTimeout", "70000", "FTPDataReceiveTimeout", "80000", "FTPTrace", "1")
            SetValues(o & "Mask", "Colour", "65280", "Transparency", "51")
            SetValues(o & "Freehand", "AutoDeselectFreehand", "1", "AutoJoinDelay", "250", "FreehandPtrCrosshair", "1")
            SetValues(o & "ObjectGallery", "DeactivationColor", 3355443, "SelectionColor", 16711680, "StripeColor", 65535)
            SetValues(o & "Mouse", "MouseWheelZoom", 1)
            SetValues(o & "Clipboard", "MultiLayerClipboard", 1)
        End If
    End Sub

    ''' <summary>Each gallery N has its folder (naming the XaraInfo file inside it), description and type.</summary>
    Private Sub WriteGallery(ByVal sKey As String, ByVal sFolder As String, ByVal ParamArray aNames() As String)
        For i As Integer = 0 To aNames.Length - 1
            Dim sNumber As String = CStr(i + 1)
            SetValues(sKey & "Gallery", sNumber, sFolder & aNames(i).ToLower & "\XaraInfo\XaraInfo.txt")
            SetValues(sKey & "GalleryDescriptions", sNumber, aNames(i))
            SetValues(sKey & "GalleryGalleryTypes", sNumber, "1")
        Next
    End Sub

    Private Sub SetValues(ByVal sKey As String, ByVal ParamArray aPairs() As Object)
        Using oKey As RegistryKey = Registry.CurrentUser.CreateSubKey(sKey)
            For i As Integer = 0 To aPairs.Length - 1 Step 2
                oKey.SetValue(CStr(aPairs(i)), aPairs(i + 1))
            Next
        End Using
    End Sub

    ''' <summary>The files the registry names: recent files, gallery folders, templates and the program.</summary>
    Private Sub MakeFiles(ByVal sFolder As String, ByVal sBase As String)
        Dim sRecent As String = Path.Combine(sFolder, "recent")
        Directory.CreateDirectory(sRecent)
        WriteXar(Path.Combine(sRecent, "drawing1.xar"), Drawing.Color.Red)
        WriteXar(Path.Combine(sRecent, "drawing2.xar"), Drawing.Color.Blue)
        File.WriteAllBytes(Path.Combine(sRecent, "photo.png"), MakeImage(Drawing.Color.Green))
        File.Delete(Path.Combine(sRecent, "gone.xar"))
        For Each sGallery As String In {"clipart/animals", "clipart/buildings", "clipart/people", "fills/wood", "fills/stone"}
            Dim sInfo As String = Path.Combine(sFolder, sGallery, "XaraInfo")
            Directory.CreateDirectory(sInfo)
            Dim sName As String = Path.GetFileName(sGallery)
            sName = UCase(Left(sName, 1)) & Mid(sName, 2)
            File.WriteAllText(Path.Combine(sInfo, "XaraInfo.txt"), "[" & sName & "]" & vbCrLf & "Description=" & sName & vbCrLf)
            WriteXar(Path.Combine(sFolder, sGallery, sName.ToLower & "1.xar"), Drawing.Color.Orange)
            WriteXar(Path.Combine(sFolder, sGallery, sName.ToLower & "2.xar"), Drawing.Color.Purple)
        Next
        Dim sProgram As String = Path.Combine(sFolder, "xara")
        Directory.CreateDirectory(Path.Combine(sProgram, "templates"))
        WriteXar(Path.Combine(sProgram, "templates", "drawing.xar"), Drawing.Color.White)
        File.Copy(Reflection.Assembly.GetExecutingAssembly().Location, Path.Combine(sProgram, "xtreme.exe"), True)
    End Sub

    ''' <summary>"XARA", 4 bytes, an Int32, a length-prefixed block, an Int32, a length-prefixed image.</summary>
    Private Sub WriteXar(ByVal sFile As String, ByVal oColor As Drawing.Color)
        Using bw As New BinaryWriter(File.Create(sFile))
            bw.Write("XARA".ToCharArray())
            bw.Write(New Byte() {&HA3, &HA3, 13, 10})
            bw.Write(1)
            Dim aText() As Byte = Text.Encoding.ASCII.GetBytes("<drawing/>")
            bw.Write(aText.Length)
            bw.Write(aText)
            bw.Write(2)
            Dim aImage() As Byte = MakeImage(oColor)
            bw.Write(aImage.Length)
            bw.Write(aImage)
        End Using
    End Sub

    Private Function MakeImage(ByVal oColor As Drawing.Color) As Byte()
        Using bmp As New Drawing.Bitmap(48, 48), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp), ms As New MemoryStream()
            g.Clear(oColor)
            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function
End Module
