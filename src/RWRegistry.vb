' Reads and writes per-user application settings under HKEY_CURRENT_USER through
' Microsoft.Win32.Registry. ReadXara scans the vendor key for version subkeys and returns
' "label;path" entries, and the path half of an entry has the form the other methods expect as
' Path. Most Get/Set pairs append a fixed "\\Options\\<section>" suffix to that path and read or
' write one named value, with each getter and its setter using the same section and value name. In
' VB the literal "\\" is two backslash characters, and the paths are passed to OpenSubKey as
' built. Most getters turn a missing key or failed read into a sentinel (-1, "-1" or "Unknown")
' instead of raising, and setters swallow registry failures, so a missing key leaves the registry
' untouched.
Imports Microsoft.Win32

Module RWRegistry
    ''' <summary>
    ''' Builds the list in two passes. First it collects the direct subkeys of cKeyPath whose names
    ''' match the accepted prefixes. Then, for each match, it checks the version key itself and each
    ''' direct child for an Options subkey. Each hit becomes "label;path", where label is the
    ''' version name (plus the child name, space separated, for a child) and path is the
    ''' HKCU-relative key. Returns an empty array when nothing matches.
    ''' </summary>
    Public Function ReadXara() As Array
        ' Both arrays start with one empty slot so ReDim Preserve always has an array to grow. If
        ' the Try fails before the final trim, aOptions is returned as this single empty string.
        Dim aVersions() As String = {""}
        Dim aOptions() As String = {""}
        Dim cKeyPath As String
        Dim aSubKeys() As String
        Dim sSubKey As String
        Dim bOptionPresent As Boolean
        Dim oKey As RegistryKey
        Dim sVersion As String
        Dim sPath As String
        Dim iIndex, iOptionIndex As Integer
        bOptionPresent = False
        'check for x3 and/or Web Designer
        cKeyPath = "Software\\Xara"
        Dim sKeyName As String
        Try
            ' OpenSubKey returns Nothing when the key is absent, so GetSubKeyNames then throws and
            ' control jumps to the Catch that reports no installation.
            oKey = Registry.CurrentUser.OpenSubKey(cKeyPath)
            aSubKeys = oKey.GetSubKeyNames()
            ' The key is closed before the loops; each later step reopens keys by path string.
            oKey.Close()
            iIndex = 0
            For Each sKeyName In aSubKeys
                ' Matches on the first five characters in any letter case, or on one exact full
                ' name. AndAlso makes the Length guard run first, so Substring never sees a name
                ' shorter than five characters, while the plain Or evaluates every alternative
                ' once the guard passes.
                If sKeyName.Length >= 5 AndAlso (sKeyName.Substring(0, 5).ToLower = "xarax" Or sKeyName.Substring(0, 5).ToLower = "xtrem" Or sKeyName.Substring(0, 5).ToLower = "webde" Or sKeyName.ToLower = "magixxtremee") Then
                    ' Grows the array one past the slot being filled, so it carries a spare
                    ' trailing element: with two matches the bounds go 0..1, then 0..2, and the
                    ' trim after the loop cuts back to 0..1.
                    ReDim Preserve aVersions(iIndex + 1)
                    aVersions(iIndex) = sKeyName
                    iIndex = iIndex + 1
                End If
            Next
            ' Drops the spare slot. With no matches iIndex is 0, so this yields an empty array and
            ' the option loop below does nothing.
            ReDim Preserve aVersions(iIndex - 1)
            iOptionIndex = 0
            For Each sVersion In aVersions
                sPath = cKeyPath & "\\" & sVersion
                ' FindOptions opens sPath itself and throws if that key cannot be opened, which
                ' also lands in the Catch below.
                bOptionPresent = FindOptions(sPath)
                If bOptionPresent = True Then
                    ReDim Preserve aOptions(iOptionIndex + 1)
                    ' Top-level entry: for version V the entry is "V;" & cKeyPath & "\\" & V, so
                    ' splitting on the semicolon gives the display label and the key path.
                    aOptions(iOptionIndex) = sVersion & ";" & sPath
                    iOptionIndex = iOptionIndex + 1
                    bOptionPresent = False
                End If
                ' Children are scanned one level deep only; a child's own subkeys are not
                ' searched.
                oKey = Registry.CurrentUser.OpenSubKey(sPath)
                aSubKeys = oKey.GetSubKeyNames()
                oKey.Close()
                For Each sSubKey In aSubKeys
                    ' Each child is tested for an Options subkey of its own, so one version can
                    ' contribute several entries.
                    bOptionPresent = FindOptions(sPath & "\\" & sSubKey)
                    If bOptionPresent = True Then
                        ReDim Preserve aOptions(iOptionIndex + 1)
                        ' Child entry: version xtrem1 with child alt gives "xtrem1 alt;" &
                        ' cKeyPath & "\\xtrem1\\alt".
                        aOptions(iOptionIndex) = sVersion & " " & sSubKey & ";" & sPath & "\\" & sSubKey

                        iOptionIndex = iOptionIndex + 1
                        bOptionPresent = False
                    End If
                Next
            Next
            ' Trims the spare slot the same way; if no key holds Options, the result is an empty
            ' array.
            ReDim Preserve aOptions(iOptionIndex - 1)
        Catch ex As Exception
            ' Any exception in the scan ends here, not only a missing vendor key. The splash form
            ' is closed, the message box is shown system-modal, and ZalraNor is closed.
            SplashScreen1.Close()
            MsgBox("No versions of Xara Web Designer, X, X¹, Xtreme, or Xtreme Pro were found.", MsgBoxStyle.SystemModal Or MsgBoxStyle.OkOnly, "Xara X(treme) not found.")
            ZalraNor.Close()
        End Try
        ' After the Catch, aOptions may still be the initial one-element array holding an empty
        ' string. If the failure came mid-loop, it may be an untrimmed array with a trailing
        ' Nothing slot.
        Return aOptions
    End Function
    ''' <summary>
    ''' Returns True when the key at xKey has a direct subkey named options in any letter case.
    ''' There is no Try: an unopenable key makes OpenSubKey return Nothing and GetSubKeyNames throw,
    ''' so the caller must handle that, as ReadXara does through its Catch. The loop keeps scanning
    ''' after a hit, which does not change the result.
    ''' </summary>
    Public Function FindOptions(ByVal xKey As String) As Boolean
        Dim oKey As RegistryKey
        Dim aSubKey() As String
        Dim bOptionPresent As Boolean
        bOptionPresent = False
        Dim sKey As String
        oKey = Registry.CurrentUser.OpenSubKey(xKey)
        aSubKey = oKey.GetSubKeyNames()
        oKey.Close()
        For Each sKey In aSubKey
            If sKey.ToLower = "options" Then bOptionPresent = True
        Next
        Return bOptionPresent
    End Function
    '-----------------------------------------------------------------------------------------
    'This function returns an array which consists of all paths available in the user's 
    'recent documents list. Each entry holds the key (name of file) and its value (path of file), separated by a semicolon
    '-----------------------------------------------------------------------------------------------
    Public Function GetROList(ByRef Path As String) As Array
        ' The value names of the Recent File List key are the entries. A name containing "list" in
        ' any case, such as the FileListSize count read by GetFileListSize, is skipped, so only
        ' file entries remain. Each value is fetched through GetROFile. There is no Try, so a
        ' missing list key raises to the caller.
        Dim ListPath As String = Path & "\\Options\\Recent File List"
        Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(ListPath)
        Dim valueNames() As String = m_key.GetValueNames()
        Dim valueName As String
        m_key.Close()
        Dim aOurList() As String
        Dim iIndex As Integer = 0
        For Each valueName In valueNames
            ' The array grows on every iteration, including skipped names, but iIndex advances
            ' only for kept ones. Later entries overwrite unused slots and the trim removes the
            ' rest: names a, FileListSize, b reach bounds 0..2 in the loop and end as 0..1.
            ReDim Preserve aOurList(iIndex + 1)
            If InStr(valueName.ToLower, "list") = 0 Then
                aOurList(iIndex) = valueName & ";" & GetROFile(ListPath, valueName)
                iIndex = iIndex + 1
            End If
        Next
        ' iIndex - 1 is -1 when nothing was kept, which gives an empty array.
        ReDim Preserve aOurList(iIndex - 1)
        Return aOurList
    End Function
    '---------------------------------------------------------------------------
    'This gets the value of the given file in registry. 
    'Here's the definition -
    '-->	Path    - This tells which version
    '-->    sValue  - This is the name of the file you want to find values for
    '----------------------------------------------------------------------------------
    Public Function GetROFile(ByRef Path As String, ByVal sValue As String) As String
        ' Reads one named value from the key at Path, which here is a full key path; GetROList
        ' passes the Recent File List path itself, not the version path. Any failure, including a
        ' missing key, returns the empty string. A missing value yields Nothing, which
        ' concatenates as empty text in GetROList.
        Dim result As String = ""
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(Path)
            ' With implicit conversion, the Object from GetValue is assigned to a String; a DWORD
            ' becomes its decimal text.
            result = m_key.GetValue(sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
        Return result
    End Function
    ''' <summary>
    ''' Reads NewestVersion directly from the key at Path, with no Options suffix. A missing key or
    ''' failed read returns "Unknown". A missing value gives Nothing from GetValue and CStr passes
    ''' it on, so the caller can receive Nothing rather than "Unknown".
    ''' </summary>
    Public Function GetVersion(ByRef Path As String) As String
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(Path)
            vKey = CStr(m_key.GetValue("NewestVersion"))
            m_key.Close()
        Catch ex As Exception
            vKey = "Unknown"
        End Try
        Return vKey
    End Function
    'This function returns the initial version value from the registry.
    Public Function GetIniVersion(ByRef Path As String) As String
        ' Same contract as GetVersion, but reads IniFileVersion from the DebugFlags section under
        ' Options of the version path.
        Dim vKey As String
        Dim cIniPath As String
        Try
            cIniPath = Path & "\\Options\\DebugFlags"
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(cIniPath)
            vKey = CStr(m_key.GetValue("IniFileVersion"))
            m_key.Close()
        Catch ex As Exception
            vKey = "Unknown"
        End Try
        Return vKey
    End Function
    '-------------------------------------------------------------------------------
    'this gets the value of makebak settings in registry
    '-------------------------------------------------------------------------------
    Public Function GetMakeBak(ByRef Path As String) As Integer
        ' Reads MakeBakFiles from the Filters section. Only a missing key or failed read gives -1,
        ' because a missing value comes back as Nothing and CInt turns it into 0. CInt runs after
        ' the Try, so a non-numeric value raises to the caller.
        Dim path1 As String
        path1 = Path & "\\Options\\Filters"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("MakeBakFiles")
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    '-----------------------------------------------------------------------
    'this sets the value of makebak settings in registry
    '-----------------------------------------------------------------------
    Public Sub SetMakeBak(ByRef Path As String, ByRef sValue As Integer)
        ' Opens Filters writable and stores sValue; SetValue writes an Integer as a DWORD. sValue
        ' is ByRef but is not changed. A missing key makes OpenSubKey return Nothing and the
        ' resulting exception is swallowed, so nothing is created or written.
        Dim path2 As String
        path2 = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("MakeBakFiles", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '----------------------------------------------------------------------------
    'this gets the value of ZoomToFitOnImport settings in registry
    '----------------------------------------------------------------------------
    Public Function GetZoomToFitOnImport(ByRef Path As String) As Integer
        Dim path1 As String
        ' Unlike GetMakeBak, this maps Nothing to -1 inside the Try, so a missing value also
        ' reports -1 and 0 means a stored zero. CInt after the Try still raises for a non-numeric
        ' value.
        path1 = Path & "\\Options\\Filters"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("ZoomToFitOnImport")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    '------------------------------------------------------------------------------
    'this sets the value of ZoomToFitOnImport in registry
    '------------------------------------------------------------------------------
    Public Sub SetZoomToFitOnImport(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        ' Writes ZoomToFitOnImport as a DWORD into Filters. Failures, including a missing Filters
        ' key, are silent.
        path2 = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("ZoomToFitOnImport", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '-----------------------------------------------------------------------------
    'this gets the value of LoadCurrentAttributes in registry
    '------------------------------------------------------------------------------
    Public Function GetLoadCurrentAttributes(ByRef Path As String) As Integer
        Dim path1 As String
        ' Same pattern as GetZoomToFitOnImport: -1 for a missing key, missing value or failed
        ' read, otherwise the stored number.
        path1 = Path & "\\Options\\Filters"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("LoadCurrentAttributes")
            If IsNothing(vKey) = True Then vKey = -1
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    '------------------------------------------------------------------------------------------------
    'this sets the valfue of LoadCurrentAttributes in registry
    '-------------------------------------------------------------------------------------------------------
    Public Sub SetLoadCurrentAttributes(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        ' Counterpart of GetLoadCurrentAttributes. The value goes in as a DWORD, and a missing key
        ' is not created.
        path2 = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("LoadCurrentAttributes", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------
    ' this gets the valur of HarderToDock in registry
    '-----------------------------------------------------------------------------------------------------
    Public Function GetHarderToDock(ByRef Path As String) As Integer
        Dim path1 As String
        ' Reads from the Galleries section and tests the key for Nothing up front instead of
        ' relying on an exception. A missing value still converts to 0. Here CInt runs inside the
        ' Try, so a non-numeric value returns -1 instead of raising.
        path1 = Path & "\\Options\\Galleries"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            If IsNothing(m_key) = True Then
                Return -1
            End If
            Dim sop As Integer
            sop = CInt(m_key.GetValue("HarderToDock"))
            m_key.Close()
            Return CInt(sop)
        Catch ex As Exception
            Return -1
        End Try
    End Function
    '---------------------------------------------------------------------------------------------------
    ' this sets the value of HarderToDock in registry
    '---------------------------------------------------------------------------------------------------
    Public Sub SetHarderToDock(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        ' Writes HarderToDock as a DWORD into Galleries; failures are ignored.
        path2 = Path & "\\Options\\Galleries"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("HarderToDock", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------
    'this gets the colour of in Options\Layers in registry
    '---------------------------------------------------------------------------------------------
    Public Function GetGuidesLayerColor(ByRef Path As String) As Array
        ' The bounds are 0..3, so the array has four elements: slots 0 to 2 hold red, green and
        ' blue, and slot 3 stays 0. Missing components read as 0. On failure only slot 0 becomes
        ' -1, so callers test aColors(0); components read before the failure keep their values.
        Dim aColors(3) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\Layers"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            aColors(0) = CInt(m_key.GetValue("GuideLayerRed"))
            aColors(1) = CInt(m_key.GetValue("GuideLayerGreen"))
            aColors(2) = CInt(m_key.GetValue("GuideLayerBlue"))
            m_key.Close()
        Catch ex As Exception
            aColors(0) = -1
        End Try
        Return aColors
    End Function
    '----------------------------------------------------------------------------------------------
    'this sets the colour in Options\Layers in registry
    '----------------------------------------------------------------------------------------------
    Public Sub SetGuidesLayerColor(ByRef Path As String, ByVal aColors() As Integer)
        Dim path2 As String
        ' Expects at least three elements in red, green, blue order, matching GetGuidesLayerColor.
        ' Writes happen one by one, so if a failure stops them part way, such as with a
        ' two-element array, the earlier components stay written.
        path2 = Path & "\\Options\\Layers"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("GuideLayerRed", aColors(0))
            m_key.SetValue("GuideLayerGreen", aColors(1))
            m_key.SetValue("GuideLayerBlue", aColors(2))
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '----------------------------------------------------------------------------------
    ' This gets the value of PressureMode in Option\PenSupport in registry
    '----------------------------------------------------------------------------------
    Public Function GetPressureMode(ByRef Path As String) As Integer
        Dim path1 As String
        ' Reads PressureMode from the PenSupport section. Returns -1 for a missing key, missing
        ' value or failed read; a non-numeric value raises from the CInt after the Try.
        path1 = Path & "\\Options\\PenSupport"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("PressureMode")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    '----------------------------------------------------------------------------
    'this sets the PressureMode in registry in Options\PenSupport
    '----------------------------------------------------------------------------
    Public Sub SetPressureMode(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        ' Stores PressureMode as a DWORD in PenSupport. Nothing is written if the section key does
        ' not exist.
        path2 = Path & "\\Options\\PenSupport"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("PressureMode", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '------------------------------------------------------------------------------
    'this gets AllPagesTheSame in Options\Preferences from registry
    '-------------------------------------------------------------------------------
    Public Function GetAllPagesTheSame(ByRef Path As String) As Integer
        Dim path1 As String
        ' Reads AllPagesTheSame from Preferences with the same -1 rules as GetPressureMode.
        path1 = Path & "\\Options\\Preferences"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("AllPagesTheSame")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    '------------------------------------------------------------------------------
    'this sets AllPagesTheSame in Options\Preferences in registry
    '------------------------------------------------------------------------------
    Public Sub SetAllPagesTheSame(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        ' DWORD write to Preferences; errors are dropped.
        path2 = Path & "\\Options\\Preferences"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("AllPagesTheSame", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    'this gets FileListSize in Options/Recent File List in registry
    '-------------------------------------------------------------------------------
    Public Function GetFileListSize(ByRef Path As String) As Integer
        Dim path1 As String
        ' Reads the FileListSize count from the same Recent File List key whose entries GetROList
        ' returns. GetROList skips this value because its name contains "list".
        path1 = Path & "\\Options\\Recent File List"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("FileListSize")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    '----------------------------------------------------------------------------
    ' this sets FileListSize in Options\Recent File List in registry
    '----------------------------------------------------------------------------
    Public Sub SetFileListSize(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        ' Writing the size here does not add or remove entries; DeleteKey and CreateKey change the
        ' entries themselves.
        path2 = Path & "\\Options\\Recent File List"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("FileListSize", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '-----------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------
    ' this gets HighQualityAA in Options\Rendering in registry
    '------------------------------------------------------------------------------
    Public Function GetHQAA(ByRef Path As String) As Integer
        Dim path1 As String
        ' Reads HighQualityAA from Rendering. Returns -1 when the key or value is missing.
        path1 = Path & "\\Options\\Rendering"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("HighQualityAA")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    '-------------------------------------------------------------------------------------
    'this sets HighQualityAA in Options\Rendering in registry
    '--------------------------------------------------------------------------------------------
    Public Sub SetHQAA(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        ' Writes HighQualityAA as a DWORD into Rendering; a missing Rendering key means nothing is
        ' written.
        path2 = Path & "\\Options\\Rendering"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("HighQualityAA", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '------------------------------------------------------------------------------------
    'this gets  selected blob size\
    '------------------------------------------------------------------------------------------------------
    Public Function GetSelectedBlobSize(ByRef Path As String) As String
        Dim path1 As String
        ' Returns the Selected Blobs value as text, or "-1" on a failed read. A missing value
        ' makes CStr return Nothing rather than "-1", so callers treat Nothing and "-1" alike. A
        ' stored DWORD comes back as its decimal digits.
        path1 = Path & "\\Options\\Selection Blob Sizes"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("Selected Blobs"))
            m_key.Close()
        Catch ex As Exception
            vKey = "-1"
        End Try
        Return vKey
    End Function
    '---------------------------------------------------------------------------------------------------
    'this sets  selected blob size
    '---------------------------------------------------------------------------------------------------
    Public Sub SetSelectedBlobSize(ByRef Path As String, ByVal sValue As String)
        Dim path2 As String
        ' Takes a String, so SetValue stores a string value, replacing any DWORD of the same name.
        path2 = Path & "\\Options\\Selection Blob Sizes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("Selected Blobs", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '-------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------
    'this gets unselected blob size
    '--------------------------------------------------------------------------
    Public Function GetUnSelectedBlobSize(ByRef Path As String) As String
        Dim path1 As String
        ' The "2" initial value is always overwritten, because the Try assigns the read result or
        ' the Catch assigns "-1". As with the selected size, a missing value returns Nothing.
        Dim vKey As String = "2"
        path1 = Path & "\\Options\\Selection Blob Sizes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("UnSelected Blobs"))
            m_key.Close()
        Catch ex As Exception
            vKey = "-1"
        End Try
        Return vKey
    End Function
    '-------------------------------------------------------------------------------------------
    'this sets unselecteed blob size
    '----------------------------------------------------------------------------
    Public Sub SetUnSelectedBlobSize(ByRef Path As String, ByVal sValue As String)
        Dim path2 As String
        ' Stores the text under UnSelected Blobs in Selection Blob Sizes; no format check is made.
        path2 = Path & "\\Options\\Selection Blob Sizes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("UnSelected Blobs", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '-----------------------------------------------------------------------------
    ' this gets Multi-Stage selected blob size
    '----------------------------------------------------------------------------
    Public Function GetMSSelectedBlobSize(ByRef Path As String) As String
        Dim path1 As String
        ' Same text contract as GetSelectedBlobSize for Multi Stage Selected Blobs: "-1" on
        ' failure, Nothing if the value is absent.
        path1 = Path & "\\Options\\Selection Blob Sizes"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("Multi Stage Selected Blobs"))
            m_key.Close()
        Catch ex As Exception
            vKey = "-1"
        End Try
        Return vKey
    End Function
    '------------------------------------------------------------------------------------------------
    'this sets multi-stage selected blob size
    '-------------------------------------------------------------------------------
    Public Sub SetMSSelectedBlobSize(ByRef Path As String, ByVal sValue As String)
        ' Text write that pairs with GetMSSelectedBlobSize.
        Dim path2 As String
        path2 = Path & "\\Options\\Selection Blob Sizes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("Multi Stage Selected Blobs", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads Multi Stage UnSelected Blobs as text with the same "-1" and Nothing rules as the other
    ''' blob sizes.
    ''' </summary>
    Public Function GetMSUnSelectedBlobSize(ByRef Path As String) As String
        Dim path1 As String
        path1 = Path & "\\Options\\Selection Blob Sizes"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("Multi Stage UnSelected Blobs"))
            m_key.Close()
        Catch ex As Exception
            vKey = "-1"
        End Try
        Return vKey
    End Function
    ''' <summary>
    ''' Writes the text as given; no range or format check is made here.
    ''' </summary>
    Public Sub SetMSUnSelectedBlobSize(ByRef Path As String, ByVal sValue As String)
        Dim path2 As String
        path2 = Path & "\\Options\\Selection Blob Sizes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("Multi Stage UnSelected Blobs", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    ' This gets the value of CreateCurved in Options\ShapeEditorTool in registry
    '----------------------------------------------------------------------------------
    Public Function GetCreateCurved(ByRef Path As String) As Integer
        ' Reads CreateCurved from ShapeEditorTool. Returns -1 when the key or value is missing or
        ' the read fails; CInt after the Try raises for a non-numeric value.
        Dim path1 As String
        path1 = Path & "\\Options\\ShapeEditorTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("CreateCurved")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of CreateCurved to ShapeEditorTool, silent on failure.
    ''' </summary>
    Public Sub SetCreateCurved(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\ShapeEditorTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("CreateCurved", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '-------------------------------------
    Public Function GetCreateCusp(ByRef Path As String) As Integer
        ' Same section and rules as GetCreateCurved, for CreateCusp.
        Dim path1 As String
        path1 = Path & "\\Options\\ShapeEditorTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("CreateCusp")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' Stores CreateCusp as a DWORD in ShapeEditorTool.
    ''' </summary>
    Public Sub SetCreateCusp(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\ShapeEditorTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("CreateCusp", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' First of several TextTool readers that share one pattern. Each opens the section, reads the
    ''' value and maps Nothing to -1 inside the Try, then converts with CInt after it, so a
    ''' non-numeric value raises to the caller.
    ''' </summary>
    Public Function GetFontListFullNames(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\TextTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("FontListFullNames")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of FontListFullNames to TextTool; failures are swallowed.
    ''' </summary>
    Public Sub SetFontListFullNames(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("FontListFullNames", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads FontListInFonts with the TextTool pattern described at GetFontListFullNames.
    ''' </summary>
    Public Function GetFontListInFonts(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\TextTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("FontListInFonts")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()

        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' Writes FontListInFonts as a DWORD; a missing TextTool key is not created.
    ''' </summary>
    Public Sub SetFontListInFonts(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("FontListInFonts", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads FontListSubMenus; -1 when the key or value is missing.
    ''' </summary>
    Public Function GetFontListSubMenus(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\TextTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("FontListSubMenus")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of FontListSubMenus.
    ''' </summary>
    Public Sub SetFontListSubMenus(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("FontListSubMenus", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads FontListTopSection with the same Nothing-to--1 mapping inside the Try.
    ''' </summary>
    Public Function GetFontListTopSection(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\TextTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("FontListTopSection")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of FontListTopSection.
    ''' </summary>
    Public Sub SetFontListTopSection(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("FontListTopSection", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads FontListTypeIcons; a stored 0 and a missing value are distinguished, since only
    ''' Nothing maps to -1.
    ''' </summary>
    Public Function GetFontListTypeIcons(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\TextTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("FontListTypeIcons")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of FontListTypeIcons.
    ''' </summary>
    Public Sub SetFontListTypeIcons(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("FontListTypeIcons", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads InstantPreview from TextTool; -1 for a missing key or value.
    ''' </summary>
    Public Function GetInstantPreview(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\TextTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("InstantPreview")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of InstantPreview.
    ''' </summary>
    Public Sub SetInstantPreview(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("InstantPreview", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads LivePreview from TextTool with the shared pattern.
    ''' </summary>
    Public Function GetLivePreview(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\TextTool"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("LivePreview")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of LivePreview; silent on failure.
    ''' </summary>
    Public Sub SetLivePreview(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("LivePreview", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Combines two sections into one array: slot 0 from SmartDropBehaviour in Dragging and slot 1
    ''' from ForceGeometryFitShapeDrop in Attributes. Slot 2 is unused and stays 0, because the
    ''' bounds are 0..2. Slot 0 reports a missing value as -1, but slot 1 does not, since CInt of
    ''' Nothing is 0. Any failure sets slot 0 to -1 and leaves slot 1 as read so far.
    ''' </summary>
    Public Function GetBitmapFillBehaviour(ByRef Path As String) As Array
        Dim aValues(2) As Integer
        Dim path1 As String
        Dim path3 As String
        path1 = Path & "\\Options\\Dragging"
        path3 = Path & "\\Options\\Attributes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            ' Passing Nothing as the default makes GetValue return Nothing for an absent value,
            ' which is tested before converting; the value is then read a second time for the
            ' conversion.
            If m_key.GetValue("SmartDropBehaviour", Nothing) Is Nothing Then
                aValues(0) = -1
            Else
                aValues(0) = CInt(m_key.GetValue("SmartDropBehaviour"))
            End If
            m_key.Close()
            ' The same variable is reused for the second section after the first key has been
            ' closed.
            m_key = Registry.CurrentUser.OpenSubKey(path3)
            aValues(1) = CInt(m_key.GetValue("ForceGeometryFitShapeDrop", Nothing))
            m_key.Close()
        Catch ex As Exception
            aValues(0) = -1
        End Try
        Return aValues
    End Function
    ''' <summary>
    ''' Writes sValues(0) and sValues(1) as DWORDs to the two sections, in the same order
    ''' GetBitmapFillBehaviour reads them. If the Attributes key is missing, the Dragging write has
    ''' already happened and is kept.
    ''' </summary>
    Public Sub SetBitmapFillBehaviour(ByRef Path As String, ByVal sValues As Integer())
        Dim path1 As String
        Dim path3 As String
        path1 = Path & "\\Options\\Dragging"
        path3 = Path & "\\Options\\Attributes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.SetValue("SmartDropBehaviour", sValues(0))
            m_key.Close()
            m_key = Registry.CurrentUser.OpenSubKey(path3, True)
            m_key.SetValue("ForceGeometryFitShapeDrop", sValues(1))
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub

    '-----------------------------------------------------------------------------------
    'This function returns the value in registry for Fill blob Hit-detect boundary 
    '----------------------------------------------------------------------------------
    Public Function GetFillBlobHitDetect(ByRef Path As String) As Integer
        ' Reads Fill Blobs Hit-detect as text and converts it. This works whether the value is
        ' stored as a string, as SetFillBlobHitDetect writes it, or as a DWORD, which CStr renders
        ' as digits. Empty or missing data gives -1, and text that CInt cannot convert throws
        ' inside the Try and also gives -1.
        Dim path1 As String
        path1 = Path & "\\Options\\Selection Blob Sizes"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("Fill Blobs Hit-detect", Nothing))
            m_key.Close()
            ' In VB a Nothing string compares equal to "", so either test alone catches a missing
            ' value, for which CStr returns Nothing.
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    '------------------------------------------------------------------------------------
    'This function sets the value in registry for Fill blob Hit-detect boundary 
    '-----------------------------------------------------------------------------------------
    Public Sub SetFillBlobHitDetect(ByRef Path As String, ByVal sValue As String)
        ' Stores the text as a string value; sValue is already a String, so ToString returns the
        ' same text. Non-numeric text is written as is and later reads back as -1.
        Dim path2 As String
        path2 = Path & "\\Options\\Selection Blob Sizes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("Fill Blobs Hit-detect", sValue.ToString)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------------
    'This function returns the value in registry for freehand end Hit-detect boundary
    '------------------------------------------------------------------------------------------------
    Public Function GetFreehandEndHitDetect(ByRef Path As String) As Integer
        ' Same text-then-convert pattern for Freehand end Hit-detect in Selection Blob Sizes.
        ' Returns -1 for missing, empty or unconvertible data.
        Dim path1 As String
        path1 = Path & "\\Options\\Selection Blob Sizes"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("Freehand end Hit-detect", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Takes an Integer but stores its decimal text, matching the string form the getter parses: 5
    ''' is written as "5".
    ''' </summary>
    Public Sub SetFreehandEndHitDetect(ByRef Path As String, ByVal sValue As Integer)
        Dim path2 As String
        path2 = Path & "\\Options\\Selection Blob Sizes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path2, True)
            m_key.SetValue("Freehand end Hit-detect", sValue.ToString)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Generic reader. Path and sKey are joined with no separator, so sKey must start with one, for
    ''' example "\\Options\\Mouse", unless Path already ends with it. Returns the raw object from
    ''' GetValue, or Nothing when the value is missing or any error occurs. Unlike the other
    ''' getters, it shows a message box on failure; the specific exception types are caught first so
    ''' each gets its own title, and a missing key surfaces as the general error.
    ''' </summary>
    Public Function GetRegistryEntry(ByRef Path As String, ByRef sKey As String, ByRef sValue As String) As Object
        Dim vVal As Object = Nothing
        Dim path1 As String = Path & sKey
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vVal = m_key.GetValue(sValue, Nothing)
            m_key.Close()
        Catch e As AccessViolationException
            MsgBox(e.Message, MsgBoxStyle.Exclamation, "Access Violation Error in GetRegistryEntry")
        Catch e As Security.SecurityException
            MsgBox(e.Message, MsgBoxStyle.Exclamation, "Security Violation Error in GetRegistryEntry")
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Exclamation, "Error in GetRegistryEntry")
        End Try
        Return vVal
    End Function
    ' -----------------------------------------------------------------------------------------------
    'This function returns the value in registry for Create bitmap DPI 
    '------------------------------------------------------------------------------------------------
    Public Function GetCreateBitmapDPI(ByRef Path As String) As Integer
        ' Reads CreateBitmapDPI from Filters as text. Returns -1 for a missing key or value, empty
        ' text, or text CInt rejects.
        Dim label As String
        label = Path & "\\Options\\Filters"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            vKey = CStr(m_key.GetValue("CreateBitmapDPI", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Stores the DPI as decimal text, for example 96 as "96", the form the getter converts back.
    ''' </summary>
    Public Sub SetCreateBitmapDPI(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("CreateBitmapDPI", sValue.ToString)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '-----------------------------------------------------------------------------------------------------
    'This function returns the value in registry for Export JPEG Compression for Web
    '------------------------------------------------------------------------------------------------------
    Public Function GetExportJPEGCompression(ByRef Path As String) As Integer
        ' The value name contains a backslash, but because it is a value name passed to GetValue,
        ' the backslash is part of the name and does not select a subkey of Filters.
        Dim label As String
        label = Path & "\\Options\\Filters"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            vKey = CStr(m_key.GetValue("ExportJPEG\Compression", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Writes the compression as text under the same backslash-containing value name in Filters.
    ''' </summary>
    Public Sub SetExportJPEGCompression(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("ExportJPEG\Compression", sValue.ToString)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------
    'This function returns the value in registry for Transparency Becomes Current
    Public Function GetTransparencyBecomesCurrent(ByRef Path As String) As Integer
        ' Reads TransparencyBecomesCurrent from Attributes. The setter stores a DWORD, which CStr
        ' turns into digits before CInt, so the round trip returns the stored number.
        Dim label As String
        label = Path & "\\Options\\Attributes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("TransparencyBecomesCurrent", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Stores an Integer, so the value is a DWORD, unlike the text writes used by the arrow scale
    ''' setters.
    ''' </summary>
    Public Sub SetTransparencyBecomesCurrent(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Attributes"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("TransparencyBecomesCurrent", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try

    End Sub

    'This functions returns the value in registry for Arrowshape1 
    Public Function GetArrowScale1(ByRef Path As String) As Integer
        ' The four arrow scale readers share one pattern in the Displays section. Each reads the
        ' value as text, returns -1 for a missing or empty value, and otherwise applies CInt; a
        ' conversion failure inside the Try also returns -1.
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("ArrowScale1", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Writes the scale as decimal text, matching how GetArrowScale1 parses it.
    ''' </summary>
    Public Sub SetArrowScale1(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("ArrowScale1", sValue.ToString)
            m_key.Close()
        Catch ex As Exception
        End Try

    End Sub

    'This functions returns the value in registry for Arrowshape2
    Public Function GetArrowScale2(ByRef Path As String) As Integer
        ' Same contract as GetArrowScale1, for the ArrowScale2 value.
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("ArrowScale2", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Text write of ArrowScale2 into Displays.
    ''' </summary>
    Public Sub SetArrowScale2(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("ArrowScale2", sValue.ToString)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    'This functions returns the value in registry for Arrowshape3
    Public Function GetArrowScale3(ByRef Path As String) As Integer
        ' Same contract as GetArrowScale1, for ArrowScale3.
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("ArrowScale3", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Text write of ArrowScale3; a missing Displays key means nothing is written.
    ''' </summary>
    Public Sub SetArrowScale3(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("ArrowScale3", sValue.ToString)
            m_key.Close()
        Catch ex As Exception
        End Try

    End Sub

    'This functions returns the value in registry for Arrowshape4
    Public Function GetArrowScale4(ByRef Path As String) As Integer
        ' Same contract as GetArrowScale1, for ArrowScale4.
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("ArrowScale4", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Text write of ArrowScale4.
    ''' </summary>
    Public Sub SetArrowScale4(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Displays"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("ArrowScale4", sValue.ToString)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    ' This function returns the value in registry for Use Smart Quotes in TextTool in Options
    '-----------------------------------------------------------------------------------------------------------
    Public Function GetUseSmartQuotes(ByRef Path As String) As Integer
        ' Reads UseSmartQuotes from TextTool through the text path. Unlike the TextTool readers
        ' above, a non-numeric value returns -1 instead of raising.
        Dim label As String
        label = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("UseSmartQuotes", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Stored as a DWORD, which the getter's CStr still reads as digits.
    ''' </summary>
    Public Sub SetUseSmartQuotes(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\TextTool"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("UseSmartQuotes", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub
    '------------------------------------------------------------------------------
    ' This function returns the value in registry for FTPConnectionType in Publish in Options
    '---------------------------------------------------------------------------------
    Public Function GetFTPConnectionType(ByRef Path As String) As Integer
        ' First of the Publish readers. Reads the value as text and returns -1 when it is missing,
        ' empty or unconvertible.
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPConnectionType", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of the connection type into Publish.
    ''' </summary>
    Public Sub SetFTPConnectionType(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPConnectionType", sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub

    '--------------------------------------------------------------------------
    ' This function returns the value in registry for FTPConnnectTimeout in Publish in Options
    '--------------------------------------------------------------------------
    Public Function GetFTPConnectTimeout(ByRef path As String) As Integer
        ' The registry holds the timeout multiplied by 10000, and this returns the unscaled
        ' number: 300000 reads as 30. Division gives a Double, and CInt rounds to the nearest
        ' whole number with halves going to the even neighbour, so 25000 reads as 2 and 35000 as
        ' 4.
        Dim label As String
        label = path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPConnectTimeout", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(CInt(vKey) / 10000)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Multiplies by 10000 before storing, the inverse of GetFTPConnectTimeout: 30 is written as
    ''' the text "300000". The multiplication runs before the Try, so a value outside -214748 to
    ''' 214748 overflows Integer and the exception reaches the caller instead of being swallowed.
    ''' </summary>
    Public Sub SetFTPConnectTimeout(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        sValue = sValue * 10000
        Dim sVal As String = CStr(sValue)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPConnectTimeout", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    '---------------------------------------------------------------------
    'This function returns the value in registry for FTPConnectRetries
    '---------------------------------------------------------------------------
    Public Function GetFTPConnectRetries(ByRef Path As String)
        ' Declared with no As clause, so the result is typed Object and carries either the boxed
        ' -1 or the converted Integer. Unlike the timeouts, the value is not scaled.
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPConnectRetries", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Stored as unscaled text, so 3 is written as "3".
    ''' </summary>
    Public Sub SetFTPConnectRetries(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        Dim sVal As String = CStr(sValue)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPConnectRetries", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    '------------------------------------------------------------------------
    'This function returns the value in registry for FTPSendtimeout in Publish in options.
    '--------------------------------------------------------------------------------------
    Public Function GetFTPSendTimeout(ByRef Path As String) As Integer
        ' Same 10000 scaling and rounding as GetFTPConnectTimeout: 600000 in the registry reads as
        ' 60.
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPSendTimeout", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(CInt(vKey) / 10000)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Scales by 10000 before the Try, so the same ±214748 overflow limit applies and an overflow
    ''' raises to the caller.
    ''' </summary>
    Public Sub SetFTPSendTimeout(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        sValue = sValue * 10000
        Dim sVal As String = CStr(sValue)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPSendTimeout", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    'This function returns the value in registry for FTPDataSendTimeout
    '---------------------------------------------------------------
    Public Function GetFTPDataSendTimeout(ByRef Path As String) As Integer
        ' Unscales FTPDataSendTimeout by 10000 with the same round-half-to-even rule.
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPDataSendTimeout", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(CInt(vKey) / 10000)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Inverse of the getter, so 45 is stored as "450000". Values beyond ±214748 throw before the
    ''' Try.
    ''' </summary>
    Public Sub SetFTPDataSendTimeout(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        sValue = sValue * 10000
        Dim sVal As String = CStr(sValue)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPDataSendTimeout", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub


    '---------------------------------------------------------------
    'This function returns the value in registry for FTPPutFileAttempts
    '---------------------------------------------------------------
    Public Function GetFTPPutFileAttempts(ByRef Path As String) As Integer
        ' A count, so it is returned without the 10000 scaling the timeouts use.
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPPutFileAttempts", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Stored as unscaled decimal text.
    ''' </summary>
    Public Sub SetFTPPutFileAttempts(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"

        Dim sVal As String = CStr(sValue)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPPutFileAttempts", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub


    '---------------------------------------------------------------
    'This function returns the value in registry for FTPReceiveTimeout
    '---------------------------------------------------------------
    Public Function GetFTPReceiveTimeout(ByRef Path As String) As Integer
        ' Divides by 10000, so a stored 150000 reads as 15.
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPReceiveTimeout", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(CInt(vKey) / 10000)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Multiplies by 10000 before storing text; overflow outside ±214748 raises before the Try.
    ''' </summary>
    Public Sub SetFTPReceiveTimeout(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        sValue = sValue * 10000
        Dim sVal As String = CStr(sValue)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPReceiveTimeout", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unscales by 10000 like the other timeouts. A stored value of 5000 or less rounds to 0, while
    ''' 15000 rounds to 2.
    ''' </summary>
    Public Function GetFTPDataReceiveTimeout(ByRef Path As String) As Integer
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPDataReceiveTimeout", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(CInt(vKey) / 10000)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Inverse scaling, so 1 is stored as "10000".
    ''' </summary>
    Public Sub SetFTPDataReceiveTimeout(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        sValue = sValue * 10000
        Dim sVal As String = CStr(sValue)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPDataReceiveTimeout", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    'This function returns the values in registry for FTPTrace

    Public Function GetFTPTrace(ByRef Path As String) As Integer
        ' Read as text and converted unscaled; -1 when missing, empty or unconvertible.
        Dim label As String
        label = Path & "\\Options\\Publish"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FTPTrace", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Copies sValue into a local Integer and stores it, so FTPTrace is written as a DWORD rather
    ''' than in the text form used for the retry and attempt counts.
    ''' </summary>
    Public Sub SetFTPTrace(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Publish"
        Dim sVal As Integer
        sVal = sValue
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FTPTrace", sVal)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    'This functions returns the value in registry for color line popup on /colorline tool
    Public Function GetColorLinePopup(ByRef Path As String) As Integer
        ' Reads PopupMenu from the ColourLine section. Returns -1 when the value is missing, empty
        ' or unconvertible.
        Dim label As String
        label = Path & "\\Options\\ColourLine"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("PopupMenu", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of PopupMenu into ColourLine.
    ''' </summary>
    Public Sub SetColorLinePopup(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\ColourLine"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("PopupMenu", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    'This function returns the value in registry for resize to pixel size
    Public Function GetResizeToPixelSize(ByRef Path As String) As Integer
        ' Reads ResizeToPixelSize from Filters with the text-then-convert rules, so any read
        ' problem returns -1.
        Dim label As String
        label = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("ResizeToPixelSize", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of ResizeToPixelSize into Filters.
    ''' </summary>
    Public Sub SetResizeToPixelSize(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("ResizeToPixelSize", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try

    End Sub


    'This function returns the value in registy for MaxImportPixelSize in options
    Public Function GetMaxImportPixelSize(ByRef Path As String) As Integer
        ' Reads MaxImportPixelSize from Filters; -1 when missing or unconvertible, otherwise the
        ' stored number.
        Dim label As String
        label = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("MaxImportPixelSize", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' DWORD write of MaxImportPixelSize; no range check is made.
    ''' </summary>
    Public Sub SetMaxImportPixelSize(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Filters"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("MaxImportPixelSize", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try

    End Sub


    'This function returns the values in the registry for MaskColour
    Public Function GetMaskColor(ByRef Path As String) As Integer
        ' Reads the value named Colour from the Mask section as a single Integer, unlike the guide
        ' layer colour, which uses three components. Returns -1 when missing.
        Dim label As String
        label = Path & "\\Options\\Mask"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("Colour", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Writes Colour as a DWORD into Mask.
    ''' </summary>
    Public Sub SetMaskColor(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Mask"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("Colour", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub


    'This function returns the values in the registry for MaskTransparency
    Public Function GetMaskTransparency(ByRef Path As String) As Integer
        ' Reads Transparency from the Mask section with the text-then-convert rules.
        Dim label As String
        label = Path & "\\Options\\Mask"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("Transparency", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of Transparency into Mask.
    ''' </summary>
    Public Sub SetMaskTransparency(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Mask"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("Transparency", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub


    'This reads the subkeys of BarsNormal in registry
    Public Sub GetBarsNormal(ByRef Path As String)
        Dim namenkey As String
        Dim subkeynames() As String = {""}
        Dim subkeyname As String
        namenkey = Path & "\\BarsNormal"
        Dim m_key As RegistryKey
        Try
            m_key = Registry.CurrentUser.OpenSubKey(namenkey)
            subkeynames = m_key.GetSubKeyNames()
            For Each subkeyname In subkeynames
            Next
        Catch ex As Exception
        End Try

    End Sub


    'Free hand options
    ' This function gets the value in registry for AutoDeselectFreehand 
    Public Function GetAutoDeselectFreehand(ByRef Path As String) As Integer
        ' The Freehand section readers follow the text-then-convert pattern. Each returns -1 for a
        ' missing key, a missing or empty value, or text CInt rejects.
        Dim label As String
        label = Path & "\\Options\\Freehand"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("AutoDeselectFreehand", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of AutoDeselectFreehand into Freehand.
    ''' </summary>
    Public Sub SetAutoDeselectFreehand(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Freehand"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("AutoDeselectFreehand", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    ' This function gets the value in registry for Auto join delay
    Public Function GetAutoJoinDelay(ByRef Path As String) As Integer
        ' Returns the delay exactly as stored; no unit scaling is applied here, unlike the FTP
        ' timeouts.
        Dim label As String
        label = Path & "\\Options\\Freehand"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("AutoJoinDelay", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of AutoJoinDelay, stored unscaled.
    ''' </summary>
    Public Sub SetAutoJoinDelay(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Freehand"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("AutoJoinDelay", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    ' This function gets the value in registry for Freehand pointer crosshair 
    Public Function GetFreehandPtrCrosshair(ByRef Path As String) As Integer
        ' Reads FreehandPtrCrosshair from Freehand; -1 when missing.
        Dim label As String
        label = Path & "\\Options\\Freehand"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            Dim vKey As String = CStr(m_key.GetValue("FreehandPtrCrosshair", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of FreehandPtrCrosshair.
    ''' </summary>
    Public Sub SetFreehandPtrCrosshair(ByRef Path As String, ByVal sValue As Integer)
        Dim label As String
        label = Path & "\\Options\\Freehand"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label, True)
            m_key.SetValue("FreehandPtrCrosshair", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    'this functions gets the application path of given key which actually is versions. app path is  
    'stripped from default template in value name under options submenu for given key
    Public Function GetAppPath(ByRef Path As String) As String
        ' Derives an executable path from the DefaultDrawingFile setting under NewTemplates. It
        ' keeps everything up to and including the backslash before "\templates" and appends an
        ' executable name, chosen by the last segment of Path and by whether Path contains "Web".
        ' On a missing value or key, the exception is swallowed and the result is returned as
        ' Nothing.
        Dim label As String
        Dim sEXENAME As String
        Dim temp As Integer
        Dim xPath() As String
        label = Path & "\\Options\\NewTemplates"

        ' Splits on the two-character sequence "\\" that ReadXara puts between segments, so the
        ' last element is the version key name, or the child name for a child entry. For cKeyPath
        ' & "\\xtrem1" it is "xtrem1".
        xPath = Split(Path, "\\", , 0)
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(label)
            sEXENAME = CStr(m_key.GetValue("DefaultDrawingFile", Nothing))
            m_key.Close()

            ' Lowercased so the search below matches regardless of the stored case; the returned
            ' path is therefore lowercase too.
            sEXENAME = sEXENAME.ToLower

            ' InStr is 1-based and gives the position of the backslash, so Left keeps that
            ' backslash: for "c:\app\templates\a.xar" it returns 7 and Left gives "c:\app\". If
            ' "\templates" is absent, InStr gives 0 and only the executable name remains.
            temp = InStr(sEXENAME, "\templates")
            sEXENAME = Left(sEXENAME, temp)
            sEXENAME = sEXENAME & "xtreme.exe"
            ' An exact comparison against two version names selects the other executable name. The
            ' Replace looks for a leading backslash, so it has no effect when the directory part
            ' is empty.
            If xPath(xPath.Length - 1) = "Version 3.0" Or xPath(xPath.Length - 1) = "XaraX1" Then
                sEXENAME = Replace(sEXENAME, "\xtreme.exe", "\xarax.exe")
            End If
            ' A non-zero InStr position counts as True, and label contains Path, so this tests
            ' Path for "Web". If the version check already replaced the name, this Replace finds
            ' no match, so the version check takes precedence.
            If InStr(label, "Web") Then
                sEXENAME = Replace(sEXENAME, "\xtreme.exe", "\webdesigner.exe")
            End If
        Catch ex As Exception

        End Try
        Return sEXENAME
    End Function

    ''' <summary>
    ''' Reads DeactivationColor from ObjectGallery through text, so a stored DWORD comes back as its
    ''' number and a missing value as -1.
    ''' </summary>
    Public Function GetDeactivationColor(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\ObjectGallery"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("DeactivationColor", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else

                Return CInt(vKey)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' DWORD write of DeactivationColor; a missing ObjectGallery key means nothing is written.
    ''' </summary>
    Public Sub SetDeactivationColor(ByRef Path As String, ByVal sValue As Integer)
        Dim path1 As String = Path & "\\Options\\ObjectGallery"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.SetValue("DeactivationColor", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Converts directly with CInt inside the Try. A missing value therefore reads as 0 rather than
    ''' -1, while a missing key or unconvertible value gives -1, so a stored 0 and an absent value
    ''' look the same.
    ''' </summary>
    Public Function GetSelectionColor(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\ObjectGallery"
        Dim vKey As Integer
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CInt(m_key.GetValue("SelectionColor", Nothing))
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return vKey
    End Function
    ''' <summary>
    ''' DWORD write of SelectionColor into ObjectGallery.
    ''' </summary>
    Public Sub SetSelectionColor(ByRef Path As String, ByVal sValue As Integer)
        Dim path1 As String = Path & "\\Options\\ObjectGallery"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.SetValue("SelectionColor", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    '------------------------------------------------------------------------
    Public Function GetStripeColor(ByRef Path As String) As Integer
        ' Text-then-convert reader for StripeColor. A missing value gives -1, unlike
        ' GetSelectionColor in the same section.
        Dim path1 As String
        path1 = Path & "\\Options\\ObjectGallery"
        Dim vKey As String
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = CStr(m_key.GetValue("StripeColor", Nothing))
            m_key.Close()
            If vKey = "" Or vKey = Nothing Then
                Return -1
            Else
                Return CInt(vKey)
            End If

        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' DWORD write of StripeColor.
    ''' </summary>
    Public Sub SetStripeColor(ByRef Path As String, ByVal sValue As Integer)
        Dim path1 As String
        path1 = Path & "\\Options\\ObjectGallery"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.SetValue("StripeColor", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Has no Nothing check, so a missing value converts to 0; only a missing key or failed read
    ''' gives -1. CInt runs after the Try, so a non-numeric value raises to the caller.
    ''' </summary>
    Public Function GetMouseWheelZoom(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\Mouse"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("MouseWheelZoom")
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of MouseWheelZoom into the Mouse section.
    ''' </summary>
    Public Sub SetMouseWheelZoom(ByRef Path As String, ByVal sValue As Integer)
        Dim path1 As String
        path1 = Path & "\\Options\\Mouse"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.SetValue("MouseWheelZoom", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes one value, a recent-file entry as listed by GetROList, from Recent File List.
    ''' DeleteValue throws when the value does not exist. That failure, or any other, including a
    ''' missing list key, sets the RowCount of RecentFiles.dgvRecentFiles to 0 instead of reporting
    ''' an error.
    ''' </summary>
    Public Sub DeleteKey(ByRef Path As String, ByVal sValue As String)
        Dim path1 As String = Path & "\\Options\\Recent File List"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.DeleteValue(sValue)
            m_key.Close()
        Catch ex As Exception
            RecentFiles.dgvRecentFiles.RowCount = 0
        End Try
    End Sub

    ''' <summary>
    ''' Creates, or opens if it exists, a subkey named sKey under Recent File List, then writes a
    ''' string value with the same name holding sValue. GetROList reads value names, so the new
    ''' value appears there as "sKey;sValue" unless sKey contains "list".
    ''' </summary>
    Public Sub CreateKey(ByRef Path As String, ByVal sKey As String, ByVal sValue As String)
        Dim path1 As String = Path & "\\Options\\Recent File List"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.CreateSubKey(sKey).Close()
            m_key.SetValue(sKey, sValue)
            m_key.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Joins three parallel keys by value name: the Gallery key gives the folder, the Descriptions
    ''' key the description and the GalleryTypes key the type. Path is concatenated with no
    ''' separator, so with Path "S\\" the keys are "S\\Gallery", "S\\GalleryDescriptions" and
    ''' "S\\GalleryGalleryTypes". Each entry is "name;description;folder;type". On failure the array
    ''' is returned as it stands: Nothing before the loop, or untrimmed during it.
    ''' </summary>
    Public Function GetGallerySubKeys(ByRef Path As String) As String()
        Dim aGalleries() As String
        Dim GalleryPath, GalleryFolderPath As String
        Dim DescriptionPath As String
        Dim GalleryDescription As String
        Dim GalleryType As String
        Dim gTypePath As String
        Dim GalleryDescriptionKey As RegistryKey
        Dim gTypeKey As RegistryKey
        Dim GalleryFolderKey As RegistryKey
        Dim gValues() As String
        Dim GalleryPathKey As RegistryKey
        Dim iIndex As Integer = 0
        Dim gKey As String
        GalleryPath = Path & "Gallery"
        GalleryFolderPath = GalleryPath
        DescriptionPath = GalleryPath & "Descriptions"
        gTypePath = GalleryPath & "GalleryTypes"
        Try
            GalleryPathKey = Registry.CurrentUser.OpenSubKey(GalleryPath)
            gValues = GalleryPathKey.GetValueNames
            GalleryPathKey.Close()
            ' The value names come from a first open of the Gallery key, which is opened again to
            ' read the folder values inside the loop.
            GalleryFolderKey = Registry.CurrentUser.OpenSubKey(GalleryPath)
            GalleryDescriptionKey = Registry.CurrentUser.OpenSubKey(DescriptionPath)

            gTypeKey = Registry.CurrentUser.OpenSubKey(gTypePath)
            For Each gKey In gValues
                ReDim Preserve aGalleries(iIndex + 1)
                ' A name missing from the description or types key gives Nothing, which
                ' concatenates as empty text, so the entry still has four fields.
                GalleryFolderPath = CStr(GalleryFolderKey.GetValue(gKey))
                GalleryDescription = CStr(GalleryDescriptionKey.GetValue(gKey))
                GalleryType = CStr(gTypeKey.GetValue(gKey))
                aGalleries(iIndex) = gKey & ";" & GalleryDescription & ";" & GalleryFolderPath & ";" & GalleryType
                iIndex = iIndex + 1
            Next
            GalleryFolderKey.Close()
            GalleryDescriptionKey.Close()
            gTypeKey.Close()
            ' Trims the spare slot. With no value names, aGalleries was never dimensioned, and
            ' this leaves an empty array.
            ReDim Preserve aGalleries(iIndex - 1)
        Catch ex As Exception

        End Try
        Return aGalleries
    End Function

    ''' <summary>
    ''' Writes one gallery into the three parallel keys under the same KeyName, so GetGallerySubKeys
    ''' can join them back; the keys must already exist. A missing key is only detected when its
    ''' SetValue runs, so if the types key is absent, the folder and description are already
    ''' written.
    ''' </summary>
    Public Sub SetGallerySubKeys(ByRef Path As String, ByVal KeyName As String, ByVal Description As String, ByVal FolderPath As String, ByVal GalleryType As String)
        Dim GalleryPath As String
        Dim DescriptionPath As String
        Dim GalleryDescriptionKey As RegistryKey
        Dim GalleryFolderKey As RegistryKey
        Dim gTypeKey As RegistryKey
        Dim gTypePath As String
        GalleryPath = Path & "Gallery"
        DescriptionPath = GalleryPath & "Descriptions"
        gTypePath = GalleryPath & "GalleryTypes"
        Try

            GalleryFolderKey = Registry.CurrentUser.OpenSubKey(GalleryPath, True)
            GalleryDescriptionKey = Registry.CurrentUser.OpenSubKey(DescriptionPath, True)
            gTypeKey = Registry.CurrentUser.OpenSubKey(gTypePath, True)
            GalleryFolderKey.SetValue(KeyName, FolderPath)
            GalleryDescriptionKey.SetValue(KeyName, Description)
            gTypeKey.SetValue(KeyName, GalleryType)
            GalleryFolderKey.Close()
            GalleryDescriptionKey.Close()
            gTypeKey.Close()
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------+
    Public Sub WriteDescription(ByRef keyName As String, ByVal Description As String, ByVal keyPath As String)
        ' Unlike the other setters, keyPath is a full path under HKCU with no Options suffix
        ' added, and keyName names the value; failures are silent.
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(keyPath, True)
            m_key.SetValue(keyName, Description)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads MultiLayerClipboard from the Clipboard section. Nothing maps to -1 inside the Try, and
    ''' the CInt after it raises for a non-numeric value.
    ''' </summary>
    Public Function GetMultiLayerClipboard(ByRef Path As String) As Integer
        Dim path1 As String
        path1 = Path & "\\Options\\Clipboard"
        Dim vKey As Object
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1)
            vKey = m_key.GetValue("MultiLayerClipboard")
            If IsNothing(vKey) = True Then
                vKey = -1
            End If
            m_key.Close()
        Catch ex As Exception
            vKey = -1
        End Try
        Return CInt(vKey)
    End Function
    ''' <summary>
    ''' DWORD write of MultiLayerClipboard into Clipboard; a missing section key means nothing is
    ''' written.
    ''' </summary>
    Public Sub SetMultiLayerClipboard(ByRef Path As String, ByVal sValue As Integer)
        Dim path1 As String
        path1 = Path & "\\Options\\Clipboard"
        Try
            Dim m_key As RegistryKey = Registry.CurrentUser.OpenSubKey(path1, True)
            m_key.SetValue("MultiLayerClipboard", sValue)
            m_key.Close()
        Catch ex As Exception
        End Try
    End Sub
End Module
