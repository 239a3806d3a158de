Partial Public Class KeyStore

    ''' <summary>
    ''' Each declare binds to one export of Ext_D01.dll, and since no charset is given, the returned
    ''' string is marshaled as ANSI. Keys 01 and 02 build the Tipo 1 key text in Crypto, and 03 to
    ''' 05 build its IV text.
    ''' </summary>
    Private Declare Function GetEncodedKey01 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlOOxlOOxOOOOlx" () As String
    ''' <summary>
    ''' Shared fields initialize in declaration order when KeyStore is first touched, so every
    ''' native call runs once per application domain, not at each read.
    ''' </summary>
    Public Shared EncodedKey01 As String = GetEncodedKey01()
    ''' <summary>
    ''' Declared after EncodedKey01, so its value is already set when DecodeKey reads it; placing
    ''' this line above would pass Nothing.
    ''' </summary>
    Public Shared DecodedKey01 As String = DecodeKey(EncodedKey01)
    ''' <summary>
    ''' If the library or an entry point cannot be loaded, the failure surfaces as a
    ''' TypeInitializationException on first use, and KeyStore stays unusable in that application
    ''' domain afterwards.
    ''' </summary>
    Private Declare Function GetEncodedKey02 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey02 As String = GetEncodedKey02()
    Public Shared DecodedKey02 As String = DecodeKey(EncodedKey02)
    Private Declare Function GetEncodedKey03 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx" () As String
    ''' <summary>
    ''' Crypto.CryptoKey reads only the decoded values, combining them in fixed groups per Tipo.
    ''' </summary>
    Public Shared EncodedKey03 As String = GetEncodedKey03()
    Public Shared DecodedKey03 As String = DecodeKey(EncodedKey03)
    Private Declare Function GetEncodedKey04 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey04 As String = GetEncodedKey04()
    ''' <summary>
    ''' These are writable Public Shared fields, and Crypto reads whatever value is current each
    ''' time CryptoKey runs, so a later assignment changes the keys it derives.
    ''' </summary>
    Public Shared DecodedKey04 As String = DecodeKey(EncodedKey04)
    Private Declare Function GetEncodedKey05 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlllxlOOxOOOOlx" () As String
    Public Shared EncodedKey05 As String = GetEncodedKey05()
    Public Shared DecodedKey05 As String = DecodeKey(EncodedKey05)
    ''' <summary>
    ''' Keys 06 to 11 feed Tipo 2: 06 to 08 build the key text and 09 to 11 the IV text.
    ''' </summary>
    Private Declare Function GetEncodedKey06 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxxOOlOxlOOxOOOOlx" () As String
    Public Shared EncodedKey06 As String = GetEncodedKey06()
    Public Shared DecodedKey06 As String = DecodeKey(EncodedKey06)
    Private Declare Function GetEncodedKey07 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxllOxlOOxOOOOlx" () As String
    Public Shared EncodedKey07 As String = GetEncodedKey07()
    Public Shared DecodedKey07 As String = DecodeKey(EncodedKey07)
    Private Declare Function GetEncodedKey08 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxOllxlOOxOOOOlx" () As String
    Public Shared EncodedKey08 As String = GetEncodedKey08()
    Public Shared DecodedKey08 As String = DecodeKey(EncodedKey08)
    Private Declare Function GetEncodedKey09 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlOxOlOOxOOOOlx" () As String
    Public Shared EncodedKey09 As String = GetEncodedKey09()
    Public Shared DecodedKey09 As String = DecodeKey(EncodedKey09)
    Private Declare Function GetEncodedKey10 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxOlOlxOlOOxOOOOlx" () As String
    Public Shared EncodedKey10 As String = GetEncodedKey10()
    Public Shared DecodedKey10 As String = DecodeKey(EncodedKey10)
    Private Declare Function GetEncodedKey11 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlOOxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey11 As String = GetEncodedKey11()
    Public Shared DecodedKey11 As String = DecodeKey(EncodedKey11)
    ''' <summary>
    ''' Keys 12 and 13 build the Tipo 3 key text, and 14 and 15 its IV text.
    ''' </summary>
    Private Declare Function GetEncodedKey12 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxOOOOlxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey12 As String = GetEncodedKey12()
    Public Shared DecodedKey12 As String = DecodeKey(EncodedKey12)
    Private Declare Function GetEncodedKey13 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxxOxOOOxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey13 As String = GetEncodedKey13()
    Public Shared DecodedKey13 As String = DecodeKey(EncodedKey13)
    Private Declare Function GetEncodedKey14 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlOlxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey14 As String = GetEncodedKey14()
    Public Shared DecodedKey14 As String = DecodeKey(EncodedKey14)
    Private Declare Function GetEncodedKey15 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlllxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey15 As String = GetEncodedKey15()
    Public Shared DecodedKey15 As String = DecodeKey(EncodedKey15)
    ''' <summary>
    ''' Keys 16 to 18 build the Tipo 4 key text, and 19 to 22 its IV text.
    ''' </summary>
    Private Declare Function GetEncodedKey16 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxxOOlOxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey16 As String = GetEncodedKey16()
    Public Shared DecodedKey16 As String = DecodeKey(EncodedKey16)
    Private Declare Function GetEncodedKey17 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxllOxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey17 As String = GetEncodedKey17()
    Public Shared DecodedKey17 As String = DecodeKey(EncodedKey17)
    Private Declare Function GetEncodedKey18 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxOllxOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey18 As String = GetEncodedKey18()
    Public Shared DecodedKey18 As String = DecodeKey(EncodedKey18)
    Private Declare Function GetEncodedKey19 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlOxOOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey19 As String = GetEncodedKey19()
    Public Shared DecodedKey19 As String = DecodeKey(EncodedKey19)
    Private Declare Function GetEncodedKey20 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxOlOlxOOOOOlxlOOxOOOOlx" () As String
    Public Shared EncodedKey20 As String = GetEncodedKey20()
    Public Shared DecodedKey20 As String = DecodeKey(EncodedKey20)
    Private Declare Function GetEncodedKey21 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxlOOxxOxOOOxlOOxOOOOlx" () As String
    Public Shared EncodedKey21 As String = GetEncodedKey21()
    Public Shared DecodedKey21 As String = DecodeKey(EncodedKey21)
    Private Declare Function GetEncodedKey22 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxOOOOlxxOxOOOxlOOxOOOOlx" () As String
    Public Shared EncodedKey22 As String = GetEncodedKey22()
    Public Shared DecodedKey22 As String = DecodeKey(EncodedKey22)
    ''' <summary>
    ''' Used alone by Tipo 5, which SIE_EncryptTextSK and SIE_DecryptTextSK pass to AesOperation as
    ''' the AES key.
    ''' </summary>
    Private Declare Function GetEncodedKey23 Lib "Ext_D01.dll" Alias "xOxOOOxOOOOlxxOxOOOxxOxOOOxlOOxOOOOlx" () As String
    Public Shared EncodedKey23 As String = GetEncodedKey23()
    Public Shared DecodedKey23 As String = DecodeKey(EncodedKey23)

    ''' <summary>
    ''' This instance constructor is empty, and all members declared here are Shared, so callers
    ''' need no instance to read them.
    ''' </summary>
    Sub New()

    End Sub

End Class
