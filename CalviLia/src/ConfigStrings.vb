' Loads the text settings that Zip relies on: its password, replacement pair, temp infix, log
' name, separators and writer password. The shared constructor reads each setting from a native
' export of Ext_D02.dll, passes it through Decrypt, and keeps both the raw and the decrypted
' string in public shared fields. Every pair is filled before any member of the class is first
' used.
Imports System.Runtime.InteropServices

Partial Public Class ConfigStrings
    ''' <summary>
    ''' Each Encrypted field holds the string exactly as the export returned it. The field declared
    ''' right after it holds Decrypt applied to that string.
    ''' </summary>
    Public Shared EncryptedPassword As String
    Public Shared ZipPassword As String
    Public Shared EncryptedReplaceOld As String
    Public Shared ReplaceOld As String
    Public Shared EncryptedReplaceNew As String
    Public Shared ReplaceNew As String
    Public Shared EncryptedTempInfix As String
    Public Shared TempInfix As String
    Public Shared EncryptedLogName As String
    Public Shared LogName As String
    Public Shared EncryptedDirSeparator As String
    Public Shared DirSeparator As String
    Public Shared EncryptedAltSeparator As String
    Public Shared AltSeparator As String
    Public Shared EncryptedWriterPassword As String
    Public Shared WriterPassword As String
    Public Shared EncryptedExtension As String
    Public Shared ExtensionSeparator As String

    ''' <summary>
    ''' The EntryPoint value fixes which export is bound. Renaming the VB function has no effect on
    ''' the call, but editing the EntryPoint string does.
    ''' </summary>
    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxlOOxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedPassword() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxOOOOlxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedReplaceOld() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedReplaceNew() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxlOlxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedTempInfix() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxlllxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedLogName() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxxOOlOxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedDirSeparator() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxllOxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedAltSeparator() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxOllxlOOxOOOOlx")>
    Private Shared Function ReadEncryptedWriterPassword() As String
    End Function

    <DllImport("Ext_D02.dll", EntryPoint:="xOxOOOxOOOOlxlOxOlOOxOOOOlx")>
    Private Shared Function ReadEncryptedExtension() As String
    End Function

    ''' <summary>
    ''' The runtime runs this constructor once, before the first access to any shared member. If the
    ''' DLL or an export cannot be loaded, the failure surfaces as a TypeInitializationException,
    ''' and every later access to the class fails the same way.
    ''' </summary>
    Shared Sub New()
        EncryptedPassword = ReadEncryptedPassword()
        ZipPassword = Decrypt(EncryptedPassword)
        EncryptedReplaceOld = ReadEncryptedReplaceOld()
        ReplaceOld = Decrypt(EncryptedReplaceOld)
        EncryptedReplaceNew = ReadEncryptedReplaceNew()
        ReplaceNew = Decrypt(EncryptedReplaceNew)
        EncryptedTempInfix = ReadEncryptedTempInfix()
        TempInfix = Decrypt(EncryptedTempInfix)
        EncryptedLogName = ReadEncryptedLogName()
        LogName = Decrypt(EncryptedLogName)
        EncryptedDirSeparator = ReadEncryptedDirSeparator()
        DirSeparator = Decrypt(EncryptedDirSeparator)
        EncryptedAltSeparator = ReadEncryptedAltSeparator()
        AltSeparator = Decrypt(EncryptedAltSeparator)
        EncryptedWriterPassword = ReadEncryptedWriterPassword()
        WriterPassword = Decrypt(EncryptedWriterPassword)
        ' This value is stored as ExtensionSeparator. Zip.CRECompattaFile cuts the entry name
        ' after the last occurrence of this string.
        EncryptedExtension = ReadEncryptedExtension()
        ExtensionSeparator = Decrypt(EncryptedExtension)
    End Sub
End Class
