Module Helpers
    ' Writes a blank PNG of the given size, with its top left pixel in the given colour, to a new
    ' temp file and returns its path.
    Function NewPicture(ByVal width As Integer, ByVal height As Integer, Optional ByVal corner As Color = Nothing) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        Using picture As New Bitmap(width, height)
            If Not corner.IsEmpty Then picture.SetPixel(0, 0, corner)
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ' .brx lines as the Resource Editor writes them: a png object that takes the default MIME type,
    ' a text object and a bmp object.
    Function BrxLines(ByVal pngHex As String, ByVal bmpHex As String) As String()
        Return {"<?xml version=""1.0"" encoding=""utf-8""?>",
                "<BREWResources Name=""mainmenuapp_common"" Version=""1"">",
                "<Defaults MimeType=""image/png"">",
                vbTab & "<Object Id=""5004"" Name=""IDB_CAMERA"">",
                vbTab & vbTab & "<Hex>" & pngHex & "</Hex>",
                vbTab & "</Object>",
                vbTab & "<Object Id=""5100"" Name=""IDS_TEXT"" MimeType=""text/plain"">",
                vbTab & vbTab & "<Hex>48616C6C6F</Hex>",
                vbTab & "</Object>",
                vbTab & "<Object Id=""5001"" Name=""IDB_CALLS"" MimeType=""image/bmp"">",
                vbTab & vbTab & "<Hex>" & bmpHex & "</Hex>",
                vbTab & "</Object>",
                "</Defaults>",
                "</BREWResources>"}
    End Function

    ' A Main window as the open handler leaves it after a .bar of BrxLines: its png object listed
    ' and extracted to the given file.
    Function WindowWithBar(ByVal picture As String) As Main
        Dim window As New Main
        GetType(Main).GetField("BarArray", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(window, BrxLines("", ""))
        window.Bar_Files.Items.Add("5004.png")
        window.Bar_Files_Path.Items.Add(picture)
        window.Picture_Starts.Items.Add(3L)
        window.Picture_Changed.Items.Add("False")
        Return window
    End Function

    ' Lets the preview finish loading its ImageLocation, as it has done before a user clicks it.
    Sub WaitForPicture(ByVal preview As PictureBox)
        Dim limit As Date = Now.AddSeconds(10)
        Do While preview.Image Is preview.InitialImage And Now < limit
            Application.DoEvents()
        Loop
    End Sub

    ' Raises Click on a control as a mouse click does.
    Sub ClickOn(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub
End Module
