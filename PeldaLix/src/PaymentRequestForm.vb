Imports StripePay
Imports SieDb
Imports SieFormLib
Imports SIE_Translator
Imports SolteVo

Public Class PaymentRequestForm

    ''' <summary>
    ''' Copied into SolteVo.SIE_NomeFileLingua at load, where it serves as the resource key for the
    ''' translation table; the colour configurator later reads it back from SolteVo.
    ''' </summary>
    Friend _NomeFileLingua As String = GotoSwapLoop.LanguageFileName
    Private DescrizioneTransazione As String
    Private PayNowLink As String
    ''' <summary>
    ''' Set only by CheckPayed_Click from the verification result, and read only there to choose the
    ''' paid or not-paid message.
    ''' </summary>
    Private bPaid As Boolean
    ''' <summary>
    ''' EmailLink_Click declares its own local StripePay with the same name, so inside that method
    ''' this field is hidden and the local instance carries the request.
    ''' </summary>
    Private stripe As New StripePay.StripePay

    ''' <summary>
    ''' Loaded from the CustomersSave column in ChargeFromCfg. It gates CustomerSave,
    ''' CustomerIDSave, the two search buttons' Enabled state and the search click handler.
    ''' </summary>
    Dim CustomersSave As Boolean
    ''' <summary>
    ''' Customer id either picked in the search window or returned by StripePay after a link.
    ''' PaymentsParameters sends it back only when the VAT id already exists in the database, and it
    ''' is cleared after each link, by ClearFields and before each new search.
    ''' </summary>
    Dim CustomerID As String


    ''' <summary>
    ''' Holds the search window only while btnEmailSearcher_Click runs; it is set to Nothing once
    ''' the handler finishes.
    ''' </summary>
    Private CS As CustomerSearchForm
    ''' <summary>
    ''' Id of the last link generated in this session; CheckPayed_Click verifies this one. It stays
    ''' Nothing until a link is created, and ClearFields does not reset it, so a check after
    ''' clearing still refers to the last link.
    ''' </summary>
    Private PaymentID As String
    ''' <summary>
    ''' Set to False in frmMain_Activated.
    ''' </summary>
    Private InitialCharge As Boolean = True

    ''' <summary>
    ''' The labels 1: to 6: are line numbers for Erl(), so the Catch can report which stage failed.
    ''' Order matters here. Definitions must set the connection string and License before any
    ''' database read. chkConvertDB must bring the schema to the current release before the
    ''' configuration row is used. chkGoToLicense runs before the configurator may be opened. Any
    ''' exception skips every later step and only shows a message, and the form still opens.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
1:
            'Acquisizione project path
            Dim ABasePath As String = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData

            ' Each pass cuts the path at its last separator, so two passes drop the last two
            ' folders: "C:\A\B\C" becomes "C:\A\B" and then "C:\A". InStrRev is 1-based, which is
            ' why Substring keeps PosPath - 1 characters. A path with fewer than two separators
            ' gives PosPath 0, and Substring(0, -1) throws into the Catch.
            Dim PosPath As Integer
            For x As Integer = 1 To 2
                PosPath = InStrRev(ABasePath, GotoSwapLoop.PathSeparator)
                ABasePath = ABasePath.Substring(0, PosPath - 1)
            Next

            ' Appends the application folder to the trimmed base path.
            SolteVo.SolteVo.SIE_AppPath = ABasePath + GotoSwapLoop.AppFolderName
            ' Collapses a doubled separator where the two parts meet; only one Replace pass is
            ' made.
            SolteVo.SolteVo.SIE_AppPath = SolteVo.SolteVo.SIE_AppPath.Replace(GotoSwapLoop.DoublePathSeparator, GotoSwapLoop.PathSeparator)

2:
            ' directory object
            Dim addDir As String = SolteVo.SolteVo.SIE_AppPath
            ' NT account name
            Dim accountName As String = ""
            Dim userName As String = accountName
            ' Suddividi indirizzo
            userName = Strings.Right(userName, Len(userName) - InStr(1, userName, "", CompareMethod.Text))

3:
            ' get a DirectorySecurity object that represents the current security settings
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then ' Windows access rules: other platforms refuse them
            ' Runs only on Windows NT platforms, where ACLs exist. It adds a Modify rule for
            ' accountName to the application folder, inherited by subfolders (ContainerInherit)
            ' and files (ObjectInherit), and PropagationFlags.None makes it apply to the folder
            ' itself too.
            Dim dirInfo As New System.IO.DirectoryInfo(addDir)
            ' The empty object is replaced at once by GetAccessControl, so the rule is added to
            ' the folder's existing ACL instead of a blank one that would wipe the current entries
            ' on SetAccessControl.
            Dim dirSecurity As New System.Security.AccessControl.DirectorySecurity
            dirSecurity = dirInfo.GetAccessControl()
            ' add the FileSystemAccessRule to the security settings
            dirSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(accountName, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.InheritanceFlags.ContainerInherit Or System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            ' set the new access settings
            dirInfo.SetAccessControl(dirSecurity)
            End If

4:
            ' Stored in shared state before Traslation is built, because the resource lookup below
            ' uses this shared value as its key.
            SolteVo.SolteVo.SIE_NomeFileLingua = _NomeFileLingua

            ' Attiva Ottimizzazione per le lingue
            Translation = New Traslation(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua))
            ' Traduco il form
            Translation.SIE_TraslationForm(Me)

            'Traduzione Menu
            Me.OptionsMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuOptionsKey)
            Me.ConfigurationMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuConfigurationKey)
            Me.LicenseMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuLicenseKey)
            Me.StatisticsMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuStatisticsKey)
            Me.ReportMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuReportKey)
            Me.OpenTransactionsReportMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuTransactionsReportKey)
            Me.HtmlTransactionsReportMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuHtmlReportKey)
            Me.ReconciliationMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuReconciliationKey)
            Me.DocumentationMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuDocumentationKey)
            Me.ColoursMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuColoursKey)
            Me.UsersMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuUsersKey)
            Me.PasswordMenuItem.Text = Translation.SIE_Lettura(GotoSwapLoop.MenuPasswordKey)

5:
            ' Must come first: it loads WebServiceUrl, sets the connection string used by every
            ' SIE_OpenConnection and creates the License object read by all later steps.
            Definitions()

            SIE_OpenConnection(False)
            ' The configuration table is read here, before chkConvertDB runs. Its row count is
            ' tested only after the splash and license steps: zero rows is treated as a first run.
            Dim dt As DataTable = Database.SIE_LeggiTab(GotoSwapLoop.ahe, "")
            SIE_CloseConnection()
            ' ChargeFromCfg refills this when a configuration row exists. Without one it stays
            ' empty, and PaymentsParameters then picks English.
            LicenseCode = ""

6:
            ' Sets SolteVo.SIE_Release, which DefWindowsTitle shows in the title.
            chkConvertDB()

            ' Both dialogs are modal, so start-up waits until each is closed.
            Dim _Splash As New PeldaLix.StartupForm
            _Splash.ShowDialog()
            Dim _WebServer As New StartupForm2
            _WebServer.ShowDialog()

            chkNewRelease()

            'Campo accettante esclusivamente numeri
            SIE_Only_Type(AmountTextBox, AppGlobals.ValidationType.Only_Numbers)

            'Campo accettante esclusivamente email
            SIE_Only_Type(EmailTextBox, AppGlobals.ValidationType.Only_Email)
            ' Reformats whatever the amount box holds once the numeric filter is attached.
            AmountTextBox.Text = eStr2Amount(AmountTextBox.Text)

            ' May replace the License instance, so every later read in this method sees the
            ' reloaded object.
            chkGoToLicense()

            ' No configuration row: the language is chosen first and then the configurator opens.
            ' Otherwise the stored settings are applied, and License.GoToConfig still forces the
            ' configurator followed by the Stripe key warning.
            If dt.Rows.Count = 0 Then
                Dim _Language As New LanguageSelectForm
                _Language.ShowDialog()
                CfgStart()
            Else
                ChargeFromCfg()

                If License.GoToConfig Then
                    CfgStart()
                    MexChkStripeKey()
                End If

            End If

            ' PrevalentCurrency comes from ChargeFromCfg. If no row was loaded it keeps whatever
            ' value it held before.
            SIE_DefCbo_Languages(LanguageComboBox)
            CurrencyComboBox.DataSource = SIE_Currency()
            CurrencyComboBox.Text = PrevalentCurrency

            ' Both calls must follow ChargeFromCfg, because they read CustomersSave,
            ' _CompleteCustomerData and _RadarSecurity.
            enableButtons()

            enableFields()

            Dim SN As New SellaTra.SerialNum

            ' A license bound to hardware (IdHw not Nothing) must match this machine's serial
            ' number. On a mismatch the error is shown and End stops the process at once, without
            ' closing forms. A license with IdHw Nothing skips the test.
            If License.IdHw IsNot Nothing AndAlso License.IdHw <> SN.SerialNumber() Then
                MessageBox.Show(Translation.SIE_Lettura("M_000041"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End If

            ' Both branches set Visible to False, so the activation button is hidden whatever the
            ' test gives.
            If My.Computer.Name = "" And SN.SerialNumber() = "" Then
                ActivationButton.Visible = False
            Else
                ActivationButton.Visible = False
            End If

            ' The counter-file check applies only once the license has an activation or a purchase
            ' date; a license with both still at DefaultDate skips it.
            If Not (License.DataAttivazione = DefaultDate And License.DataAcquisto = DefaultDate) Then
                Dim StrFilePDB11 As String = SolteVo.SolteVo.SIE_AppPath & GotoSwapLoop.CounterFileName

                Dim PDB11 As New FormLib

                ' A missing counter file sends a message through SIE_SendMessageEmail built from
                ' License.AdminEmail and today's date, then stops the process.
                If Not IO.File.Exists(StrFilePDB11) Then
                    MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.CounterFileMissingKey), "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    SIE_SendMessageEmail("" + "" + License.AdminEmail + "" + "" + "" + Now.Date.ToString)
                    End
                Else
                    ' The file content is decrypted and parsed with Val, so a non-numeric result
                    ' counts as 0. For example, decrypted text "42" gives 42.
                    Dim ClientePDB11 As Integer = CInt(Val(SIE_DeCrypter(PDB11.SIE_LeggiFile(StrFilePDB11), "")))
                    ' On a mismatch the file wins: with License at 10 and the file at 7,
                    ' License.NumeroTransazioni becomes 7, the report with both numbers is mailed
                    ' and the license is saved.
                    If License.NumeroTransazioni <> ClientePDB11 Then
                        Dim MexLog As String = ""
                        MexLog = MexLog + "" + License.AdminEmail + ""
                        MexLog = MexLog + "" + License.NumeroTransazioni.ToString + "" + ClientePDB11.ToString + ""
                        MexLog = MexLog + "" + Now.Date.ToString + ""
                        MexLog += ""

                        License.NumeroTransazioni = ClientePDB11
                        SIE_SendMessageEmail(MexLog)
                        License.Salva()

                    End If
                End If
            End If

            ' These steps run last, after the layout is set, to colour the form, fill the Stripe
            ' key list, set the title (which also runs the license checks) and fill the country
            ' list.
            ColoraMain()
            DefStripeKeyCbo()

            DefWindowsTitle()

            SIE_DefCbo_Country(CountryComboBox)

        Catch ex As Exception
            ' Erl() returns the last numbered label reached, 1 to 6, which names the start-up
            ' stage that failed.
            MessageBox.Show(ex.Message & " - Alla linea " & Erl())
        End Try

    End Sub

    ''' <summary>
    ''' Called at load, after each generated link and after the license window. It refreshes the
    ''' title and then decides whether a buy or trial message is due. Str() puts a leading space
    ''' before non-negative numbers, so Str(5) is " 5", which separates the count from the
    ''' translated label.
    ''' </summary>
    Private Sub DefWindowsTitle()

        Me.Text = Translation.SIE_Lettura(GotoSwapLoop.TitleKey) & Ct_spazio_trattino_spazio & Translation.SIE_Lettura(GotoSwapLoop.TitleTransactionsKey) & Str(License.NumeroTransazioni) & Ct_spazio_trattino_spazio & Translation.SIE_Lettura(GotoSwapLoop.TitleReleaseKey) & " " & SolteVo.SolteVo.SIE_Release

        ' Saves the in-memory license before the Else branch reloads it from the configuration, so
        ' no pending change is lost by the reload.
        License.Salva()

        ' On first activation with no transactions left, one transaction is granted and saved so
        ' the first request can be made.
        If License.PrimaAttivazione AndAlso License.NumeroTransazioni = 0 Then
            License.NumeroTransazioni = 1

            License.Salva()
        Else
            ' Replaces the object with a fresh load, so the Taglio and count tests below use the
            ' saved values.
            License = Nothing
            License = New LicenseInfo
            License.CaricaConfig()
            'Cliente corretto? 2 categorie: Prima attivazione tronca. Licenza Comprata e TRoncata
            If License.Taglio <> 0 Then
                If License.NumeroTransazioni = 0 Then
                    BuyLicenseMessage(BuyLicenseForm.LicenseState.LicenzeFinite)
                End If
            Else
                ' With Taglio 0, a count of zero shows the trial-start message.
                If License.NumeroTransazioni = 0 And License.Taglio = 0 Then
                    BuyLicenseMessage(BuyLicenseForm.LicenseState.InizioProva)
                ElseIf License.NumeroTransazioni = 0 Then
                    BuyLicenseMessage(BuyLicenseForm.LicenseState.fineProva)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the highest Rel in RELEASE_PRG and compares it as a string with _Release. Any
    ''' difference, older or newer, runs DatabaseUpgrader starting from the stored release. The
    ''' release the upgrader reports becomes SolteVo.SIE_Release, and the window title shows it.
    ''' </summary>
    Private Sub chkConvertDB()
        Dim ErrMsg As String = ""
        Dim Query As String = "Select MAX(Rel) FROM RELEASE_PRG"

        'Prelevamento Release DB corrente
        SIE_OpenConnection(False)
        Dim DbRelease As String = Database.SIE_LeggiCampo(Query, ErrMsg)
        SIE_CloseConnection()

        If DbRelease <> _Release Then
            Dim convDB As New DatabaseUpgrader

            convDB.dbRelease = DbRelease
            convDB.Convert()
            DbRelease = convDB.dbRelease
        End If

        SolteVo.SolteVo.SIE_Release = DbRelease

    End Sub

    Private Sub DBCompact()

        SIE_OpenConnection(False)
        Database.SIE_EseguiQuery("", "", Nothing, False)
        SIE_CloseConnection()

    End Sub

    ''' <summary>
    ''' Returns False and shows a warning when StripeKey is empty. EmailLink_Click and
    ''' CheckPayed_Click add their own error message after it, so the user sees two dialogs in that
    ''' case.
    ''' </summary>
    Private Function MexChkStripeKey() As Boolean

        If StripeKey = "" Then
            MessageBox.Show(Translation.SIE_Lettura("M_000034"), "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            MexChkStripeKey = False
        Else
            MexChkStripeKey = True
        End If
    End Function

    ''' <summary>
    ''' Decides whether the license window must appear at start-up and checks purchase and trial
    ''' expiry. BSumNumTrans records that the window was already shown in this run, so the expiry
    ''' tests never show it twice.
    ''' </summary>
    Private Sub chkGoToLicense()
        Dim BSumNumTrans As Boolean = False

        ' The two settings are read before the dialog and written back onto the reloaded object,
        ' then saved. Whatever the dialog stored for them is replaced by the values held before it
        ' opened.
        If License.AcquistaLicenza Then

            Dim SplashSounds As Integer = License.SIE_InibSplashSounds
            Dim Credenziali As Integer = License.SIE_AutomaticCredential

            WinLicense()


            License = Nothing
            License = New LicenseInfo
            License.CaricaConfig()

            License.SIE_InibSplashSounds = SplashSounds
            License.SIE_AutomaticCredential = Credenziali
            License.Salva()

        Else
            If Not License.AcquistaLicenza Then


                ' On first activation the start counter is left untouched and the license window
                ' opens below.
                If License.PrimaAttivazione AndAlso License.PrimaAttivazione Then
                    BSumNumTrans = True
                End If

                'Incremento Contatore Giornaliero
                If Not BSumNumTrans Then
                    Dim iCount As Integer

                    ' A stored value of 0 or less restarts the count at 1; otherwise it goes up by
                    ' one.
                    If License.NumeroGiorniCheck > 0 Then
                        iCount = License.NumeroGiorniCheck + 1
                    Else
                        iCount = 1
                    End If

                    License.NumeroGiorniCheck = iCount

                    License.Salva()

                    ' This is true on every fifth start. Counts 1 to 4 are only saved; at 5 the
                    ' license window is forced and the counter restarts from 0. The value saved
                    ' just above still holds 5 until the next Salva overwrites it.
                    If iCount / 5 = Int(iCount / 5) Then
                        BSumNumTrans = True
                        License.NumeroGiorniCheck = 0
                    Else
                        License.NumeroGiorniCheck = iCount
                    End If

                    License.Salva()

                End If

                ' Only the Else branch assigns DataServer here. After WinLicense, the tests below
                ' use whatever value DataServer holds at that point.
                If BSumNumTrans Then
                    WinLicense()
                Else
                    DataServer = Now.Date
                End If

                ' Every path ends in Exit Sub except one: a purchased license found expired before
                ' the window was shown. That path opens the window and loops once more to retest,
                ' and on the second pass BSumNumTrans is True, so the loop runs at most twice.
                Do While True

                    If License.DataAcquisto <> DefaultDate Then

                        'Check scadenza licenza
                        If DataServer > License.DataAcquisto.AddDays(366) Then
                            If Not BSumNumTrans Then
                                BSumNumTrans = True
                                WinLicense()
                            Else
                                BuyLicenseMessage(BuyLicenseForm.LicenseState.LicenzeScadute)
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If

                    Else

                        'Check scadenza prova
                        If License.DataAttivazione <> DefaultDate And License.DataAcquisto = DefaultDate Then
                            ' The license window opens once for a running trial, before the
                            ' end-of-trial test.
                            If Not BSumNumTrans Then
                                BSumNumTrans = True
                                WinLicense()
                            End If

                            ' The trial ends GGProva days after DataAttivazione. Only the buy message
                            ' appears; the start goes on.
                            If License.DataAttivazione.AddDays(GGProva) < DataServer Then
                                BuyLicenseMessage(BuyLicenseForm.LicenseState.fineProva)
                            End If
                        End If

                        Exit Sub

                    End If

                Loop

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the license window modally and returns when it closes.
    ''' </summary>
    Private Sub WinLicense()

        Dim WinL As New LicenseForm
        WinL.ShowDialog()

    End Sub

    ''' <summary>
    ''' Shows the buy message for the given state. Confirming with OK goes straight on to the
    ''' license window, and any other result returns without it.
    ''' </summary>
    Private Sub BuyLicenseMessage(ByVal Tipo As BuyLicenseForm.LicenseState)

        Dim MessBuy As New BuyLicenseForm

        MessBuy.TipoLicenza = Tipo
        If MessBuy.ShowDialog = DialogResult.OK Then
            WinLicense()
        End If

    End Sub

    ''' <summary>
    ''' UrlCharger runs first and fills WebServiceUrl from the downloaded file. The connection
    ''' string is set before License.CaricaConfig, since every later database call opens a
    ''' connection from it.
    ''' </summary>
    Private Sub Definitions()

        UrlCharger()

        DefaultDatabasePath = GotoSwapLoop.DatabaseConnectionString
        SolteVo.SolteVo.SIE_ConnectionString = DefaultDatabasePath
        ' No login: the program runs as the default user (USERS row 0, SIE_UserID's 0), an administrator.
        SolteVo.SolteVo.SIE_IsAdmin = True

        License = New LicenseInfo
        License.CaricaConfig()


    End Sub


    Private Sub ColoraMain()
        ' Colours the form; it is called again after the colour configurator closes, so changes
        ' show at once.
        _Common.ZALVIRIO_ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' Uses a CustomerSearchForm instance only as a carrier of the field values for InsertCustomer;
    ''' the form is never shown. MacroRegione receives the upper-cased currency text. Nothing is
    ''' stored when CustomersSave is False.
    ''' </summary>
    Private Sub CustomerSave()

        If CustomersSave Then
            Dim CC As New CustomerSearchForm
            CC.Nome = CustomerTextBox.Text.Trim
            CC.Email = EmailTextBox.Text.Trim
            CC.MacroRegione = CurrencyComboBox.Text.ToUpper
            CC.Lingua = LanguageComboBox.Text
            CC.Indirizzo1 = Address1TextBox.Text
            CC.Indirizzo2 = Address2TextBox.Text
            CC.PostalCode = PostalCodeTextBox.Text
            CC.Localita = LocalityTextBox.Text
            CC.Prov_State = ProvinceTextBox.Text
            CC.Nazione = CountryComboBox.Text
            CC.CodFiscale = FiscalCodeTextBox.Text
            CC.PIVA = VatTextBox.Text
            CC.PEC = PecTextBox.Text
            CC.CodFattElet = FeCodeTextBox.Text

            CC.InsertCustomer()
        End If

    End Sub

    'Aggiornamento tabella CUSTOMERS
    Private Sub CustomerIDSave()

        If CustomersSave Then
            ' Runs after a link is generated, so the customer id returned by StripePay is stored
            ' against the trimmed name and email.
            Dim CC As New CustomerSearchForm
            CC.ID = CustomerID
            CC.Nome = CustomerTextBox.Text.Trim
            CC.Email = EmailTextBox.Text.Trim
            CC.InsertCustomerID()
        End If

    End Sub

    ''' <summary>
    ''' Copies each non-empty TextBox or ComboBox that sits directly in Me.Controls to the control
    ''' with the same Name on SummaryForm; nested containers are not searched. Currency and language
    ''' are set separately because their names on the summary form differ. Only Cancel returns
    ''' False; any other result, OK included, counts as confirmed.
    ''' </summary>
    Private Function ChkData() As Boolean

        Dim frmChk As New SummaryForm

        'aggiornamento form
        For Each _Control As Control In Me.Controls
            If TypeOf _Control Is TextBox Or TypeOf _Control Is ComboBox Then
                If _Control.Text <> "" Then
                    For Each _Control2 As Control In frmChk.Controls
                        If _Control2.Name = _Control.Name Then
                            _Control2.Text = _Control.Text
                        End If
                    Next
                End If
            End If
        Next

        If CurrencyComboBox.Text <> "" Then
            frmChk.cbMNCurrency.Text = CurrencyComboBox.Text
        End If

        If LanguageComboBox.Text <> "" Then
            frmChk.cbMNLanguage.Text = LanguageComboBox.Text
        End If

        If frmChk.ShowDialog = DialogResult.Cancel Then
            ChkData = False
        Else
            ChkData = True
        End If

    End Function

    Private Sub EmailLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailLinkButton.Click

        ' With no transactions left no link is made. DefWindowsTitle reruns the license checks
        ' instead, which show the buy messages.
        If License.NumeroTransazioni = 0 Then
            DefWindowsTitle()

            Exit Sub
        End If

        If Not MexChkStripeKey() Then
            MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.StripeKeyMissingKey), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'Controllo memorizzazione Descrizione
        chkMemoDescription(False)

        ' Only a confirmed summary goes on. The customer row is stored before the link call, so it
        ' stays even if the link fails.
        If ChkData() Then
            CustomerSave()

            Dim stripe As New StripePay.StripePay

            ' PaymentsParameters fills the request. Errors from setting the parameters are
            ' collected in SIE_Errors and read immediately, and a non-empty text stops before any
            ' link is requested.
            PaymentsParameters(stripe)
            Dim PaymentErrors As String = stripe.SIE_Errors.SIE_Error

            If PaymentErrors <> "" Then
                MessageBox.Show(PaymentErrors)
                Exit Sub

            Else
                'link generation
                If Not stripe.SIE_GeneratePayNowEmailLink() Then
                    'Errore generazione link
                    PaymentErrors = stripe.SIE_Errors.SIE_Error
                    MessageBox.Show(PaymentErrors)
                    Exit Sub

                Else
                    ' PaymentID is kept for CheckPayed_Click. CustomerID is stored through
                    ' CustomerIDSave and then cleared at the end of this branch.
                    Me.PaymentID = stripe.SIE_ParametersOutput.SIE_PaymentID
                    Me.CustomerID = stripe.SIE_ParametersOutput.SIE_CustomerID
                    ' The count drops by one and is saved, for example from 5 to 4. The same
                    ' number is then written encrypted to the counter file, so the comparison at
                    ' the next start finds them equal.
                    License.NumeroTransazioni = License.NumeroTransazioni - 1
                    License.Salva()
                    CustomerIDSave()

                    DefWindowsTitle()

                    Dim StrFilePDB11 As String = SolteVo.SolteVo.SIE_AppPath & GotoSwapLoop.CounterFileName

                    Dim PDB11 As New FormLib
                    PDB11.SIE_ScriviFile(StrFilePDB11, definizioneCryptazione(CStr(License.NumeroTransazioni), ""), True)

                    ' No is the default button, so pressing Enter keeps the fields for another
                    ' request.
                    If MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.ClearFieldsKey), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        ClearFields()
                    End If

                    ' Cleared whether or not the fields were cleared, so the next request reuses
                    ' no customer id unless one is picked again through the search.
                    Me.CustomerID = ""

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' PaymentID is left as it is, so the payment check still refers to the last link created.
    ''' </summary>
    Private Sub ClearFields()
        CustomerTextBox.Text = ""
        EmailTextBox.Text = ""
        LanguageComboBox.Text = ""
        CurrencyComboBox.Text = ""
        AmountTextBox.Text = ""
        DescriptionTextBox.Text = ""
        DisclaimerTextBox.Text = ""

        Address1TextBox.Text = ""
        Address2TextBox.Text = ""
        PostalCodeTextBox.Text = ""
        LocalityTextBox.Text = ""
        ProvinceTextBox.Text = ""
        CountryComboBox.Text = ""
        VatTextBox.Text = ""
        FiscalCodeTextBox.Text = ""
        PecTextBox.Text = ""
        FeCodeTextBox.Text = ""
        Me.CustomerID = ""
    End Sub

    ''' <summary>
    ''' Wired to CancelButton. It verifies the payment behind PaymentID with the current StripeKey,
    ''' and PaymentID is Nothing until a link has been created in this session.
    ''' </summary>
    Private Sub CheckPayed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        If Not MexChkStripeKey() Then
            MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.StripeKeyMissingKey), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        bPaid = fnVerificaStripePyament(Me.PaymentID, StripeKey)

        If bPaid Then
            MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.PaymentPaidKey), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.PaymentNotPaidKey), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub PaymentsParameters(ByVal SP As StripePay.StripePay)
        With SP.SIE_PaymentParameters
            ' Val reads only "." as a decimal point and stops at the first other non-digit, so
            ' Val("12.50") is 12.5 but Val("12,50") is 12. The text passes through
            ' ZALVIRIOFunViaPunti before Val reads it.
            .SIE_Amount = Val(SolteVo.SolteVo.ZALVIRIOFunViaPunti(AmountTextBox.Text))
            .SIE_Currency = CurrencyComboBox.Text
            .SIE_Customer_Email = EmailTextBox.Text
            .SIE_Description = DescriptionTextBox.Text
            .SIE_sk_live_Key = StripeKey

            ' Only LicenseCode equal to traITA gives Italian; any other value, empty included,
            ' gives English.
            If LicenseCode = traITA Then
                .SIE_Language = StripePay.PaymentParameters.SIE_Languages.Italiano
            Else
                .SIE_Language = StripePay.PaymentParameters.SIE_Languages.English
            End If

            'New arguments
            .SIE_CustomerName = CustomerTextBox.Text.Trim
            .SIE_CustomerAddr1 = Address1TextBox.Text.Trim
            .SIE_CustomerAddr2 = Address2TextBox.Text.Trim
            .SIE_CustomerPostalCode = PostalCodeTextBox.Text.Trim
            .SIE_CustomerPec = PecTextBox.Text.Trim
            .SIE_CustomerFeCode = FeCodeTextBox.Text.Trim
            .SIE_CustomerFiscalID = FiscalCodeTextBox.Text.Trim
            .SIE_CustomerTaxIdType = Ct_Taxid_Type
            .SIE_CustomerTaxIdValue = VatTextBox.Text.Trim

            ' _CompleteCustomerData takes priority: with both flags set, the payment type is
            ' Invoice, not Radar.
            If _CompleteCustomerData Then
                .SIE_TypePayment = StripePay.PaymentParameters.TypePayment.Invoice
            ElseIf _RadarSecurity Then
                .SIE_TypePayment = StripePay.PaymentParameters.TypePayment.Radar
            Else
                .SIE_TypePayment = StripePay.PaymentParameters.TypePayment.Normal
            End If


            ' The stored customer id is reused only when the VAT id already exists in the
            ' database, and Nothing is sent as an empty string. Any other result sends an empty
            ' id.
            If VatIDValidating() = CustomerSearchForm.TaxIdChoice.ExistingTaxID Then
                .SIE_CustomerID = IIf(Me.CustomerID Is Nothing, "", Me.CustomerID)
            Else
                .SIE_CustomerID = ""
            End If


        End With

    End Sub

    ''' <summary>
    ''' On OK the description is rebuilt. The box is cleared, InitData2Description puts back only
    ''' the name or email prefix, and the chosen description is appended. The amount is replaced
    ''' only when the chosen one is non-zero, and the currency only when it is non-empty.
    ''' </summary>
    Private Sub frmDescriptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionsButton.Click

        Dim frmDesc As New DescriptionsForm
        If frmDesc.ShowDialog = DialogResult.OK Then
            DescriptionTextBox.Text = ""
            InitData2Description(False)
            DescriptionTextBox.Text = DescriptionTextBox.Text + frmDesc.SIE_RapidDescription
            If frmDesc.SIE_RapidAmount <> 0 Then
                AmountTextBox.Text = frmDesc.SIE_RapidAmount
            End If
            If frmDesc.SIE_RapidCurrency <> "" Then
                CurrencyComboBox.Text = frmDesc.SIE_RapidCurrency
            End If

            AmountTextBox.Text = eStr2Amount(AmountTextBox.Text)
        End If
        frmDesc = Nothing

    End Sub

    ''' <summary>
    ''' Reformats the amount each time the box loses focus.
    ''' </summary>
    Private Sub Amount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountTextBox.Leave

        AmountTextBox.Text = eStr2Amount(AmountTextBox.Text)

    End Sub

    Private Sub Amount_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountTextBox.GotFocus
        ' While editing, the formatted amount is shown with commas replaced by dots, and the memo
        ' hint is refreshed.
        AmountTextBox.Text = eStr2Amount(AmountTextBox.Text).Replace(",", ".")
        EnableDescriptionMemoButton()


    End Sub

    ''' <summary>
    ''' Leaving the name box or the email box, or toggling either checkbox, rebuilds the description
    ''' prefix from the current values.
    ''' </summary>
    Private Sub Customer_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerTextBox.Leave

        InitData2Description(False)

    End Sub

    Private Sub Email_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailTextBox.Leave

        InitData2Description(False)

    End Sub

    Private Sub AddDescriptionCustomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerDescriptionCheckBox.CheckedChanged

        InitData2Description(False)

    End Sub

    Private Sub AddDescriptionEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailDescriptionCheckBox.CheckedChanged

        InitData2Description(False)

    End Sub

    ''' <summary>
    ''' JustClean True strips the prefix and leaves the bare description; False also puts the
    ''' current prefix back.
    ''' </summary>
    Private Sub InitData2Description(ByVal JustClean As Boolean)

        DescriptionTextBox.Text = NormalizzaDescrizione(DescriptionTextBox.Text, JustClean)

    End Sub

    ''' <summary>
    ''' Removes any "name " and "(email)" text already present, builds the prefix from the checked
    ''' boxes, drops a leading ":" left behind, and puts the prefix in front unless JustClean. With
    ''' name N, email E, both boxes checked and text "N (E): Rent", the removals give ": Rent", the
    ''' trim and colon drop give "Rent", and the result is "N (E): Rent" again, so repeated calls
    ''' are stable. A word equal to the name and followed by a space is removed from the body too.
    ''' </summary>
    Private Function NormalizzaDescrizione(ByVal Text As String, ByVal JustClean As Boolean) As String

        Dim Suffix As String = ""

        ' Customer
        If CustomerTextBox.Text.Trim <> "" Then
            If InStr(Text, CustomerTextBox.Text.Trim) > 0 Then
                Text = Text.Replace(CustomerTextBox.Text.Trim + " ", "")
            End If
            If CustomerDescriptionCheckBox.Checked Then
                Suffix = CustomerTextBox.Text.Trim + " "
            End If

        End If

        'Email
        If EmailTextBox.Text.Trim <> "" Then
            If InStr(Text, EmailTextBox.Text.Trim) > 0 Then
                Text = Text.Replace("(" + EmailTextBox.Text.Trim + ")", "")
            End If

            If EmailDescriptionCheckBox.Checked Then
                Suffix = Suffix & "(" & EmailTextBox.Text.Trim & ")"
            End If

        End If

        ' The ": " separator is added only when there is a prefix, so with both boxes unchecked
        ' the text has no leading colon.
        If Suffix <> "" Then
            Suffix = Suffix + ": "
        End If


        Text = Text.Trim

        If Text <> "" Then
            ' Removing the name and email can leave the old separator at the start, such as ":
            ' Rent". The single leading colon is dropped here.
            If Text.Substring(0, 1) = ":" Then
                Text = Text.Substring(1).Trim
            End If
        End If

        If Not JustClean Then
            Text = Suffix + Text
            ' Collapses a doubled separator that appears when a prefix meets text that still
            ' starts with one.
            Text = Text.Replace(": : ", ": ")
        End If

        Return Text

    End Function

    ''' <summary>
    ''' Also empties the RapidInput editor while it is shown, because the description then comes
    ''' from its text.
    ''' </summary>
    Private Sub DescriptionClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionClearButton.Click
        DescriptionTextBox.Text = ""
        If RapidInput.Visible Then
            RapidInput.SIE_InputClear()
        End If

    End Sub

    ''' <summary>
    ''' After the configurator closes, the configuration is read again so checkboxes, flags and
    ''' layout follow the new settings. The Stripe key list is rebuilt, and the key for the selected
    ''' id is taken from License. With no selection StripeKey becomes empty, which MexChkStripeKey
    ''' then reports.
    ''' </summary>
    Private Sub ConfigurazioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationMenuItem.Click

        If Not SolteVo.SolteVo.SIE_IsAdmin Then
            MsgNoAdmin()
            Exit Sub
        End If

        CfgStart()

        ChargeFromCfg()

        enableFields()
        enableButtons()

        DefStripeKeyCbo()

        If StripeKeyComboBox.SelectedValue IsNot Nothing Then
            StripeKey = License(StripeKeyComboBox.SelectedValue)
        Else
            StripeKey = ""
        End If

        ChargeFromCfg()
        MexChkStripeKey()

    End Sub

    Private Sub MsgNoAdmin()
        MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.NotAdminKey), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' enableButtons runs before ChargeFromCfg here, so it uses CustomersSave as it was; callers
    ''' needing the new value call enableButtons again afterwards.
    ''' </summary>
    Private Sub CfgStart()
        Dim Cfg As New ConfiguratorForm
        Cfg.ShowDialog()
        enableButtons()
        ChargeFromCfg()
    End Sub

    ''' <summary>
    ''' Applies settings only when exactly one configuration row exists; zero or several rows leave
    ''' all form state unchanged. Columns taken without a DBNull test raise an exception to the
    ''' caller when empty.
    ''' </summary>
    Private Sub ChargeFromCfg()

        Dim dt As New DataTable

        SIE_OpenConnection(False)
        dt = Database.SIE_LeggiTab(GotoSwapLoop.ahe, "")
        SIE_CloseConnection()


        With dt
            If .Rows.Count = 1 Then
                CustomerDescriptionCheckBox.Checked = .Rows(0).Item(GotoSwapLoop.apj)
                EmailDescriptionCheckBox.Checked = .Rows(0).Item(GotoSwapLoop.apl)
                ' A DBNull value here counts as checked, so the rapid-input editor is on by
                ' default.
                chkMNDescriptionRapidIn.Checked = IIf(.Rows(0).Item(GotoSwapLoop.aof) Is DBNull.Value, True, .Rows(0).Item(GotoSwapLoop.aof))
                CustomersSave = .Rows(0).Item("CustomersSave")
                SIE_DeCrypter(.Rows(0).Item(GotoSwapLoop.apn), "")

                ' A missing memo setting gives MemoDescription -1, which makes chkMemoDescription
                ' do nothing and leaves the memo button enabled in EnableDescriptionMemoButton.
                If .Rows(0).Item(GotoSwapLoop.aqb) Is DBNull.Value Then
                    MemoDescription = -1
                Else
                    MemoDescription = .Rows(0).Item(GotoSwapLoop.aqd)
                End If
                LicenseCode = .Rows(0).Item(GotoSwapLoop.app)
                PrevalentCurrency = dt.Rows(0).Item("PrevalentCurrency")
                DisableDisclaimers = .Rows(0).Item("DisableDisclaimer")
                _CompleteCustomerData = .Rows(0).Item("CompleteCustomerData")
                _RadarSecurity = .Rows(0).Item("RadarSecurity")
            End If
        End With

    End Sub

    ''' <summary>
    ''' The search buttons work only when customers are being saved.
    ''' </summary>
    Private Sub enableButtons()
        CustomerClearButton.Enabled = CustomersSave
        EmailClearButton.Enabled = CustomersSave
    End Sub

    Private Sub enableFields()

        Address1TextBox.Enabled = _CompleteCustomerData
        Address2TextBox.Enabled = _CompleteCustomerData
        ' The postal code is the one field that Radar mode also enables.
        PostalCodeTextBox.Enabled = _CompleteCustomerData Or _RadarSecurity
        LocalityTextBox.Enabled = _CompleteCustomerData
        ProvinceTextBox.Enabled = _CompleteCustomerData
        CountryComboBox.Enabled = _CompleteCustomerData
        VatTextBox.Enabled = _CompleteCustomerData
        FiscalCodeTextBox.Enabled = _CompleteCustomerData
        PecTextBox.Enabled = _CompleteCustomerData
        FeCodeTextBox.Enabled = _CompleteCustomerData

        Mask()

    End Sub

    ''' <summary>
    ''' Chooses one of three layouts. The full layout (index 0, height 634) shows every address and
    ''' tax field. Radar (index 1, height 427) shows only the postal code. Plain (index 2, height
    ''' 404) hides them all. The controls shared by all three are then placed through SIE_Offset
    ''' with the same index, so a new control below the address block needs its own SIE_Offset line
    ''' at the end.
    ''' </summary>
    Private Sub Mask()

        Dim Offset As Integer

        If _CompleteCustomerData Then
            Address1Label.Visible = True
            Address1TextBox.Visible = True
            Address2Label.Visible = True
            Address2TextBox.Visible = True
            PostalCodeLabel.Visible = True
            PostalCodeTextBox.Visible = True
            LocalityLabel.Visible = True
            LocalityTextBox.Visible = True
            ProvinceLabel.Visible = True
            ProvinceTextBox.Visible = True
            CountryLabel.Visible = True
            CountryComboBox.Visible = True
            FiscalCodeLabel.Visible = True
            FiscalCodeTextBox.Visible = True
            VatLabel.Visible = True
            VatTextBox.Visible = True
            PecLabel.Visible = True
            PecTextBox.Visible = True
            FeCodeLabel.Visible = True
            FeCodeTextBox.Visible = True

            Address1Label.Location = SIE_Offset(Address1Label, 0)
            Address1TextBox.Location = SIE_Offset(Address1TextBox, 0)
            Address2Label.Location = SIE_Offset(Address2Label, 0)
            Address2TextBox.Location = SIE_Offset(Address2TextBox, 0)
            PostalCodeLabel.Location = SIE_Offset(PostalCodeLabel, 0)
            PostalCodeTextBox.Location = SIE_Offset(PostalCodeTextBox, 0)
            LocalityLabel.Location = SIE_Offset(LocalityLabel, 0)
            LocalityTextBox.Location = SIE_Offset(LocalityTextBox, 0)
            ProvinceLabel.Location = SIE_Offset(ProvinceLabel, 0)
            ProvinceTextBox.Location = SIE_Offset(ProvinceTextBox, 0)
            CountryLabel.Location = SIE_Offset(CountryLabel, 0)
            CountryComboBox.Location = SIE_Offset(CountryComboBox, 0)
            FiscalCodeLabel.Location = SIE_Offset(FiscalCodeLabel, 0)
            FiscalCodeTextBox.Location = SIE_Offset(FiscalCodeTextBox, 0)
            VatLabel.Location = SIE_Offset(VatLabel, 0)
            VatTextBox.Location = SIE_Offset(VatTextBox, 0)
            PecLabel.Location = SIE_Offset(PecLabel, 0)
            PecTextBox.Location = SIE_Offset(PecTextBox, 0)
            FeCodeLabel.Location = SIE_Offset(FeCodeLabel, 0)
            FeCodeTextBox.Location = SIE_Offset(FeCodeTextBox, 0)

            Offset = 0
            Me.Size = New Size(754, 634)

        Else

            If _RadarSecurity Then

                Address1Label.Visible = False
                Address1TextBox.Visible = False
                Address2Label.Visible = False
                Address2TextBox.Visible = False

                PostalCodeLabel.Visible = True
                'Double Mapping
                PostalCodeLabel.Location = SIE_Offset(PostalCodeLabel, 1)
                PostalCodeTextBox.Visible = True
                'Double Mapping
                PostalCodeTextBox.Location = SIE_Offset(PostalCodeTextBox, 1)

                LocalityLabel.Visible = False
                LocalityTextBox.Visible = False
                ProvinceLabel.Visible = False
                ProvinceTextBox.Visible = False
                CountryLabel.Visible = False
                CountryComboBox.Visible = False
                FiscalCodeLabel.Visible = False
                FiscalCodeTextBox.Visible = False
                VatLabel.Visible = False
                VatTextBox.Visible = False
                PecLabel.Visible = False
                PecTextBox.Visible = False
                FeCodeLabel.Visible = False
                FeCodeTextBox.Visible = False

                Offset = 1
                Me.Size = New Size(754, 427)

            Else
                Address1Label.Visible = False
                Address1TextBox.Visible = False
                Address2Label.Visible = False
                Address2TextBox.Visible = False
                PostalCodeLabel.Visible = False
                PostalCodeTextBox.Visible = False
                LocalityLabel.Visible = False
                LocalityTextBox.Visible = False
                ProvinceLabel.Visible = False
                ProvinceTextBox.Visible = False
                CountryLabel.Visible = False
                CountryComboBox.Visible = False
                FiscalCodeLabel.Visible = False
                FiscalCodeTextBox.Visible = False
                VatLabel.Visible = False
                VatTextBox.Visible = False
                PecLabel.Visible = False
                PecTextBox.Visible = False
                FeCodeLabel.Visible = False
                FeCodeTextBox.Visible = False

                Offset = 2
                Me.Size = New Size(754, 404)

            End If

        End If

        'Offset espositori
        LanguageLabel.Location = SIE_Offset(LanguageLabel, Offset)
        LanguageComboBox.Location = SIE_Offset(LanguageComboBox, Offset)

        DescriptionLabel.Location = SIE_Offset(DescriptionLabel, Offset)
        DescriptionTextBox.Location = SIE_Offset(DescriptionTextBox, Offset)
        DescriptionsButton.Location = SIE_Offset(DescriptionsButton, Offset)
        DescriptionClearButton.Location = SIE_Offset(DescriptionClearButton, Offset)

        chkMNDescriptionRapidIn.Location = SIE_Offset(chkMNDescriptionRapidIn, Offset)
        btnMNDescriptionMemo.Location = SIE_Offset(btnMNDescriptionMemo, Offset)
        RapidInput.Location = SIE_Offset(Me.RapidInput, Offset)

        CurrencyLabel.Location = SIE_Offset(CurrencyLabel, Offset)
        CurrencyComboBox.Location = SIE_Offset(CurrencyComboBox, Offset)
        AmountLabel.Location = SIE_Offset(AmountLabel, Offset)
        AmountTextBox.Location = SIE_Offset(AmountTextBox, Offset)

        DisclaimerLabel.Location = SIE_Offset(DisclaimerLabel, Offset)
        DisclaimerTextBox.Location = SIE_Offset(DisclaimerTextBox, Offset)
        DisclaimerButton.Location = SIE_Offset(DisclaimerButton, Offset)
        DisclaimerClearButton.Location = SIE_Offset(DisclaimerClearButton, Offset)

        ExitButton.Location = SIE_Offset(ExitButton, Offset)
        ClearFieldsButton.Location = SIE_Offset(ClearFieldsButton, Offset)
        CancelButton.Location = SIE_Offset(CancelButton, Offset)
        EmailLinkButton.Location = SIE_Offset(EmailLinkButton, Offset)

        lMNAvvisoMemoDescr.Location = SIE_Offset(lMNAvvisoMemoDescr, Offset)

    End Sub

    ''' <summary>
    ''' Serves both search buttons and tells them apart by control Name: CustomerClearButton
    ''' searches by name (1) and EmailClearButton by email (2). Renaming either button in the
    ''' designer leaves SearcherType unset.
    ''' </summary>
    Private Sub btnEmailSearcher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerClearButton.Click, EmailClearButton.Click

        If CustomersSave Then

            Me.CustomerID = ""

            CS = New CustomerSearchForm

            With CS
                If CType(sender, Button).Name = "CustomerClearButton" Then
                    .SearcherType = 1
                ElseIf CType(sender, Button).Name = "EmailClearButton" Then
                    .SearcherType = 2
                End If

                ' On OK every customer field and the id are copied back. The disclaimer follows
                ' the copied language, the macro-region is passed as the parameter of message
                ' D_000027, and the description prefix is rebuilt with the new name and email.
                If .ShowDialog = DialogResult.OK Then
                    CustomerTextBox.Text = CS.Nome
                    EmailTextBox.Text = CS.Email
                    LanguageComboBox.Text = CS.Lingua
                    Address1TextBox.Text = CS.Indirizzo1
                    Address2TextBox.Text = CS.Indirizzo2
                    PostalCodeTextBox.Text = CS.PostalCode
                    LocalityTextBox.Text = CS.Localita
                    ProvinceTextBox.Text = CS.Prov_State
                    CountryComboBox.Text = CS.Nazione
                    VatTextBox.Text = CS.PIVA
                    FiscalCodeTextBox.Text = CS.CodFiscale
                    PecTextBox.Text = CS.PEC
                    FeCodeTextBox.Text = CS.CodFattElet

                    Me.CustomerID = CS.ID

                    'Visualizzazione Disclaimer Associato al Paese selezionato
                    DisclaimerDefinition()

                    'Passaggio Parametri
                    Translation.SIE_ParametriAdd = CS.MacroRegione

                    MessageLabel.Text = Translation.SIE_Lettura("D_000027")

                    InitData2Description(False)

                End If

            End With

            CS = Nothing

        End If

    End Sub

    ''' <summary>
    ''' End stops the process at once without the usual form closing events.
    ''' </summary>
    Private Sub lEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        End
    End Sub

    Private Sub ApriReportTransazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenTransactionsReportMenuItem.Click
        TransactionsReport(1)
    End Sub

    Private Sub ReportTransazioniHTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HtmlTransactionsReportMenuItem.Click
        TransactionsReport(2)
    End Sub

    ''' <summary>
    ''' Type 1 writes a CSV report and opens the external viewer; type 2 builds an HTML report. Both
    ''' need CreateReportWind to return True, and it also sets cT to the payment status chosen in
    ''' the window.
    ''' </summary>
    Private Sub TransactionsReport(ByVal Type As Integer)

        Dim cT As ReportForm.PaymentStatus

        If CreateReportWind(cT, ReportType.TotalReport) Then

            If Type = 1 Then
                '''''''''''
                'EXCEL

                Try
                    Dim ReportPath As String = IO.Path.GetTempPath + ExternalStrings.CsvFileName
                    Dim reportTEXT As String = My.Computer.FileSystem.ReadAllText(ReportPath)
                    ' The temporary CSV uses Chr(254) between fields, and these are turned into
                    ' commas before the viewer opens the file.
                    reportTEXT = reportTEXT.Replace(Chr(254), ",")
                    My.Computer.FileSystem.WriteAllText(ReportPath, reportTEXT, False)

                    'Testatina del report
                    Translation.SIE_ParametriAdd = StripeKeyComboBox.Text
                    Translation.SIE_ParametriAdd = Now.Date.ToShortDateString

                    Dim MexTile As String = Translation.SIE_Lettura(GotoSwapLoop.ReportTitleKey)

                    ReportPath = IO.Path.GetTempPath + GotoSwapLoop.ReportTitleFile
                    If IO.File.Exists(ReportPath) Then
                        Kill(ReportPath)
                    End If

                    My.Computer.FileSystem.WriteAllText(ReportPath, MexTile, False)

                    Process.Start(GotoSwapLoop.ReportViewer)

                Catch ex As Exception

                End Try

            Else

                '''''''''''
                'HTML

                'Acquisizione dati
                Dim cDat As New GridReport
                ' The total report reads every matching payment, not only those held for
                ' reconciliation, for the status chosen in ReportForm.
                With cDat
                    .SelectionType = cT
                    .Reconciliation = False
                End With
                Dim cByBuyer As Collection = cDat.ChargeDataByBuyer
                Dim dataT As DataTable = cDat.ChargeData()

                'Inserimento diagramma
                Dim RTH As New ReportSection

                With RTH
                    .dT = dataT
                    .cByBuyer = cByBuyer

                    'Testatina del report
                    Translation.SIE_ParametriAdd = StripeKeyComboBox.Text
                    Translation.SIE_ParametriAdd = Now.Date.ToShortDateString

                    .Tile = Translation.SIE_Lettura(GotoSwapLoop.ReportTitleKey)

                    .SaveToHTML()
                End With

            End If

        End If

    End Sub

    ''' <summary>
    ''' The old temporary CSV is deleted before the window opens. If that fails, for example while
    ''' the viewer still holds the file, an error is shown and False is returned without opening the
    ''' window. The title depends on the report type, and the chosen status comes back through the
    ''' ByRef argument.
    ''' </summary>
    Private Function CreateReportWind(ByRef SelectionType As ReportForm.PaymentStatus, ByVal _ReportType As ReportType) As Boolean

        Dim WinR As New ReportForm
        Dim ReportPath As String = ""

        Try
            ReportPath = IO.Path.GetTempPath + ExternalStrings.CsvFileName
            If IO.File.Exists(ReportPath) Then
                Kill(ReportPath)
            End If
        Catch ex As Exception
            MessageBox.Show(Translation.SIE_Lettura("M_000040"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        WinR.StripeKey = StripeKey
        If _ReportType = ReportType.Reconciliation Then

            WinR.Titolo = Translation.SIE_Lettura(SIE_brsTesto1)

        ElseIf _ReportType = ReportType.TotalReport Then

            WinR.Titolo = Translation.SIE_Lettura("D_000029")

        End If

        WinR.ShowDialog()

        SelectionType = WinR.SelectionType
        Return WinR.bCreateReport

    End Function

    ''' <summary>
    ''' Same window as the reports, but with Reconciliation True, so GridReport reads the records to
    ''' reconcile. Its ID and Conciliacion go to the reconciliation form, and Riconcilia runs on the
    ''' bound grid before the form is shown.
    ''' </summary>
    Private Sub RiconciliazioneSospesiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReconciliationMenuItem.Click
        'Apertura Report con Transazioni sospese

        Dim SelectionType As ReportForm.PaymentStatus

        If Not CreateReportWind(SelectionType, ReportType.Reconciliation) Then Exit Sub

        '''''''''''''
        'Chiamata

        Dim cDat As New GridReport

        With cDat
            .SelectionType = SelectionType
            .Reconciliation = True
        End With

        Dim dataT As DataTable = cDat.ChargeData()

        '''''''''''''''
        'Form di selezione

        Dim FRMReconcilier As New ReconciliationForm
        With FRMReconcilier
            .Conciliador = cDat.ID
            .StrCodReconciliation = cDat.Conciliacion
            .dgRCReconciliation.DataSource = dataT
            .Riconcilia()

            .ShowDialog()

        End With

    End Sub

    Private Sub AcquistoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseMenuItem.Click

        If Not SolteVo.SolteVo.SIE_IsAdmin Then
            MsgNoAdmin()
            Exit Sub
        End If

        Dim Compra As New LicenseForm
        Compra.ShowDialog()
        ' Refreshes the title, so the count set in the license window shows and the buy checks run
        ' again.
        DefWindowsTitle()

    End Sub

    Private Sub Currency_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CurrencyComboBox.Validating
        ' Currency codes are kept upper case on leaving the box.
        CurrencyComboBox.Text = CurrencyComboBox.Text.ToUpper
    End Sub

    Private Sub btnDisclaimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisclaimerButton.Click

        Dim _Disclaimer As New DisclaimersForm

        If _Disclaimer.ShowDialog = DialogResult.OK Then
            DisclaimerTextBox.Text = _Disclaimer.SIE_Disclaimer
        End If

        _Disclaimer = Nothing

    End Sub

    Private Sub cbLanguage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LanguageComboBox.TextChanged

        'Visualizzazione Disclaimer Associato al Paese selezionato
        DisclaimerDefinition()

    End Sub

    ''' <summary>
    ''' An empty language clears the disclaimer even when disclaimers are disabled; with
    ''' DisableDisclaimers set, a chosen language leaves the current text untouched. Exactly one
    ''' matching row fills the box, and none or several clear it.
    ''' </summary>
    Private Sub DisclaimerDefinition()

        If LanguageComboBox.Text <> "" Then
            If Not DisableDisclaimers Then
                Dim Query As String = "SELECT Disclaimer FROM Disclaimers WHERE Language_ = " + SolteVo.SolteVo.ZALVIRIO_fnNormString(LanguageComboBox.Text)

                SIE_OpenConnection(False)
                Dim dt As New DataTable
                dt = Database.SIE_LeggiTab(Query, "")
                SIE_CloseConnection()

                If dt.Rows.Count = 1 Then
                    DisclaimerTextBox.Text = dt.Rows(0).Item("Disclaimer")
                Else
                    DisclaimerTextBox.Text = ""
                End If
            End If
        Else
            DisclaimerTextBox.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Inserts two language rows over one connection; a second call inserts them again unless the
    ''' table refuses duplicates.
    ''' </summary>
    Private Sub Aggiungi()

        Dim Amb As New Collection
        Amb.Add("Insert into Languages(Language_, Culture, Abbreviation) values('Italiano', 'it-IT','it')")
        Amb.Add("Insert into Languages(Language_, Culture, Abbreviation) values('English', 'en-US','en')")

        SIE_OpenConnection(False)
        For Each Del_Row As String In Amb
            Database.SIE_EseguiQuery(Del_Row, "", Nothing, False)
        Next
        SIE_CloseConnection()

    End Sub

    Private Sub btnPuliziaCampi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearFieldsButton.Click

        ClearFields()

    End Sub

    ''' <summary>
    ''' Downloads the file named in My.Settings to the temp folder, reads its first line and
    ''' decrypts it into WebServiceUrl. File number 1 is fixed, and the Catch closes it in case the
    ''' failure came after FileOpen. On any failure only the message appears and WebServiceUrl keeps
    ''' its previous value.
    ''' </summary>
    Private Sub UrlCharger()

        Dim remoteUri As String = My.Settings.WebServiceAddressFile
        Dim myFile As String = IO.Path.GetTempPath + GotoSwapLoop.WebServiceFile

        Try
            Using Wc As New System.Net.WebClient
                Wc.Credentials = New Net.NetworkCredential("", "")
                Wc.DownloadFile(remoteUri, myFile)
            End Using

            FileOpen(1, myFile, OpenMode.Input)
            WebServiceUrl = SIE_DeCrypter(LineInput(1), "")
            FileClose(1)

        Catch ex As Exception
            FileClose(1)
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cbLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LanguageComboBox.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs on every activation, not only the first, so focus returns to the customer search button
    ''' (full data) or to the name box each time the window comes back to the front.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        InitialCharge = False

        'SET_FOCUS

        If _CompleteCustomerData Then
            CustomerClearButton.Focus()

        Else
            CustomerTextBox.Focus()

        End If


    End Sub

    Private Sub PeldaLixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeldaLixMenuItem.Click
        Dim About As New StartupForm

        About.ShowDialog()
    End Sub

    Private Sub StatisticheOrdiniDiPagamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticsMenuItem.Click

        If Not SolteVo.SolteVo.SIE_IsAdmin Then
            MsgNoAdmin()
            Exit Sub
        End If

        'BUG000001
        If License.DataAttivazione = CDate("01/01/1900") And License.DataAcquisto = CDate("01/01/1900") Then
            MessageBox.Show(Translation.SIE_Lettura("M_000070"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim FormGraph As New PaymentStatisticsForm
        FormGraph.ShowDialog()

    End Sub

    Private Sub DocumentazioneGeneraleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentationMenuItem.Click
        SIE_OpenWithSystem(GotoSwapLoop.DocumentationUrl)
    End Sub

    Private Sub ConfiguratoreColoriToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColoursMenuItem.Click
        ' The colour configurator is given the same connection string, language file and user id
        ' as this form. ColoraMain runs after it closes so the new colours apply at once.
        Dim Config As New RenveZa.Configuratore

        Config.SIE_ConnectionString = DefaultDatabasePath
        Config.SIE_NomeFileLingua = SolteVo.SolteVo.SIE_NomeFileLingua
        Config.SIE_UserID = SolteVo.SolteVo.SIE_UserID

        Config.ShowDialog()

        ColoraMain()
    End Sub

    ''' <summary>
    ''' Clears only the customer and address fields; description, currency and amount stay.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivationButton.Click
        EmailTextBox.Text = ""
        CustomerTextBox.Text = ""
        Address1TextBox.Text = ""
        Address2TextBox.Text = ""
        PostalCodeTextBox.Text = ""
        LocalityTextBox.Text = ""
        ProvinceTextBox.Text = ""
        CountryComboBox.Text = ""
        FiscalCodeTextBox.Text = ""
        VatTextBox.Text = ""
        PecTextBox.Text = ""
        FeCodeTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' With more than one key the selection is cleared so the user must choose one; with a single
    ''' key it stays selected.
    ''' </summary>
    Private Sub DefStripeKeyCbo()
        SIE_StripeKeyCbo(StripeKeyComboBox, False)
        If StripeKeyComboBox.Items.Count > 1 Then
            StripeKeyComboBox.Text = ""
        End If
    End Sub

    Private Sub cbMNKeyStripe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StripeKeyComboBox.SelectedIndexChanged


        ' Key ids are positive; any other selected value clears both StripeKey and
        ' CurrentStripeKeyID.
        If StripeKeyComboBox.SelectedValue > 0 Then
            StripeKey = License(StripeKeyComboBox.SelectedValue)
            CurrentStripeKeyID = StripeKeyComboBox.SelectedValue
        Else
            StripeKey = ""
            CurrentStripeKeyID = 0

        End If

    End Sub

    Private Sub cbMNKeyStripe_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles StripeKeyComboBox.Validating

        ' While the license holds keys, focus cannot leave the combo until a key is chosen.
        If StripeKeyComboBox.SelectedValue = 0 And License.NumeroChiavi > 0 Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' When the published release is higher than _Release, SIE_Scaricamento starts the download.
    ''' </summary>
    Private Sub chkNewRelease()
        Dim CH As New UpdateChecker
        If CH.Release > _Release Then
            CH.SIE_Scaricamento()
        End If

    End Sub

    Private Sub GestioneUtentiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersMenuItem.Click

        If Not SolteVo.SolteVo.SIE_IsAdmin Then
            MsgNoAdmin()
            Exit Sub
        End If

        Dim WindUser As New UserManagementForm
        WindUser.ShowDialog()

    End Sub

    Private Sub CambioPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordMenuItem.Click

        ' The current user's stored password is read and decrypted, and the change form receives
        ' it to check against.
        Dim WindPWD As New PasswordChangeForm
        Dim Query As String = GotoSwapLoop.UserPasswordQuery & SolteVo.SolteVo.SIE_UserID
        Dim ErrMsg As String = ""

        SIE_OpenConnection(False)
        Dim UserPassword As String = Database.SIE_LeggiCampo(Query, ErrMsg)
        SIE_CloseConnection()
        UserPassword = SIE_DeCrypter(UserPassword, "")

        WindPWD.SIE_PasswEl = UserPassword
        WindPWD.ShowDialog()

    End Sub

    Private Sub txtMNPIVA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VatTextBox.TextChanged

    End Sub

    ''' <summary>
    ''' An existing VAT id asks for confirmation: Yes lets focus move on, and No cancels so focus
    ''' stays in the VAT box.
    ''' </summary>
    Private Sub txtMNPIVA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles VatTextBox.Validating

        'Controllo esistenza P.IVA  inserita sul DB
        If VatIDValidating() = CustomerSearchForm.TaxIdChoice.ExistingTaxID Then

            If MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.VatExistsKey), "", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then
                e.Cancel = False
            Else
                e.Cancel = True

            End If

        End If
    End Sub

    ''' <summary>
    ''' Uses a CustomerSearchForm instance only to carry name, email and VAT id to ChkVatId; the
    ''' form is never shown.
    ''' </summary>
    Private Function VatIDValidating() As CustomerSearchForm.TaxIdChoice

        'Controllo esistenza P.IVA inserita sul DB
        Dim CC As New CustomerSearchForm

        CC.Nome = CustomerTextBox.Text.Trim
        CC.Email = EmailTextBox.Text.Trim
        CC.PIVA = VatTextBox.Text.Trim

        Return CC.ChkVatId

    End Function

    ''' <summary>
    ''' Hides the editor and returns it to a fixed small size and place; the CheckedChanged handler
    ''' moves it back over the description box when it is shown again.
    ''' </summary>
    Private Sub CancellaRapidInput()
        Me.RapidInput.Visible = False
        Me.RapidInput.Size = New System.Drawing.Size(70, 31)
        Me.RapidInput.Location = New System.Drawing.Point(134, 552)
    End Sub

    ''' <summary>
    ''' A chosen list item and leaving the editor both go through RapidInput2Descrizione, the first
    ''' with the item and the second with the typed text.
    ''' </summary>
    Private Sub RapidInput_SIE_ReturnItem(ByVal _SelectedItem As String) Handles RapidInput.SIE_ReturnItem
        RapidInput2Descrizione(_SelectedItem)
    End Sub

    Private Sub RapidInput_SIE_Exit() Handles RapidInput.SIE_Exit
        RapidInput2Descrizione(RapidInput.SIE_InsertedText)
    End Sub

    ''' <summary>
    ''' Multi-line text is put straight into the description box. Unchecking then runs
    ''' cbMNDescriptionRapidIn_CheckedChanged, which rebuilds the box from
    ''' RapidInput.SIE_InsertedText.
    ''' </summary>
    Private Sub RapidInput_SIE_ContainsCRLF(ByVal _SelectedItem As String) Handles RapidInput.SIE_ContainsCRLF
        If InStr(_SelectedItem, vbCrLf) > 0 Then
            Me.DescriptionTextBox.Text = _SelectedItem
            chkMNDescriptionRapidIn.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' DescriptionsForm is never shown here. SIE_SelectedItem is set and its Rapid properties are
    ''' read right after. For a numeric amount, "&lt;&gt; Nothing" means non-zero, the same test
    ''' frmDescriptions_Click uses.
    ''' </summary>
    Private Sub RapidInput2Descrizione(ByVal _SelectedItem As String)

        Me.DescriptionTextBox.Text = _SelectedItem

        Dim FrmDes As New DescriptionsForm


        With FrmDes

            .SIE_SelectedItem = _SelectedItem

            Me.DescriptionTextBox.Text = ""
            InitData2Description(False)
            Me.DescriptionTextBox.Text = Me.DescriptionTextBox.Text + .SIE_RapidDescription

            If .SIE_RapidAmount <> Nothing Then
                Me.AmountTextBox.Text = .SIE_RapidAmount
            End If

            If .SIE_RapidCurrency <> "" Then
                Me.CurrencyComboBox.Text = .SIE_RapidCurrency
            End If

            Me.AmountTextBox.Text = eStr2Amount(Me.AmountTextBox.Text)

        End With

        FrmDes = Nothing

    End Sub

    Private Sub cbMNDescriptionRapidIn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMNDescriptionRapidIn.CheckedChanged

        ' Checking overlays RapidInput on the description box at the same place and size, filled
        ' from DESCRIPTIONS.DESCRIPTION_ and seeded with the bare text. The Descriptions button is
        ' disabled meanwhile. Unchecking moves the editor's text back with the prefix, hides the
        ' editor and re-enables the button.
        If Me.chkMNDescriptionRapidIn.Checked Then
            With RapidInput
                .SIE_XDB = Database
                .SIE_ConnectionString = SolteVo.SolteVo.SIE_ConnectionString

                .SIE_Field = "DESCRIPTION_"
                .SIE_Tab = "DESCRIPTIONS"
                .SIE_Fill()
                .Location = Me.DescriptionTextBox.Location
                .Size = Me.DescriptionTextBox.Size
                .Visible = True
                .SIE_InsertedText = NormalizzaDescrizione(Me.DescriptionTextBox.Text, True)

                Me.DescriptionsButton.Enabled = False

            End With
        Else
            Me.DescriptionTextBox.Text = NormalizzaDescrizione(RapidInput.SIE_InsertedText, False)
            CancellaRapidInput()
            Me.DescriptionsButton.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' MemoDescription 1 stores only the description and 2 also currency and amount; 0 or -1 skips
    ''' everything. Messaggi True (memo button) first validates and shows messages, and each failure
    ''' jumps to ResetVideo. Messaggi False (before a link) skips validation and all messages except
    ''' M_000069.
    ''' </summary>
    Private Sub chkMemoDescription(ByVal Messaggi As Boolean)

        If MemoDescription >= 1 Then

            Dim SQLStr As String
            Dim Description As String

            Description = DescrizioneCorrente()


            If Messaggi Then
                If Description.Trim = "" Then
                    MessageBox.Show(Translation.SIE_Lettura("M_000061"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    GoTo ResetVideo
                ElseIf chkEsiDescriptio(Description) Then
                    MessageBox.Show(Translation.SIE_Lettura("M_000064"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    GoTo ResetVideo
                End If

                If CurrencyComboBox.Text = "" And Val(AmountTextBox.Text) <> 0 Then
                    MessageBox.Show(Translation.SIE_Lettura("M_000062"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    GoTo ResetVideo
                End If

                If Val(AmountTextBox.Text) = 0 Then
                    If MessageBox.Show(Translation.SIE_Lettura("M_000063"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        GoTo ResetVideo
                    End If
                End If
            End If

            If Not chkEsiDescriptio(Description) Then

                Dim frmDescMemo As New PeldaLix.frmMemoDescription

                frmDescMemo.SIE_Description = Description

                Dim bRegistrazioneDescrizione As Boolean = False
                ' Below 50 the text is stored with no dialog. At 50 or more the dialog lets the
                ' user confirm or edit it, and anything but OK stores nothing.
                If frmDescMemo.SIE_PecentualeParoleRiscontrate < 50 Then
                    bRegistrazioneDescrizione = True
                    DescriptionTextBox.Text = Description
                Else
                    If frmDescMemo.ShowDialog() = DialogResult.OK Then
                        bRegistrazioneDescrizione = True
                        Description = frmDescMemo.SIE_Description
                        If RapidInput.Visible Then
                            RapidInput.SIE_InsertedText = Description
                            DescriptionTextBox.Text = Description
                        Else
                            DescriptionTextBox.Text = Description

                        End If

                    End If

                End If

                If bRegistrazioneDescrizione Then
                    SQLStr = "INSERT INTO DESCRIPTIONS(DESCRIPTION_, IDKEY"
                    ' With MemoDescription 2, description Rent, key 3, currency EUR and amount
                    ' "12.50", the values are the normalized Rent, 3, the normalized EUR and "
                    ' 12.5", because Str puts a leading space before positive numbers. IDKEY is
                    ' the selected Stripe key id that chkEsiDescriptio filters on.
                    If MemoDescription = 1 Then
                        SQLStr = SQLStr + ") VALUES(" + SolteVo.SolteVo.ZALVIRIO_fnNormString(Description)
                        SQLStr = SQLStr + ", " & StripeKeyComboBox.SelectedValue
                        SQLStr = SQLStr + ")"
                    Else
                        SQLStr = SQLStr + ", CURRENCY_, AMOUNT) VALUES(" + SolteVo.SolteVo.ZALVIRIO_fnNormString(Description)
                        SQLStr = SQLStr + ", " & StripeKeyComboBox.SelectedValue
                        SQLStr = SQLStr + ", " + SolteVo.SolteVo.ZALVIRIO_fnNormString(CurrencyComboBox.Text)
                        SQLStr = SQLStr + ", " + Str(Val(SolteVo.SolteVo.ZALVIRIOFunViaPunti(AmountTextBox.Text)))
                        SQLStr = SQLStr + ")"
                    End If

                    SIE_OpenConnection(False)
                    Database.SIE_EseguiQuery(SQLStr, "", Nothing, False)
                    SIE_CloseConnection()

                    If Messaggi Then
                        MessageBox.Show(Translation.SIE_Lettura("M_000068"), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

                frmDescMemo = Nothing
            Else
                MessageBox.Show(Translation.SIE_Lettura("M_000069"), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


' Every path, including each validation failure, puts the bare description back and rebuilds the
' prefix.
ResetVideo:
            DescriptionTextBox.Text = Description
            InitData2Description(False)

        End If
    End Sub


    ''' <summary>
    ''' Compares upper-cased, trimmed text, so "rent " matches a stored "Rent". Rows with IDKey 0
    ''' are shared by all keys, and others belong to the selected key. Any result other than Nothing
    ''' counts as found.
    ''' </summary>
    Private Function chkEsiDescriptio(ByVal Des As String) As Boolean

        Dim SQLStr As String = "SELECT Description_ FROM DESCRIPTIONS WHERE TRIM(UPPER(Description_)) = " + SolteVo.SolteVo.ZALVIRIO_fnNormString(Des.Trim.ToUpper)

        SQLStr = SQLStr + " AND (IDKey = 0 OR IDKey = " & StripeKeyComboBox.SelectedValue & ")"

        SIE_OpenConnection(False)
        Dim Result As Object = Database.SIE_LeggiCampo(SQLStr, "")
        SIE_CloseConnection()

        If Result Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Strips the prefix and then adds it again, so after editing the prefix matches the current
    ''' name, email and checkboxes.
    ''' </summary>
    Private Sub txtMNDescription_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionTextBox.Validated
        InitData2Description(True)
        InitData2Description(False)

    End Sub

    Private Sub cbMNCurrency_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrencyComboBox.Validated

    End Sub

    Private Sub txtMNAmount_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmountTextBox.Validated

    End Sub

    ''' <summary>
    ''' When the editor is shown, toggling it off and on runs SIE_Fill again so a description just
    ''' stored appears in its list. SuspendLayout holds redraws during the toggle.
    ''' </summary>
    Private Sub btnMNDescriptionMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMNDescriptionMemo.Click
        chkMemoDescription(True)
        If RapidInput.Visible Then
            Me.SuspendLayout()
            Me.chkMNDescriptionRapidIn.Checked = False
            Me.chkMNDescriptionRapidIn.Checked = True
            Me.ResumeLayout()
        End If
    End Sub

    Private Sub RapidInput_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RapidInput.GotFocus
        EnableDescriptionMemoButton()
    End Sub

    ''' <summary>
    ''' Mode 0 disables the button. Mode 1 enables it once a description exists. Mode 2 needs a
    ''' description, a currency and a non-zero amount, so an amount of "0" disables it with
    ''' D_000090. When mode 2 is complete, and for -1 or any other value, the button is enabled and
    ''' the label keeps its previous text.
    ''' </summary>
    Private Sub EnableDescriptionMemoButton()
        Me.lMNAvvisoMemoDescr.Visible = True

        If MemoDescription = 0 Then
            Me.lMNAvvisoMemoDescr.Text = Translation.SIE_Lettura("D_000088")
            Me.btnMNDescriptionMemo.Enabled = False
            Exit Sub
        End If

        If MemoDescription = 1 Then
            Me.lMNAvvisoMemoDescr.Text = Translation.SIE_Lettura("D_000089")

            If DescrizioneCorrente() = "" Then
                Me.btnMNDescriptionMemo.Enabled = False
            Else
                Me.btnMNDescriptionMemo.Enabled = True
            End If

            Exit Sub
        End If

        If MemoDescription = 2 And (DescrizioneCorrente() = "" Or CurrencyComboBox.Text = "" Or Val(AmountTextBox.Text) = 0) Then

            Me.lMNAvvisoMemoDescr.Text = Translation.SIE_Lettura("D_000090")

            Me.btnMNDescriptionMemo.Enabled = False
        Else
            Me.btnMNDescriptionMemo.Enabled = True

        End If

    End Sub


    ''' <summary>
    ''' With the editor off, the prefix is removed from the box text; with it on, the editor's own
    ''' text is used.
    ''' </summary>
    Private Function DescrizioneCorrente() As String

        If chkMNDescriptionRapidIn.Checked = False Then
            Return NormalizzaDescrizione(DescriptionTextBox.Text, True).Trim
        Else
            Return RapidInput.SIE_InsertedText.Trim
        End If
    End Function

    ''' <summary>
    ''' Every change to the description, currency or amount, and every focus or mouse entry,
    ''' recomputes the memo hint and the button state.
    ''' </summary>
    Private Sub RapidInput_SIE_TextChanged() Handles RapidInput.SIE_TextChanged
        EnableDescriptionMemoButton()
    End Sub

    Private Sub cbMNCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrencyComboBox.SelectedIndexChanged
        EnableDescriptionMemoButton()
    End Sub

    Private Sub RapidInput_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RapidInput.LostFocus
        EnableDescriptionMemoButton()
    End Sub

    Private Sub txtMNAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountTextBox.TextChanged
        EnableDescriptionMemoButton()
    End Sub

    Private Sub txtMNDescription_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionTextBox.GotFocus
        EnableDescriptionMemoButton()
    End Sub

    Private Sub txtMNDescription_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionTextBox.LostFocus
        EnableDescriptionMemoButton()
    End Sub

    Private Sub cbMNCurrency_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrencyComboBox.GotFocus
        EnableDescriptionMemoButton()
    End Sub


    ''' <summary>
    ''' Mouse entry on currency, amount, description or the editor shows the memo hint; leaving
    ''' hides it through CampoLostFocus.
    ''' </summary>
    Private Sub cbMNCurrency_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrencyComboBox.MouseEnter
        EnableDescriptionMemoButton()
    End Sub

    Private Sub cbMNCurrency_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrencyComboBox.MouseLeave
        CampoLostFocus()
    End Sub

    Private Sub txtMNAmount_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmountTextBox.MouseEnter
        EnableDescriptionMemoButton()
    End Sub

    Private Sub txtMNAmount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmountTextBox.MouseLeave
        CampoLostFocus()
    End Sub

    Private Sub txtMNDescription_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionTextBox.MouseEnter
        EnableDescriptionMemoButton()
    End Sub

    Private Sub txtMNDescription_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionTextBox.MouseLeave
        CampoLostFocus()
    End Sub

    Private Sub RapidInput_SIE_MouseEnter() Handles RapidInput.SIE_MouseEnter
        EnableDescriptionMemoButton()
    End Sub

    Private Sub RapidInput_SIE_MouseLeave() Handles RapidInput.SIE_MouseLeave
        CampoLostFocus()
    End Sub

    ''' <summary>
    ''' Hides only the hint label; the memo button keeps its state.
    ''' </summary>
    Private Sub CampoLostFocus()
        Me.lMNAvvisoMemoDescr.Visible = False
    End Sub

    ''' <summary>
    ''' Stores the current customer without creating a link; nothing happens when CustomersSave is
    ''' False.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CustomerSave()
    End Sub

    ''' <summary>
    ''' Passed to CreateReportWind to choose the window title: the total report or the
    ''' reconciliation.
    ''' </summary>
    Private Enum ReportType
        TotalReport = 1
        Reconciliation = 2
    End Enum
End Class
