Imports System.ComponentModel
Imports System.Threading
Imports StripePay
''' <summary>
''' Drives the license dialog for trial, purchase and renewal. It loads customer and license data
''' from the SellaTra web service, works out a StatusFlag that decides which radio choices are
''' offered, and for purchases runs a Stripe payment followed by a chain of server validation steps
''' before writing the local License record.
''' </summary>
Public Class LicenseForm
    Private QuerySelezione As String = Ct_SQL_uQuerySelezione
    ''' <summary>
    ''' One-based Collection of the three maximum cut sizes from the price list. CaricaListini
    ''' appends them at load and DataCharge clears and refills them. CboTaglio reads items 1 and 2,
    ''' and endBuy reads item SelectedIndex + 1.
    ''' </summary>
    Private CollTagli As New Collection
    Private CollPrezzi As New Collection
    Private IVA As Double
    Private Bollo As Double
    Private DataCreazione As DateTime
    Private DataUltimoPagamento As DateTime
    Private Valido As Boolean
    Private GGProva As Integer
    Private SendEmail As Boolean = False
    ''' <summary>
    ''' Payment wait state read by the PayAction loop: 0 means still waiting, 1 is set by the
    ''' timerPayment tick once Stripe confirms payment, and -1 is set when the user closes the wait
    ''' form.
    ''' </summary>
    Private Paid As Integer = 0
    ''' <summary>
    ''' PaymentID and PaymentURL come either from a pending payment stored through LicenseForm2
    ''' (read in endBuy) or from a new link generated in OpenLink. An empty PaymentURL makes
    ''' OpenLink create a new link.
    ''' </summary>
    Private PaymentID As String = ""
    Private PaymentURL As String = ""
    Private SP As StripePay.StripePay
    ''' <summary>
    ''' Four-slot date array (indexes 0 to 3). LicenseConfirm replaces it wholesale with the
    ''' dialog's ClickTimes.
    ''' </summary>
    Private DataApprovazione() As Date = New Date(3) {}
    Private IDHW As String
    Private Registrato As Integer
    ''' <summary>
    ''' Holds one SFlagVaue value. MinimalStatusFlagDefinition and StatusFlagDefinition write it,
    ''' and MessaggiRinnovi reads it to set up the choice radios.
    ''' </summary>
    Private StatusFlag As Integer = 0
    Private CodiceLicenza As String

    Private WaitForPayments As PaymentWaitForm
    ''' <summary>
    ''' Stripe secret key decrypted in endBuy from the web service value. PaymentsParameters and the
    ''' payment verification calls use it. It stays unset if the key request fails.
    ''' </summary>
    Private _AppoStripeKey As String
    Private CustomerID As String = ""
    Private Enum SFlagVaue
        Nessuno = -1
        LicenzaScaduta = 0
        NonAccettato = 1
        Accettato = 2
        Demo = 3
        DemoScaduta = 4
        SessioniTerminate = 97
        TuttoOk = 99
    End Enum
    ''' <summary>
    ''' Acknowledges the disclaimer. It stamps the current local time into License.DataDisclaimer
    ''' (and, on a demo system, the hardware serial into License.IdHw), saves, stops the flashing
    ''' started in Load, and reveals and enables the groups that Load hid on a demo system.
    ''' </summary>
    Private Sub btnHoCapito_Click(sender As Object, e As EventArgs) Handles buttonUnderstood.Click
        Dim SN As New SellaTra.SerialNum
        IDHW = SN.SerialNumber
        If License.SistemaDemo Then License.IdHw = IDHW
        License.DataDisclaimer = Now
        License.Salva()
        timerWait.Enabled = False
        timerWait.Stop()
        groupChoice.Visible = True
        groupCustomer.Visible = True
        groupOthers.Visible = True
        buttonProceed.Visible = True
        ActivateFields()
        MessageBox.Show(CStr(Translation.SIE_Lettura("M_000047")), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The translator must be built before anything calls Translation.SIE_Lettura, so the language
    ''' setup comes first and every later text lookup in Load depends on it.
    ''' </summary>
    Private Sub frmGestioneLicenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SIE_DefCbo_Country(comboCountry)
        SolteVo.SolteVo.SIE_NomeFileLingua = _NomeFileLingua
        Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        Translation.SIE_TraslationForm(Me)
        ' Outside demo mode the stored hardware ID is reused. A new one is read from SerialNum and
        ' saved only when the stored one is empty, so later runs send the same ID to the server.
        If IDHW = "" And License.SistemaDemo = False Then
            IDHW = License.IdHw
            If fnIsemptyString(IDHW) Then
                Dim HwSN As New SellaTra.SerialNum
                IDHW = HwSN.SerialNumber
                HwSN = Nothing
                License.IdHw = IDHW
                License.Salva()
            End If
        End If
        ' Gives StatusFlag an early value for demo systems, missing license codes or zero
        ' remaining transactions. The non-demo branch below recomputes it in StatusFlagDefinition
        ' after DataCharge has loaded server data.
        If License.SistemaDemo Then
            MinimalStatusFlagDefinition()
        ElseIf License.CodiceLicenza Is Nothing Then
            MinimalStatusFlagDefinition()
        ElseIf License.NumeroTransazioni = 0 Then
            MinimalStatusFlagDefinition()
        End If
        ' Loads the price list before either branch, so CollTagli holds sizes when CboTaglio runs
        ' at the end of Load even on the demo path, where DataCharge does not run.
        CaricaListini()
        ' On a demo system everything but the disclaimer button is hidden and disabled. timerWait
        ' flashes that button until btnHoCapito_Click stops it and shows the groups again.
        If License.SistemaDemo Then
            radioTry.Checked = True
            buttonUnderstood.Visible = True
            pictureEvidence.Visible = True

            groupChoice.Visible = False
            groupCustomer.Visible = False
            groupOthers.Visible = False
            buttonProceed.Visible = False
            buttonProceed.Enabled = False

            timerWait.Enabled = True
            timerWait.Start()
        Else
            CodiceLicenza = License.CodiceLicenza
            ActivateFields()
            ' Appends when the disclaimer was accepted: the first 10 characters of the date's
            ' default string, then the time of day.
            textDisclaimer.Text = textDisclaimer.Text & Translation.SIE_Lettura(Ctm_000048) & " " & License.DataDisclaimer.Date.ToString.Substring(0, 10) & " " & Translation.SIE_Lettura(Ctm_000049) & " " & License.DataDisclaimer.TimeOfDay.ToString
            textDisclaimer.Text = textDisclaimer.Text.Replace(Ct_Maiuscolo, " ")
            ' Order matters: DataCharge sets DataServer, Pilota, DataUltimoPagamento and GGProva,
            ' StatusFlagDefinition reads them, and MessaggiRinnovi then acts on the resulting
            ' StatusFlag.
            DataCharge()
            StatusFlagDefinition()
            MessaggiRinnovi()
        End If
        Call SIE_Only_Type(textEmail, ValidationType.Only_Email)
        If (License.CodiceLicenza IsNot Nothing) Then
            Text = Translation.SIE_Lettura(Ctm_000050) & License.CodiceLicenza
        Else
            Text = Translation.SIE_Lettura(Ctm_000039)
        End If
        ' Rebuilds the cut list for both branches. Clearing the items also drops any selection
        ' made earlier in DataCharge.
        CboTaglio()
        Call _Common.ZALVIRIO_ColoraForm(Me)
        Dim SN As New SellaTra.SerialNum
        If My.Computer.Name = "devpc.example" And SN.SerialNumber = "3E612EA2" Then
            buttonAt.Visible = False
        Else
            buttonAt.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Uses Enabled rather than Visible for the groups. On a demo system, btnHoCapito_Click makes
    ''' them visible separately.
    ''' </summary>
    Private Sub ActivateFields()
        buttonUnderstood.Visible = False
        pictureEvidence.Visible = False
        groupChoice.Enabled = True
        groupCustomer.Enabled = True
        groupOthers.Enabled = True
        buttonProceed.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs only when a license code is known. A single SIE_M_GetCaricaTuttoStripe call returns
    ''' customer, license, privacy and price-list data, and on failure only the server's error
    ''' message is shown.
    ''' </summary>
    Private Sub DataCharge()
        If CodiceLicenza <> "" Then
            Dim WS As SellaTra.SieWS
            WS = New SellaTra.SieWS
            WS.SIE_WebServiceUrl = WebServiceUrl
            CodiceLicenza = License.CodiceLicenza
            Me.Text = Translation.SIE_Lettura(Ctm_000051) & CodiceLicenza
            WS.SIE_P_L_CodiceLicenza = CodiceLicenza
            If WS.SIE_M_GetCaricaTuttoStripe() Then
                DataServer = WS.SIE_P_DataServe
                CustomerID = WS.SIE_P_C_SCustomerID
                textCompany.Text = WS.SIE_P_C_Cliente
                textAddress1.Text = WS.SIE_P_C_SIndirizzo1
                textAddress2.Text = WS.SIE_P_C_SIndirizzo2
                textPostalCode.Text = WS.SIE_P_C_SPostalCode
                textCity.Text = WS.SIE_P_C_Localita
                textProvince.Text = WS.SIE_P_C_SProvinciaStato
                comboCountry.Text = WS.SIE_P_C_SNazione
                textVat.Text = WS.SIE_P_C_PIVA
                ' Keeps the VAT number as loaded in Tag. txtGLPIVA_Validating and
                ' PaymentsParameters compare the current text against it to detect an edited VAT
                ' number.
                textVat.Tag = textVat.Text
                textFiscalCode.Text = WS.SIE_P_C_CodFisc
                textEmail.Text = WS.SIE_P_C_Email
                textPec.Text = WS.SIE_P_C_SPEC
                textSdiCode.Text = WS.SIE_P_C_SSID
                DataUltimoPagamento = WS.SIE_P_L_SDataUltimoPagamento
                Valido = WS.SIE_P_L_SValido
                ' Mirrors the server's pilot flag into the local License and calls Salva only when
                ' the local value has to change.
                If WS.SIE_P_L_SPilota Then
                    Pilota = True
                Else
                    Pilota = False
                End If
                If Pilota Then
                    labelPilot.Visible = True
                    labelPilot.Text = "Utente Pilota"
                    If License.Pilota = False Then
                        License.Pilota = Pilota
                        License.Salva()
                    ElseIf License.Pilota = 0 Then
                        License.Pilota = Pilota
                        License.Salva()
                    End If
                Else
                    labelPilot.Visible = False
                    If License.Pilota Then
                        License.Pilota = False
                        License.Salva()
                    End If
                End If
                checkMultiCompany.Checked = WS.SIE_P_L_Multiaziendale
                GGProva = WS.SIE_P_L_SGGProva
                checkPrivacyTreatment.Checked = WS.SIE_P_P_PrivacyTrattamento
                checkPrivacyNewsletter.Checked = WS.SIE_P_P_PrivacyNewsletter
                checkPrivacyCommercial.Checked = WS.SIE_P_P_PrivacyCommerciale
                ' Clears before adding so the three server values replace the ones CaricaListini
                ' appended at load instead of following them. Items 1 to 3 then refer to this
                ' response.
                CollTagli.Clear()
                CollTagli.Add(WS.SIE_LST_SMAXTaglio1)
                CollTagli.Add(WS.SIE_LST_SMAXTaglio2)
                CollTagli.Add(WS.SIE_LST_SMAXTaglio3)
                CollPrezzi.Clear()
                CollPrezzi.Add(WS.SIE_LST_SprezzoTaglio1)
                CollPrezzi.Add(WS.SIE_LST_SprezzoTaglio2)
                CollPrezzi.Add(WS.SIE_LST_SprezzoTaglio3)
                IVA = WS.SIE_LST_SIVA
                Bollo = WS.SIE_LST_SBollo
                Call CboTaglio()
                ' The server cut is one-based and the combo is zero-based, so a server value of 2
                ' selects index 1. Zero or a negative value leaves the selection unchanged.
                If WS.SIE_P_L_STaglio > 0 Then
                    comboCut.SelectedIndex = WS.SIE_P_L_STaglio - 1
                End If
            Else
                MessageBox.Show(WS.SIE_P_MessaggioErrore)
            End If
            WS = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sends the form's customer and license data to the server. It returns an empty string on
    ''' success and the server's error message on failure, in which case CodiceLicenza and the title
    ''' are left unchanged.
    ''' </summary>
    Private Function DataSave() As String
        Dim WS As SellaTra.SieWS
        WS = New SellaTra.SieWS
        WS.SIE_WebServiceUrl = WebServiceUrl
        ' SNuovo is 1 for a first registration (no license code yet, which also sets SendEmail), 2
        ' when renewing, and 0 otherwise.
        If CodiceLicenza = "" Then
            SendEmail = True
            WS.SIE_P_L_SNuovo = 1
        ElseIf radioRenew.Checked Then
            WS.SIE_P_L_SNuovo = 2
        Else
            WS.SIE_P_L_SNuovo = 0
        End If
        WS.SIE_P_C_SCustomerID = CustomerID
        WS.SIE_P_C_Email = textEmail.Text.Trim
        WS.SIE_P_L_IDHW = IDHW
        WS.SIE_P_C_Cliente = textCompany.Text.Trim
        WS.SIE_P_C_SIndirizzo1 = textAddress1.Text.Trim
        WS.SIE_P_C_SIndirizzo2 = textAddress2.Text.Trim
        WS.SIE_P_C_SPostalCode = textPostalCode.Text.Trim
        WS.SIE_P_C_Localita = textCity.Text.Trim
        WS.SIE_P_C_SProvinciaStato = textProvince.Text.Trim
        WS.SIE_P_C_SNazione = comboCountry.Text.Trim
        WS.SIE_P_C_CodFisc = textFiscalCode.Text.Trim
        WS.SIE_P_C_PIVA = textVat.Text.Trim
        ' A combo with no selection (index -1) sends 0.
        WS.SIE_P_L_STaglio = comboCut.SelectedIndex + 1
        ' In VB, True converts to -1, so Checked * -1 sends 1 for checked and 0 for unchecked. The
        ' same pattern is used for the other flags.
        WS.SIE_P_P_PrivacyTrattamento = checkPrivacyTreatment.Checked * -1
        WS.SIE_P_P_PrivacyNewsletter = checkPrivacyNewsletter.Checked * -1
        WS.SIE_P_P_PrivacyCommerciale = checkPrivacyCommercial.Checked * -1
        WS.SIE_P_C_SPEC = textPec.Text.Trim
        WS.SIE_P_C_SSID = textSdiCode.Text.Trim
        WS.SIE_P_L_Multiaziendale = checkMultiCompany.Checked * -1
        WS.SIE_P_SDataDisclaimer = FormatDate(License.DataDisclaimer)
        WS.SIE_P_L_CodiceLicenza = CodiceLicenza
        ' On success the server may return a new license code (for example on first registration),
        ' and the form adopts it together with the server date.
        If WS.SIE_M_AbilitazioneProvvisoriaStripe Then
            CodiceLicenza = WS.SIE_P_L_CodiceLicenza
            DataServer = WS.SIE_P_DataServe
        Else
            Return WS.SIE_P_MessaggioErrore
        End If
        Text = Translation.SIE_Lettura("D_000017") & CodiceLicenza
        WS = Nothing
        Return ""
    End Function

    ''' <summary>
    ''' Collects one message per empty required field and shows them together. Email and privacy
    ''' consent are required in every mode, the billing fields only for buy or renew, and the cut
    ''' size only for buy.
    ''' </summary>
    Private Function chkValues() As Boolean
        Dim Mess As String = ""
        If textEmail.Text.Trim = "" Then
            Mess = Mess & MexEmptyField(labelEmail.Text)
        End If
        If radioBuy.Checked Or radioRenew.Checked Then
            If textCompany.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelCompany.Text)
            End If
            If textAddress1.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelAddress1.Text)
            End If
            If textPostalCode.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelPostalCode.Text)
            End If
            If textCity.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelCity.Text)
            End If
            If textProvince.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelProvince.Text)
            End If
            If comboCountry.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelCountry.Text)
            End If
            If textFiscalCode.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelFiscalCode.Text)
            End If
            If textVat.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelVat.Text)
            End If
            If textPec.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelPec.Text)
            End If
            If textSdiCode.Text.Trim = "" Then
                Mess = Mess & MexEmptyField(labelSdiCode.Text)
            End If
        End If
        If radioBuy.Checked Then 'Acquisto
            If comboCut.Text = "" Then
                Mess = Mess & MexEmptyField(labelCutSize.Text)
            End If
            ' If a multi-company license with more than one key is having the multi-company box
            ' unchecked, the purchase is refused at once with its own message and any
            ' missing-field messages are not shown.
            If License.MultiAzienda = 1 And checkMultiCompany.Checked = False And License.NumeroChiavi > 1 Then
                MessageBox.Show(CStr(Translation.SIE_Lettura("M_000047")), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
        If Not checkPrivacyTreatment.Checked Then
            Mess = Mess & MexEmptyField(checkPrivacyTreatment.Text)
        End If
        If Mess <> "" Then
            MessageBox.Show(Mess, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Passes the field's label text to the translator as a parameter, then reads the missing-field
    ''' template and appends DefaultValueOne.
    ''' </summary>
    Private Function MexEmptyField(Text As String) As String
        Translation.SIE_ParametriAdd = Text
        Return Translation.SIE_Lettura(Ctm_000053) & DefaultValueOne
    End Function

    ''' <summary>
    ''' Enables the customer fields only when buy is checked and does not disable them when it is
    ''' unchecked; rbTry_CheckedChanged disables them instead.
    ''' </summary>
    Private Sub rbBuy_CheckedChanged(sender As Object, e As EventArgs) Handles radioBuy.CheckedChanged
        If radioBuy.Checked Then
            Call EnableFieldsLCustomerData(True)
            checkMultiCompany.Visible = True
            checkConnInvoices.Visible = True
            labelCutSize.Visible = True
            comboCut.Visible = True
            textAmount.Visible = True
            labelAmount.Visible = True
            checkMultiCompany.Visible = True
            buttonProceed.Text = Translation.SIE_Lettura(Ctm_000054)
        Else
            checkMultiCompany.Visible = False
            checkConnInvoices.Visible = False
            labelCutSize.Visible = False
            comboCut.Visible = False
            textAmount.Visible = False
            labelAmount.Visible = False
            checkMultiCompany.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the customer fields on the form only. Neither the License record nor the server is
    ''' touched.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles buttonAt.Click
        textEmail.Text = Ct_Vuoto
        textCompany.Text = Ct_Vuoto
        textAddress1.Text = Ct_Vuoto
        textAddress2.Text = Ct_Vuoto
        textPostalCode.Text = Ct_Vuoto
        textCity.Text = Ct_Vuoto
        textProvince.Text = Ct_Vuoto
        comboCountry.Text = Ct_Vuoto
        textFiscalCode.Text = Ct_Vuoto
        textVat.Text = Ct_Vuoto
        textPec.Text = Ct_Vuoto
        textSdiCode.Text = Ct_Vuoto
    End Sub

    Private Sub ButtonsActivate(Activate As Boolean)
        buttonProceed.Enabled = Activate
        buttonCancel.Enabled = Activate
    End Sub

    ''' <summary>
    ''' Proceed and cancel stay disabled while the chosen action runs. PayAction pumps messages with
    ''' DoEvents, so a second click could otherwise re-enter. The early exits in EndTry and endBuy
    ''' rely on the ButtonsActivate(True) call at the end to re-enable them.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles buttonProceed.Click
        Call ButtonsActivate(False)
        If radioBuy.Checked Then
            Call endBuy()
        ElseIf radioTry.Checked Then
            Call EndTry()
        Else
            ' This branch handles renewal: it validates the fields, saves through DataSave, and
            ' then closes the form.
            If Not chkValues() Then
                Call ButtonsActivate(True)
                Exit Sub
            End If
            If DataSave() <> "" Then
                MessageBox.Show(CStr(Translation.SIE_Lettura("M_000014")), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Close()
            End If
            Close()
        End If
        Call ButtonsActivate(True)
    End Sub

    ''' <summary>
    ''' Trial activation. The server emails a text containing the hardware ID to the entered
    ''' address, and the user must type it back into UnlockCodeForm before the trial is registered
    ''' through DataSave.
    ''' </summary>
    Private Sub EndTry()
        If Not chkValues() Then
            Exit Sub
        End If
        Dim WS As SellaTra.SieWS
        WS = New SellaTra.SieWS
        WS.SIE_WebServiceUrl = WebServiceUrl
        With WS
            Translation.SIE_ParametriAdd = IDHW
            .SIE_P_STestoEmail = Translation.SIE_Lettura(Ctm_000206)
            .SIE_P_L_IDHW = License.IdHw
            .SIE_P_C_Email = textEmail.Text
            If .SIE_M_EmailIDHW() Then
                Dim frmID As New UnlockCodeForm
                If frmID.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' The stored ID is upper-cased before comparing it with what the dialog
                    ' returns. A mismatch stops activation before anything is saved.
                    If License.IdHw.ToUpper <> frmID.IdHw Then
                        MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000207)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000208)), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show(.SIE_P_MessaggioErrore)
                Exit Sub
            End If
            If DataSave() <> "" Then
                MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000209)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Keeps an existing local license code and adopts the one DataSave obtained only when
            ' none is stored.
            If License.CodiceLicenza Is Nothing Then
                License.CodiceLicenza = CodiceLicenza
            End If
            ' Starts the trial: the activation date is taken from the server date, 5 transactions
            ' are granted, the encrypted counter file is written with that same count, and both
            ' optional features are cleared before saving.
            License.DataAttivazione = DataServer.ToString
            License.NumeroTransazioni = 5
            Call New SieFormLib.FormLib().SIE_ScriviFile(SolteVo.SolteVo.SIE_AppPath & "\SIEbW106U.000", definizioneCryptazione(5, ""), True)
            License.MultiAzienda = 0
            License.ConnInvoices = 0
            License.Salva()
        End With
        If License.Errore <> "" Then
            MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000214)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Passes the trial length in days (GGProva) as the message parameter.
            Translation.SIE_ParametriAdd = GGProva
            MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000215)), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Close()
    End Sub

    ''' <summary>
    ''' Purchase flow. It validates the fields, fetches the Stripe key, loads the registration
    ''' state, takes or creates a payment, and then advances the server through validation steps 0,
    ''' 1 and 2, expecting Registrato to become -1, -2 and then 1. Any unexpected value stops the
    ''' flow before the local license is finalised.
    ''' </summary>
    Private Sub endBuy()
        If Not chkValues() Then
            Call ButtonsActivate(True)
            Exit Sub
        End If
        Translation.SIE_ParametriAdd = textAmount.Text
        ' Only a Yes to this question followed by a No to the next one aborts. A No here goes
        ' straight on to the purchase.
        If MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000216)), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly, False) = System.Windows.Forms.DialogResult.Yes Then
            If MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000217)), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly, False) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        Dim ID As Long
        Dim WS As SellaTra.SieWS
        Dim PP As LicenseForm2
        Dim PagamentoVerificato As Boolean = False
        WS = New SellaTra.SieWS
        WS.SIE_WebServiceUrl = WebServiceUrl
        ' If the key request fails, the error is shown but the flow continues with _AppoStripeKey
        ' unset.
        If WS.SIE_P_KEY Then
            _AppoStripeKey = SIE_DeCrypter(definizionedoppiaDescryptazione(WS.SIE_P_SSTKey), Ct_Chiave_Crypt)
        Else
            MessageBox.Show(WS.SIE_P_MessaggioErrore)
        End If
        WS = Nothing
        WS = New SellaTra.SieWS
        With WS
            .SIE_WebServiceUrl = WebServiceUrl
            .SIE_P_L_CodiceLicenza = CodiceLicenza
            If .SIE_M_GetCaricaDatiLicenzaStripe Then
                Registrato = .SIE_P_L_SRegistrato
                DataUltimoPagamento = .SIE_P_L_SDataUltimoPagamento
            Else
                MessageBox.Show(WS.SIE_P_MessaggioErrore)
                Exit Sub
            End If
        End With
        WS = Nothing
        ' Reads any pending payment saved by an earlier OpenLink, so an interrupted purchase
        ' resumes with the same payment ID and link.
        PP = New LicenseForm2
        If PP.Gp_Leggi Then
            PaymentID = PP.G_PaymentID
            PaymentURL = PP.G_PaymentUrl
        End If
        PP = Nothing
        If PaymentID <> "" Then
            Registrato = -1
        End If
        ' With a pending payment, the unprocessed shopping row is reused and Stripe is asked
        ' whether it is already paid. If so, the payment and DataSave steps below are skipped.
        If PaymentID <> "" Then
            ID = ShoppingID()
            If fnVerificaStripePyament(PaymentID, _AppoStripeKey) Then
                '--- OK Pagamento effettuato, bisogna registrare la vendita
                MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000228)), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                PagamentoVerificato = True
            End If
        Else
            ' Without a pending payment, the user confirms the order in LicenseConfirm, which
            ' returns the new shopping row ID or -1 if cancelled. Validation step 0 must then
            ' report Registrato = -1.
            ID = LicenseConfirm()
            If ID = -1 Then
                Exit Sub
            End If
            WS = New SellaTra.SieWS
            With WS
                .SIE_WebServiceUrl = WebServiceUrl
                .SIE_P_L_CodiceLicenza = CodiceLicenza
                .SIE_P_L_SParametroConvalida = 0
                If .SIE_M_ConvalidaOperazioni Then
                    Registrato = .SIE_P_L_SRegistrato
                Else
                    MessageBox.Show(WS.SIE_P_MessaggioErrore)
                    Exit Sub
                End If
            End With
            WS = Nothing
            If Registrato <> -1 Then
                MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000236)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If License.CodiceLicenza Is Nothing Then
                License.CodiceLicenza = CodiceLicenza
            End If
        End If

        ' PayAction blocks until Stripe confirms payment or the wait form is closed. The customer
        ' data is then saved and validation step 1 must report -2.
        If Not PagamentoVerificato Then
            If PayAction() Then
            Else
                Exit Sub
            End If
            If DataSave() <> "" Then
                MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000237)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            WS = New SellaTra.SieWS
            With WS
                .SIE_WebServiceUrl = WebServiceUrl
                .SIE_P_L_CodiceLicenza = CodiceLicenza
                .SIE_P_L_SParametroConvalida = 1
                If .SIE_M_ConvalidaOperazioni Then
                    Registrato = .SIE_P_L_SRegistrato
                Else
                    MessageBox.Show(WS.SIE_P_MessaggioErrore)
                    Exit Sub
                End If
            End With
            WS = Nothing
            If Registrato <> -2 Then
                MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000240)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ' The local license is saved before the final server step, so a failed save stops the flow
        ' before step 2 runs.
        License.Salva()
        If License.Errore <> "" Then
            MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000242)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        WS = New SellaTra.SieWS
        With WS
            .SIE_WebServiceUrl = WebServiceUrl
            .SIE_P_L_CodiceLicenza = CodiceLicenza
            .SIE_P_L_SParametroConvalida = 2
            If .SIE_M_ConvalidaOperazioni Then
                Registrato = .SIE_P_L_SRegistrato
            Else
                MessageBox.Show(WS.SIE_P_MessaggioErrore)
                Exit Sub
            End If
        End With
        WS = Nothing
        If Registrato <> 1 Then
            MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000245)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Closes the wait form if it is still open. Its FormClosing handler sets Paid to -1 at
        ' this point, which has no effect because PayAction has already returned.
        If WaitForPayments IsNot Nothing Then
            Me.timerPayment.Stop()
            Me.timerPayment.Enabled = False
            Me.WaitForPayments.Visible = False
            Me.WaitForPayments.Close()
        End If
        ' Reads the shopping row by the ID obtained earlier. Rows(0) requires that row to exist.
        Dim CSQ As String
        Dim Err As String = ""
        Dim DataTable As DataTable
        Call SIE_OpenConnection(False)
        CSQ = Ctm_000246 & CStr(ID)
        DataTable = Database.SIE_LeggiTab(CSQ, Err)
        Call SIE_CloseConnection()
        WS = New SellaTra.SieWS
        With WS
            .SIE_WebServiceUrl = WebServiceUrl
            .SIE_P_L_CodiceLicenza = License.CodiceLicenza
            ' Reading SIE_P_SVendita sends the sale details to the server. When it returns False,
            ' a plain-text summary of the same data is built and emailed to the info address
            ' instead, and the result of that email is not checked.
            .SIE_P_SDateLicenseView = FormatDate(CDate(DataTable.Rows(0)(Ctm_000247)))
            .SIE_P_SDateLicenseApproval = FormatDate(CDate(DataTable.Rows(0)(Ctm_000248)))
            .SIE_P_SDateUnfairClausesView = FormatDate(CDate(DataTable.Rows(0)(Ctm_000249)))
            .SIE_P_SDateUnfairClausesApproval = FormatDate(CDate(DataTable.Rows(0)(Ctm_000250)))
            .SIE_P_L_STaglio = CInt(DataTable.Rows(0)(Ctm_251)) 'taglio
            .SIE_P_L_SMultiKey = DataTable.Rows(0)(Ctm_Multikey)
            .SIE_P_L_SConnInvoices = DataTable.Rows(0)("ConnInvoices")
            .SIE_P_L_SPrezzo = DataTable.Rows(0)("Total")
            .SIE_P_SIDPagamento = PaymentID
            If Not .SIE_P_SVendita Then
                ' Resetting WS inside the With block is allowed because With evaluated its target
                ' once. The outer block keeps working on the first object, and the inner With uses
                ' the new one.
                WS = Nothing
                WS = New SellaTra.SieWS
                WS.SIE_WebServiceUrl = WebServiceUrl
                With WS
                    Dim Testo As String
                    Testo = Ctm_000258
                    Testo = Testo & Ct_Enter & Ctm_000259 & CStr(License.CodiceLicenza)
                    Testo = Testo & Ct_Enter & Ctm_000249 & FormatDate(CDate(DataTable.Rows(0)("DateLicenseView")))
                    Testo = Testo & Ct_Enter & Ctm_000250 & FormatDate(CDate(DataTable.Rows(0)("DateLicenseApproval")))
                    Testo = Testo & Ct_Enter & Ctm_000251 & FormatDate(CDate(DataTable.Rows(0)("DateUnfairClausesView")))
                    Testo = Testo & Ct_Enter & Ctm_000252 & FormatDate(CDate(DataTable.Rows(0)("DateUnfairClausesApproval")))
                    Testo = Testo & Ct_Enter & Ctm_000250 & DataTable.Rows(0)("IVA")
                    Testo = Testo & Ct_Enter & "Multi-KEY: " & IIf(DataTable.Rows(0)("Multikey") = True, 1, 0)
                    Testo = Testo & Ct_Enter & "Connessione con Fatturazione: " & IIf(DataTable.Rows(0)("ConnInvoices") = True, 1, 0)
                    Testo = Testo & Ct_Enter & Ctm_000259 & DataTable.Rows(0)("Total")
                    Testo = Testo & Ct_Enter & "Documerto ID: " & CStr(PaymentID)

                    .SIE_P_STestoEmail = Testo
                    .SIE_P_L_IDHW = License.IdHw
                    .SIE_P_C_Email = Ct_SIE_Mail_Info_PeldaLix
                    .SIE_M_EmailIDHW()
                End With
            End If
        End With
        WS = Nothing
        License.DataAcquisto = DataServer
        ' Collection is one-based, so combo index 0 maps to item 1. The chosen size also becomes
        ' the remaining transaction count and is written to the encrypted counter file.
        License.Taglio = CollTagli.Item(comboCut.SelectedIndex + 1)
        License.NumeroTransazioni = License.Taglio
        Call New SieFormLib.FormLib().SIE_ScriviFile(SolteVo.SolteVo.SIE_AppPath & "\SIEbW106O.000", definizioneCryptazione(CStr(License.Taglio), ""), True)
        License.MultiAzienda = IIf(checkMultiCompany.Checked, 1, 0)
        License.ConnInvoices = IIf(checkConnInvoices.Checked, 1, 0)
        License.Salva()
        ' Stores the payment ID and URL again with Gp_Modifica(True). OpenLink stored the same
        ' pair with False when it created the link.
        PP = New LicenseForm2
        PP.G_PaymentID = PaymentID
        PP.G_PaymentUrl = PaymentURL
        PP.Gp_Modifica(True)
        PP = Nothing
        MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000259)), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Close()
    End Sub

    ''' <summary>
    ''' Attached to the wait form's FormClosing through VB's relaxed delegate conversion, which lets
    ''' the parameterless sub handle the event. Setting Paid to -1 ends the PayAction loop as a
    ''' failure.
    ''' </summary>
    Private Sub WaitForPaymentsStop()
        Paid = -1
        Call StopTimer()
    End Sub

    ''' <summary>
    ''' Clears the reference once the form has closed, so the cleanup in endBuy skips a form that is
    ''' already gone.
    ''' </summary>
    Private Sub WaitForPaymentsClosed()
        WaitForPayments = Nothing
    End Sub

    ''' <summary>
    ''' Resets Paid, opens the payment page, starts polling and shows the wait form. The loop then
    ''' calls DoEvents and sleeps one second per pass, so timer ticks and the form's closing are
    ''' processed only during DoEvents. It returns True only when a tick sets Paid to 1.
    ''' </summary>
    Private Function PayAction() As Boolean
        Paid = 0
        If Not OpenLink(PaymentURL) Then
            Return False
        End If
        Me.timerPayment.Enabled = True
        Me.timerPayment.Start()
        WaitForPayments = New PaymentWaitForm
        AddHandler WaitForPayments.FormClosing, AddressOf WaitForPaymentsStop
        AddHandler WaitForPayments.FormClosed, AddressOf WaitForPaymentsClosed
        WaitForPayments.Show()
        While Paid = 0
            Application.DoEvents()
            Threading.Thread.Sleep(1000)
        End While
        If Paid = 1 Then
            Return True
        Else
            MessageBox.Show(CStr(Translation.SIE_Lettura(Ctm_000261)), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function

    ''' <summary>
    ''' With no URL it creates a new Stripe pay-now link from the form data and stores its ID and
    ''' URL through LicenseForm2 so endBuy can resume it later. With a URL it only rebuilds the
    ''' Stripe parameters and reopens that page. It returns False only when link generation reports
    ''' an error.
    ''' </summary>
    Private Function OpenLink(ByVal URL As String) As Boolean
        Dim P As LicenseForm2
        If URL = "" Then
            SP = New StripePay.StripePay
            Call PaymentsParameters()
            Dim Err As String = SP.SIE_Errors.SIE_Error
            If Err <> "" Then
                MessageBox.Show(Err)
                Return False
            End If
            If Not SP.SIE_GeneratePayNowLink Then
                Err = SP.SIE_Errors.SIE_Error
                MessageBox.Show(Err)
                Return False
            End If
            PaymentID = SP.SIE_ParametersOutput.SIE_PaymentID
            PaymentURL = SP.SIE_ParametersOutput.SIE_PayNowURL
            CustomerID = SP.SIE_ParametersOutput.SIE_CustomerID
            P = New LicenseForm2
            P.G_PaymentID = PaymentID
            P.G_PaymentUrl = PaymentURL
            P.Gp_Modifica(False)
            P = Nothing
            URL = SP.SIE_ParametersOutput.SIE_PayNowURL
        Else
            SP = New StripePay.StripePay
            Call PaymentsParameters()
        End If
        SIE_OpenWithSystem(URL)
        Return True
    End Function

    ''' <summary>
    ''' Copies the customer fields into the Stripe payment parameters. The SP instance must already
    ''' exist, because OpenLink creates it just before calling this.
    ''' </summary>
    Private Sub PaymentsParameters()
        With SP.SIE_PaymentParameters
            .SIE_sk_live_Key = _AppoStripeKey
            .SIE_CustomerName = textCompany.Text.Trim
            .SIE_CustomerAddr1 = textAddress1.Text.Trim
            .SIE_CustomerAddr2 = textAddress2.Text.Trim
            .SIE_CustomerCity = textCity.Text.Trim
            .SIE_CustomerCountry = comboCountry.Text.Trim
            .SIE_CustomerState = textProvince.Text.Trim
            .SIE_CustomerPostalCode = textPostalCode.Text.Trim
            .SIE_CustomerPec = textPec.Text.Trim
            .SIE_CustomerFeCode = textSdiCode.Text.Trim
            .SIE_CustomerFiscalID = textFiscalCode.Text.Trim
            .SIE_CustomerTaxIdType = Ct_Taxid_Type
            .SIE_CustomerTaxIdValue = textVat.Text.Trim
            ' Normalises the displayed amount before Val, which accepts only a dot as the decimal
            ' separator: "1 234,50" becomes "1234.50" and gives 1234.5.
            .SIE_Amount = Val((textAmount.Text.Replace(",", ".")).Replace(" ", ""))
            .SIE_Amount = 0.5
            .SIE_Currency = Ct_PaymentCurrency

            .SIE_Customer_Email = textEmail.Text
            .SIE_Description = textCompany.Text.Trim & Ct_trattino & textEmail.Text.Trim & Ct_spazio_trattino_spazio & CodiceLicenza

            ' The payment page is in Italian only when LicenseCode equals the Italian language
            ' constant; otherwise it uses English.
            If LicenseCode = Ct_TR_Lang_it_IT Then
                .SIE_Language = StripePay.PaymentParameters.SIE_Languages.Italiano
            Else
                .SIE_Language = StripePay.PaymentParameters.SIE_Languages.English
            End If
            .SIE_PaymentID = PaymentID
            ' When the VAT number differs from the value loaded by DataCharge, an empty customer
            ' ID is sent instead of the stored one. A missing stored ID is also sent as empty.
            If textVat.Text.Trim <> textVat.Tag.Trim Then
                .SIE_CustomerID = ""
            Else
                .SIE_CustomerID = IIf(CustomerID Is Nothing, "", CustomerID)
            End If
            .SIE_TypePayment = StripePay.PaymentParameters.TypePayment.Invoice
        End With
    End Sub

    Private Sub cbTaglio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCut.SelectedIndexChanged
        Call CalcPrice()
    End Sub

    ''' <summary>
    ''' Asks the server for the price of the selected cut (one-based, so index 2 asks for cut 3)
    ''' with the two options. The local SP hides the StripePay field of the same name, and a failed
    ''' request leaves it at 0, so the amount box shows a formatted zero.
    ''' </summary>
    Private Sub CalcPrice()
        Dim SP As Double, Taglio As Integer, Appo As String
        If comboCut.SelectedIndex <> -1 Then
            Taglio = comboCut.SelectedIndex + 1
            Dim WS As SellaTra.SieWS
            WS = New SellaTra.SieWS
            WS.SIE_WebServiceUrl = WebServiceUrl
            WS.SIE_P_L_STaglio = Taglio
            WS.SIE_P_L_SMultiKey = checkMultiCompany.Checked
            WS.SIE_P_L_SConnInvoices = checkConnInvoices.Checked
            If WS.SIE_P_SPrezzo Then
                SP = WS.SIE_P_L_SPrezzo
            End If
            Appo = SP.ToString
            textAmount.Text = eStr2Amount(Appo)
        End If
    End Sub

    ''' <summary>
    ''' Appends without clearing, which is safe only because Load calls it once. On failure the
    ''' collections stay empty, and CboTaglio then offers no sizes.
    ''' </summary>
    Private Sub CaricaListini()
        Dim WS As SellaTra.SieWS
        WS = New SellaTra.SieWS
        WS.SIE_WebServiceUrl = WebServiceUrl
        If WS.SIE_M_CaricaListini Then
            CollTagli.Add(WS.SIE_LST_SMAXTaglio1)
            CollTagli.Add(WS.SIE_LST_SMAXTaglio2)
            CollTagli.Add(WS.SIE_LST_SMAXTaglio3)
            CollPrezzi.Add(WS.SIE_LST_SprezzoTaglio1)
            CollPrezzi.Add(WS.SIE_LST_SprezzoTaglio2)
            CollPrezzi.Add(WS.SIE_LST_SprezzoTaglio3)
            IVA = WS.SIE_LST_SIVA
            Bollo = WS.SIE_LST_SBollo
            GGProva = WS.SIE_P_L_SGGProva
        Else
            MessageBox.Show(WS.SIE_P_MessaggioErrore)
            Exit Sub
        End If
        WS = Nothing
    End Sub

    ''' <summary>
    ''' Turns StatusFlag into the allowed radio choices and a message. Before activation only the
    ''' trial is offered, during a trial or after expiry only buying is offered, and on a valid
    ''' license only renewal is offered. Nessuno changes nothing.
    ''' </summary>
    Private Sub MessaggiRinnovi()
        Dim Mex As String = ""
        If StatusFlag = SFlagVaue.NonAccettato Or StatusFlag = SFlagVaue.Accettato Then
            Translation.SIE_ParametriAdd = GGProva
            Mex = Translation.SIE_Lettura(Ctm_000267)
            groupChoice.Enabled = True
            radioBuy.Enabled = False
            radioRenew.Enabled = False
            radioTry.Checked = True
        ElseIf StatusFlag = SFlagVaue.Demo Then
            Translation.SIE_ParametriAdd = GGProva
            Mex = Translation.SIE_Lettura("M_000027")
            MessageBox.Show(Mex, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Mex = ""
            radioTry.Enabled = False
            radioBuy.Checked = True
            groupChoice.Enabled = True
        ElseIf StatusFlag = SFlagVaue.DemoScaduta Then
            radioTry.Enabled = False
            radioBuy.Checked = True
            groupChoice.Enabled = True
            License.NumeroTransazioni = 0
            License.Salva()
        ElseIf StatusFlag = SFlagVaue.TuttoOk Then
            radioTry.Enabled = False
            radioBuy.Enabled = False
            radioRenew.Checked = True
        ElseIf StatusFlag = SFlagVaue.SessioniTerminate Then
            Mex = Translation.SIE_Lettura(Ctm_000269)
            radioTry.Enabled = False
            radioBuy.Checked = True
            groupChoice.Enabled = True
        ElseIf StatusFlag = SFlagVaue.LicenzaScaduta Then
            Mex = Translation.SIE_Lettura("M_000033")
            radioTry.Enabled = False
            radioBuy.Checked = True
            groupChoice.Enabled = True
            License.NumeroTransazioni = 0
            License.Salva()
        End If
        If Mex <> "" Then
            MessageBox.Show(Mex, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' The first matching test wins: a demo system or zero transactions gives NonAccettato, a set
    ''' activation date gives Accettato, and anything else gives Nessuno.
    ''' </summary>
    Private Sub MinimalStatusFlagDefinition()
        If License.SistemaDemo Then
            StatusFlag = SFlagVaue.NonAccettato
        ElseIf License.NumeroTransazioni = 0 Then
            StatusFlag = SFlagVaue.NonAccettato
        ElseIf License.DataAttivazione.Date <> DefaultDate.Date Then
            StatusFlag = SFlagVaue.Accettato
        Else
            StatusFlag = SFlagVaue.Nessuno
        End If
    End Sub

    ''' <summary>
    ''' The tests run in order and the first match wins. If none matches, StatusFlag keeps its
    ''' earlier value.
    ''' </summary>
    Private Sub StatusFlagDefinition()
        If License.SistemaDemo Then
            StatusFlag = SFlagVaue.NonAccettato
        ElseIf License.DataAttivazione = DefaultDate Then
            StatusFlag = SFlagVaue.Accettato
        ElseIf Pilota Then
            StatusFlag = SFlagVaue.TuttoOk
        ElseIf License.DataAttivazione <> DefaultDate And License.DataAcquisto = DefaultDate Then
            ' Converts the activation date to text and parses it back, so both steps use the
            ' current culture.
            Dim Data As Date = Date.Parse(CStr(License.DataAttivazione))
            If License.NumeroTransazioni = 0 Then
                StatusFlag = SFlagVaue.DemoScaduta
            ElseIf Data.AddDays(GGProva) > DataServer Then
                StatusFlag = SFlagVaue.Demo
            Else
                StatusFlag = SFlagVaue.DemoScaduta
            End If
        ElseIf License.DataAcquisto <> DefaultDate Then
            Dim Taglio As Integer = License.Taglio
            Dim Flag As Integer = License.NumeroTransazioni
            If DataUltimoPagamento.AddDays(365 + 1) < DataServer Then
                StatusFlag = SFlagVaue.LicenzaScaduta
            ElseIf DataUltimoPagamento.AddDays(365 + 1) >= DataServer And Taglio = -1 Then
                StatusFlag = SFlagVaue.TuttoOk
            ElseIf DataUltimoPagamento.AddDays(365 + 1) >= DataServer Then
                If Flag = 0 Then
                    StatusFlag = SFlagVaue.SessioniTerminate
                Else
                    StatusFlag = SFlagVaue.TuttoOk
                End If
            End If
        End If
    End Sub

    Private Sub Rinuncia_Click(sender As Object, e As EventArgs) Handles buttonCancel.Click

        Close()
    End Sub

    Private Sub rbTry_CheckedChanged(sender As Object, e As EventArgs) Handles radioTry.CheckedChanged
        If radioTry.Checked Then
            buttonProceed.Text = Translation.SIE_Lettura(Ctm_000271)
            Call EnableFieldsLCustomerData(False)
        End If
    End Sub

    ''' <summary>
    ''' Toggles only the TextBox and ComboBox controls directly inside groupCustomer, skipping the
    ''' one named in the test. Nested containers are not walked.
    ''' </summary>
    Private Sub EnableFieldsLCustomerData(Enable As Boolean)
        For Each Ctl As Control In groupCustomer.Controls
            If TypeOf Ctl Is TextBox Or TypeOf Ctl Is ComboBox Then
                If Ctl.Name <> "txtGLEmail" Then
                    Ctl.Enabled = Enable
                End If
            End If
        Next
    End Sub

    Private Sub rbAggiorna_CheckedChanged(sender As Object, e As EventArgs) Handles radioRenew.CheckedChanged
        If radioRenew.Checked Then
            buttonProceed.Text = Translation.SIE_Lettura(Ctm_000272)
        End If
    End Sub

    ''' <summary>
    ''' Each tick asks Stripe whether PaymentID has been paid. A confirmed payment sets Paid to 1
    ''' and stops the timer, which ends the PayAction loop.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles timerPayment.Tick
        If fnVerificaStripePyament(PaymentID, _AppoStripeKey) Then
            Paid = 1
            Call StopTimer()
            Exit Sub
        End If
        Paid = 0
    End Sub

    Private Sub StopTimer()
        Me.timerPayment.Stop()
        Me.timerPayment.Enabled = False
    End Sub

    Private Sub rbGLTrattamento_CheckedChanged(sender As Object, e As EventArgs) Handles checkPrivacyTreatment.CheckedChanged
    End Sub

    ''' <summary>
    ''' Alternates the disclaimer button between red on white and black on the application's button
    ''' background.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles timerWait.Tick
        If buttonUnderstood.ForeColor = Color.Red Then
            buttonUnderstood.ForeColor = Color.Black
            buttonUnderstood.BackColor = _Common.SIE_SfondoButton
        Else
            buttonUnderstood.ForeColor = Color.Red
            buttonUnderstood.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Builds three entries: the first two show sizes 1 and 2, doubled when multi-company is
    ''' checked (for example 100 becomes 200), and the third takes no parameter. The combo's index
    ''' plus one is the cut number sent to the server.
    ''' </summary>
    Private Sub CboTaglio()
        comboCut.Items.Clear()
        If CollTagli.Count = 0 Then Exit Sub ' price list refused: no sizes to offer
        Dim MoltiplicatoreTaglio As Integer = IIf(checkMultiCompany.Checked, 2, 1)

        Translation.SIE_ParametriAdd = CollTagli.Item(1) * MoltiplicatoreTaglio
        comboCut.Items.Add(Translation.SIE_Lettura(Ctm_000273))

        Translation.SIE_ParametriAdd = CollTagli.Item(2) * MoltiplicatoreTaglio
        comboCut.Items.Add(Translation.SIE_Lettura(Ctm_000274))

        comboCut.Items.Add(Translation.SIE_Lettura(Ctm_000275))
    End Sub

    ''' <summary>
    ''' The shown sizes change with the multi-company option, so the selection and amount are
    ''' cleared. The user must pick a cut again, which recalculates the price through CalcPrice.
    ''' </summary>
    Private Sub rbGLMultiAziendale_CheckedChanged(sender As Object, e As EventArgs) Handles checkMultiCompany.CheckedChanged
        CboTaglio()
        comboCut.Text = ""
        textAmount.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the order summary as a topmost modal dialog. It returns the shopping row ID and
    ''' records the dialog's click times on OK, and returns -1 otherwise. Unlike the server calls,
    ''' Taglio here receives the zero-based combo index.
    ''' </summary>
    Private Function LicenseConfirm() As Long
        Dim Frm As New LicenseForm2
        Frm.MultiAzienda = checkMultiCompany.Checked
        Frm.BConnInvoices = checkConnInvoices.Checked
        Frm.Taglio = comboCut.SelectedIndex
        Frm.Prezzo = Val((textAmount.Text.Replace(",", ".")).Replace(" ", ""))
        Frm.TopMost = True
        If Frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim ID As Long = Frm.ID
            Call ActivateFields()
            DataApprovazione = Frm.ClickTimes
            Return ID
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Reads the ID of an unprocessed SHOPPING row from the local database. endBuy uses it to
    ''' resume a purchase whose payment was already started.
    ''' </summary>
    Private Function ShoppingID() As Long
        Dim Err As String = ""
        Dim CSQ As String = "SELECT ID FROM SHOPPING WHERE Processed<>True"
        Call SIE_OpenConnection(False)
        Dim ID As Long = Database.SIE_LeggiCampo(CSQ, Err)
        Call SIE_CloseConnection()
        Return ID
    End Function

    ''' <summary>
    ''' Asks for confirmation only when a VAT number was loaded from the server and the text now
    ''' differs from it. Answering Yes cancels validation and keeps focus in the field; answering No
    ''' accepts the new number, and PaymentsParameters then sends an empty customer ID.
    ''' </summary>
    Private Sub txtGLPIVA_Validating(sender As Object, e As CancelEventArgs) Handles textVat.Validating
        If textVat.Tag.Trim IsNot DBNull.Value Then
            If textVat.Tag.trim <> "" Then
                If textVat.Text.Trim <> textVat.Tag.trim Then
                    If MessageBox.Show(CStr(Translation.SIE_Lettura("M_000023")), "", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = System.Windows.Forms.DialogResult.Yes Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggling the invoice option recalculates the price straight away. The multi-company option
    ''' clears the selection instead.
    ''' </summary>
    Private Sub rbGLInvoices_CheckedChanged(sender As Object, e As EventArgs) Handles checkConnInvoices.CheckedChanged
        Call CalcPrice()
    End Sub

    ''' <summary>
    ''' Opens the license text page in the system's default browser.
    ''' </summary>
    Private Sub lnkGLLicText_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGLLicText.LinkClicked
        SIE_OpenWithSystem("https://www.software-vendor.example/Download/PeldaLix-Lic-ITA.html")
    End Sub

    Private Sub lnkGLPRText_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGLPRText.LinkClicked
    End Sub
End Class
