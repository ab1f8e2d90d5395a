Public Class MainTests

    <Fact>
    Public Sub StartCreatesMainWindowWithMenus()
        Dim app As New Global.BREWGraphicpatchCreator.My.MyApplication
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim window As Main = app.GetType().GetProperty("MainForm", flags).GetValue(app)
        Assert.Equal("BREW Graphicpatch Creator", window.Text)
        Assert.Equal({"&Datei", "&Optionen", "&?"}, window.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray)
        Assert.Equal(New Size(16, 16), window.BarDateiÖffnenToolStripMenuItem.Image.Size)
    End Sub

    <Fact>
    Public Sub PreviewClickOpensFullscreenAndTogglesIt()
        Dim graphic As String = NewPicture(120, 100)
        Dim picture As String = NewPicture(95, 130)
        Dim window As New Main
        window.Graphic_Files.Items.Add("graphic.png")
        window.Graphic_Files_Path.Items.Add(graphic)
        window.Graphic_Files.SelectedIndex = 0
        GetPictureResolution(picture, window.Bar_Preview)
        window.Bar_Preview.ImageLocation = picture
        WaitForPicture(window.Graphic_Preview)
        WaitForPicture(window.Bar_Preview)

        ClickOn(window.Graphic_Preview)
        Dim view As Fullscreen = Application.OpenForms.OfType(Of Fullscreen).Single
        Assert.Equal(graphic, view.Picture.ImageLocation)
        Assert.Equal(New Size(120, 100), view.ClientSize)
        Assert.Equal(New Size(120, 100), view.Picture.Size)

        ClickOn(window.Bar_Preview)
        view = Application.OpenForms.OfType(Of Fullscreen).Single
        Assert.Equal(picture, view.Picture.ImageLocation)
        Assert.Equal(New Size(95, 130), view.ClientSize)

        ClickOn(window.Bar_Preview)
        Assert.Empty(Application.OpenForms.OfType(Of Fullscreen))
    End Sub
End Class
