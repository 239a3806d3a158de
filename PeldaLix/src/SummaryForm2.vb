' Shows a translated, colour-themed summary form and flags required fields the user left empty
' before they can confirm. On load, each empty field turns its label red and disables the OK
' button. The address and tax fields count as required only when _CompleteCustomerData is set, and
' the postal code when either that flag or _RadarSecurity is set. If anything is missing, a timer
' makes the red labels blink. The amount box is reformatted through eStr2Amount on every edit.
Imports SolteVo.SolteVo
Imports SIE_Translator

Public Class SummaryForm2
    Private Sub Summary_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The language file name is assigned first because the next line looks up the translation
        ' resource by this name.
        SIE_NomeFileLingua = _NomeFileLingua

        ' The translation text is read from the image resources under the language file name and
        ' converted with CStr before the translator is built from it.
        Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua)))
        Translation.SIE_TraslationForm(Me)
        ' The caption is set after the whole form is translated, so the bcSM_MessTitolo entry
        ' decides the title.
        Me.Text = Translation.SIE_Lettura("bcSM_MessTitolo")
        _Common.ZALVIRIO_ColoraForm(Me)


        'Verifica di come impostare i dati nel caso di pagamento tramite Fattura 
        If txtSMDescription.Text = "" Then
            lSMDescription.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If
        If cbSMCurrency.Text = "" Then
            lSMCurrency.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If
        If txtSMAmount.Text = "" Then
            lSMAmount.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If
        If txtSMEmail.Text = "" Then
            lSMEmail.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If
        If txtSMCustomer.Text = "" Then
            lSMCustomer.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        ' Altro 
        If cbSMLanguage.Text = "" Then
            lSMEmailLanguage.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If
        If cbSMLanguage.Text = "" Then
            lSMEmailLanguage.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        ' These nine address and tax fields are checked only when the full customer data flag is
        ' True; when it is False, none of them affect the OK button.
        If _CompleteCustomerData = True Then


            ' Anagrafica Cliente inserita nella pagina 3 
            If txtSMIndirizzo1.Text = "" Then
                lSMIndirizzo1.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMIndirizzo2.Text = "" Then
                lSMIndirizzo2.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMLocalita.Text = "" Then
                lSMLocalita.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMProvinciaStato.Text = "" Then
                lSMProvinciaStato.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMNazione.Text = "" Then
                lSMNazione.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMCodFisc.Text = "" Then
                lSMCodFisc.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMPIVA.Text = "" Then
                lSMPIVA.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMPec.Text = "" Then
                lSMPec.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
            If txtSMCodFattElettronica.Text = "" Then
                lSMCodFattElettronica.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
        End If
        ' With _CompleteCustomerData False but _RadarSecurity True, the postal code is the only
        ' extra field checked.
        If _CompleteCustomerData = True Or _RadarSecurity = True Then
            If txtSMPostalCode.Text = "" Then
                lSMCAP.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
        End If

        ' Focus goes to the back button whether or not the OK button ended up enabled.
        brnSMGoBack.Focus()
        ' The blink timer starts only when the OK button is disabled at this point.
        If btnSMOk.Enabled = False Then
            Timer1.Enabled = True
            Timer1.Start()
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Each tick flips Visible on labels in Me.Controls whose colour is red, so marked labels
        ' blink at the timer's interval; labels nested inside containers are not visited.
        For Each c As Control In Me.Controls
            If TypeOf c Is Label Then
                If c.ForeColor = Color.Red Then
                    If c.Visible = True Then
                        c.Visible = False
                    Else
                        c.Visible = True
                    End If

                End If
            End If
        Next

    End Sub

    Private Sub txtSMAmount_TextChanged(sender As Object, e As EventArgs) Handles txtSMAmount.TextChanged
        ' Each edit passes the current text through eStr2Amount and writes the result back into
        ' the box.
        txtSMAmount.Text = eStr2Amount(txtSMAmount.Text)
    End Sub


End Class
