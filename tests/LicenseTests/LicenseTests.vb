' The licence jobs (issue 13) against the refusing licence-server stand-in, each in a fresh database and folder.
Public Class LicenseTests
    Implements IDisposable

    Private ReadOnly Cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "PeldaLixLic_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Server As LicenseServer.ServerLicenze

    Sub New()
        Dim Db As String = Nothing
        Dim Connessione As String = TestDatabase.Create(Db)
        IO.Directory.CreateDirectory(Cartella)
        IO.File.Move(Db, IO.Path.Combine(Cartella, "PeldaLix.db"))
        SolteVo.SolteVo.SIE_ConnectionString = Connessione.Replace(Db, IO.Path.Combine(Cartella, "PeldaLix.db"))
        SolteVo.SolteVo.SIE_AppPath = Cartella
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start()
        Dim Porta As Integer = CType(L.LocalEndpoint, Net.IPEndPoint).Port
        L.Stop()
        Server = New LicenseServer.ServerLicenze(Porta)
        PeldaLix.WebServiceUrl = Server.Indirizzo & LicenseServer.ServerLicenze.PercorsoServizio
        PeldaLix.License = New PeldaLix.LicenseInfo
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
        IO.Directory.Delete(Cartella, True)
    End Sub

    Private Shared Function Rifiuto(Comando As Integer) As String
        Return "Errore 403: Comando " & Comando & " rifiutato: questo server delle licenze non concede licenze."
    End Function

    ''' <summary>
    ''' Opens the licence window as a first user finds it, accepts the disclaimer and fills the e-mail and privacy.
    ''' </summary>
    Private Shared Function FinestraLicenza() As PeldaLix.LicenseForm
        Dim F As New PeldaLix.LicenseForm
        F.Show()
        F.buttonUnderstood.PerformClick()
        F.textEmail.Text = "cliente@example.com"
        F.checkPrivacyTreatment.Checked = True
        Return F
    End Function

    Private Shared Function Scalare(Sql As String) As Object
        PeldaLix.SIE_OpenConnection(False)
        Scalare = PeldaLix.Database.SIE_LeggiCampo(Sql, "")
        PeldaLix.SIE_CloseConnection()
    End Function

    <Fact>
    Sub TrialIsRefusedAndNothingRecorded()
        Dim F As PeldaLix.LicenseForm = Nothing
        Dim Testi = Dialogs.Answering(Sub()
                                          F = FinestraLicenza()
                                          F.buttonProceed.PerformClick()
                                      End Sub)
        Assert.Equal(Rifiuto(105), Testi.First())
        Assert.Equal(Rifiuto(106), Testi.Last())
        Assert.True(F.Visible)
        Dim Licenza As New PeldaLix.LicenseInfo
        Assert.True(Licenza.AcquistaLicenza)
        Assert.Equal(PeldaLix.DefaultDate, Licenza.DataAttivazione)
        Assert.Equal(0, Licenza.NumeroTransazioni)
        Assert.False(IO.File.Exists(IO.Path.Combine(Cartella, "SIEbW106U.000")))
    End Sub

    <Fact>
    Sub PurchaseStopsAtTheRefusal()
        Dim Testi = Dialogs.Answering(Sub()
                                          Dim F = FinestraLicenza()
                                          F.radioBuy.Checked = True
                                          For Each Campo In {F.textCompany, F.textAddress1, F.textPostalCode, F.textCity, F.textProvince,
                                                             F.textFiscalCode, F.textVat, F.textPec, F.textSdiCode}
                                              Campo.Text = "X1"
                                          Next
                                          F.comboCountry.Text = "IT"
                                          F.comboCut.Text = "100" ' no sizes to pick: the price list was refused
                                          F.buttonProceed.PerformClick()
                                      End Sub, DialogResult.Yes)
        Assert.Equal({Rifiuto(107), Rifiuto(102)}, Testi.Skip(Testi.Count - 2))
        Assert.Equal(0L, CLng(Scalare("SELECT COUNT(*) FROM SHOPPING")))
        Dim Licenza As New PeldaLix.LicenseInfo
        Assert.True(Licenza.AcquistaLicenza)
        Assert.Equal(PeldaLix.DefaultDate, Licenza.DataAcquisto)
        Assert.False(IO.File.Exists(IO.Path.Combine(Cartella, "SIEbW106O.000")))
    End Sub

    <Fact>
    Sub AcceptanceStepsAndTimesSavedToShopping()
        Dim F As New PeldaLix.LicenseForm2 With {.Taglio = 1, .Prezzo = 120.5, .MultiAzienda = True}
        Dim Prima = Now.AddSeconds(-1)
        F.Show()
        F.Step1Button.Enabled = True ' as the link to the licence text does
        F.Step1Button.PerformClick()
        F.Check1CheckBox.Checked = True
        F.Step2Button.PerformClick()
        F.Step4Button.PerformClick()
        F.Check2CheckBox.Checked = True
        F.Step3Button.PerformClick()
        F.ConfirmButton.PerformClick()
        Assert.Equal(CLng(Scalare("SELECT MAX(ID) FROM SHOPPING")), F.ID)
        PeldaLix.SIE_OpenConnection(False)
        Dim R As DataRow = PeldaLix.Database.SIE_LeggiTab("SELECT * FROM SHOPPING", "").Rows(0)
        PeldaLix.SIE_CloseConnection()
        For Each Passo In {"DateLicenseView", "DateLicenseApproval", "DateUnfairClausesView", "DateUnfairClausesApproval"}
            Assert.InRange(CDate(R(Passo)), Prima, Now)
        Next
        Assert.Equal(1, CInt(R("Taglio")))
        Assert.Equal(120.5, CDbl(R("Total")))
        Assert.True(CBool(R("Multikey")))
        Assert.False(CBool(R("Processed")))
    End Sub
End Class
