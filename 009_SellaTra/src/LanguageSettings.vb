Imports System.Security.Cryptography
Imports System.Management

Module LanguageSettings
    ''' <summary>
    ''' Language file name in use, shared across the whole assembly.
    ''' </summary>
    Friend _NomeFileLingua As String
End Module
