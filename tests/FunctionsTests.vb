''' <summary>
''' Checks the .bar and .brx helpers on files compiled through the editor path that
''' GetResourceEditorPath returns, using the fixed layout from BrxLines. Open and save are tested as
''' a round trip: build a .bar, open it into lines, find pictures, edit, save and reopen.
''' </summary>
Public Class FunctionsTests

    <Fact>
    Public Sub OpenFindsEveryBmpAndPngObject()
        ' Object lines sit at index 3 (png, 5004), 6 (text, 5100) and 9 (bmp, 5001), each followed
        ' by its hex line.
        Dim bar As String = NewBar(BrxLines("89504E47", "424D3A"))
        Dim lines As Array = OpenBarFile(GetResourceEditorPath(), bar)
        Dim first As Integer = SearchNextPicture(lines, 0)
        Dim second As Integer = SearchNextPicture(lines, first + 1)
        ' The text object is skipped, so past the bmp no third picture exists and -1 comes back.
        Assert.Equal(-1, SearchNextPicture(lines, second + 1))
        Assert.Equal({5004L, 5001L}, {GetID(lines, first), GetID(lines, second)})
        ' The png line has no MimeType, so its value comes from the Defaults line.
        Assert.Equal({"image/png", "image/bmp"}, {GetSMime(lines, first), GetSMime(lines, second)})
        Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, CType(StringToByteArray(CutHex(lines(first + 1))), Byte()))
        Assert.Equal(New Byte() {&H42, &H4D, &H3A}, CType(StringToByteArray(CutHex(lines(second + 1))), Byte()))
        Assert.False(File.Exists(Path.Combine(Path.GetPathRoot(bar), Path.GetFileNameWithoutExtension(bar) & ".brx")))
    End Sub

    <Fact>
    Public Sub SaveWritesTheSwappedBytesIntoTheNewBar()
        Dim lines As Array = OpenBarFile(GetResourceEditorPath(), NewBar(BrxLines("89504E47", "424D3A")))
        ' The hex line after the png object becomes 0102FF as PasteHex wraps it.
        lines(SearchNextPicture(lines, 0) + 1) = PasteHex(ByteArrayToString(New Byte() {1, 2, 255}))
        Dim brx As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".brx")
        SaveBarFile(GetResourceEditorPath(), brx, lines)
        ' No .brx is left behind; the compiled .bar takes the same name with the .bar extension.
        Assert.False(File.Exists(brx))
        Dim saved As Array = OpenBarFile(GetResourceEditorPath(), Path.ChangeExtension(brx, ".bar"))
        Assert.Equal(New Byte() {1, 2, 255}, CType(StringToByteArray(CutHex(saved(SearchNextPicture(saved, 0) + 1))), Byte()))
        ' Starting at 5 passes the png at 3 and the text at 6, so the bmp at 9 is found with its
        ' bytes unchanged.
        Assert.Equal(New Byte() {&H42, &H4D, &H3A}, CType(StringToByteArray(CutHex(saved(SearchNextPicture(saved, 5) + 1))), Byte()))
    End Sub

    <Fact>
    Public Sub BrxLineReaders()
        Dim lines As String() = BrxLines("89504E47", "424D")
        Assert.Equal("mainmenuapp_common", GetBrxName(lines))
        Assert.Equal("image/png", GetFMime(lines))
        Assert.Equal("image/png", GetSMime(lines, 3))
        Assert.Equal("text/plain", GetSMime(lines, 6))
        Assert.Equal(5100L, GetID(lines, 6))
        ' Index 4 is a hex line without an Id attribute, which reads as 0.
        Assert.Equal(0L, GetID(lines, 4))
        Assert.Equal("89504E47", CutHex(lines(4)))
        ' The first nine lines hold only the png and text objects, so searching from index 4 finds
        ' nothing.
        Assert.Equal(-1, SearchNextPicture(BrxLines("", "").Take(9).ToArray, 4))
    End Sub

    <Fact>
    Public Sub HexToBytesAndBack()
        Assert.Equal(New Byte() {&HA, &HFF}, CType(StringToByteArray("0AFF"), Byte()))
        Assert.Empty(StringToByteArray(""))
        Assert.Equal("0AFF00", ByteArrayToString(New Byte() {10, 255, 0}))
    End Sub

    <Fact>
    Public Sub PictureFunctionLabels()
        Assert.Equal("Kamera aktiv", GetPictureFunction("mainmenuapp_common", 5004))
        Assert.Equal("neue Datei", GetPictureFunction("mystufffcommon", 5110))
        ' A label needs both a known file name and a known Id; any other pair gives Unbekannt.
        Assert.Equal("Unbekannt", GetPictureFunction("mystufffcommon", 5111))
        Assert.Equal("Unbekannt", GetPictureFunction("mainmenuapp_common", 5026))
        Assert.Equal("Unbekannt", GetPictureFunction("unknown", 5004))
    End Sub

    <Fact>
    Public Sub PathPartsUseThePlatformSeparator()
        ' The dot in the folder and the two dots in the file name check that each part is cut at
        ' the right separator or last dot.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "a.b")
        Dim file As String = Path.Combine(folder, "name.x.bar")
        Assert.Equal("name.x", GetFileName(file))
        Assert.Equal("bar", GetFileExtension(file))
        Assert.Equal(folder, GetFilePath(file))
        Assert.Equal(Path.GetPathRoot(file), GetDir(file))
    End Sub
End Class
