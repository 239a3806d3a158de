' The licence jobs against the refusing licence-server stand-in, each in a fresh database and folder.
Public Class LicenseTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder, which holds the database and is set as the program's folder.
    ''' Dispose deletes it.
    ''' </summary>
    Private ReadOnly Cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "PeldaLixLic_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Server As LicenseServer.ServerLicenze
    Private ReadOnly Connessione As String

    Sub New()
        Dim Db As String = Nothing
        Connessione = TestDatabase.Create(Db)
        IO.Directory.CreateDirectory(Cartella)
        ' The database is moved under the program's own file name, and the connection string is
        ' rewritten by replacing the old path, so the program's folder and its database are the
        ' same place.
        IO.File.Move(Db, IO.Path.Combine(Cartella, "PeldaLix.db"))
        Connessione = Connessione.Replace(Db, IO.Path.Combine(Cartella, "PeldaLix.db"))
        SolteVo.SolteVo.SIE_ConnectionString = Connessione
        SolteVo.SolteVo.SIE_AppPath = Cartella
        ' Binding to port 0 lets the system choose a free port. The listener is stopped at once
        ' and that port is handed to the licence server.
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start()
        Dim Porta As Integer = CType(L.LocalEndpoint, Net.IPEndPoint).Port
        L.Stop()
        Server = New LicenseServer.ServerLicenze(Porta)
        ' The program's web service address points at the local server. A new LicenseInfo replaces
        ' any licence a previous test left in the shared state.
        PeldaLix.WebServiceUrl = Server.Indirizzo & LicenseServer.ServerLicenze.PercorsoServizio
        PeldaLix.License = New PeldaLix.LicenseInfo
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
        IO.Directory.Delete(Cartella, True)
    End Sub

    ''' <summary>
    ''' Builds the exact refusal text the server sends for a command number. The tests compare
    ''' dialog texts against it.
    ''' </summary>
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

    ''' <summary>
    ''' Opens a connection only for this read and closes it afterwards. The function's own name
    ''' carries the value across the close.
    ''' </summary>
    Private Shared Function Scalare(Sql As String) As Object
        PeldaLix.SIE_OpenConnection(False)
        Scalare = PeldaLix.Database.SIE_LeggiCampo(Sql, "")
        PeldaLix.SIE_CloseConnection()
    End Function

    ''' <summary>
    ''' The program's start in the test folder, configured as the first run leaves it (a password, a company and its key).
    ''' Returns the texts of the dialogs it showed; Handle sees each window that is not a message box.
    ''' </summary>
    Private Function Avvio(Optional ByRef Main As PeldaLix.PaymentRequestForm = Nothing, Optional Handle As Action(Of Form) = Nothing) As List(Of String)
        ' The configuration and the company key are inserted only while SKEYS is empty, so a
        ' second start in the same test reuses the first start's rows instead of adding copies.
        If CLng(Scalare("SELECT COUNT(*) FROM SKEYS")) = 0 Then
            PeldaLix.SIE_OpenConnection(False)
            ' The password is stored encrypted once and the company key encrypted twice, the same
            ' forms the payment tests insert.
            PeldaLix.Database.SIE_EseguiQuery("INSERT INTO CONFIGURATION (Customer2Description, Email2Description, CustomersSave, Password, SelectedLanguage, PrevalentCurrency, MemoDescrizioni, SelezioneRapidaDescrizioni) VALUES (1, 0, 1, '" & PeldaLix.definizioneCryptazione("12345678", "") & "', 'it', 'EUR', 1, 0)", "", Nothing, False)
            PeldaLix.Database.SIE_EseguiQuery("INSERT INTO SKEYS (Description, STRIPECODE) VALUES ('Rossi Srl', '" & PeldaLix.definizionedoppiaCryptazione(PeldaLix.definizioneCryptazione("sk_test_rossi", "")) & "')", "", Nothing, False)
            PeldaLix.SIE_CloseConnection()
        End If
        ' The address-file setting points at the local server, so the start's server request
        ' reaches it and is refused.
        PeldaLix.My.MySettings.Default("WebServiceAddressFile") = Server.Indirizzo & LicenseServer.ServerLicenze.PercorsoIndirizzo
        Dim Prima As String = Environment.CurrentDirectory
        ' The start runs with the test folder as the current directory. The Finally block puts
        ' back the previous directory and the connection string even if the start throws.
        Environment.CurrentDirectory = Cartella
        Dim F As New PeldaLix.PaymentRequestForm
        Main = F
        Try
            ' Showing the main window runs the start. Each message box is answered with OK, and
            ' its text is collected.
            Return Dialogs.Answering(Sub() F.Show(), DialogResult.OK, Handle)
        Finally
            Environment.CurrentDirectory = Prima
            SolteVo.SolteVo.SIE_ConnectionString = Connessione
        End Try
    End Function

    ''' <summary>
    ''' The state a trial granted earlier leaves: its start date and the transactions left.
    ''' </summary>
    Private Shared Sub Prova(Transazioni As Integer)
        ' The trial begins today with the given transactions and is saved, so a LicenseInfo made
        ' later reads it back.
        PeldaLix.License.DataAttivazione = Today
        PeldaLix.License.NumeroTransazioni = Transazioni
        PeldaLix.License.Salva()
    End Sub

    ''' <summary>
    ''' The counter file where the start looks for it (once a start has set the program's folder).
    ''' </summary>
    Private Shared Function FileContatore() As String
        ' The folder is created first, so the path can be used before anything has been written
        ' there.
        IO.Directory.CreateDirectory(SolteVo.SolteVo.SIE_AppPath)
        ' The counter file name is appended directly to the program's folder, and backslashes are
        ' turned into slashes so the result works as a path on Mono.
        Return (SolteVo.SolteVo.SIE_AppPath & PeldaLix.GotoSwapLoop.CounterFileName).Replace("\", "/")
    End Function

    <Fact>
    Sub LicenseWindowFromTheMenuForTheAdministratorOnly()
        ' The translation is loaded here because the expected message is read through it and no
        ' start runs in this test.
        PeldaLix.Translation = New SIE_Translator.Traslation(CStr(PeldaLix.ImageResources.ResourceManager.GetObject(PeldaLix._NomeFileLingua)))
        Dim Main As New PeldaLix.PaymentRequestForm
        SolteVo.SolteVo.SIE_IsAdmin = False
        ' A non-administrator sees exactly one message, the not-admin text. An administrator
        ' reaches the licence window, whose server call is refused with command 105.
        Assert.Equal({PeldaLix.Translation.SIE_Lettura(PeldaLix.GotoSwapLoop.NotAdminKey)}, Dialogs.Answering(Sub() Main.LicenseMenuItem.PerformClick()))
        SolteVo.SolteVo.SIE_IsAdmin = True
        Assert.Contains(Rifiuto(105), Dialogs.Answering(Sub() Main.LicenseMenuItem.PerformClick()))
    End Sub

    <Fact>
    Sub TrialIsRefusedAndNothingRecorded()
        Dim F As PeldaLix.LicenseForm = Nothing
        Dim Testi = Dialogs.Answering(Sub()
                                          F = FinestraLicenza()
                                          F.buttonProceed.PerformClick()
                                      End Sub)
        ' The first dialog is the refusal of command 105 and the last is that of 106. The licence
        ' window stays visible afterwards.
        Assert.Equal(Rifiuto(105), Testi.First())
        Assert.Equal(Rifiuto(106), Testi.Last())
        Assert.True(F.Visible)
        ' A LicenseInfo made afresh reads the stored state. The checks confirm that purchase is
        ' still offered, the activation date is the default and there are no transactions, so
        ' nothing was saved.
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
                                          ' Purchase mode is chosen and every company field gets
                                          ' the same short text. Proceed's question is answered
                                          ' Yes.
                                          F.radioBuy.Checked = True
                                          For Each Campo In {F.textCompany, F.textAddress1, F.textPostalCode, F.textCity, F.textProvince,
                                                             F.textFiscalCode, F.textVat, F.textPec, F.textSdiCode}
                                              Campo.Text = "X1"
                                          Next
                                          F.comboCountry.Text = "IT"
                                          F.comboCut.Text = "100" ' no sizes to pick: the price list was refused
                                          F.buttonProceed.PerformClick()
                                      End Sub, DialogResult.Yes)
        ' Only the last two dialogs are checked, in order: the refusal of command 107, then that
        ' of 102.
        Assert.Equal({Rifiuto(107), Rifiuto(102)}, Testi.Skip(Testi.Count - 2))
        ' No purchase row may be written, and the licence file named below must not exist.
        Assert.Equal(0L, CLng(Scalare("SELECT COUNT(*) FROM SHOPPING")))
        Dim Licenza As New PeldaLix.LicenseInfo
        Assert.True(Licenza.AcquistaLicenza)
        Assert.Equal(PeldaLix.DefaultDate, Licenza.DataAcquisto)
        Assert.False(IO.File.Exists(IO.Path.Combine(Cartella, "SIEbW106O.000")))
    End Sub

    <Fact>
    Sub AcceptanceStepsAndTimesSavedToShopping()
        ' The form receives Taglio, Prezzo and MultiAzienda directly. These values are expected
        ' back in the saved row.
        Dim F As New PeldaLix.LicenseForm2 With {.Taglio = 1, .Prezzo = 120.5, .MultiAzienda = True}
        ' The lower bound starts one second early, so the range still holds if stored times lose
        ' their fractions of a second.
        Dim Prima = Now.AddSeconds(-1)
        F.Show()
        F.Step1Button.Enabled = True ' as the link to the licence text does
        ' The steps are clicked as Step1, Step2, Step4, Step3, each check box set before the step
        ' that follows it. All four step times are then expected in the row.
        F.Step1Button.PerformClick()
        F.Check1CheckBox.Checked = True
        F.Step2Button.PerformClick()
        F.Step4Button.PerformClick()
        F.Check2CheckBox.Checked = True
        F.Step3Button.PerformClick()
        F.ConfirmButton.PerformClick()
        ' The form's ID must be the newest SHOPPING row. Row 0 is read because the fresh database
        ' holds only this one.
        Assert.Equal(CLng(Scalare("SELECT MAX(ID) FROM SHOPPING")), F.ID)
        PeldaLix.SIE_OpenConnection(False)
        Dim R As DataRow = PeldaLix.Database.SIE_LeggiTab("SELECT * FROM SHOPPING", "").Rows(0)
        PeldaLix.SIE_CloseConnection()
        ' Each step time must fall between the start of the test and the moment of the check.
        For Each Passo In {"DateLicenseView", "DateLicenseApproval", "DateUnfairClausesView", "DateUnfairClausesApproval"}
            Assert.InRange(CDate(R(Passo)), Prima, Now)
        Next
        Assert.Equal(1, CInt(R("Taglio")))
        Assert.Equal(120.5, CDbl(R("Total")))
        Assert.True(CBool(R("Multikey")))
        Assert.False(CBool(R("Processed")))
    End Sub

    <Fact>
    Sub UpdateCheckRefusedAtStartAndTheStartGoesOn()
        Dim Main As PeldaLix.PaymentRequestForm = Nothing
        ' The refused server request appears among the start's dialogs, yet the main window is
        ' still shown with 0 transactions in its title.
        Dim Testi = Avvio(Main)
        Assert.Contains(Rifiuto(13), Testi)
        Assert.True(Main.Visible)
        Assert.Contains(PeldaLix.Translation.SIE_Lettura(PeldaLix.GotoSwapLoop.TitleTransactionsKey) & " 0", Main.Text)
        Main.Close()
    End Sub

    <Fact>
    Sub BuyLicenseOfferedAtStartAndBySendWithNoTransactions()
        Dim Motivi As New List(Of String)
        ' Records the title of each BuyLicenseForm that opens, so the test can count the offers
        ' and see which text each shows.
        Dim Offerta As Action(Of Form) = Sub(F)
                                             If TypeOf F Is PeldaLix.BuyLicenseForm Then Motivi.Add(CType(F, PeldaLix.BuyLicenseForm).lBLTit.Text)
                                         End Sub
        Dim Main As PeldaLix.PaymentRequestForm = Nothing
        Dim Testi = Avvio(Main, Offerta)
        ' The text of translation entry 176 must appear among the start's dialogs, and it must be
        ' the first dialog when sending.
        Dim Acquisto As String = PeldaLix.Translation.SIE_Lettura(176)
        Assert.Contains(Acquisto, Testi)
        ' OK on the offer opens the licence window, which asks the server for the price list.
        Testi = Dialogs.Answering(Sub() Main.EmailLinkButton.PerformClick(), DialogResult.OK, Offerta)
        Assert.Equal(Acquisto, Testi.First())
        Assert.Contains(Rifiuto(105), Testi)
        ' Two offers were seen, one at start and one on sending, and both show entry M_000403 as
        ' their title.
        Assert.Equal({PeldaLix.Translation.SIE_Lettura("M_000403"), PeldaLix.Translation.SIE_Lettura("M_000403")}, Motivi)
        Main.Close()
    End Sub

    <Fact>
    Sub CounterFileAlteredTheLicenseTakesItsCount()
        ' The first start runs while nothing is recorded. After it, FileContatore can locate the
        ' counter file in the program's folder.
        Avvio() ' nothing recorded yet: the counter file is not looked at
        Dim Contatore As String = FileContatore()
        Prova(3)
        ' A trial of three is saved, then the counter file is overwritten with an encrypted 1. The
        ' next start must take that 1 as the licence's count.
        IO.File.WriteAllText(Contatore, PeldaLix.definizioneCryptazione("1", ""))
        Try
            Avvio()
            Assert.Equal(1, New PeldaLix.LicenseInfo().NumeroTransazioni)
        Finally
            IO.File.Delete(Contatore)
        End Try
    End Sub

    ''' <summary>
    ''' The start ends the program (End) when the counter file is missing, so that start runs in a process of its
    ''' own: this same test, run by the runner with LICENSETESTS_CHILD set.
    ''' </summary>
    <Fact>
    Sub CounterFileMissingEndsTheProgram()
        ' In the child process the test only saves a trial of three and starts. Reaching Return
        ' would let the runner finish the test normally.
        If Environment.GetEnvironmentVariable("LICENSETESTS_CHILD") IsNot Nothing Then
            Prova(3)
            Avvio()
            Return
        End If
        ' In the parent, one start runs, the counter file is deleted, and the same test is then
        ' run again in a new Mono process with the variable set.
        Avvio()
        IO.File.Delete(FileContatore())
        ' The child is the same runner executable, given this assembly, no shadow copying and only
        ' this method. Its standard output is captured for the checks below.
        Dim Info As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" -noshadow -method {2}", Environment.GetCommandLineArgs()(0),
            GetType(LicenseTests).Assembly.Location, "LicenseTests.LicenseTests.CounterFileMissingEndsTheProgram")) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Info.EnvironmentVariables("LICENSETESTS_CHILD") = "1"
        Using P As Process = Process.Start(Info)
            Dim Uscita As String = P.StandardOutput.ReadToEnd()
            P.WaitForExit()
            ' The process must exit with code 0, and the runner must have begun the test.
            Assert.Equal(0, P.ExitCode)
            Assert.Contains("Starting:", Uscita)
            Assert.DoesNotContain("Finished:", Uscita) ' ended inside the start, before the runner's summary
        End Using
    End Sub
End Class
