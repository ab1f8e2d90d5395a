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

    ' A .bar that the Resource Editor compiles from the given .brx lines.
    Function NewBar(ByVal lines As String()) As String
        Dim bar As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".bar")
        SaveBarFile(GetResourceEditorPath(), Path.ChangeExtension(bar, ".brx"), lines)
        Return bar
    End Function

    ' Runs the given action, as a click on a menu item, and answers each dialog that it opens with
    ' the dialog's default button. Returns the dialogs' titles in the order they came.
    Function AnswerDialogs(ByVal action As Action) As String()
        Dim answered As New List(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray
                                       If dialog.Modal And Not answered.Contains(dialog) Then
                                           answered.Add(dialog)
                                           dialog.AcceptButton.PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return answered.Select(Function(dialog) dialog.Text).ToArray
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
