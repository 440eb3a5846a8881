' Stand-in for the theme compiler, which can't be had here. It takes a theme XML's path (Windows-style
' as the editor passes it) and writes (name).p3t beside it: a zip archive that packs the XML and every
' file the XML names in a src attribute. When one of them is missing it says so and writes nothing.
Module P3tcompiler

    Function Main(ByVal args() As String) As Integer
        If args.Length <> 1 Then
            Console.WriteLine("usage: P3tcompiler <theme>.xml")
            Return 1
        End If
        Try
            Dim xmlpath As String = args(0).Replace("\"c, Path.DirectorySeparatorChar)
            Dim folder As String = Path.GetDirectoryName(xmlpath)
            Dim names As New List(Of String)
            names.Add(Path.GetFileName(xmlpath))
            Dim themexml As New Xml.XmlDocument
            themexml.Load(xmlpath)
            Dim src As Xml.XmlNode
            For Each src In themexml.SelectNodes("//@src")
                If Not File.Exists(Path.Combine(folder, src.Value)) Then
                    Throw New FileNotFoundException("Missing file: " & src.Value)
                End If
                names.Add(src.Value)
            Next
            Using p3t As New ZipArchive(New FileStream(Path.Combine(folder, Path.GetFileNameWithoutExtension(xmlpath) & ".p3t"), FileMode.Create), ZipArchiveMode.Create)
                Dim name As String
                For Each name In names
                    Dim bytes As Byte() = File.ReadAllBytes(Path.Combine(folder, name))
                    Using entry As Stream = p3t.CreateEntry(name).Open()
                        entry.Write(bytes, 0, bytes.Length)
                    End Using
                Next
            End Using
            Return 0
        Catch ex As Exception
            Console.WriteLine("P3tcompiler: " & ex.Message)
            Return 1
        End Try
    End Function

End Module
