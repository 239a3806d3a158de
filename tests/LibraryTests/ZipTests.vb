''' <summary>
''' Round-trips files through the Zip class. Each test packs the temporary source folder, a list of
''' its files or a single file into an archive, unpacks it into a fresh destination and compares the
''' contents. The constructor creates the folder and its two files, and Dispose deletes the whole
''' temporary root, so each test starts from the same two files.
''' </summary>
Public Class ZipTests
    Implements IDisposable

    ' A temp folder holding src/ with two files; destinations end with a separator, as CREScompatta expects.
    Private ReadOnly Radice As String = Path.Combine(Path.GetTempPath(), "CalviLia" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Sorgente As String = Path.Combine(Radice, "src")

    Public Sub New()
        Directory.CreateDirectory(Sorgente)
        File.WriteAllText(Path.Combine(Sorgente, "a.txt"), "primo")
        File.WriteAllText(Path.Combine(Sorgente, "b.txt"), "secondo")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Radice, True)
    End Sub

    Private Function Destinazione(nome As String) As String
        ' Creates the folder and returns its full path with a trailing separator, because the
        ' tests join file names to it by plain concatenation, as in dest & "a.txt".
        Return Directory.CreateDirectory(Path.Combine(Radice, nome)).FullName & Path.DirectorySeparatorChar
    End Function

    <Fact>
    Public Sub CRECompattaDir_ThenCREScompattaAll()
        Dim z As New CalviLia.Zip, zip = Path.Combine(Radice, "dir.zip"), dest = Destinazione("out")
        z.CRECompattaDir(Sorgente, zip)
        Assert.True(z.CREScompatta(zip, dest))
        Assert.Equal("primo", File.ReadAllText(dest & "a.txt"))
        Assert.Equal("secondo", File.ReadAllText(dest & "b.txt"))
    End Sub

    <Fact>
    Public Sub CRECompattaColl_ThenCREScompattaNamedList()
        Dim z As New CalviLia.Zip, zip = Path.Combine(Radice, "coll.zip"), dest = Destinazione("out")
        z.CRECompattaColl(New Collection From {Sorgente & "\a.txt", Sorgente & "\b.txt"}, zip)
        ' The name list is in capitals yet selects b.txt, so the match ignores case. Only that
        ' file may appear in the destination.
        Assert.True(z.CREScompatta(zip, dest, New Collection From {"B.TXT"}))
        Assert.Equal({"b.txt"}, Directory.GetFiles(dest).Select(Function(f) Path.GetFileName(f)))
        Assert.Equal("secondo", File.ReadAllText(dest & "b.txt"))
    End Sub

    <Fact>
    Public Sub CRECompattaFile_PasswordProtected_ThenCREScompatta()
        Dim z As New CalviLia.Zip, zip = Path.Combine(Radice, "file.zip"), dest = Destinazione("out")
        z.CRECompattaFile(Path.Combine(Sorgente, "a.txt"), zip)
        Using zf As New ICSharpCode.SharpZipLib.Zip.ZipFile(zip)
            ' Packing a single file is expected to encrypt its entry. Unpacking it without a
            ' password argument must still succeed.
            Assert.True(zf(0).IsCrypted)
        End Using
        Assert.True(z.CREScompatta(zip, dest))
        Assert.Equal("primo", File.ReadAllText(dest & "a.txt"))
    End Sub
End Class
