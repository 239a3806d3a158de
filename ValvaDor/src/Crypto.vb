Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

''' <summary>
''' One mutable key state is shared by all methods. Tipo or the two-argument overloads choose the
''' key text, ScriviChiave derives the DES key and IV from it, and every later single-argument call
''' reuses that state.
''' </summary>
Public Class Crypto

    ''' <summary>
    ''' After ScriviChiave this holds at least 8 characters, and Encrypt and Decrypt use its first 8
    ''' as the DES key.
    ''' </summary>
    Dim crKey As String
    ''' <summary>
    ''' Starts empty and is filled by ScriviChiave; DES needs exactly 8 bytes here when a transform
    ''' is created.
    ''' </summary>
    Dim IV As Byte() = New Byte(-1) {}
    Dim mChiave As String
    ''' <summary>
    ''' When empty, ScriviChiave falls back to mChiave, so both key and IV come from one string.
    ''' </summary>
    Dim mChiaveIV As String
    Dim mTipo As Integer

    Public Property SiePassword() As String
        Get

        End Get
        Set(ByVal value As String)
            _PWD = value
        End Set
    End Property
    Dim _PWD As String

    ''' <summary>
    ''' Cases 1 to 4 set both mChiave and mChiaveIV. Case 5 sets only mChiave and leaves mChiaveIV
    ''' as it was, and any other value changes neither.
    ''' </summary>
    Private Sub CryptoKey(ByVal Tipo As Integer)

        Select Case Tipo

            Case 1
                mChiave = KeyStore.DecodedKey01
                mChiave &= KeyStore.DecodedKey02
                mChiaveIV = KeyStore.DecodedKey03
                mChiaveIV &= KeyStore.DecodedKey04 & Chr(133) & KeyStore.DecodedKey05
                Exit Sub

            Case 2
                mChiave = KeyStore.DecodedKey06
                mChiave &= KeyStore.DecodedKey07 & Chr(142) & KeyStore.DecodedKey08
                mChiaveIV = KeyStore.DecodedKey09 & Chr(161) & KeyStore.DecodedKey10
                mChiaveIV &= KeyStore.DecodedKey11
                Exit Sub

            Case 3
                mChiave = KeyStore.DecodedKey12
                mChiave &= KeyStore.DecodedKey13
                mChiaveIV = KeyStore.DecodedKey14
                mChiaveIV &= KeyStore.DecodedKey15
                Exit Sub

            Case 4
                mChiave = KeyStore.DecodedKey16
                mChiave &= KeyStore.DecodedKey17 & Chr(172) & KeyStore.DecodedKey18
                mChiaveIV = KeyStore.DecodedKey19 & Chr(181) & KeyStore.DecodedKey20
                mChiaveIV &= KeyStore.DecodedKey21 & Chr(143) & KeyStore.DecodedKey22

            Case 5
                mChiave = KeyStore.DecodedKey23
        End Select
    End Sub

    Public Property Tipo() As Integer
        Get
            Return mTipo
        End Get
        Set(value As Integer)
            mTipo = value
            ' CryptoKey must run before ScriviChiave so that crKey and IV are rebuilt from the
            ' newly chosen key text.
            CryptoKey(mTipo)
            ScriviChiave()
        End Set
    End Property

    Sub New()
        ' Eight spaces, so a call made before Tipo is set still finds 8 characters to work with.
        mChiave = "".PadRight(8)
        mChiaveIV = ""
    End Sub

    Private Sub ScriviChiave()

        If mChiaveIV = "" Then
            mChiaveIV = mChiave
        End If

        ' Padding guarantees 8 characters for both Substring(0, 8) calls. For example, mChiaveIV
        ' "abc" gives crKey "abc" plus five spaces, the DES key "abc     " and, after reversal,
        ' the IV "     cba".
        crKey = mChiaveIV.PadRight(8)

        Dim reversedKey = ""
        For i = crKey.Length To 1 Step -1
            reversedKey &= crKey.Substring(i - 1, 1)
        Next
        ' UTF-8 yields exactly 8 bytes only when these 8 characters are ASCII; any other length
        ' makes DES reject the IV when a transform is created.
        IV = Encoding.UTF8.GetBytes(reversedKey.Substring(0, 8))

    End Sub

    Function EncryptText(ByVal strText As String) As String
        ScriviChiave()
        Return Encrypt(strText, crKey)
    End Function

    Function DecryptText(ByVal strText As String) As String
        ScriviChiave()
        Return Decrypt(strText, crKey)
    End Function

    ''' <summary>
    ''' Replaces the stored key text and clears mChiaveIV, so key and IV both derive from strKey.
    ''' This key stays in effect for later single-argument calls until Tipo is set again.
    ''' </summary>
    Function EncryptText(ByVal strText As String, ByVal strKey As String) As String
        mChiave = strKey
        mChiaveIV = ""
        ScriviChiave()
        Return Encrypt(strText, crKey)
    End Function

    Function DecryptText(ByVal strText As String, ByVal strKey As String) As String
        mChiave = strKey
        mChiaveIV = ""
        ScriviChiave()
        Return Decrypt(strText, crKey)
    End Function


    ''' <summary>
    ''' Follows the same steps as the single-argument EncryptText, and the other SIE_ overloads
    ''' likewise match their unprefixed twins.
    ''' </summary>
    Function SIE_EncryptText(ByVal strText As String) As String
        ScriviChiave()
        Return Encrypt(strText, crKey)
    End Function

    Function SIE_DecryptText(ByVal strText As String) As String
        ScriviChiave()
        Return Decrypt(strText, crKey)
    End Function

    Function SIE_EncryptText(ByVal strText As String, ByVal strKey As String) As String
        mChiave = strKey
        mChiaveIV = ""
        ScriviChiave()
        Return Encrypt(strText, crKey)
    End Function

    Function SIE_DecryptText(ByVal strText As String, ByVal strKey As String) As String
        mChiave = strKey
        mChiaveIV = ""
        ScriviChiave()
        Return Decrypt(strText, crKey)
    End Function


    Function SIE_EncryptTextSK(ByVal strText As String) As String
        ' Overwrites mChiave, so a later DES call made while mChiaveIV is empty derives its key
        ' from this text. The AES key must encode to 16, 24 or 32 UTF-8 bytes.
        CryptoKey(5)
        Return AesOperation.EncryptString(mChiave, strText)
    End Function

    Function SIE_DecryptTextSK(ByVal strText As String) As String
        CryptoKey(5)
        Return AesOperation.DecryptString(mChiave, strText)
    End Function

    Private Function Encrypt(ByVal Testo As String, ByVal Key As String) As String
        Dim strEncrypted As String
        Dim bKey As Byte() = New Byte(-1) {}
        Dim bText As Byte()
        Dim DES As DESCryptoServiceProvider
        Dim cStream As CryptoStream
        Dim ms As MemoryStream
        Try
            bKey = Encoding.UTF8.GetBytes(Key.Substring(0, 8))
            DES = New DESCryptoServiceProvider
            bText = Encoding.UTF8.GetBytes(Testo)
            ms = New MemoryStream
            cStream = New CryptoStream(ms, DES.CreateEncryptor(bKey, Me.IV), CryptoStreamMode.Write)
            cStream.Write(bText, 0, bText.Length)
            cStream.FlushFinalBlock()
            strEncrypted = Convert.ToBase64String(ms.ToArray)
        Catch ex As Exception
            ' Rethrows unchanged, so callers see the original exception and stack trace.
            Throw
        End Try
        Return strEncrypted
    End Function

    Private Function Decrypt(ByVal Testo As String, ByVal Key As String) As String
        Dim strDecrypted As String
        Dim bKey As Byte() = New Byte(-1) {}
        Dim bText As Byte() = New Byte(Testo.Length) {}
        Dim DES As DESCryptoServiceProvider
        Dim cStream As CryptoStream
        Dim ms As MemoryStream
        Try
            bKey = Encoding.UTF8.GetBytes(Key.Substring(0, 8))
            DES = New DESCryptoServiceProvider
            bText = Convert.FromBase64String(Testo)
            ms = New MemoryStream
            cStream = New CryptoStream(ms, DES.CreateDecryptor(bKey, Me.IV), CryptoStreamMode.Write)
            cStream.Write(bText, 0, bText.Length)
            cStream.FlushFinalBlock()
            strDecrypted = Encoding.UTF8.GetString(ms.ToArray)
        Catch ex As Exception
            ' On any failure, such as bad Base64, a wrong key or bad padding, the exception
            ' message is returned in place of decrypted text.
            strDecrypted = ex.Message
        End Try
        Return strDecrypted
    End Function

End Class
