''' <summary>
''' Main form that opens a bar file, lets the user swap its pictures for PNG or BMP files from a
''' folder, and saves the result. Opening passes the chosen file and the resource editor path to
''' OpenBarFile, finds each picture entry in the returned BarArray and writes its bytes to a temp
''' file. Four list boxes share one index per picture: Bar_Files (shown name), Bar_Files_Path (temp
''' file), Picture_Starts (entry index in BarArray) and Picture_Changed ("True"/"False"). A swap
''' copies the new graphic beside the temp file and repoints the path. Saving re-encodes only the
''' changed pictures into BarArray before calling SaveBarFile.
''' </summary>
Public Class Main

    ''' <summary>
    ''' True while the Fullscreen form was last shown by one of the two preview click handlers,
    ''' which both read and toggle it; set to False on load.
    ''' </summary>
    Dim FullscreenOpened As Boolean
    ''' <summary>
    ''' Entries returned by OpenBarFile. A picture starting at index p keeps its data as hex text at
    ''' p + 1. It is assigned only when a bar file is opened, so the selection, export and save
    ''' handlers rely on that having happened.
    ''' </summary>
    Dim BarArray As Array
    ''' <summary>
    ''' Looked up once on load and passed unchanged to both OpenBarFile and SaveBarFile.
    ''' </summary>
    Dim ResourceEditorPath As String

    ''' <summary>
    ''' End stops the process at once, without the usual form closing sequence.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        'Programm beenden
        '----------------
        End
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Form laden
        '----------
        ResourceEditorPath = GetResourceEditorPath()
        FullscreenOpened = False
    End Sub

    ''' <summary>
    ''' Replaces everything from a previous bar file, then extracts every picture found in the new
    ''' one to the temp folder.
    ''' </summary>
    Private Sub BarDateiÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarDateiÖffnenToolStripMenuItem.Click
        'Bar Datei Öffnen
        '----------------
        Dim currentPicture As Long

        Dim currentIndex As Long

        OpenFileDialog1.InitialDirectory = "C:\"
        OpenFileDialog1.Filter = "Bar Files (*.bar)|*.bar|Alle Dateien (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        ' RestoreDirectory puts the working directory back after the dialog closes.
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' All four lists are cleared together so their indices stay aligned for the new file.
            Bar_Files.Items.Clear()
            Bar_Files_Path.Items.Clear()
            Picture_Starts.Items.Clear()
            Picture_Changed.Items.Clear()
            Bar_Preview.ImageLocation = ""
            ' BarArray is replaced here, so entry indices held by the old lists become
            ' meaningless, which is why the lists were cleared first.
            BarArray = OpenBarFile(ResourceEditorPath, OpenFileDialog1.FileName)
            currentIndex = 0
            ' The scan stops once fewer than five entries remain after currentIndex; with 20
            ' entries it runs while currentIndex is at most 15.
            Do Until currentIndex > BarArray.Length - 5
                ' -1 means no further picture was found from currentIndex on. The message comes
                ' only when no picture was listed before.
                currentPicture = SearchNextPicture(BarArray, currentIndex)
                If currentPicture = -1 Then
                    If Picture_Starts.Items.Count = 0 Then MsgBox("Die Datei enthält keine Bilder.", MsgBoxStyle.Critical, "Achtung")
                    Exit Do
                End If

                ' The entry index of the picture lets later handlers read its ID and MIME, and
                ' lets the save handler find its data entry at this index plus one.
                Picture_Starts.Items.Add(currentPicture)

                ' Changed flags are kept as the strings "False"/"True" and compared as strings in
                ' the save handler.
                Picture_Changed.Items.Add("False")

                Dim tmp_name As String
                ' The temp name is built from ID and MIME and passed through ToFileName so invalid
                ' characters become underscores. Two pictures with the same ID and MIME would map
                ' to the same temp file, and the later write would overwrite it.
                tmp_name = GetTempPath() & ToFileName(GetID(BarArray, currentPicture) & "." & CutMime(GetSMime(BarArray, currentPicture)))
                ' The data entry right after the picture start is stripped by CutHex and turned
                ' into bytes before writing.
                System.IO.File.WriteAllBytes(tmp_name, StringToByteArray(CutHex(BarArray(currentPicture + 1))))

                Bar_Files.Items.Add(GetID(BarArray, currentPicture) & "." & CutMime(GetSMime(BarArray, currentPicture)))
                Bar_Files_Path.Items.Add(tmp_name)
                ' The next search starts one entry past this picture's start, so the same picture
                ' is not found twice.
                currentIndex = currentPicture + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Fills the detail boxes for the selected picture. The MIME and resolution boxes filled here
    ''' are what Change_Image compares later.
    ''' </summary>
    Private Sub Bar_Files_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bar_Files.SelectedIndexChanged
        'Neue Bar Bild ausgewählt
        '------------------------
        If Bar_Files.SelectedIndex = -1 Then Exit Sub
        Bar_Resolution.Text = GetPictureResolution(Bar_Files_Path.Items(Bar_Files.SelectedIndex), Bar_Preview)
        Bar_MIME.Text = GetSMime(BarArray, Picture_Starts.Items(Bar_Files.SelectedIndex))
        ' The function text comes from the bar file's name together with the picture's ID.
        Bar_Function.Text = GetPictureFunction(GetBrxName(BarArray), GetID(BarArray, Picture_Starts.Items(Bar_Files.SelectedIndex)))
        Bar_Preview.ImageLocation = Bar_Files_Path.Items(Bar_Files.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Fills the detail boxes for the selected replacement graphic.
    ''' </summary>
    Private Sub Graphic_Files_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Graphic_Files.SelectedIndexChanged
        'Neues Grafikpatch ausgewählt
        '----------------------------
        If Graphic_Files.SelectedIndex = -1 Then Exit Sub
        Graphic_Resolution.Text = GetPictureResolution(Graphic_Files_Path.Items(Graphic_Files.SelectedIndex), Graphic_Preview)
        ' The MIME is built from the extension to match the bar's format; "Logo.PNG" gives
        ' "image/png", which Change_Image compares with Bar_MIME.
        Graphic_MIME.Text = "image/" & GetFileExtension(Graphic_Files.Items(Graphic_Files.SelectedIndex)).ToLower
        Graphic_Preview.ImageLocation = Graphic_Files_Path.Items(Graphic_Files.SelectedIndex)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        'About öffnen
        '------------
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies the temp files of all selected pictures into a chosen folder under names built from
    ''' the ID and optional parts.
    ''' </summary>
    Private Sub MarkierteGrafikenSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkierteGrafikenSpeichernToolStripMenuItem.Click
        'Markierte Grafiken speichern
        '----------------------------
        Dim ExportName As String
        Dim ExportFolder As String

        Dim currentIndex As Long

        Dim selectedfiles As Boolean = False
        ' A first pass only checks whether anything is selected, so the folder dialog is not shown
        ' for nothing.
        For currentIndex = 0 To Bar_Files.Items.Count - 1
            If Bar_Files.GetSelected(currentIndex) = True Then selectedfiles = True
        Next

        If selectedfiles = True Then
            FolderBrowserDialog1.Description = "Wählen Sie den Ordner aus in dem die Grafiken gespeichert werden sollen:"
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ExportFolder = FolderBrowserDialog1.SelectedPath
                For currentIndex = 0 To Bar_Files.Items.Count - 1
                    If Bar_Files.GetSelected(currentIndex) = True Then
                        ExportName = ""
                        ExportName = ExportName & GetID(BarArray, Picture_Starts.Items(currentIndex))
                        ' With both menu options checked, a name takes the form "ID - function
                        ' [resolution].ext".
                        If FunktionImDateinamenToolStripMenuItem.Checked = True Then ExportName = ExportName & " - " & GetPictureFunction(GetBrxName(BarArray), GetID(BarArray, Picture_Starts.Items(currentIndex)))
                        If AuflösungImDateinamenToolStripMenuItem.Checked = True Then ExportName = ExportName & " [" & GetPictureResolution(Bar_Files_Path.Items(currentIndex), Bar_Preview) & "]"
                        ExportName = ExportName & "." & CutMime(GetSMime(BarArray, Picture_Starts.Items(currentIndex)))
                        ' The whole export name goes through ToFileName, and an existing file of
                        ' that name is overwritten.
                        My.Computer.FileSystem.CopyFile(Bar_Files_Path.Items(currentIndex), ExportFolder & IO.Path.DirectorySeparatorChar & ToFileName(ExportName), True)
                    End If
                Next
                MsgBox("Alle Dateien wurden erfolgreich gespeichert.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Erfolgreich")
            End If
        Else
            MsgBox("Es wurde nichts zum speichern ausgewählt.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Achtung")
        End If
    End Sub

    ''' <summary>
    ''' Lists the PNG and BMP files in the top level of a chosen folder, matching extensions
    ''' regardless of case.
    ''' </summary>
    Private Sub OrdnerÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdnerÖffnenToolStripMenuItem.Click
        'Grafik-Ordner öffnen
        '--------------------
        FolderBrowserDialog1.Description = "Wählen Sie den Ordner mit den Grafiken aus:"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Filelist As Array
            Dim currentIndex As Integer

            Filelist = IO.Directory.GetFiles(FolderBrowserDialog1.SelectedPath)
            Graphic_Files.Items.Clear()
            Graphic_Files_Path.Items.Clear()
            For currentIndex = 0 To Filelist.Length - 1
                If GetFileExtension(Filelist(currentIndex)).ToUpper = "PNG" Or GetFileExtension(Filelist(currentIndex)).ToUpper = "BMP" Then
                    ' Graphic_Files shows name and extension, while Graphic_Files_Path keeps the
                    ' full path at the same index.
                    Graphic_Files.Items.Add(GetFileName(Filelist(currentIndex)) & "." & GetFileExtension(Filelist(currentIndex)))
                    Graphic_Files_Path.Items.Add(Filelist(currentIndex))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces the selected bar picture with the selected graphic. Each list must have exactly one
    ''' selection, counted below, and the MIME must match; a different resolution only asks for
    ''' confirmation.
    ''' </summary>
    Private Sub Change_Image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Change_Image.Click
        'Bild auswechseln
        '----------------

        Dim GraphicfileIsSelected As Boolean = False
        Dim BarfileIsSelected As Boolean = False

        Dim selectedfiles As Long
        Dim currentIndex As Long
        Dim GraphicfileSelectedIndex As Long
        Dim BarfileSelectedIndex As Long

        selectedfiles = 0
        For currentIndex = 0 To Bar_Files.Items.Count - 1
            If Bar_Files.GetSelected(currentIndex) = True Then selectedfiles = selectedfiles + 1
        Next
        If selectedfiles = 1 Then BarfileIsSelected = True

        selectedfiles = 0
        For currentIndex = 0 To Graphic_Files.Items.Count - 1
            If Graphic_Files.GetSelected(currentIndex) = True Then selectedfiles = selectedfiles + 1
        Next
        If selectedfiles = 1 Then GraphicfileIsSelected = True

        If GraphicfileIsSelected = True And BarfileIsSelected = True Then
            ' The two MIME boxes reflect the last selection in each list, so they describe the
            ' items counted above.
            If Bar_MIME.Text <> Graphic_MIME.Text Then
                ' The message names the extension the replacement must have, taken from the bar
                ' picture's MIME.
                MsgBox("Die Grafiken weißen nicht den selben MIME-Typ auf. Bitte verwenden sie als neue Datei eine " & CutMime(Bar_MIME.Text).ToUpper & " Datei.", MsgBoxStyle.Exclamation, "Achtung")
            Else
                If Bar_Resolution.Text <> Graphic_Resolution.Text Then
                    ' Answering No leaves the files and lists untouched.
                    If MsgBox("Die neue Grafik hat eine andere Auflösung als die alte. Wollen sie trotzdem fortfahren?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Achtung") = MsgBoxResult.Yes Then
                        ' Exactly one item is selected at this point, so these loops find its
                        ' index.
                        For currentIndex = 0 To Bar_Files.Items.Count - 1
                            If Bar_Files.GetSelected(currentIndex) = True Then BarfileSelectedIndex = currentIndex
                        Next
                        For currentIndex = 0 To Graphic_Files.Items.Count - 1
                            If Graphic_Files.GetSelected(currentIndex) = True Then GraphicfileSelectedIndex = currentIndex
                        Next
                        ' The graphic is copied next to the temp file with "_changed" added to the
                        ' name, so "5.png" becomes "5_changed.png" and a second swap makes
                        ' "5_changed_changed.png". An existing copy is overwritten.
                        System.IO.File.Copy(Graphic_Files_Path.Items(GraphicfileSelectedIndex), GetFilePath(Bar_Files_Path.Items(BarfileSelectedIndex)) & IO.Path.DirectorySeparatorChar & GetFileName(Bar_Files_Path.Items(BarfileSelectedIndex)) & "_changed." & GetFileExtension(Bar_Files_Path.Items(BarfileSelectedIndex)), True)
                        ' Setting SelectedIndex on this multi-select list drops any other
                        ' selection and raises Bar_Files_SelectedIndexChanged. That handler still
                        ' reads the previous path, because the path list is updated only on the
                        ' next line, so the resolution box is set again below.
                        Bar_Files.SelectedIndex = BarfileSelectedIndex
                        Bar_Files_Path.Items(BarfileSelectedIndex) = GetFilePath(Bar_Files_Path.Items(BarfileSelectedIndex)) & IO.Path.DirectorySeparatorChar & GetFileName(Bar_Files_Path.Items(BarfileSelectedIndex)) & "_changed." & GetFileExtension(Bar_Files_Path.Items(BarfileSelectedIndex))
                        Bar_Resolution.Text = GetPictureResolution(Bar_Files_Path.Items(BarfileSelectedIndex), Bar_Preview)
                        Bar_Preview.ImageLocation = Bar_Files_Path.Items(BarfileSelectedIndex)
                        ' Marks the picture so the save handler re-encodes it from the new path.
                        Picture_Changed.Items(BarfileSelectedIndex) = "True"
                    End If
                Else
                    ' Same steps as the branch above, without the resolution prompt.
                    For currentIndex = 0 To Bar_Files.Items.Count - 1
                        If Bar_Files.GetSelected(currentIndex) = True Then BarfileSelectedIndex = currentIndex
                    Next
                    For currentIndex = 0 To Graphic_Files.Items.Count - 1
                        If Graphic_Files.GetSelected(currentIndex) = True Then GraphicfileSelectedIndex = currentIndex
                    Next
                    System.IO.File.Copy(Graphic_Files_Path.Items(GraphicfileSelectedIndex), GetFilePath(Bar_Files_Path.Items(BarfileSelectedIndex)) & IO.Path.DirectorySeparatorChar & GetFileName(Bar_Files_Path.Items(BarfileSelectedIndex)) & "_changed." & GetFileExtension(Bar_Files_Path.Items(BarfileSelectedIndex)), True)
                    Bar_Files.SelectedIndex = BarfileSelectedIndex
                    Bar_Files_Path.Items(BarfileSelectedIndex) = GetFilePath(Bar_Files_Path.Items(BarfileSelectedIndex)) & IO.Path.DirectorySeparatorChar & GetFileName(Bar_Files_Path.Items(BarfileSelectedIndex)) & "_changed." & GetFileExtension(Bar_Files_Path.Items(BarfileSelectedIndex))

                    ' As above, the selection change read the old path, so the resolution is
                    ' refreshed from the new one.
                    Bar_Resolution.Text = GetPictureResolution(Bar_Files_Path.Items(BarfileSelectedIndex), Bar_Preview)
                    Bar_Preview.ImageLocation = Bar_Files_Path.Items(BarfileSelectedIndex)
                    Picture_Changed.Items(BarfileSelectedIndex) = "True"
                End If
            End If
        Else
            ' Shown when either list has zero or more than one selected item.
            MsgBox("Wählen Sie genau eine Quell- und Zielgrafik.", MsgBoxStyle.Exclamation, "Achtung")
        End If


    End Sub

    ''' <summary>
    ''' Writes the changed pictures back into BarArray and saves it through the resource editor.
    ''' </summary>
    Private Sub BarDateiSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarDateiSpeichernToolStripMenuItem.Click
        'Bar-Datei speichern
        '-------------------
        Dim currentIndex As Long

        SaveFileDialog1.InitialDirectory = "C:\"
        SaveFileDialog1.Filter = "Bar Files (*.bar)|*.bar|Alle Dateien (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        ' The suggested name comes from the bar file's own name.
        SaveFileDialog1.FileName = GetBrxName(BarArray) & ".bar"
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The output path keeps the chosen folder and name but uses the .brx extension, so
            ' "D:\out\x.bar" gives "D:\out\x.brx".
            Dim brx_path As String = GetFilePath(SaveFileDialog1.FileName) & IO.Path.DirectorySeparatorChar & GetFileName(SaveFileDialog1.FileName) & ".brx"
            For currentIndex = 0 To Bar_Files.Items.Count - 1
                ' Only changed pictures are re-encoded; the others keep their original data
                ' entries.
                If Picture_Changed.Items(currentIndex) = "True" Then
                    ' BarArray is updated in place, so later saves in the same session keep these
                    ' changes.
                    BarArray(Picture_Starts.Items(currentIndex) + 1) = PasteHex(ByteArrayToString(System.IO.File.ReadAllBytes(Bar_Files_Path.Items(currentIndex))))
                End If
            Next
            SaveBarFile(ResourceEditorPath, brx_path, BarArray)
        End If
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        'Hilfe aufrufen
        '--------------
        ' Mono's shell start of an address throws instead of calling xdg-open, so there the address
        ' goes to xdg-open directly.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", "http://forum.brironix.com/")
        Else
            ' On other platforms the address is handed to the shell, which opens it with the
            ' default handler.
            System.Diagnostics.Process.Start("http://forum.brironix.com/")
        End If
    End Sub

    ''' <summary>
    ''' Replaces each character the platform forbids in file names with an underscore, e.g. "a/b"
    ''' becomes "a_b". Path separators are replaced too, so it is used only on bare names.
    ''' </summary>
    Private Function ToFileName(ByVal name As String) As String
        For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
            name = name.Replace(c, "_"c)
        Next
        Return name
    End Function

    ''' <summary>
    ''' Opens the current preview at the image's own pixel size, closes it on a second click, or
    ''' swaps in this preview's image if another one is shown.
    ''' </summary>
    Private Sub Bar_Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bar_Preview.Click
        'Fullscreen bei Bar öffnen
        '-------------------------
        If FullscreenOpened = False Then
            ' Nothing opens unless an image location is set and the box is in Zoom mode; the
            ' window and picture box are sized to the loaded image.
            If Bar_Preview.ImageLocation <> "" And Bar_Preview.SizeMode = PictureBoxSizeMode.Zoom Then
                Fullscreen.Height = Bar_Preview.Image.Height
                Fullscreen.Width = Bar_Preview.Image.Width
                Fullscreen.Picture.Height = Bar_Preview.Image.Height
                Fullscreen.Picture.Width = Bar_Preview.Image.Width
                Fullscreen.Picture.ImageLocation = Bar_Preview.ImageLocation
                Fullscreen.Show()
                FullscreenOpened = True
            End If
        ElseIf Fullscreen.Picture.ImageLocation = Bar_Preview.ImageLocation Then
            Fullscreen.Close()
            FullscreenOpened = False
        ElseIf Bar_Preview.ImageLocation <> "" And Bar_Preview.SizeMode = PictureBoxSizeMode.Zoom Then
            Fullscreen.Close()
            Fullscreen.Height = Bar_Preview.Image.Height
            Fullscreen.Width = Bar_Preview.Image.Width
            Fullscreen.Picture.Height = Bar_Preview.Image.Height
            Fullscreen.Picture.Width = Bar_Preview.Image.Width
            Fullscreen.Picture.ImageLocation = Bar_Preview.ImageLocation
            Fullscreen.Show()
            FullscreenOpened = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Bar_Preview_Click for the graphic preview and shares FullscreenOpened and the
    ''' Fullscreen form with it, so clicking either preview replaces the other's image.
    ''' </summary>
    Private Sub Graphic_Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Graphic_Preview.Click
        'Fullscreen bei Graphic öffnen
        '-----------------------------
        If FullscreenOpened = False Then
            If Graphic_Preview.ImageLocation <> "" And Graphic_Preview.SizeMode = PictureBoxSizeMode.Zoom Then
                Fullscreen.Height = Graphic_Preview.Image.Height
                Fullscreen.Width = Graphic_Preview.Image.Width
                Fullscreen.Picture.Height = Graphic_Preview.Image.Height
                Fullscreen.Picture.Width = Graphic_Preview.Image.Width
                Fullscreen.Picture.ImageLocation = Graphic_Preview.ImageLocation
                Fullscreen.Show()
                FullscreenOpened = True
            End If
        ElseIf Fullscreen.Picture.ImageLocation = Graphic_Preview.ImageLocation Then
            Fullscreen.Close()
            FullscreenOpened = False
        ElseIf Graphic_Preview.ImageLocation <> "" And Graphic_Preview.SizeMode = PictureBoxSizeMode.Zoom Then
            Fullscreen.Close()
            Fullscreen.Height = Graphic_Preview.Image.Height
            Fullscreen.Width = Graphic_Preview.Image.Width
            Fullscreen.Picture.Height = Graphic_Preview.Image.Height
            Fullscreen.Picture.Width = Graphic_Preview.Image.Width
            Fullscreen.Picture.ImageLocation = Graphic_Preview.ImageLocation
            Fullscreen.Show()
            FullscreenOpened = True
        End If
    End Sub
End Class
