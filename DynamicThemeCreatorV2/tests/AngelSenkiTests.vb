''' <summary>
''' Checks the Angel Senki build started from the editor's Start button. Each instance fills the
''' template anim_1 with a known pattern and restores it on Dispose, so splices, zeroed ranges and
''' kept bytes can be told apart after decompressing the p3t's Anim_1.jpg.
''' </summary>
Public Class AngelSenkiTests
    Implements IDisposable

    ReadOnly template As String = Path.Combine(Folder, "Original Anim_1", "Angel Senki", "anim_1")
    ReadOnly destination As String = Path.Combine(Path.GetTempPath(), "angelsenki-" & Guid.NewGuid().ToString("N") & ".p3t")
    ''' <summary>
    ''' Read by a field initializer, which runs before the constructor body overwrites the file, so
    ''' Dispose can put the original back.
    ''' </summary>
    ReadOnly blank As Byte() = File.ReadAllBytes(template)
    ''' <summary>
    ''' Each byte is i Mod 251 + 1, so values run from 1 to 251 and none is zero: i = 250 gives 251
    ''' and i = 251 gives 1. Any zero in the output therefore comes from the editor.
    ''' </summary>
    ReadOnly templatebytes As Byte() = Enumerable.Range(0, 3369568).Select(Function(i) CByte(i Mod 251 + 1)).ToArray()

    Public Sub New()
        File.WriteAllBytes(template, templatebytes)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.WriteAllBytes(template, blank)
        File.Delete(destination)
    End Sub

    ''' <summary>
    ''' Unticks the checkbox afterwards because every test shares the one editor window.
    ''' </summary>
    Function Start(ByVal ticked As String) As String
        SelectTab("Angel Senki")
        OnUi(Function()
                 Find(MainForm, "TextBox5").Text = destination
                 CType(Find(MainForm, ticked), CheckBox).Checked = True
                 Return True
             End Function)
        Click(MainForm, "Button20")
        ' Click returns at once, so this waits for the message box that the build ends with.
        Dim message As String = CloseMessage()
        OnUi(Function()
                 CType(Find(MainForm, ticked), CheckBox).Checked = False
                 Return True
             End Function)
        Return message
    End Function

    <Fact>
    Public Sub StartSplicesZeroesCompressesAndCopiesTheTheme()
        Assert.Equal("Sucsess", Start("CheckBox60"))

        Dim anim As Byte()
        Using p3t As New ZipArchive(File.OpenRead(destination))
            Dim entry As New MemoryStream
            p3t.GetEntry("Anim_1.jpg").Open().CopyTo(entry)
            anim = entry.ToArray()
            Assert.NotNull(p3t.GetEntry("Angel Senki.xml"))
        End Using
        Assert.Equal(New Byte() {&H5F, &H52, &H41, &H46, 0, &H86, &HB9, &H20}, anim.Take(8))
        Dim inflated As New MemoryStream
        ' a zlib stream: two header bytes, then deflate
        Dim deflate As New DeflateStream(New MemoryStream(anim, 10, anim.Length - 10), CompressionMode.Decompress)
        deflate.CopyTo(inflated)
        Dim data As Byte() = inflated.ToArray()
        Assert.Equal(3369568, data.Length)

        ' 11.dds, converted: its GTF header at 68288, then its blank texels
        Assert.Equal(New Byte() {2, 2, 0, 0}, data.Skip(68288).Take(4))
        ' The first 128 bytes from 68288 are the header, and the next 1398257 - 128 bytes must all
        ' be zero.
        Assert.All(data.Skip(68288 + 128).Take(1398257 - 128), Sub(b) Assert.Equal(0, b))
        Assert.Equal(templatebytes(68287), data(68287))
        ' 00.dds's splice takes as many bytes as 01.dds's and 02.dds's: the template's bytes after it stay
        Assert.Equal(templatebytes.Skip(3280593).Take(15), data.Skip(3280593).Take(15))
        ' the ticked range zeroed, its neighbours and the unticked ranges kept
        Assert.All(data.Skip(68048).Take(65), Sub(b) Assert.Equal(0, b))
        Assert.Equal(templatebytes(68047), data(68047))
        ' 68048 + 65 = 68113, which is the first byte past the zeroed range.
        Assert.Equal(templatebytes(68113), data(68113))
        Assert.Equal(templatebytes.Skip(3238832).Take(3601), data.Skip(3238832).Take(3601))
        Assert.Empty(Directory.GetFiles(Path.Combine(Folder, "Temp")))
    End Sub

    <Fact>
    Public Sub StartRejectsADdsOfAnotherSize()
        Dim dds As String = Path.Combine(Folder, "DDS Files", "Angel Senki", "03.dds")
        Dim original As Byte() = File.ReadAllBytes(dds)
        Try
            ' New Byte(99) holds 100 zero bytes, a size the build must refuse.
            File.WriteAllBytes(dds, New Byte(99) {})
            Dim message As String = Start("CheckBox60")
            Assert.StartsWith("Error:", message)
            Assert.Contains("Invalid File Size", message)
            Assert.Contains("03.dds", message)
            Assert.False(File.Exists(destination))
        Finally
            File.WriteAllBytes(dds, original)
        End Try
    End Sub

End Class
