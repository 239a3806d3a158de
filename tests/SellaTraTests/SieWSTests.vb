' The licence client against the refusing licence-server stand-in, run in-process on a free port.
Public Class SieWSTests

    Private Shared Function PortaLibera() As Integer
        ' Port 0 lets the system choose a free loopback port; the listener is stopped at once, so
        ' the port is only likely to stay free until the server takes it.
        Dim L As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        L.Start()
        PortaLibera = CType(L.LocalEndpoint, System.Net.IPEndPoint).Port
        L.Stop()
    End Function

    <Theory>
    <InlineData("SIE_M_Aggiornamento", 13)>
    <InlineData("SIE_M_CaricaListini", 105)>
    <InlineData("SIE_M_GetCaricaTuttoStripe", 103)>
    <InlineData("SIE_M_GetCaricaDatiLicenzaStripe", 102)>
    <InlineData("SIE_M_AbilitazioneProvvisoriaStripe", 101)>
    <InlineData("SIE_M_ConvalidaOperazioni", 104)>
    <InlineData("SIE_M_EmailIDHW", 106)>
    <InlineData("SIE_P_KEY", 107)>
    <InlineData("SIE_P_SPrezzo", 108)>
    <InlineData("SIE_P_SVendita", 109)>
    Sub EveryCommandIsRefused(Comando As String, Numero As Integer)
        Using S As New LicenseServer.ServerLicenze(PortaLibera())
            ' The service address as the program's start learns it: first line of the served file, decrypted.
            Dim Riga = New Net.WebClient().DownloadString(S.Indirizzo & LicenseServer.ServerLicenze.PercorsoIndirizzo)
            Dim WS As New SellaTra.SieWS
            WS.SIE_WebServiceUrl = New ValvaDor.Crypto().SIE_DecryptText(Riga.Split(vbCrLf)(0), "")
            ' CallByName invokes the member named by Comando. Each command must return False and
            ' leave a 403 message carrying its own number.
            Assert.False(CBool(CallByName(WS, Comando, CallType.Method)))
            Assert.Equal("Errore 403: Comando " & Numero & " rifiutato: questo server delle licenze non concede licenze.",
                         WS.SIE_P_MessaggioErrore)
        End Using
    End Sub

    <Fact>
    Sub NoServerGivesConnectionError()
        Dim WS As New SellaTra.SieWS
        ' Nothing listens on a just-freed port, so the call fails to connect and reports error -1
        ' instead of a server answer.
        WS.SIE_WebServiceUrl = "http://127.0.0.1:" & PortaLibera() & "/api/licenze/processa"
        Assert.False(WS.SIE_M_CaricaListini())
        Assert.Equal("Errore -1: Errore rilevato durante la connessione al server delle licenze.", WS.SIE_P_MessaggioErrore)
    End Sub

    <Fact>
    Sub SerialNumberIsDiskSerialOrFallback()
        ' The serial must be exactly eight uppercase hex digits.
        Assert.Matches("^[0-9A-F]{8}$", New SellaTra.SerialNum().SerialNumber())
    End Sub
End Class
