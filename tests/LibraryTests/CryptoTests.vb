''' <summary>
''' Checks that the Crypto class's text encryption reverses, in three ways: with each of five key
''' sets chosen through Tipo, with a key passed on each call, and with the SK pair. It also checks
''' that a different key does not restore the text.
''' </summary>
Public Class CryptoTests
    Private Const Testo As String = "Richiesta n. 42: 12,50 EUR"

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    <InlineData(4)>
    <InlineData(5)>
    Public Sub SIE_EncryptText_KeySet_RoundTrip(tipo As Integer)
        ' Encryption and decryption use separate Crypto objects, so the round trip holds only if
        ' Tipo alone decides the key.
        Dim cifrato = New ValvaDor.Crypto With {.Tipo = tipo}.SIE_EncryptText(Testo)
        Assert.NotEqual(Testo, cifrato)
        Assert.Equal(Testo, New ValvaDor.Crypto With {.Tipo = tipo}.SIE_DecryptText(cifrato))
    End Sub

    <Fact>
    Public Sub SIE_EncryptText_ExplicitKey_RoundTrip_WrongKeyDoesNotDecrypt()
        Dim cifrato = New ValvaDor.Crypto().SIE_EncryptText(Testo, "Chiave01")
        Assert.Equal(Testo, New ValvaDor.Crypto().SIE_DecryptText(cifrato, "Chiave01"))
        ' A wrong key makes DES fail and Decrypt returns the exception's message.
        Dim errato = New ValvaDor.Crypto().SIE_DecryptText(cifrato, "Chiave02")
        Assert.NotEqual(Testo, errato)
        Assert.NotEmpty(errato)
    End Sub

    <Fact>
    Public Sub SIE_EncryptText_KeyGivenAfterAnotherKeyOrKeySet_IsUsed()
        ' The first call gives the object one key. The second call's key must replace it, whether
        ' the object began plain or with a key set.
        For Each C In {New ValvaDor.Crypto(), New ValvaDor.Crypto With {.Tipo = 1}}
            C.SIE_EncryptText(Testo, "Chiave01")
            Assert.Equal(Testo, New ValvaDor.Crypto().SIE_DecryptText(C.SIE_EncryptText(Testo, "Chiave02"), "Chiave02"))
        Next
    End Sub

    <Fact>
    Public Sub SIE_EncryptText_KeyOfMoreThanEightBytes_Throws()
        ' The key has eight characters, but the accented letter makes it longer than eight bytes,
        ' so an exception is expected.
        Assert.ThrowsAny(Of Exception)(Function() New ValvaDor.Crypto().SIE_EncryptText(Testo, "Città-01"))
    End Sub

    <Fact>
    Public Sub SIE_EncryptTextSK_RoundTrip()
        Dim cifrato = New ValvaDor.Crypto().SIE_EncryptTextSK(Testo)
        Assert.NotEqual(Testo, cifrato)
        Assert.Equal(Testo, New ValvaDor.Crypto().SIE_DecryptTextSK(cifrato))
    End Sub
End Class
