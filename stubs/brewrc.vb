' Stand-in for brewrc.exe, the BREW Resource Editor of the BREW SDK, which can't be had here.
' It does the two calls that Functions.vb makes, in a .bar format of its own:
'   brewrc -d "<x.bar>" -o "<y.brx>"   writes the .brx text of the .bar
'   brewrc -nh -o "<x.brx>"            reads the .brx and writes x.bar beside it
' The .bar holds the file's name, the default MIME type and, for each object, its Id, Name,
' MimeType ("" when it has none) and its bytes, written one after another by a BinaryWriter.
Module brewrc

    Sub Main(ByVal args As String())
        Dim output As String = args(Array.IndexOf(args, "-o") + 1)
        If Array.IndexOf(args, "-d") >= 0 Then
            Decompile(args(Array.IndexOf(args, "-d") + 1), output)
        Else
            Compile(output)
        End If
    End Sub

    'Bar-Datei aus der Brx-Datei erzeugen
    '------------------------------------
    Sub Compile(ByVal brxPath As String)
        Dim lines As String() = File.ReadAllLines(brxPath)
        Dim objects As Integer() = Enumerable.Range(0, lines.Length).Where(Function(i) lines(i).TrimStart.StartsWith("<Object ")).ToArray
        Using bar As New BinaryWriter(File.Create(Path.ChangeExtension(brxPath, ".bar")))
            bar.Write(Attribute(lines(1), "Name"))
            bar.Write(Attribute(lines(2), "MimeType"))
            bar.Write(objects.Length)
            For Each i As Integer In objects
                bar.Write(CInt(Attribute(lines(i), "Id")))
                bar.Write(Attribute(lines(i), "Name"))
                bar.Write(Attribute(lines(i), "MimeType"))
                ' The hex line comes with tabs from the tool and without them from the program.
                Dim hex As String = Regex.Match(lines(i + 1), "<Hex>(.*)</Hex>").Groups(1).Value
                Dim data(hex.Length \ 2 - 1) As Byte
                For n As Integer = 0 To data.Length - 1
                    data(n) = Convert.ToByte(hex.Substring(n * 2, 2), 16)
                Next
                bar.Write(data.Length)
                bar.Write(data)
            Next
        End Using
    End Sub

    'Brx-Datei aus der Bar-Datei erzeugen
    '------------------------------------
    Sub Decompile(ByVal barPath As String, ByVal brxPath As String)
        Dim lines As New List(Of String)
        Using bar As New BinaryReader(File.OpenRead(barPath))
            lines.Add("<?xml version=""1.0"" encoding=""utf-8""?>")
            lines.Add("<BREWResources Name=""" & bar.ReadString() & """ Version=""1"">")
            lines.Add("<Defaults MimeType=""" & bar.ReadString() & """>")
            For n As Integer = 1 To bar.ReadInt32()
                Dim line As String = vbTab & "<Object Id=""" & bar.ReadInt32() & """ Name=""" & bar.ReadString() & """"
                Dim mime As String = bar.ReadString()
                If mime <> "" Then line &= " MimeType=""" & mime & """"
                lines.Add(line & ">")
                lines.Add(vbTab & vbTab & "<Hex>" & BitConverter.ToString(bar.ReadBytes(bar.ReadInt32())).Replace("-", "") & "</Hex>")
                lines.Add(vbTab & "</Object>")
            Next
        End Using
        lines.Add("</Defaults>")
        lines.Add("</BREWResources>")
        File.WriteAllLines(brxPath, lines)
    End Sub

    ' Value of name="..." on the line, "" when the line has no such attribute.
    Function Attribute(ByVal line As String, ByVal name As String) As String
        Return Regex.Match(line, " " & name & "=""([^""]*)""").Groups(1).Value
    End Function
End Module
