''' <summary>
''' Drives the Main window through its controls, menu items and click handlers, using Helpers to
''' build pictures and .bar files, preset window state and answer modal dialogs. Protected members
''' are reached by reflection, so a test can run a handler without a user.
''' </summary>
Public Class MainTests

    <Fact>
    Public Sub StartCreatesMainWindowWithMenus()
        Dim app As New Global.BREWGraphicpatchCreator.My.MyApplication
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' OnCreateMainForm is a protected member of the application framework, so it is invoked by
        ' reflection and MainForm read back the same way.
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim window As Main = app.GetType().GetProperty("MainForm", flags).GetValue(app)
        Assert.Equal("BREW Graphicpatch Creator", window.Text)
        Assert.Equal({"&Datei", "&Optionen", "&?"}, window.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray)
        Assert.Equal(New Size(16, 16), window.BarDateiÖffnenToolStripMenuItem.Image.Size)
    End Sub

    <Fact>
    Public Sub PreviewClickOpensFullscreenAndTogglesIt()
        Dim graphic As String = NewPicture(120, 100)
        ' The two pictures have different sizes, so the Fullscreen size tells which one is shown.
        Dim picture As String = NewPicture(95, 130)
        Dim window As New Main
        window.Graphic_Files.Items.Add("graphic.png")
        window.Graphic_Files_Path.Items.Add(graphic)
        window.Graphic_Files.SelectedIndex = 0
        GetPictureResolution(picture, window.Bar_Preview)
        window.Bar_Preview.ImageLocation = picture
        ' Each preview must finish loading before it is clicked, as it would have for a user.
        WaitForPicture(window.Graphic_Preview)
        WaitForPicture(window.Bar_Preview)

        ClickOn(window.Graphic_Preview)
        ' Single also proves exactly one Fullscreen window is open.
        Dim view As Fullscreen = Application.OpenForms.OfType(Of Fullscreen).Single
        Assert.Equal(graphic, view.Picture.ImageLocation)
        ' Window and PictureBox match the picture's pixel size, 120 x 100.
        Assert.Equal(New Size(120, 100), view.ClientSize)
        Assert.Equal(New Size(120, 100), view.Picture.Size)

        ClickOn(window.Bar_Preview)
        ' Clicking the other preview while the view is open leaves one window, now with the bar
        ' picture at 95 x 130.
        view = Application.OpenForms.OfType(Of Fullscreen).Single
        Assert.Equal(picture, view.Picture.ImageLocation)
        Assert.Equal(New Size(95, 130), view.ClientSize)

        ' A second click on the same preview closes the view.
        ClickOn(window.Bar_Preview)
        Assert.Empty(Application.OpenForms.OfType(Of Fullscreen))
    End Sub

    <Fact>
    Public Sub OpenListsThePicturesAndWarnsOnlyWhenThereAreNone()
        Dim lines As String() = BrxLines("89504E47", "424D3A")
        Dim window As New Main
        window.Show()
        ' The png object followed by the text object: the png is listed without a message.
        window.OpenFileDialog1.FileName = NewBar(lines.Take(9).Concat(lines.Skip(12)).ToArray)
        ' The file dialog is answered with its preset FileName; no warning follows because a
        ' picture was found.
        Assert.Equal({"Bar Datei öffnen"}, AnswerDialogs(AddressOf window.BarDateiÖffnenToolStripMenuItem.PerformClick))
        Assert.Equal({"5004.png"}, window.Bar_Files.Items.Cast(Of String).ToArray)
        ' The text object alone gives "Die Datei enthält keine Bilder.".
        window.OpenFileDialog1.FileName = NewBar(lines.Take(3).Concat(lines.Skip(6).Take(3)).Concat(lines.Skip(12)).ToArray)
        Assert.Equal({"Bar Datei öffnen", "Achtung"}, AnswerDialogs(AddressOf window.BarDateiÖffnenToolStripMenuItem.PerformClick))
        ' The list from the first open is cleared before the new file is read.
        Assert.Empty(window.Bar_Files.Items)
        window.Close()
    End Sub

    <Fact>
    Public Sub SelectingBarPictureShowsResolutionMimeAndFunction()
        ' WindowWithBar sets the state the open handler would leave, without running an editor.
        Dim window As Main = WindowWithBar(NewPicture(176, 220))
        window.Bar_Files.SelectedIndex = 0
        ' Resolution is written as width x height.
        Assert.Equal("176 x 220", window.Bar_Resolution.Text)
        Assert.Equal("image/png", window.Bar_MIME.Text)
        Assert.Equal("Kamera aktiv", window.Bar_Function.Text)
        Assert.Equal(PictureBoxSizeMode.Zoom, window.Bar_Preview.SizeMode)
    End Sub

    <Fact>
    Public Sub SelectingGraphicShowsResolutionAndMime()
        Dim graphic As String = NewPicture(40, 30)
        Dim window As New Main
        ' An uppercase extension still gives image/png.
        window.Graphic_Files.Items.Add("logo.PNG")
        window.Graphic_Files_Path.Items.Add(graphic)
        window.Graphic_Files.SelectedIndex = 0
        Assert.Equal("40 x 30", window.Graphic_Resolution.Text)
        Assert.Equal("image/png", window.Graphic_MIME.Text)
        Assert.Equal(PictureBoxSizeMode.CenterImage, window.Graphic_Preview.SizeMode)
        Assert.Equal(graphic, window.Graphic_Preview.ImageLocation)
    End Sub

    <Fact>
    Public Sub SwapCopiesGraphicBesideThePictureAndMarksIt()
        Dim picture As String = NewPicture(50, 40)
        ' The red corner makes the graphic's bytes differ from the same-sized picture, so the byte
        ' check proves a copy.
        Dim graphic As String = NewPicture(50, 40, Color.Red)
        Dim window As Main = WindowWithBar(picture)
        window.Graphic_Files.Items.Add("new.png")
        window.Graphic_Files_Path.Items.Add(graphic)
        window.Bar_Files.SelectedIndex = 0
        window.Graphic_Files.SelectedIndex = 0

        ClickOn(window.Change_Image)
        ' The copy goes beside the extracted picture, named after it with _changed before .png.
        Dim changed As String = Path.Combine(Path.GetDirectoryName(picture), Path.GetFileNameWithoutExtension(picture) & "_changed.png")
        Assert.Equal(File.ReadAllBytes(graphic), File.ReadAllBytes(changed))
        Assert.Equal(changed, window.Bar_Files_Path.Items(0))
        Assert.Equal(changed, window.Bar_Preview.ImageLocation)
        ' The changed flag is stored as the string True, not as a Boolean.
        Assert.Equal("True", window.Picture_Changed.Items(0))
    End Sub
End Class
