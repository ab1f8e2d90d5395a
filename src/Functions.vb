Imports System.IO
Module Functions
    ''' <summary>
    ''' Passes "False" as the default, so a missing value comes back as that text, which
    ''' GetResourceEditorPath checks for. The Object from GetValue is converted to String on return.
    ''' </summary>
    Public Function ReadRegistryString(ByVal RegistryPath As String, ByVal KeyName As String) As String
        Return My.Computer.Registry.GetValue(RegistryPath, KeyName, "False")
    End Function
    ''' <summary>
    ''' Runs the tool with -nh -o on FilePath and waits at most 60 seconds. The returned .bar path
    ''' is built from FilePath and is not read from the tool: C:\a\skin.brx gives C:\a, then \, then
    ''' skin, then .bar, which is C:\a\skin.bar. The same path comes back however the tool ended.
    ''' </summary>
    Public Function CompileBar(ByVal ResourceEditorPath As String, ByVal FilePath As String) As String
        ' The file path is quoted so folders containing spaces reach the tool as one argument. The
        ' tool's own path is passed as it is.
        Dim P As Process = Process.Start(ResourceEditorPath, "-nh -o """ & FilePath & """")
        ' WaitForExit(60000) returns False only when the time runs out, and the process is then
        ' killed so a hung tool cannot hold the caller indefinitely.
        If Not P.WaitForExit(60000) Then
            P.Kill()
        End If
        Return GetFilePath(FilePath) & Path.DirectorySeparatorChar & GetFileName(FilePath) & ".bar"
    End Function
    ''' <summary>
    ''' Runs the tool with -d on FilePath and -o on OutputFilePath, both quoted, under the same 60
    ''' second limit as CompileBar. Returning OutputFilePath unchanged lets OpenBarFile hand the
    ''' call straight to ReadAllLines.
    ''' </summary>
    Public Function DecompileBar(ByVal ResourceEditorPath As String, ByVal FilePath As String, ByVal OutputFilePath As String) As String
        Dim P As Process = Process.Start(ResourceEditorPath, "-d """ & FilePath & """ -o """ & OutputFilePath & """")
        If Not P.WaitForExit(60000) Then
            P.Kill()
        End If
        Return OutputFilePath
    End Function
    ''' <summary>
    ''' Returns the text between the last path separator and the last dot, so C:\a\b.c.bar gives b.c.
    ''' With no dot, or a dot only in a folder name, the loop does not run and the result is Nothing
    ''' rather than "".
    ''' </summary>
    Public Function GetFileName(ByVal FileName As String) As String
        Dim erg As String
        Dim a As Integer = InStrRev(FileName, Path.DirectorySeparatorChar)
        Dim b As Integer = InStrRev(FileName, ".")
        For i As Integer = (a + 1) To (b - 1)
            erg &= Mid(FileName, i, 1)
        Next
        Return erg
    End Function
    ''' <summary>
    ''' Returns the text after the last dot, so C:\a\b.c.bar gives bar. With no dot, InStrRev gives
    ''' 0 and the loop copies the whole string, folders included. A name ending in a dot gives
    ''' Nothing because the loop range is empty. With a dot only in a folder name, the result is
    ''' everything after that dot, separator included.
    ''' </summary>
    Public Function GetFileExtension(ByVal Filename As String) As String
        Dim erg As String
        Dim a As Integer = InStrRev(Filename, ".")
        For i As Integer = (a + 1) To (Filename.Length)
            erg &= Mid(Filename, i, 1)
        Next
        Return erg
    End Function

    ''' <summary>
    ''' Returns everything before the last path separator, without it, so C:\a\b.bar gives C:\a. A
    ''' name with no separator gives Nothing.
    ''' </summary>
    Public Function GetFilePath(ByVal Filename As String) As String
        Dim erg As String
        Dim a As Integer = InStrRev(Filename, Path.DirectorySeparatorChar)
        ' Stopping at a-1 drops the separator, so C:\skin.bar gives C:. CompileBar and SaveBarFile
        ' add the separator back when they rebuild a path.
        For i As Integer = 1 To (a - 1)
            erg &= Mid(Filename, i, 1)
        Next
        Return erg
    End Function
    ''' <summary>
    ''' Returns the text up to and including the first path separator, so C:\a\b.bar gives C:\.
    ''' </summary>
    Public Function GetDir(ByVal Filename As String) As String
        Dim erg As String
        ' InStr finds the first separator, not the last. With no separator the range 1 To 0 is
        ' empty and the result is Nothing, which concatenates as empty text when OpenBarFile
        ' builds its temporary name.
        Dim a As Integer = InStr(Filename, Path.DirectorySeparatorChar)
        For i As Integer = 1 To (a)
            erg &= Mid(Filename, i, 1)
        Next
        Return erg
    End Function
    Public Function GetTempPath() As String
        Return Path.GetTempPath()
    End Function
    ''' <summary>
    ''' Returns the tool's executable path: either InstallPath from the uninstall entry joined with
    ''' ResourceEditor\brewrc.exe, or a file the user picks. The prompt branch either returns the
    ''' chosen file or ends the program, so a caller always gets a path back.
    ''' </summary>
    Public Function GetResourceEditorPath() As String
        ' Or, unlike OrElse, evaluates both sides, so the value is read twice here and a third
        ' time on success. A Nothing result also counts as equal to "" under Visual Basic string
        ' comparison, so it takes the prompt branch too.
        If ReadRegistryString("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\{A1D97EFD-364E-45E9-A3CA-394E5F8575B2}", "InstallPath") = "False" Or ReadRegistryString("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\{A1D97EFD-364E-45E9-A3CA-394E5F8575B2}", "InstallPath") = "" Then
            ResourceEditor.ShowDialog()
            ' Answering No ends the whole application through End, and so does cancelling the file
            ' dialog below. Main keeps the path, so the prompt comes once at start.
            If ResourceEditor.DialogResult = Windows.Forms.DialogResult.No Then
                End
            Else
                Main.OpenFileDialog1.InitialDirectory = "C:\"
                ' The filter admits only files named brewrc.exe. FilterIndex is 1-based, so the 1
                ' set below selects this first and only filter.
                Main.OpenFileDialog1.Filter = "BREW Resource Editor|brewrc.exe"
                Main.OpenFileDialog1.FileName = "brewrc.exe"
                Main.OpenFileDialog1.FilterIndex = 1
                ' RestoreDirectory puts the process's current directory back after the dialog
                ' closes, so relative paths used elsewhere, such as a temporary .brx name with no
                ' folder, still resolve as before.
                Main.OpenFileDialog1.RestoreDirectory = True
                If (Main.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    Return Main.OpenFileDialog1.FileName
                Else
                    End
                End If
            End If
        Else
            ' The key is written as SOFTWARE here and Software above, but registry key names are
            ' case-insensitive, so both read the same value.
            Return ReadRegistryString("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{A1D97EFD-364E-45E9-A3CA-394E5F8575B2}", "InstallPath") & Path.DirectorySeparatorChar & "ResourceEditor" & Path.DirectorySeparatorChar & "brewrc.exe"
        End If
    End Function
    ''' <summary>
    ''' Copies OldPath\OldName to NewPath\NewName using a literal backslash rather than
    ''' DirectorySeparatorChar. File.Copy without the overwrite flag throws IOException if the
    ''' target already exists. The method is declared as a Function with no Return, so it returns
    ''' Nothing.
    ''' </summary>
    Public Function CopyFileRename(ByVal OldName As String, ByVal NewName As String, ByVal OldPath As String, ByVal NewPath As String)
        File.Copy(OldPath & "\" & OldName, NewPath & "\" & NewName)
    End Function
    Public Function OpenBarFile(ByVal ResourceEditorPath As String, ByVal Pfad As String) As Array
        ' If the tool leaves no .brx, ReadAllLines throws and the Delete below is skipped.
        Dim Output As Array = IO.File.ReadAllLines(DecompileBar(ResourceEditorPath, Pfad, GetDir(Pfad) & GetFileName(Pfad) & ".brx"))
        IO.File.Delete(GetDir(Pfad) & GetFileName(Pfad) & ".brx")
        Return Output
    End Function
    ''' <summary>
    ''' Writes Data as lines to Pfad, compiles that file into a .bar beside it, then deletes
    ''' folder\name.brx. With Pfad = C:\a\skin.brx, the method writes C:\a\skin.brx, produces
    ''' C:\a\skin.bar and then removes C:\a\skin.brx again. The deleted path ends in .brx whatever
    ''' extension Pfad has.
    ''' </summary>
    Public Function SaveBarFile(ByVal ResourceEditorPath As String, ByVal Pfad As String, ByVal Data As Array)
        ' The cast needs Data to be a String array, such as the one OpenBarFile returns; any other
        ' element type throws InvalidCastException.
        IO.File.WriteAllLines(Pfad, CType(Data, String()))
        ' The returned .bar path is discarded. The delete below runs only after the tool has
        ' exited or been killed, because CompileBar waits for it.
        CompileBar(ResourceEditorPath, Pfad)
        IO.File.Delete(GetFilePath(Pfad) & Path.DirectorySeparatorChar & Functions.GetFileName(Pfad) & ".brx")
    End Function
    ''' <summary>
    ''' Reads the second line (index 1) and returns the text between its first double quote and the
    ''' last occurrence of a quote followed by a space and V. For a line such as &lt;X Name="skin"
    ''' Version="1"&gt;, that gives skin. If that closing pattern is missing, b is 0 and the result
    ''' is "", not Nothing. An array with fewer than two lines makes Data(1) throw.
    ''' </summary>
    Public Function GetBrxName(ByVal Data As Array) As String
        Dim erg As String = ""
        Dim Brx As String = Data(1)
        Dim a As Integer = InStr(Brx, """")
        Dim b As Integer = InStrRev(Brx, """ V")
        For i As Integer = (a + 1) To (b - 1)
            erg &= Mid(Brx, i, 1)
        Next
        Return erg
    End Function
    ''' <summary>
    ''' Counts lines exactly equal to one tab followed by &lt;/Object&gt;, whatever kind of object
    ''' they close, so objects that are not pictures are counted too. Lines with other indentation
    ''' or trailing spaces do not match.
    ''' </summary>
    Public Function GetNumberofPictures(ByVal Data As Array) As Integer
        Dim erg As Integer = 0
        For i As Integer = 0 To Data.Length - 1
            If Data(i) = vbTab & "</Object>" Then erg += 1
        Next
        Return erg
    End Function
    ''' <summary>
    ''' Returns the text between the first quote and the last quote-and-&gt; on the third line
    ''' (index 2). For &lt;X MimeType="image/png"&gt; that is image/png. GetSMime uses this as the
    ''' default type for objects that give none.
    ''' </summary>
    Public Function GetFMime(ByVal Data As Array) As String
        Dim erg As String = ""
        Dim Brx As String = Data(2)
        Dim a As Integer = InStr(Brx, """")
        Dim b As Integer = InStrRev(Brx, """>")
        For i As Integer = (a + 1) To (b - 1)
            erg &= Mid(Brx, i, 1)
        Next
        Return erg
    End Function
    ''' <summary>
    ''' Returns the MIME type declared on line Index, or the file-wide type from GetFMime when that
    ''' line has no MimeType attribute.
    ''' </summary>
    Public Function GetSMime(ByVal Data As Array, ByVal Index As Long) As String
        Dim erg As String = ""
        Dim Brx As String = Data(Index)
        ' InStr returns a position, and any nonzero Integer counts as True in If, so this tests
        ' whether the text occurs anywhere in the line.
        If InStr(Brx, "MimeType") Then
            Dim a As Integer = InStr(Brx, "MimeType")
            Dim b As Integer = InStrRev(Brx, """>")
            ' The value starts 10 characters after the M: eight for MimeType, one for = and one
            ' for the opening quote. For <Object Id="5001" MimeType="image/bmp">, the loop copies
            ' image/bmp and stops before the last quote-and->.
            For i As Integer = (a + 10) To (b - 1)
                erg &= Mid(Brx, i, 1)
            Next
        Else
            erg = GetFMime(Data)
        End If
        Return erg
    End Function
    ''' <summary>
    ''' Returns the last three characters, so image/png gives png and image/bmp gives bmp, while
    ''' image/jpeg would give peg. Text shorter than three characters puts Mid's start below 1,
    ''' which throws ArgumentException.
    ''' </summary>
    Public Function CutMime(ByVal Data As String) As String
        Return Mid(Data, (Data.Length - 2), 3)
    End Function
    ''' <summary>
    ''' Returns the number in the Object Id attribute on line Index, or 0 for lines without Object
    ''' Id. Digits are concatenated onto a Long. For Id="5001", erg goes from 0 to "05" (read as 5),
    ''' then 50, 500 and 5001, so the starting 0 disappears as a leading zero. A non-digit between
    ''' the quotes makes the conversion throw InvalidCastException.
    ''' </summary>
    Public Function GetID(ByVal Data As Array, ByVal Index As Long) As Long
        Dim erg As Long = 0
        Dim Brx As String = Data(Index)
        If InStr(Brx, "Object Id") Then
            Dim a As Integer = InStr(Brx, "Object Id")
            Dim b As Integer = InStrRev(Brx, " Name")
            ' a+11 skips the nine characters of Object Id plus = and the opening quote. b-2 skips
            ' the space and the closing quote before Name. With no " Name" in the line, b is 0,
            ' the loop does not run and the result stays 0.
            For i As Integer = (a + 11) To (b - 2)
                erg &= Mid(Brx, i, 1)
            Next
        Else
            erg = 0
        End If
        Return erg
    End Function
    Public Function SearchNextPicture(ByVal Data As Array, ByVal Start As Long) As Integer
        Dim erg As Integer = -1
        For i As Integer = Start To (Data.Length - 1)
            If InStr(Data(i), "<Object ") Then
                ' Or does not short-circuit, so GetSMime runs twice for lines that are not bmp.
                If GetSMime(Data, i) = "image/bmp" Or GetSMime(Data, i) = "image/png" Then
                    erg = i
                    Exit For
                End If
            End If
        Next
        Return erg
    End Function
    ''' <summary>
    ''' Drops the first seven and last six characters. The six are &lt;/Hex&gt;, and the seven fit
    ''' two indentation characters plus &lt;Hex&gt;. For two tabs followed by
    ''' &lt;Hex&gt;0AFF&lt;/Hex&gt; (length 17), Mid(Data, 8, 4) returns 0AFF. A line of exactly 13
    ''' characters gives "", and a shorter one gives a negative length, which makes Mid throw
    ''' ArgumentException.
    ''' </summary>
    Public Function CutHex(ByVal Data As String) As String
        Return Mid(Data, 8, (Data.Length - 13))
    End Function
    ''' <summary>
    ''' Wraps hex text in &lt;Hex&gt; and &lt;/Hex&gt; and adds no leading indentation.
    ''' </summary>
    Public Function PasteHex(ByVal Data As String) As String
        Return "<Hex>" & Data & "</Hex>"
    End Function
    ''' <summary>
    ''' Converts a hex string to bytes, two characters per byte, so 0AFF gives 10 and 255.
    ''' Convert.ToByte with base 16 accepts either letter case and throws FormatException on any
    ''' other character.
    ''' </summary>
    Public Function StringToByteArray(ByVal Data As String) As Array
        ' The upper bound Length/2-1 gives one slot per pair, and an empty string gives bound -1,
        ' an empty array. For odd lengths, CInt rounds halves to even: 5 characters give three
        ' slots with a one-character last byte, while 3 characters give one slot and the second
        ' pass overruns it.
        Dim erg(CInt((Data.Length / 2) - 1)) As Byte
        Dim zaehler As Long = 1
        Dim n As Long = 0
        While zaehler <= Data.Length
            ' Mid reads from the 1-based character position zaehler, while n indexes the 0-based
            ' array, so n always equals (zaehler-1)/2.
            erg(n) = Convert.ToByte(Mid(Data, zaehler, 2), 16)
            zaehler = zaehler + 2
            n = n + 1
        End While
        Return erg
    End Function
    ''' <summary>
    ''' Builds uppercase hex with two digits per byte. Hex gives no leading zero, so 10 becomes A
    ''' and is padded to 0A, while 255 stays FF. This reverses StringToByteArray, so a byte array
    ''' survives the round trip unchanged, and an empty array gives "".
    ''' </summary>
    Public Function ByteArrayToString(ByVal Data As Array) As String
        Dim temp As String = ""
        For i As Integer = 0 To (Data.Length - 1)
            If Hex(Data(i)).Length = 2 Then
                temp &= Hex(Data(i))
            Else
                temp &= "0" & Hex(Data(i))
            End If
        Next
        Return temp
    End Function
    ''' <summary>
    ''' Loads the image only to read its size, which it returns as Width x Height, and picks how the
    ''' PictureBox shows it: Zoom when either side exceeds 90 pixels, otherwise CenterImage. For 120
    ''' x 80 the width exceeds 90 and Zoom is set; 90 x 90 stays centred. Only SizeMode is changed
    ''' on the PictureBox.
    ''' </summary>
    Public Function GetPictureResolution(ByVal Pfad As String, ByRef Picture As PictureBox) As String
        Dim bmp As Bitmap = Image.FromFile(Pfad)
        Dim DispRes = bmp.Width & " x " & bmp.Height
        If bmp.Width > 90 Or bmp.Height > 90 Then
            Picture.SizeMode = PictureBoxSizeMode.Zoom
        Else
            Picture.SizeMode = PictureBoxSizeMode.CenterImage
        End If
        ' Image.FromFile keeps the file locked while the image is alive, so disposing here lets
        ' the caller overwrite or delete the file afterwards.
        bmp.Dispose()
        Return DispRes
    End Function
    ''' <summary>
    ''' Maps a bar name and a numeric object ID to a German display label, falling back to Unbekannt
    ''' for any name or ID not listed. Bar names must match exactly, including mystufffcommon as
    ''' spelled. Some listed IDs return Unbekannt explicitly, which gives the same result as leaving
    ''' them out.
    ''' </summary>
    Public Function GetPictureFunction(ByVal BarName As String, ByVal Nummer As Long) As String
        Select Case BarName
            Case "alarmclockcommon"
                Select Case Nummer
                    Case 5001
                        Return "Alarm Ein"
                    Case 5003
                        Return "Alarm Aus"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "calendarcommon"
                Select Case Nummer
                    Case 5001
                        Return "Kalender"
                    Case 5003
                        Return "Alarm einfach"
                    Case 5004
                        Return "Cursor Links"
                    Case 5005
                        Return "Corsor Rechts"
                    Case 5006
                        Return "Auswahlfenster"
                    Case 5007
                        Return "Alarm mehrfach"
                    Case 5008
                        Return "Cursor Runter"
                    Case 5009
                        Return "Cursor Hoch"
                    Case 5010
                        Return "Kalender Layout"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "cameracommon"
                Select Case Nummer
                    Case 5001
                        Return "Unbekannt"
                    Case 5002
                        Return "Unbekannt"
                    Case 5003
                        Return "Unbekannt"
                    Case 5004
                        Return "Unbekannt"
                    Case 5005
                        Return "Unbekannt"
                    Case 5007
                        Return "Blitz an"
                    Case 5023
                        Return "Unbekannt"
                    Case 5024
                        Return "Unbekannt"
                    Case 5025
                        Return "Unbekannt"
                    Case 5029
                        Return "Unbekannt"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "fmradiocommon"
                Select Case Nummer
                    Case 5001
                        Return "Frequenz Hoch"
                    Case 5002
                        Return "Frequenz Runter"
                    Case 5003
                        Return "Stereosignal"
                    Case 5004
                        Return "Radio Empfang 2"
                    Case 5005
                        Return "Radio Empfang 3"
                    Case 5006
                        Return "Radio Empfang 4"
                    Case 5007
                        Return "Kanal 0 aktiv"
                    Case 5008
                        Return "Kanal 1 aktiv"
                    Case 5009
                        Return "Kanal 2 aktiv"
                    Case 5010
                        Return "Kanal 3 aktiv"
                    Case 5011
                        Return "Kanal 4 aktiv"
                    Case 5012
                        Return "Kanal 5 aktiv"
                    Case 5013
                        Return "Kanal 6 aktiv"
                    Case 5014
                        Return "Kanal 7 aktiv"
                    Case 5015
                        Return "Kanal 8 aktiv"
                    Case 5016
                        Return "Kanal 9 aktiv"
                    Case 5017
                        Return "Radio Empfang 1"
                    Case 5018
                        Return "Kanal 0 inaktiv"
                    Case 5019
                        Return "Kanal 1 inaktiv"
                    Case 5020
                        Return "Kanal 2 inaktiv"
                    Case 5021
                        Return "Kanal 3 inaktiv"
                    Case 5022
                        Return "Kanal 4 inaktiv"
                    Case 5023
                        Return "Kanal 5 inaktiv"
                    Case 5024
                        Return "Kanal 6 inaktiv"
                    Case 5025
                        Return "Kanal 7 inaktiv"
                    Case 5026
                        Return "Kanal 8 inaktiv"
                    Case 5027
                        Return "Kanal 9 inaktiv"
                    Case 5028
                        Return "Radio Layout"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "mainmenuapp_common"
                Select Case Nummer
                    Case 5001
                        Return "Ruflisten inaktiv"
                    Case 5002
                        Return "Ruflisten aktiv"
                    Case 5003
                        Return "Kamera inaktiv"
                    Case 5004
                        Return "Kamera aktiv"
                    Case 5005
                        Return "Kontakte inaktiv"
                    Case 5006
                        Return "Kontakte aktiv"
                    Case 5007
                        Return "Extras inaktiv"
                    Case 5008
                        Return "Extras aktiv"
                    Case 5009
                        Return "Spiele inaktiv"
                    Case 5010
                        Return "Spiele aktiv"
                    Case 5011
                        Return "Internet inaktiv"
                    Case 5012
                        Return "Internet aktiv"
                    Case 5013
                        Return "Media Player inaktiv"
                    Case 5014
                        Return "Media Player aktiv"
                    Case 5015
                        Return "Nachrichten inaktiv"
                    Case 5016
                        Return "Nachrichten aktiv"
                    Case 5017
                        Return "Media Pool inaktiv"
                    Case 5018
                        Return "Media Pool aktiv"
                    Case 5019
                        Return "Organiser inaktiv"
                    Case 5020
                        Return "Organiser aktiv"
                    Case 5021
                        Return "Einstellungen inaktiv"
                    Case 5022
                        Return "Einstellungen aktiv"
                    Case 5023
                        Return "Videotelefonie inaktiv"
                    Case 5024
                        Return "Videotelefonie aktiv"
                    Case 5025
                        Return "Auswahlrahmen"
                    Case 5027
                        Return "Kontakte Mini"
                    Case 5028
                        Return "Ruflisten Mini"
                    Case 5029
                        Return "Internet Mini"
                    Case 5030
                        Return "Kamera Mini"
                    Case 5031
                        Return "Nachrichten Mini"
                    Case 5032
                        Return "Organiser Mini"
                    Case 5033
                        Return "Spiele Mini"
                    Case 5034
                        Return "Media Player Mini"
                    Case 5035
                        Return "Videotelefonie Mini"
                    Case 5036
                        Return "Extras Mini"
                    Case 5037
                        Return "Media Pool Mini"
                    Case 5038
                        Return "Einstellungen Mini"
                    Case 5102
                        Return "Ruflisten groß"
                    Case 5104
                        Return "Kamera groß"
                    Case 5106
                        Return "Kontakte groß"
                    Case 5108
                        Return "Extras groß"
                    Case 5110
                        Return "Spiele groß"
                    Case 5112
                        Return "Internet groß"
                    Case 5114
                        Return "Media Player groß"
                    Case 5116
                        Return "Nachrichten groß"
                    Case 5118
                        Return "Media Pool groß"
                    Case 5120
                        Return "Organiser groß"
                    Case 5122
                        Return "Einstellungen groß"
                    Case 5124
                        Return "Videotelefonie groß"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "mplayercommon"
                Select Case Nummer
                    Case 5001
                        Return "Zoom -"
                    Case 5002
                        Return "Unbekannt"
                    Case 5003
                        Return "Unbekannt"
                    Case 5004
                        Return "Unbekannt"
                    Case 5005
                        Return "Unbekannt"
                    Case 5018
                        Return "Unbekannt"
                    Case 5019
                        Return "Sounds"
                    Case 5020
                        Return "Bilder"
                    Case 5021
                        Return "Unbekannt"
                    Case 5022
                        Return "Unbekannt"
                    Case 5023
                        Return "Unbekannt"
                    Case 5024
                        Return "Unbekannt"
                    Case 5025
                        Return "Unbekannt"
                    Case 5026
                        Return "Unbekannt"
                    Case 5027
                        Return "Unbekannt"
                    Case 5028
                        Return "Unbekannt"
                    Case 5029
                        Return "Unbekannt"
                    Case 5030
                        Return "Unbekannt"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "mystufffcommon"
                Select Case Nummer
                    Case 5001
                        Return "Handyspeicher"
                    Case 5002
                        Return "MMC aktiv"
                    Case 5003
                        Return "eigener Ordner"
                    Case 5004
                        Return "geschützter Ordner"
                    Case 5005
                        Return "MMC inaktiv"
                    Case 5006
                        Return "Ordner"
                    ' The range is inclusive at both ends, so 101 IDs share the label neue Datei.
                    Case 5010 To 5110
                        Return "neue Datei"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "orangehome_common"
                Select Case Nummer
                    Case 5001
                        Return "Orange Organiser"
                    Case 5002
                        Return "Orange Media Player"
                    Case 5003
                        Return "Orange Kontakte"
                    Case 5004
                        Return "Orange Nachrichten"
                    Case 5005
                        Return "Orange Browser"
                    Case 5006
                        Return "Orange Ruflisten"
                    Case 5007
                        Return "Orange transparent"
                    ' 5007 and 5008 return the same label, so the label alone does not tell these
                    ' two pictures apart.
                    Case 5008
                        Return "Orange transparent"
                    Case 5009
                        Return "Orange 0"
                    Case 5010
                        Return "Orange 1"
                    Case 5011
                        Return "Orange 2"
                    Case 5012
                        Return "Orange 3"
                    Case 5013
                        Return "Orange 4"
                    Case 5014
                        Return "Orange 5"
                    Case 5015
                        Return "Orange 6"
                    Case 5016
                        Return "Orange 7"
                    Case 5017
                        Return "Orange 8"
                    Case 5018
                        Return "Orange 9"
                    Case Else
                        Return "Unbekannt"
                End Select
            Case "qwidgets_res"
                Select Case Nummer
                    Case 5001
                        Return "Offline Modus"
                    Case 5002
                        Return "GPRS"
                    Case 5003
                        Return "Ton aus"
                    Case 5006
                        Return "Netz UMTS 1"
                    Case 5007
                        Return "Netz UMTS 2"
                    Case 5008
                        Return "Netz UMTS 3"
                    Case 5009
                        Return "Netz UMTS 4"
                    Case 5010
                        Return "Netz UMTS 5"
                    Case 5011
                        Return "Netz UMTS 6"
                    Case 5012
                        Return "Netz GSM 1"
                    Case 5013
                        Return "Netz GSM 2"
                    Case 5014
                        Return "Netz GSM 3"
                    Case 5015
                        Return "Netz GSM 4"
                    Case 5016
                        Return "Netz GSM 5"
                    Case 5017
                        Return "Netz GSM 6"
                    Case 5018
                        Return "Kein Netz"
                    Case 5034
                        Return "Akku 0%"
                    Case 5035
                        Return "Akku 10%"
                    Case 5036
                        Return "Akku 20%"
                    Case 5037
                        Return "Akku 30%"
                    Case 5038
                        Return "Akku 40%"
                    Case 5039
                        Return "Akku 50%"
                    Case 5040
                        Return "Akku 60%"
                    Case 5041
                        Return "Akku 70%"
                    Case 5042
                        Return "Akku 80%"
                    Case 5043
                        Return "Akku 90%"
                    Case 5044
                        Return "Akku 100%"
                    Case 5046
                        Return "Akku Laden 1"
                    Case 5047
                        Return "Akku Laden 2"
                    Case 5048
                        Return "Akku Laden 3"
                    Case 5051
                        Return "Anruf"
                    Case 5052
                        Return "Speicherkarte"
                    Case 5053
                        Return "Keine Anrufe"
                    Case 5054
                        Return "Tastatursperre"
                    Case 5055
                        Return "Profil - Still"
                    Case 5058
                        Return "Profil - Allgemein"
                    Case 5059
                        Return "Profil - Treffen"
                    Case 5060
                        Return "Profil - Userprofil 1"
                    Case 5061
                        Return "Profil - Userprofil 2"
                    Case 5062
                        Return "Profil - Im Freien"
                    Case 5063
                        Return "Profil - CarKit"
                    Case 5064
                        Return "Profil - Headset"
                    Case 5065
                        Return "Unbekannt"
                    Case 5066
                        Return "Unbekannt"
                    Case 5069
                        Return "Unbekannt"
                    Case 5070
                        Return "Unbekannt"
                    Case 5071
                        Return "Homezone"
                    Case 5073
                        Return "Datentransfer"
                    Case 5074
                        Return "Nachrichten"
                    Case 5075
                        Return "Nachrichten"
                    Case 5076
                        Return "Nachrichten"
                    Case 5077
                        Return "Nachrichten Eingang"
                    Case 5078
                        Return "Fax Eingang"
                    Case 5079
                        Return "Nachrichten"
                    Case 5080
                        Return "Unbekannt"
                    Case 5081
                        Return "Unbekannt"
                    Case 5082
                        Return "Unbekannt"
                    Case 5083
                        Return "Wecker"
                    Case 5084
                        Return "Unbekannt"
                    Case 5085
                        Return "x!x"
                    Case 5086
                        Return "Bluetooth Übertragung"
                    Case 5087
                        Return "Bluetooth Übertragung (?)"
                    Case 5088
                        Return "Bluetooth"
                    Case 5089
                        Return "Bluetooth (?)"
                    Case 5090
                        Return "GPRS"
                    Case 5091
                        Return "IRDA"
                    Case 5092
                        Return "IRDA Übertragung"
                    Case 5093
                        Return "Ausgehendes Gespräch"
                    Case 5094
                        Return "Ausgehendes Gespräch LT1"
                    Case 5095
                        Return "Ausgehendes Gespräch LT2"
                    Case 5097
                        Return "aufgebaute Datenverbindung"
                    Case 5098
                        Return "USB Kabel angeschlossen"
                    Case Else
                        Return "Unbekannt"
                End Select
            ' Any BarName not listed above, including Nothing, ends here.
            Case Else
                Return "Unbekannt"
        End Select
    End Function
End Module
