''' <summary>
''' Prepares a summary form on load: it loads and applies a translation, colours the form, picks one
''' of three field layouts from two global flags, then checks that required fields are filled. Mask
''' runs first and sets visibility, positions and form size, and the checks use the same flags, so
''' only fields Mask shows are ever required. A missing field turns its label red and disables OK,
''' and a timer then makes every red label blink. The amount box rewrites its own text through a
''' global converter on every change.
''' </summary>
Public Class SummaryForm
    Private Sub Summary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The language file name must be stored before the next line, because the translator is
        ' built from the resource found under that name.
        SolteVo.SolteVo.SIE_NomeFileLingua = AppGlobals._NomeFileLingua
        AppGlobals.Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        ' The form's controls are translated first; the title is then read from the same
        ' translator by index.
        AppGlobals.Translation.SIE_TraslationForm(Me)
        Me.Text = AppGlobals.Translation.SIE_Lettura(29)
        AppGlobals._Common.ZALVIRIO_ColoraForm(Me)
        ' Layout is applied before validation so that visibility, positions and form size already
        ' match the flags the checks below test.
        Call Mask()

        ' Each check only ever disables OK and marks a label; nothing in this file re-enables OK
        ' or restores a colour. Text made only of spaces is not equal to "" and so counts as
        ' filled.
        If txtMNDescription.Text = "" Then
            lMNDescription.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        If cbMNCurrency.Text = "" Then
            lMNCurrency.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        If txtMNAmount.Text = "" Then
            lMNAmount.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        If txtMNEmail.Text = "" Then
            lMNEmail.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        If txtMNCustomer.Text = "" Then
            lMNCustomer.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        If cbMNLanguage.Text = "" Then
            lMNEmailLanguage.ForeColor = Color.Red
            btnSMOk.Enabled = False
        End If

        ' Address and tax fields are required only in the complete layout, the only one where Mask
        ' makes them visible.
        If AppGlobals._CompleteCustomerData = True Then
            If txtMNIndirizzo1.Text = "" Then
                lMNIndirizzo1.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If

            If txtMNLocalita.Text = "" Then
                lMNLocalita.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If

            If txtMNProvinciaStato.Text = "" Then
                lMNProvincia.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If

            If cboMNNazione.Text = "" Then
                lMNNazione.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If

            If txtMNCodFisc.Text = "" Then
                lMNCodFisc.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If

            If txtMNPIVA.Text = "" Then
                lMNPIVA.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If

            ' A certified email address or an electronic invoicing code is enough on its own. Both
            ' labels are marked only when both are empty: with the address filled and the code
            ' empty, the outer test is False and neither label changes.
            If txtMNPec.Text = "" And txtMNCodFattElettronica.Text = "" Then
                If txtMNPec.Text = "" Then
                    lMNPec.ForeColor = Color.Red
                    btnSMOk.Enabled = False
                End If
                If txtMNCodFattElettronica.Text = "" Then
                    lMNCodFattElettronica.ForeColor = Color.Red
                    btnSMOk.Enabled = False
                End If
            End If
        End If

        ' The postal code is required in the complete and RadarSecurity layouts, the two where
        ' Mask shows it; in the minimal layout it is hidden and not checked.
        If AppGlobals._CompleteCustomerData = True Or AppGlobals._RadarSecurity = True Then
            If txtMNPostalCode.Text = "" Then
                lMNCAP.ForeColor = Color.Red
                btnSMOk.Enabled = False
            End If
        End If

        ' The initial focus goes to the cancel button instead of OK.
        ' Focus has no effect before the window is shown; the active control takes it when shown.
        Me.ActiveControl = brnSMGoBack

        ' Blinking starts only when OK is still disabled after all checks, so a fully filled form
        ' shows no flashing.
        If btnSMOk.Enabled = False Then
            Timer1.Enabled = True
            Timer1.Start()
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips the visibility of every red label, so two ticks bring it back to its first
    ''' state. Only direct children of the form are visited, so a label placed inside a container
    ''' would not blink.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim obj As Control
        For Each obj In Me.Controls
            If TypeOf obj Is Label Then
                ' Loaded labels are red only through the checks above, which mark only fields Mask
                ' left visible, so toggling never exposes a field Mask hid.
                If obj.ForeColor = Color.Red Then
                    If obj.Visible = True Then
                        obj.Visible = False
                    Else
                        obj.Visible = True
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The converted text replaces the typed text on every change. Setting Text from inside its own
    ''' TextChanged handler raises the event again when the value differs, so the conversion runs on
    ''' its own output until it returns the text unchanged.
    ''' </summary>
    Private Sub txtSMAmount_TextChanged(sender As Object, e As EventArgs) Handles txtMNAmount.TextChanged
        txtMNAmount.Text = AppGlobals.eStr2Amount(txtMNAmount.Text)
    End Sub

    ''' <summary>
    ''' Chooses one layout from the two flags, giving the complete-data flag priority: when both are
    ''' True, the complete layout wins. Each branch sets visibility, a layout index and the form
    ''' size, and the shared controls are then moved by that index.
    ''' </summary>
    Private Sub Mask()
        Dim maskLevel As Integer

        If AppGlobals._CompleteCustomerData = True Then
            lMNIndirizzo1.Visible = True
            txtMNIndirizzo1.Visible = True
            lMNIndirizzo2.Visible = True
            txtMNIndirizzo2.Visible = True
            lMNCAP.Visible = True
            txtMNPostalCode.Visible = True
            lMNLocalita.Visible = True
            txtMNLocalita.Visible = True
            lMNProvincia.Visible = True
            txtMNProvinciaStato.Visible = True
            lMNNazione.Visible = True
            cboMNNazione.Visible = True
            lMNCodFisc.Visible = True
            txtMNCodFisc.Visible = True
            lMNPIVA.Visible = True
            txtMNPIVA.Visible = True
            lMNPec.Visible = True
            txtMNPec.Visible = True
            lMNCodFattElettronica.Visible = True
            txtMNCodFattElettronica.Visible = True

            ' Every extra field is moved to its place in layout 0; SIE_Offset returns the new
            ' location for the given control and index.
            lMNIndirizzo1.Location = AppGlobals.SIE_Offset(lMNIndirizzo1, 0)
            txtMNIndirizzo1.Location = AppGlobals.SIE_Offset(txtMNIndirizzo1, 0)
            lMNIndirizzo2.Location = AppGlobals.SIE_Offset(lMNIndirizzo2, 0)
            txtMNIndirizzo2.Location = AppGlobals.SIE_Offset(txtMNIndirizzo2, 0)
            lMNCAP.Location = AppGlobals.SIE_Offset(lMNCAP, 0)
            txtMNPostalCode.Location = AppGlobals.SIE_Offset(txtMNPostalCode, 0)
            lMNLocalita.Location = AppGlobals.SIE_Offset(lMNLocalita, 0)
            txtMNLocalita.Location = AppGlobals.SIE_Offset(txtMNLocalita, 0)
            lMNProvincia.Location = AppGlobals.SIE_Offset(lMNProvincia, 0)
            txtMNProvinciaStato.Location = AppGlobals.SIE_Offset(txtMNProvinciaStato, 0)
            lMNNazione.Location = AppGlobals.SIE_Offset(lMNNazione, 0)
            cboMNNazione.Location = AppGlobals.SIE_Offset(cboMNNazione, 0)
            lMNCodFisc.Location = AppGlobals.SIE_Offset(lMNCodFisc, 0)
            txtMNCodFisc.Location = AppGlobals.SIE_Offset(txtMNCodFisc, 0)
            lMNPIVA.Location = AppGlobals.SIE_Offset(lMNPIVA, 0)
            txtMNPIVA.Location = AppGlobals.SIE_Offset(txtMNPIVA, 0)
            lMNPec.Location = AppGlobals.SIE_Offset(lMNPec, 0)
            txtMNPec.Location = AppGlobals.SIE_Offset(txtMNPec, 0)
            lMNCodFattElettronica.Location = AppGlobals.SIE_Offset(lMNCodFattElettronica, 0)
            txtMNCodFattElettronica.Location = AppGlobals.SIE_Offset(txtMNCodFattElettronica, 0)
            ' maskLevel picks the layout passed to SIE_Offset: 0 is complete, 1 is
            ' RadarSecurity, 2 is minimal. It must follow the order of the branches.
            maskLevel = 0
            ' Form height grows with the rows shown: 404 for the minimal layout, 427 when only the
            ' postal code row is added, 23 pixels more, and 634 for all the address and tax rows.
            Me.Size = New Size(754, 634)
        ElseIf AppGlobals._RadarSecurity = True Then
            lMNIndirizzo1.Visible = False
            txtMNIndirizzo1.Visible = False
            lMNIndirizzo2.Visible = False
            txtMNIndirizzo2.Visible = False
            ' RadarSecurity shows only the postal code row among the extra fields, positioned with
            ' index 1, matching the load check that requires it.
            lMNCAP.Visible = True
            lMNCAP.Location = AppGlobals.SIE_Offset(lMNCAP, 1)
            txtMNPostalCode.Visible = True
            txtMNPostalCode.Location = AppGlobals.SIE_Offset(txtMNPostalCode, 1)
            lMNLocalita.Visible = False
            txtMNLocalita.Visible = False
            lMNProvincia.Visible = False
            txtMNProvinciaStato.Visible = False
            lMNNazione.Visible = False
            cboMNNazione.Visible = False
            lMNCodFisc.Visible = False
            txtMNCodFisc.Visible = False
            lMNPIVA.Visible = False
            txtMNPIVA.Visible = False
            lMNPec.Visible = False
            txtMNPec.Visible = False
            lMNCodFattElettronica.Visible = False
            txtMNCodFattElettronica.Visible = False
            maskLevel = 1
            Me.Size = New Size(754, 427)
        Else
            ' The minimal layout hides every extra field, so the load checks leave them unmarked.
            lMNIndirizzo1.Visible = False
            txtMNIndirizzo1.Visible = False
            lMNIndirizzo2.Visible = False
            txtMNIndirizzo2.Visible = False
            lMNCAP.Visible = False
            txtMNPostalCode.Visible = False
            lMNLocalita.Visible = False
            txtMNLocalita.Visible = False
            lMNProvincia.Visible = False
            txtMNProvinciaStato.Visible = False
            lMNNazione.Visible = False
            cboMNNazione.Visible = False
            lMNCodFisc.Visible = False
            txtMNCodFisc.Visible = False
            lMNPIVA.Visible = False
            txtMNPIVA.Visible = False
            lMNPec.Visible = False
            txtMNPec.Visible = False
            lMNCodFattElettronica.Visible = False
            txtMNCodFattElettronica.Visible = False
            maskLevel = 2
            Me.Size = New Size(754, 404)
        End If

        ' The common fields and both buttons are moved by whichever index the branch chose, so
        ' they sit below however many extra rows are shown.
        lMNEmailLanguage.Location = AppGlobals.SIE_Offset(lMNEmailLanguage, maskLevel)
        cbMNLanguage.Location = AppGlobals.SIE_Offset(cbMNLanguage, maskLevel)
        lMNDescription.Location = AppGlobals.SIE_Offset(lMNDescription, maskLevel)
        txtMNDescription.Location = AppGlobals.SIE_Offset(txtMNDescription, maskLevel)
        lMNCurrency.Location = AppGlobals.SIE_Offset(lMNCurrency, maskLevel)
        cbMNCurrency.Location = AppGlobals.SIE_Offset(cbMNCurrency, maskLevel)
        lMNAmount.Location = AppGlobals.SIE_Offset(lMNAmount, maskLevel)
        txtMNAmount.Location = AppGlobals.SIE_Offset(txtMNAmount, maskLevel)
        lMNDisclaimer.Location = AppGlobals.SIE_Offset(lMNDisclaimer, maskLevel)
        txtMNDisclaimer.Location = AppGlobals.SIE_Offset(txtMNDisclaimer, maskLevel)
        brnSMGoBack.Location = AppGlobals.SIE_Offset(brnSMGoBack, maskLevel)
        btnSMOk.Location = AppGlobals.SIE_Offset(btnSMOk, maskLevel)
    End Sub
End Class
