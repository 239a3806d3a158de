Option Explicit On


Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO


''' <summary>
''' Extracts from and packs zip archives. Passwords, path fragments and the log name all come from
''' ConfigStrings, whose shared constructor runs on first use.
''' </summary>
Public Class Zip

    ''' <summary>
    ''' Estrazione dei files compattati negli zip. File Zip protetto da password
    ''' </summary>
    ''' <param name="FileOrigine">File zip compattato.</param>
    ''' <param name="DirDestinazione">Directory di estrazione. Se volontariamente scritta come stringa vuota 
    ''' nessun file viene estratto.</param>
    ''' <param name="Elenco">Collection opzionale dei files da estrarre dallo zip. Se non indicato vengono estratti tutti i files compresi nello zip.</param>
    ''' <remarks>NB: ogni file estratto sovrascrive il file stesso. Se non esiste lo crea.</remarks>
    Public Function CREScompatta(ByVal FileOrigine As String,
                                 ByVal DirDestinazione As String,
                                 Optional ByVal Elenco As Microsoft.VisualBasic.Collection = Nothing) As Boolean
        ' esito starts True and becomes False only when an entry fails, so one failure does not
        ' stop the entries after it.
        Dim estrai As Boolean = False
        Dim esito As Boolean = True
        Dim ZipArchive As ZipFile = New ZipFile(FileOrigine)
        Dim s As ZipInputStream = New ZipInputStream(File.OpenRead(FileOrigine))
        ' The password must be set before the first GetNextEntry, or encrypted entries cannot be
        ' read.
        s.Password = ConfigStrings.ZipPassword    ' <-- IMPOSTA LA PASSWORD
        Dim theEntry As ZipEntry = Nothing
        Dim Ripeti = True
        Dim NomeFile As String
        Do
            ' Nothing marks the end of the archive and ends the loop.
            theEntry = s.GetNextEntry()
            If theEntry Is Nothing Then
                Ripeti = False
                Exit Do
            End If
            Dim directoryName As String = IO.Path.GetDirectoryName(theEntry.Name)
            ' Only the file name is kept, so entries "a/x.txt" and "b/x.txt" both map to x.txt in
            ' DirDestinazione.
            NomeFile = IO.Path.GetFileName(theEntry.Name)
            If Elenco Is Nothing Then
                ' Folder entries have an empty file name, so they are skipped. An empty
                ' destination skips every entry.
                If NomeFile <> "" And DirDestinazione <> "" Then
                    estrai = True
                Else
                    estrai = False
                End If
            Else
                ' Matching ignores case. An empty Elenco leaves estrai False, so nothing is
                ' extracted.
                For Each elem As String In Elenco
                    estrai = False
                    If NomeFile.ToUpper = elem.ToUpper And DirDestinazione <> "" Then
                        estrai = True
                        Exit For
                    End If
                Next
            End If
            If estrai = True Then
                Dim DirOrig As String
                Dim DirOrigDest As String
                ' No separator is added, so DirDestinazione must end with one, as in "C:\out\" &
                ' "a.txt".
                DirOrig = DirDestinazione & NomeFile
                ' Replace acts on the whole path, so every occurrence of ReplaceOld changes,
                ' folder part included.
                DirOrigDest = DirOrig.Replace(ConfigStrings.ReplaceOld, ConfigStrings.ReplaceNew)
                ' An old backup is removed first because Rename fails when its target exists.
                If Dir(DirOrig) <> "" And Dir(DirOrigDest) <> "" Then
                    Kill(DirOrigDest)
                End If
                If Dir(DirOrig) <> "" Then
                    Rename(DirOrig, DirOrigDest)
                End If
                Dim FStream As FileStream = Nothing
                Try
                    FStream = File.Create(DirDestinazione & ConfigStrings.TempInfix & NomeFile)

                    Dim size As Integer = 2048
                    ' VB gives the upper bound, so this array holds 2049 bytes. s.Read returns 0
                    ' at the end of the current entry, not of the archive.
                    Dim bwriteall(2048) As Byte
                    Do
                        size = s.Read(bwriteall, 0, bwriteall.Length)
                        If size > 0 Then
                            FStream.Write(bwriteall, 0, size)
                        Else
                            Exit Do
                        End If
                    Loop
                    FStream.Close()
                Catch ex As Exception
                    If FStream IsNot Nothing Then
                        FStream.Close()
                    End If
                    esito = False
                    ' On failure the backup is moved back to the original name.
                    If Dir(DirOrig) <> "" Then
                        Kill(DirOrig)
                    End If
                    If Dir(DirOrigDest) <> "" Then
                        Rename(DirOrigDest, DirOrig)
                    End If
                    ' OpenMode.Output truncates the log, so only the last failure message is kept.
                    FileOpen(77, DirDestinazione & ConfigStrings.LogName, OpenMode.Output, OpenAccess.Write)
                    Write(77, ex.Message)
                    FileClose(77)
                End Try
            End If
        Loop While Ripeti = True
        ' Both readers hold FileOrigine open until they are closed here.
        s.Close()
        s = Nothing
        ZipArchive.Close()
        ZipArchive = Nothing
        Return esito
    End Function

    ''' <summary>
    ''' Compatta una directory.
    ''' </summary>
    ''' <param name="sourceDir">Directory da compattare.</param>
    ''' <param name="targetName">Nome file zip + cartella compresa.</param>
    ''' <param name="IncluseSubDir">Indica se nel nome dei files nello zip va mantenuto il percorso completo.</param>
    Public Sub CRECompattaDir(ByVal sourceDir As String, ByVal targetName As String, Optional ByVal IncluseSubDir As Boolean = False)
        ' GetFiles lists only the top level. Subfolders are not packed.
        Dim fileList() As String = Directory.GetFiles(sourceDir)
        ' The target is deleted first so File.Create starts an empty archive.
        CancFile(targetName)
        ' No Password is set, so entries are written unencrypted.
        Dim s As ZipOutputStream = New ZipOutputStream(File.Create(targetName))
        ' Level 9 is the highest compression and the slowest.
        s.SetLevel(9)
        Dim Nome As String
        For Each FileNom As String In fileList
            Dim f As IO.FileStream = IO.File.OpenRead(FileNom)
            ' The whole file is held in memory. A zero-byte file gives buffer(-1), an empty array.
            ' A length above Integer.MaxValue makes CInt throw.
            Dim buffer(CInt(f.Length - 1)) As Byte
            f.Read(buffer, 0, buffer.Length)
            If IncluseSubDir = False Then
                ' InStrRev returns 0 when the separator is absent, so Mid starts at 1 and keeps
                ' the whole path.
                Nome = Mid(FileNom, InStrRev(FileNom, ConfigStrings.DirSeparator) + 1)
            Else
                Nome = FileNom
            End If
            Dim e As ZipEntry = New ZipEntry(Nome)
            ' Entries carry the packing time, not the file's own timestamp.
            e.DateTime = Date.Now
            e.Size = f.Length
            f.Close()
            s.PutNextEntry(e)
            s.Write(buffer, 0, buffer.Length)
        Next
        s.Finish()
        s.Close()
    End Sub
    ''' <summary>
    ''' Compatta i files indicati nella collection.
    ''' </summary>
    ''' <param name="sourceColl">Collection dei files da compattare.</param>
    ''' <param name="targetName">Nome file zip + cartella compresa.</param>
    ''' <param name="IncluseSubDir">Mantiene il percorso completo dei files nello zip.</param>
    Public Sub CRECompattaColl(ByVal sourceColl As Microsoft.VisualBasic.Collection, ByVal targetName As String, Optional ByVal IncluseSubDir As Boolean = False)
        CancFile(targetName)
        Dim s As ZipOutputStream = New ZipOutputStream(File.Create(targetName))
        s.SetLevel(9)
        Dim Nome As String
        For Each FileNom As String In sourceColl
            Dim f As IO.FileStream = IO.File.OpenRead(FileNom)
            Dim buffer(CInt(f.Length - 1)) As Byte
            f.Read(buffer, 0, buffer.Length)
            If IncluseSubDir = False Then
                ' Names are cut at AltSeparator here, not at DirSeparator.
                Nome = Mid(FileNom, InStrRev(FileNom, ConfigStrings.AltSeparator) + 1)
            Else
                Nome = FileNom
            End If
            Dim e As ZipEntry = New ZipEntry(Nome)
            e.DateTime = Date.Now
            e.Size = f.Length
            f.Close()
            s.PutNextEntry(e)
            s.Write(buffer, 0, buffer.Length)
        Next
        s.Finish()
        s.Close()
    End Sub
    ''' <summary>
    ''' Compatta un unico file. File protetto da password
    ''' </summary>
    ''' <param name="sourceFile">File da compattare.</param>
    ''' <param name="targetName">Nome file zip + cartella compresa.</param>
    ''' <param name="IncluseSubDir">conserva o meno il percorso completo del file.</param>
    Public Sub CRECompattaFile(ByVal sourceFile As String, ByVal targetName As String, Optional ByVal IncluseSubDir As Boolean = False)
        CancFile(targetName)
        Dim Out As ZipOutputStream = New ZipOutputStream(File.Create(targetName))
        ' The password is set before PutNextEntry so that this entry is encrypted.
        Out.Password = ConfigStrings.WriterPassword
        Out.SetLevel(9)
        Dim f As IO.FileStream = IO.File.OpenRead(sourceFile)
        Dim buffer(CInt(f.Length - 1)) As Byte
        f.Read(buffer, 0, buffer.Length)
        Dim Nome As String
        If IncluseSubDir = False Then
            ' This keeps the text after the last ExtensionSeparator. Without one, the full path is
            ' kept.
            Nome = Mid(sourceFile, InStrRev(sourceFile, ConfigStrings.ExtensionSeparator) + 1)
        Else
            Nome = sourceFile
        End If
        Dim e As ZipEntry = New ZipEntry(Nome)
        e.DateTime = Date.Now
        e.Size = f.Length
        f.Close()
        Out.PutNextEntry(e)
        Out.Write(buffer, 0, buffer.Length)
        Out.Finish()
        Out.Close()
    End Sub

    Private Sub CancFile(ByVal targetName As String)
        ' Dir returns "" when nothing matches, so a missing target is not an error.
        If Dir(targetName) <> "" Then
            Kill(targetName)
        End If
    End Sub
End Class
