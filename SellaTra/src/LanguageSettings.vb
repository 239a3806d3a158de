Imports System.Security.Cryptography
Imports System.Management

Module LanguageSettings
    ''' <summary>
    ''' Language file name in use, shared across the whole assembly.
    ''' </summary>
    Friend _NomeFileLingua As String

    ''' <summary>
    ''' Encrypts (Modo "C") or decrypts Testo with ValvaDor.Crypto's key set Tipo.
    ''' </summary>
    Function CifraRazionale(ByVal Tipo As Integer, ByVal Testo As String, ByVal Modo As String) As String
        Dim CR As New ValvaDor.Crypto With {.Tipo = Tipo}
        If Modo = "C" Then Return CR.SIE_EncryptText(Testo)
        Return CR.SIE_DecryptText(Testo)
    End Function

    ''' <summary>
    ''' Amount as text for the licence server: a dot as decimal separator whatever the PC's culture.
    ''' </summary>
    Function afg(ByVal Importo As Double) As String
        Return Trim(Str(Importo))
    End Function
End Module
