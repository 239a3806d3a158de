' The program's start and its configuration, each in a fresh database and folder, against the refusing
' licence-server stand-in (the settings' address file pointed at it).
Public Class StartTests
    Implements IDisposable

    Private ReadOnly Cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "PeldaLixStart_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Prima As String = Environment.CurrentDirectory
    Private ReadOnly Server As LicenseServer.ServerLicenze
    Private Shared ReadOnly Aperte As New List(Of Form)

    Sub New()
        Dim Db As String = Nothing
        TestDatabase.Create(Db)
        IO.Directory.CreateDirectory(Cartella)
        IO.File.Move(Db, IO.Path.Combine(Cartella, "PeldaLix.db"))
        Environment.CurrentDirectory = Cartella
        SolteVo.SolteVo.SIE_ConnectionString = "Data Source=PeldaLix.db;Version=3;"
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start()
        Dim Porta As Integer = CType(L.LocalEndpoint, Net.IPEndPoint).Port
        L.Stop()
        Server = New LicenseServer.ServerLicenze(Porta)
        PeldaLix.My.MySettings.Default("WebServiceAddressFile") = Server.Indirizzo & LicenseServer.ServerLicenze.PercorsoIndirizzo
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aperte.ForEach(Sub(F) F.Dispose()) ' not left to finalizers, which Mono runs when its drawing is gone
        Server.Dispose()
        Environment.CurrentDirectory = Prima
        IO.Directory.Delete(Cartella, True)
    End Sub

    Private Shared Function Campo(Sql As String) As Object
        PeldaLix.SIE_OpenConnection(False)
        Campo = PeldaLix.Database.SIE_LeggiCampo(Sql, "")
        PeldaLix.SIE_CloseConnection()
    End Function

    ''' <summary>
    ''' A configured database: password "nuovapass", Italian, EUR, descriptions stored by currency and amount, and the company Ditta Rossi with its key, stored
    ''' encrypted as the configurator stores them; the database of an older release (01.00.05).
    ''' </summary>
    Private Shared Sub Configurata()
        Using C As New Mono.Data.Sqlite.SqliteConnection("Data Source=PeldaLix.db")
            C.Open()
            Using K = C.CreateCommand()
                K.CommandText = "INSERT INTO CONFIGURATION (Customer2Description, Email2Description, CustomersSave, Password, SelectedLanguage, PrevalentCurrency, MemoDescrizioni) VALUES (1, 1, 1, @P, 'it', 'EUR', 2); " &
                                "INSERT INTO SKEYS (Description, STRIPECODE) VALUES ('Ditta Rossi', @K); UPDATE RELEASE_PRG SET Rel = '01.00.05'"
                K.Parameters.AddWithValue("@P", PeldaLix.definizioneCryptazione("nuovapass", ""))
                K.Parameters.AddWithValue("@K", PeldaLix.definizionedoppiaCryptazione(PeldaLix.definizioneCryptazione("sk_test_rossi", "")))
                K.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does; the dialogs of the start are answered OK, Handle fills the rest.
    ''' </summary>
    Private Shared Function Avvio(ByRef Main As PeldaLix.PaymentRequestForm, Optional Handle As Action(Of Form) = Nothing) As List(Of String)
        Dim M As PeldaLix.PaymentRequestForm = Nothing
        Avvio = Dialogs.Answering(Sub()
                                      M = New PeldaLix.PaymentRequestForm
                                      M.Show()
                                  End Sub, DialogResult.OK, Sub(F)
                                                                Aperte.Add(F)
                                                                If Handle IsNot Nothing Then Handle(F)
                                                            End Sub)
        Main = M
    End Function

    ''' <summary>
    ''' The first run's answers of a new user: Italian, a new password, then a company with its Stripe key.
    ''' </summary>
    Private Shared Sub PrimoAvvio(F As Form)
        If TypeOf F Is PeldaLix.LanguageSelectForm Then
            With CType(F, PeldaLix.LanguageSelectForm)
                .rbLSITA.Checked = True
                .btnLSExit.PerformClick()
            End With
        ElseIf TypeOf F Is PeldaLix.PasswordChangeForm Then
            With CType(F, PeldaLix.PasswordChangeForm)
                .txtNuovaPWD.Text = "nuovapass"
                .txtRipetiNuovaPWD.Text = "nuovapass"
                .btnConferma.PerformClick()
            End With
        ElseIf TypeOf F Is PeldaLix.NewRowForm Then
            With CType(F, PeldaLix.NewRowForm)
                .txGRText1.Text = "Ditta Rossi"
                .txGRText2.Text = "sk_test_rossi"
                .cbGRCombo0.CausesValidation = False ' hidden for a company; Mono's closing focus passes through it
                .btnGRConfirm.PerformClick()
            End With
        End If
    End Sub

    <Fact>
    Sub FirstStart_ConfiguratorSavesPasswordAndKeyEncrypted()
        Dim Main As PeldaLix.PaymentRequestForm = Nothing
        Dim Testi = Avvio(Main, AddressOf PrimoAvvio)
        Try
            ' Splash, internet check, the update check refused by the stand-in, the licence window, then the configurator.
            Assert.Equal({"Informazioni su PeldaLix", "Collegamento al server"}, Testi.Take(2))
            Assert.Contains("Errore 403: Comando 13 rifiutato: questo server delle licenze non concede licenze.", Testi)
            Assert.Equal({"Benvenuto: al primo avvio scegli la lingua e una nuova password", "Configuratore", "Benvenuto: al primo avvio scegli la lingua e una nuova password", "Imposta una nuova password", "Nuova riga"},
                         Testi.SkipWhile(Function(T) Not T.StartsWith("Benvenuto")).Take(5))
            ' The language picked in the welcome window, and EUR that goes with Italian.
            Assert.Equal("it|EUR", Campo("SELECT SelectedLanguage || '|' || PrevalentCurrency FROM CONFIGURATION"))

            Dim Password As String = Campo("SELECT Password FROM CONFIGURATION")
            Dim Chiave As String = Campo("SELECT STRIPECODE FROM SKEYS WHERE Description = 'Ditta Rossi'")
            Assert.NotEqual("nuovapass", Password)
            Assert.Equal("nuovapass", PeldaLix.SIE_DeCrypter(Password, ""))
            Assert.DoesNotContain("sk_test_rossi", Chiave)
            Assert.Equal("sk_test_rossi", PeldaLix.SIE_DeCrypter(PeldaLix.definizionedoppiaDescryptazione(Chiave), ""))

            ' The main window, translated, with the one key picked; the licence stays ungranted.
            Assert.Equal("Opzioni", Main.OptionsMenuItem.Text)
            Assert.StartsWith("PeldaLix - Transazioni residue: 0", Main.Text)
            Assert.Equal("Ditta Rossi", Main.StripeKeyComboBox.Text)
            Assert.True(New PeldaLix.LicenseInfo().AcquistaLicenza)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Sub NextStart_UpgradesAndReadsTheConfiguration_OptionChangedSticks()
        Configurata()
        Dim Main As PeldaLix.PaymentRequestForm = Nothing
        Dim Testi = Avvio(Main)
        Try
            Assert.DoesNotContain("Configuratore", Testi)
            Assert.DoesNotContain("Benvenuto: al primo avvio scegli la lingua e una nuova password", Testi)
            Assert.Equal("01.00.05,01.00.06,01.00.07", Campo("SELECT GROUP_CONCAT(Rel) FROM (SELECT Rel FROM RELEASE_PRG ORDER BY Rel)"))
            Assert.EndsWith("Versione 01.00.07", Main.Text)
            Assert.Equal("Ditta Rossi", Main.StripeKeyComboBox.Text)
            Assert.Equal("sk_test_rossi", PeldaLix.StripeKey)
            Assert.Equal("EUR", Main.CurrencyComboBox.Text)
            Assert.False(Main.PostalCodeTextBox.Enabled)

            ' Options > Configuration: the Radar option on, then exit, which saves (the other options as they were).
            Dialogs.Answering(Sub() Main.ConfigurationMenuItem.PerformClick(), DialogResult.OK,
                              Sub(F)
                                  Aperte.Add(F)
                                  With CType(F, PeldaLix.ConfiguratorForm)
                                      .txCFPassw.Text = "nuovapass"
                                      .ckRadarSecurity.Checked = True
                                      .btnCFExit.PerformClick()
                                  End With
                              End Sub)
            Assert.True(CBool(Campo("SELECT RadarSecurity FROM CONFIGURATION")))
            Assert.Equal(2L, Campo("SELECT MemoDescrizioni FROM CONFIGURATION"))
        Finally
            Main.Close()
        End Try

        ' Read back on the next start: Radar needs the postal code.
        Avvio(Main)
        Assert.True(Main.PostalCodeTextBox.Enabled)
        Main.Close()
    End Sub

    <Fact>
    Sub FirstStart_CancelledCompanyIsAskedForAgain()
        Dim Main As PeldaLix.PaymentRequestForm = Nothing
        Dim Testi = Avvio(Main, Sub(F)
                                    If TypeOf F Is PeldaLix.NewRowForm Then
                                        CType(F, PeldaLix.NewRowForm).cbGRCombo0.CausesValidation = False
                                        F.DialogResult = DialogResult.Abort
                                        F.Close()
                                    Else
                                        PrimoAvvio(F)
                                    End If
                                End Sub)
        Main.Close()
        Assert.Equal({"Nuova riga", "Inserisci almeno un'azienda con la sua chiave Stripe", "Nuova riga"},
                     Testi.SkipWhile(Function(T) T <> "Nuova riga").Take(3))
        Assert.Equal(0L, Campo("SELECT COUNT(*) FROM SKEYS"))
    End Sub

    ''' <summary>
    ''' The configurator checks a key with the payment service only when it is not empty, so an empty key is stored;
    ''' the main window refuses to use it.
    ''' </summary>
    <Fact>
    Sub EmptyKey_StoredByTheConfigurator_RefusedWhenUsed()
        Configurata()
        PeldaLix.License = New PeldaLix.LicenseInfo
        PeldaLix.Translation = New SIE_Translator.Traslation(PeldaLix.ImageResources.ResourceManager.GetObject("Italiano"))
        Dim Cfg As New PeldaLix.ConfiguratorForm
        Dim Testi = Dialogs.Answering(Sub()
                                          Cfg.Show()
                                          Cfg.txCFPassw.Text = "nuovapass"
                                          Cfg.btnCFModify.PerformClick()
                                          Cfg.Close()
                                      End Sub, DialogResult.OK,
                                      Sub(F)
                                          Aperte.Add(F)
                                          With CType(F, PeldaLix.NewRowForm)
                                              .txGRText2.Text = ""
                                              .cbGRCombo0.CausesValidation = False
                                              .btnGRConfirm.PerformClick()
                                          End With
                                      End Sub)
        Assert.Equal({"Nuova riga"}, Testi)
        Assert.Equal("", PeldaLix.SIE_DeCrypter(PeldaLix.definizionedoppiaDescryptazione(Campo("SELECT STRIPECODE FROM SKEYS")), ""))

        Dim Main As PeldaLix.PaymentRequestForm = Nothing
        Avvio(Main)
        Testi = Dialogs.Answering(Sub() Main.CancelButton.PerformClick())
        Main.Close()
        Assert.Equal({"Nessuna chiave Stripe impostata: inseriscila nella configurazione"}, Testi.Take(1))
    End Sub
End Class
