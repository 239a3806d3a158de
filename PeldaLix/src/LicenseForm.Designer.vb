<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LicenseForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseForm))
        Me.groupChoice = New System.Windows.Forms.GroupBox()
        Me.radioRenew = New System.Windows.Forms.RadioButton()
        Me.radioBuy = New System.Windows.Forms.RadioButton()
        Me.radioTry = New System.Windows.Forms.RadioButton()
        Me.groupCustomer = New System.Windows.Forms.GroupBox()
        Me.comboCountry = New System.Windows.Forms.ComboBox()
        Me.labelSdiCode = New System.Windows.Forms.Label()
        Me.textSdiCode = New System.Windows.Forms.TextBox()
        Me.labelPec = New System.Windows.Forms.Label()
        Me.textPec = New System.Windows.Forms.TextBox()
        Me.labelCountry = New System.Windows.Forms.Label()
        Me.labelAddress2 = New System.Windows.Forms.Label()
        Me.textAddress2 = New System.Windows.Forms.TextBox()
        Me.labelCompany = New System.Windows.Forms.Label()
        Me.textCompany = New System.Windows.Forms.TextBox()
        Me.labelAddress1 = New System.Windows.Forms.Label()
        Me.textAddress1 = New System.Windows.Forms.TextBox()
        Me.labelPostalCode = New System.Windows.Forms.Label()
        Me.textEmail = New System.Windows.Forms.TextBox()
        Me.textPostalCode = New System.Windows.Forms.TextBox()
        Me.labelEmail = New System.Windows.Forms.Label()
        Me.labelCity = New System.Windows.Forms.Label()
        Me.textCity = New System.Windows.Forms.TextBox()
        Me.labelProvince = New System.Windows.Forms.Label()
        Me.textProvince = New System.Windows.Forms.TextBox()
        Me.labelFiscalCode = New System.Windows.Forms.Label()
        Me.textFiscalCode = New System.Windows.Forms.TextBox()
        Me.labelVat = New System.Windows.Forms.Label()
        Me.textVat = New System.Windows.Forms.TextBox()
        Me.textAmount = New System.Windows.Forms.TextBox()
        Me.labelAmount = New System.Windows.Forms.Label()
        Me.labelPilot = New System.Windows.Forms.Label()
        Me.labelCutSize = New System.Windows.Forms.Label()
        Me.comboCut = New System.Windows.Forms.ComboBox()
        Me.checkPrivacyCommercial = New System.Windows.Forms.CheckBox()
        Me.checkPrivacyNewsletter = New System.Windows.Forms.CheckBox()
        Me.checkPrivacyTreatment = New System.Windows.Forms.CheckBox()
        Me.buttonAt = New System.Windows.Forms.Button()
        Me.textDisclaimer = New System.Windows.Forms.TextBox()
        Me.buttonUnderstood = New System.Windows.Forms.Button()
        Me.buttonProceed = New System.Windows.Forms.Button()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.timerPayment = New System.Windows.Forms.Timer(Me.components)
        Me.timerWait = New System.Windows.Forms.Timer(Me.components)
        Me.checkMultiCompany = New System.Windows.Forms.CheckBox()
        Me.groupOthers = New System.Windows.Forms.GroupBox()
        Me.checkConnInvoices = New System.Windows.Forms.CheckBox()
        Me.lnkGLPRText = New System.Windows.Forms.LinkLabel()
        Me.lnkGLLicText = New System.Windows.Forms.LinkLabel()
        Me.pictureEvidence = New System.Windows.Forms.PictureBox()
        Me.groupChoice.SuspendLayout()
        Me.groupCustomer.SuspendLayout()
        Me.groupOthers.SuspendLayout()
        CType(Me.pictureEvidence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupChoice
        '
        Me.groupChoice.Controls.Add(Me.radioRenew)
        Me.groupChoice.Controls.Add(Me.radioBuy)
        Me.groupChoice.Controls.Add(Me.radioTry)
        Me.groupChoice.Enabled = False
        Me.groupChoice.Location = New System.Drawing.Point(4, 7)
        Me.groupChoice.Name = "gbGLChoice"
        Me.groupChoice.Size = New System.Drawing.Size(486, 49)
        Me.groupChoice.TabIndex = 0
        Me.groupChoice.TabStop = False
        Me.groupChoice.Text = "GroupBox1"
        '
        'radioRenew
        '
        Me.radioRenew.AutoSize = True
        Me.radioRenew.Location = New System.Drawing.Point(298, 19)
        Me.radioRenew.Name = "rbGLAggiorna"
        Me.radioRenew.Size = New System.Drawing.Size(162, 17)
        Me.radioRenew.TabIndex = 2
        Me.radioRenew.TabStop = True
        Me.radioRenew.Text = "Aggiorna parametri di Pagam."
        Me.radioRenew.UseVisualStyleBackColor = True
        '
        'radioBuy
        '
        Me.radioBuy.AutoSize = True
        Me.radioBuy.Location = New System.Drawing.Point(148, 19)
        Me.radioBuy.Name = "rbGLBuy"
        Me.radioBuy.Size = New System.Drawing.Size(136, 17)
        Me.radioBuy.TabIndex = 1
        Me.radioBuy.TabStop = True
        Me.radioBuy.Text = "Aggiorna parametri"
        Me.radioBuy.UseVisualStyleBackColor = True
        '
        'radioTry
        '
        Me.radioTry.AutoSize = True
        Me.radioTry.Location = New System.Drawing.Point(13, 19)
        Me.radioTry.Name = "rbGLTry"
        Me.radioTry.Size = New System.Drawing.Size(117, 17)
        Me.radioTry.TabIndex = 0
        Me.radioTry.TabStop = True
        Me.radioTry.Text = "Continua in modalità Demo"
        Me.radioTry.UseVisualStyleBackColor = True
        '
        'groupCustomer
        '
        Me.groupCustomer.Controls.Add(Me.comboCountry)
        Me.groupCustomer.Controls.Add(Me.labelSdiCode)
        Me.groupCustomer.Controls.Add(Me.textSdiCode)
        Me.groupCustomer.Controls.Add(Me.labelPec)
        Me.groupCustomer.Controls.Add(Me.textPec)
        Me.groupCustomer.Controls.Add(Me.labelCountry)
        Me.groupCustomer.Controls.Add(Me.labelAddress2)
        Me.groupCustomer.Controls.Add(Me.textAddress2)
        Me.groupCustomer.Controls.Add(Me.labelCompany)
        Me.groupCustomer.Controls.Add(Me.textCompany)
        Me.groupCustomer.Controls.Add(Me.labelAddress1)
        Me.groupCustomer.Controls.Add(Me.textAddress1)
        Me.groupCustomer.Controls.Add(Me.labelPostalCode)
        Me.groupCustomer.Controls.Add(Me.textEmail)
        Me.groupCustomer.Controls.Add(Me.textPostalCode)
        Me.groupCustomer.Controls.Add(Me.labelEmail)
        Me.groupCustomer.Controls.Add(Me.labelCity)
        Me.groupCustomer.Controls.Add(Me.textCity)
        Me.groupCustomer.Controls.Add(Me.labelProvince)
        Me.groupCustomer.Controls.Add(Me.textProvince)
        Me.groupCustomer.Controls.Add(Me.labelFiscalCode)
        Me.groupCustomer.Controls.Add(Me.textFiscalCode)
        Me.groupCustomer.Controls.Add(Me.labelVat)
        Me.groupCustomer.Controls.Add(Me.textVat)
        Me.groupCustomer.Enabled = False
        Me.groupCustomer.Location = New System.Drawing.Point(10, 65)
        Me.groupCustomer.Name = "gbGLCustomerData"
        Me.groupCustomer.Size = New System.Drawing.Size(466, 290)
        Me.groupCustomer.TabIndex = 104
        Me.groupCustomer.TabStop = False
        Me.groupCustomer.Text = "Dati Cliente"
        '
        'comboCountry
        '
        Me.comboCountry.FormattingEnabled = True
        Me.comboCountry.Location = New System.Drawing.Point(112, 177)
        Me.comboCountry.Name = "cboGLNazione"
        Me.comboCountry.Size = New System.Drawing.Size(348, 21)
        Me.comboCountry.TabIndex = 67
        '
        'labelSdiCode
        '
        Me.labelSdiCode.AutoSize = True
        Me.labelSdiCode.Location = New System.Drawing.Point(9, 269)
        Me.labelSdiCode.Name = "lGLCodFattElettronica"
        Me.labelSdiCode.Size = New System.Drawing.Size(101, 13)
        Me.labelSdiCode.TabIndex = 66
        Me.labelSdiCode.Text = "Cod. Fattura Elettr."
        '
        'textSdiCode
        '
        Me.textSdiCode.Location = New System.Drawing.Point(112, 266)
        Me.textSdiCode.MaxLength = 20
        Me.textSdiCode.Name = "txtGLCodFattElettronica"
        Me.textSdiCode.Size = New System.Drawing.Size(348, 20)
        Me.textSdiCode.TabIndex = 14
        '
        'labelPec
        '
        Me.labelPec.AutoSize = True
        Me.labelPec.Location = New System.Drawing.Point(9, 247)
        Me.labelPec.Name = "lGLPEC"
        Me.labelPec.Size = New System.Drawing.Size(28, 13)
        Me.labelPec.TabIndex = 64
        Me.labelPec.Text = "PEC"
        '
        'textPec
        '
        Me.textPec.Location = New System.Drawing.Point(112, 244)
        Me.textPec.MaxLength = 100
        Me.textPec.Name = "txtGLPec"
        Me.textPec.Size = New System.Drawing.Size(348, 20)
        Me.textPec.TabIndex = 13
        '
        'labelCountry
        '
        Me.labelCountry.AutoSize = True
        Me.labelCountry.Location = New System.Drawing.Point(9, 180)
        Me.labelCountry.Name = "lGLNazione"
        Me.labelCountry.Size = New System.Drawing.Size(46, 13)
        Me.labelCountry.TabIndex = 62
        Me.labelCountry.Text = "Nazione"
        '
        'labelAddress2
        '
        Me.labelAddress2.AutoSize = True
        Me.labelAddress2.Location = New System.Drawing.Point(9, 88)
        Me.labelAddress2.Name = "lGLIndirizzo2"
        Me.labelAddress2.Size = New System.Drawing.Size(51, 13)
        Me.labelAddress2.TabIndex = 60
        Me.labelAddress2.Text = "Indirizzo2"
        '
        'textAddress2
        '
        Me.textAddress2.Location = New System.Drawing.Point(112, 85)
        Me.textAddress2.MaxLength = 50
        Me.textAddress2.Name = "txtGLIndirizzo2"
        Me.textAddress2.Size = New System.Drawing.Size(348, 20)
        Me.textAddress2.TabIndex = 6
        '
        'labelCompany
        '
        Me.labelCompany.AutoSize = True
        Me.labelCompany.Location = New System.Drawing.Point(9, 41)
        Me.labelCompany.Name = "lGLRagioneSociale"
        Me.labelCompany.Size = New System.Drawing.Size(85, 13)
        Me.labelCompany.TabIndex = 8
        Me.labelCompany.Text = "Ragione Sociale"
        '
        'textCompany
        '
        Me.textCompany.Location = New System.Drawing.Point(112, 38)
        Me.textCompany.MaxLength = 50
        Me.textCompany.Name = "txtGLRagioneSociale"
        Me.textCompany.Size = New System.Drawing.Size(348, 20)
        Me.textCompany.TabIndex = 4
        '
        'labelAddress1
        '
        Me.labelAddress1.AutoSize = True
        Me.labelAddress1.Location = New System.Drawing.Point(9, 65)
        Me.labelAddress1.Name = "lGLIndirizzo1"
        Me.labelAddress1.Size = New System.Drawing.Size(51, 13)
        Me.labelAddress1.TabIndex = 10
        Me.labelAddress1.Text = "Indirizzo1"
        '
        'textAddress1
        '
        Me.textAddress1.Location = New System.Drawing.Point(112, 62)
        Me.textAddress1.MaxLength = 50
        Me.textAddress1.Name = "txtGLIndirizzo1"
        Me.textAddress1.Size = New System.Drawing.Size(348, 20)
        Me.textAddress1.TabIndex = 5
        '
        'labelPostalCode
        '
        Me.labelPostalCode.AutoSize = True
        Me.labelPostalCode.Location = New System.Drawing.Point(9, 111)
        Me.labelPostalCode.Name = "lGLCAP"
        Me.labelPostalCode.Size = New System.Drawing.Size(78, 13)
        Me.labelPostalCode.TabIndex = 12
        Me.labelPostalCode.Text = "CAP"
        '
        'textEmail
        '
        Me.textEmail.Location = New System.Drawing.Point(112, 15)
        Me.textEmail.MaxLength = 100
        Me.textEmail.Name = "txtGLEmail"
        Me.textEmail.Size = New System.Drawing.Size(348, 20)
        Me.textEmail.TabIndex = 3
        '
        'textPostalCode
        '
        Me.textPostalCode.Location = New System.Drawing.Point(112, 108)
        Me.textPostalCode.MaxLength = 20
        Me.textPostalCode.Name = "txtGLPostalCode"
        Me.textPostalCode.Size = New System.Drawing.Size(348, 20)
        Me.textPostalCode.TabIndex = 7
        '
        'labelEmail
        '
        Me.labelEmail.AutoSize = True
        Me.labelEmail.Location = New System.Drawing.Point(9, 18)
        Me.labelEmail.Name = "lGLEmail"
        Me.labelEmail.Size = New System.Drawing.Size(32, 13)
        Me.labelEmail.TabIndex = 30
        Me.labelEmail.Text = "E-Mail Service"
        '
        'labelCity
        '
        Me.labelCity.AutoSize = True
        Me.labelCity.Location = New System.Drawing.Point(9, 134)
        Me.labelCity.Name = "lGLLocalita"
        Me.labelCity.Size = New System.Drawing.Size(44, 13)
        Me.labelCity.TabIndex = 14
        Me.labelCity.Text = "Località"
        '
        'textCity
        '
        Me.textCity.Location = New System.Drawing.Point(112, 131)
        Me.textCity.MaxLength = 50
        Me.textCity.Name = "txtGLLocalita"
        Me.textCity.Size = New System.Drawing.Size(348, 20)
        Me.textCity.TabIndex = 8
        '
        'labelProvince
        '
        Me.labelProvince.AutoSize = True
        Me.labelProvince.Location = New System.Drawing.Point(9, 157)
        Me.labelProvince.Name = "lGLProvincia"
        Me.labelProvince.Size = New System.Drawing.Size(51, 13)
        Me.labelProvince.TabIndex = 16
        Me.labelProvince.Text = "Provincia"
        '
        'textProvince
        '
        Me.textProvince.Location = New System.Drawing.Point(112, 154)
        Me.textProvince.MaxLength = 50
        Me.textProvince.Name = "txtGLProvinciaStato"
        Me.textProvince.Size = New System.Drawing.Size(348, 20)
        Me.textProvince.TabIndex = 9
        '
        'labelFiscalCode
        '
        Me.labelFiscalCode.AutoSize = True
        Me.labelFiscalCode.Location = New System.Drawing.Point(9, 203)
        Me.labelFiscalCode.Name = "lGLCodFisc"
        Me.labelFiscalCode.Size = New System.Drawing.Size(76, 13)
        Me.labelFiscalCode.TabIndex = 18
        Me.labelFiscalCode.Text = "Codice Fiscale"
        '
        'textFiscalCode
        '
        Me.textFiscalCode.Location = New System.Drawing.Point(112, 200)
        Me.textFiscalCode.MaxLength = 20
        Me.textFiscalCode.Name = "txtGLCodFisc"
        Me.textFiscalCode.Size = New System.Drawing.Size(348, 20)
        Me.textFiscalCode.TabIndex = 11
        '
        'labelVat
        '
        Me.labelVat.AutoSize = True
        Me.labelVat.Location = New System.Drawing.Point(9, 226)
        Me.labelVat.Name = "lGLPIVA"
        Me.labelVat.Size = New System.Drawing.Size(57, 13)
        Me.labelVat.TabIndex = 20
        Me.labelVat.Text = "Partita IVA"
        '
        'textVat
        '
        Me.textVat.Location = New System.Drawing.Point(112, 223)
        Me.textVat.MaxLength = 20
        Me.textVat.Name = "txtGLPIVA"
        Me.textVat.Tag = ""
        Me.textVat.Size = New System.Drawing.Size(348, 20)
        Me.textVat.TabIndex = 12
        '
        'textAmount
        '
        Me.textAmount.Location = New System.Drawing.Point(227, 74)
        Me.textAmount.Name = "txtGLAmount"
        Me.textAmount.ReadOnly = True
        Me.textAmount.Size = New System.Drawing.Size(67, 20)
        Me.textAmount.TabIndex = 171
        Me.textAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.textAmount.Visible = False
        '
        'labelAmount
        '
        Me.labelAmount.AutoSize = True
        Me.labelAmount.Location = New System.Drawing.Point(6, 77)
        Me.labelAmount.Name = "lGLAmount"
        Me.labelAmount.Size = New System.Drawing.Size(166, 13)
        Me.labelAmount.TabIndex = 170
        Me.labelAmount.Text = "Importo"
        Me.labelAmount.Visible = False
        '
        'labelPilot
        '
        Me.labelPilot.AutoSize = True
        Me.labelPilot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelPilot.Location = New System.Drawing.Point(378, 148)
        Me.labelPilot.Name = "lGLPilota"
        Me.labelPilot.Size = New System.Drawing.Size(81, 13)
        Me.labelPilot.TabIndex = 64
        Me.labelPilot.Text = "Utente Pilota"
        Me.labelPilot.Visible = False
        '
        'labelCutSize
        '
        Me.labelCutSize.AutoSize = True
        Me.labelCutSize.Location = New System.Drawing.Point(6, 51)
        Me.labelCutSize.Name = "lGLTaglio"
        Me.labelCutSize.Size = New System.Drawing.Size(167, 13)
        Me.labelCutSize.TabIndex = 169
        Me.labelCutSize.Text = "Taglio delle Licenza che si acquista"
        Me.labelCutSize.Visible = False
        '
        'comboCut
        '
        Me.comboCut.FormattingEnabled = True
        Me.comboCut.Location = New System.Drawing.Point(226, 48)
        Me.comboCut.Name = "cbGLTaglio"
        Me.comboCut.Size = New System.Drawing.Size(233, 21)
        Me.comboCut.TabIndex = 15
        Me.comboCut.Visible = False
        '
        'checkPrivacyCommercial
        '
        Me.checkPrivacyCommercial.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkPrivacyCommercial.Location = New System.Drawing.Point(6, 146)
        Me.checkPrivacyCommercial.Name = "rbGLCommercial"
        Me.checkPrivacyCommercial.Size = New System.Drawing.Size(236, 19)
        Me.checkPrivacyCommercial.TabIndex = 18
        Me.checkPrivacyCommercial.Text = "Iscrizione a Newsletter Commerciale"
        Me.checkPrivacyCommercial.UseVisualStyleBackColor = True
        '
        'checkPrivacyNewsletter
        '
        Me.checkPrivacyNewsletter.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkPrivacyNewsletter.Location = New System.Drawing.Point(6, 123)
        Me.checkPrivacyNewsletter.Name = "rbGLNewsletter"
        Me.checkPrivacyNewsletter.Size = New System.Drawing.Size(236, 17)
        Me.checkPrivacyNewsletter.TabIndex = 17
        Me.checkPrivacyNewsletter.Text = "Iscrizione a Newsletter Tecnica"
        Me.checkPrivacyNewsletter.UseVisualStyleBackColor = True
        '
        'checkPrivacyTreatment
        '
        Me.checkPrivacyTreatment.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkPrivacyTreatment.Location = New System.Drawing.Point(6, 100)
        Me.checkPrivacyTreatment.Name = "rbGLTrattamento"
        Me.checkPrivacyTreatment.Size = New System.Drawing.Size(236, 17)
        Me.checkPrivacyTreatment.TabIndex = 16
        Me.checkPrivacyTreatment.Text = "Informativa sul Trattamento dei Dati"
        Me.checkPrivacyTreatment.UseVisualStyleBackColor = True
        '
        'buttonAt
        '
        Me.buttonAt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.buttonAt.Location = New System.Drawing.Point(203, 543)
        Me.buttonAt.Name = "Button1"
        Me.buttonAt.Size = New System.Drawing.Size(75, 23)
        Me.buttonAt.TabIndex = 166
        Me.buttonAt.Text = "@"
        Me.buttonAt.UseVisualStyleBackColor = True
        '
        'textDisclaimer
        '
        Me.textDisclaimer.BackColor = System.Drawing.Color.White
        Me.textDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textDisclaimer.Location = New System.Drawing.Point(494, 7)
        Me.textDisclaimer.Multiline = True
        Me.textDisclaimer.Name = "txtGLDisclaimer"
        Me.textDisclaimer.ReadOnly = True
        Me.textDisclaimer.Size = New System.Drawing.Size(294, 479)
        Me.textDisclaimer.TabIndex = 64
        Me.textDisclaimer.Tag = "Disclaimer"
        Me.textDisclaimer.Text = resources.GetString("txtGLDisclaimer.Text")
        '
        'buttonUnderstood
        '
        Me.buttonUnderstood.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.buttonUnderstood.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonUnderstood.Location = New System.Drawing.Point(494, 492)
        Me.buttonUnderstood.Name = "btnGLHoCapito"
        Me.buttonUnderstood.Size = New System.Drawing.Size(294, 43)
        Me.buttonUnderstood.TabIndex = 167
        Me.buttonUnderstood.Text = "HO LETTO E COMPRESO QUANTO INDICATO SULLA LICENZA DI UTILIZZO"
        Me.buttonUnderstood.UseVisualStyleBackColor = True
        '
        'buttonProceed
        '
        Me.buttonProceed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.buttonProceed.Image = ImageResources.SSav16
        Me.buttonProceed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonProceed.Location = New System.Drawing.Point(391, 528)
        Me.buttonProceed.Name = "btnGLProceed"
        Me.buttonProceed.Size = New System.Drawing.Size(84, 43)
        Me.buttonProceed.TabIndex = 20
        Me.buttonProceed.Text = "OK"
        Me.buttonProceed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonProceed.UseVisualStyleBackColor = True
        '
        'buttonCancel
        '
        Me.buttonCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.buttonCancel.Image = ImageResources.SExc16
        Me.buttonCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonCancel.Location = New System.Drawing.Point(10, 528)
        Me.buttonCancel.Name = "btnGLRinuncia"
        Me.buttonCancel.Size = New System.Drawing.Size(84, 43)
        Me.buttonCancel.TabIndex = 19
        Me.buttonCancel.Text = "ESCI"
        Me.buttonCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonCancel.UseVisualStyleBackColor = True
        '
        'timerPayment
        '
        Me.timerPayment.Interval = 3000
        '
        'timerWait
        '
        Me.timerWait.Interval = 1000
        '
        'checkMultiCompany
        '
        Me.checkMultiCompany.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkMultiCompany.Location = New System.Drawing.Point(4, 7)
        Me.checkMultiCompany.Name = "rbGLMultiKey"
        Me.checkMultiCompany.Size = New System.Drawing.Size(236, 17)
        Me.checkMultiCompany.TabIndex = 172
        Me.checkMultiCompany.Text = "Multi Azienda"
        Me.checkMultiCompany.UseVisualStyleBackColor = True
        Me.checkMultiCompany.Visible = False
        '
        'groupOthers
        '
        Me.groupOthers.Controls.Add(Me.checkConnInvoices)
        Me.groupOthers.Controls.Add(Me.lnkGLPRText)
        Me.groupOthers.Controls.Add(Me.checkMultiCompany)
        Me.groupOthers.Controls.Add(Me.checkPrivacyCommercial)
        Me.groupOthers.Controls.Add(Me.checkPrivacyNewsletter)
        Me.groupOthers.Controls.Add(Me.textAmount)
        Me.groupOthers.Controls.Add(Me.checkPrivacyTreatment)
        Me.groupOthers.Controls.Add(Me.comboCut)
        Me.groupOthers.Controls.Add(Me.labelAmount)
        Me.groupOthers.Controls.Add(Me.labelPilot)
        Me.groupOthers.Controls.Add(Me.labelCutSize)
        Me.groupOthers.Location = New System.Drawing.Point(10, 355)
        Me.groupOthers.Name = "gbGLOthersData"
        Me.groupOthers.Size = New System.Drawing.Size(466, 168)
        Me.groupOthers.TabIndex = 174
        Me.groupOthers.TabStop = False
        '
        'checkConnInvoices
        '
        Me.checkConnInvoices.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkConnInvoices.Location = New System.Drawing.Point(4, 27)
        Me.checkConnInvoices.Name = "rbGLConnInvoices"
        Me.checkConnInvoices.Size = New System.Drawing.Size(236, 17)
        Me.checkConnInvoices.TabIndex = 174
        Me.checkConnInvoices.Text = "Connessione con Fatturazione"
        Me.checkConnInvoices.UseVisualStyleBackColor = True
        Me.checkConnInvoices.Visible = False
        '
        'lnkGLPRText
        '
        Me.lnkGLPRText.AutoSize = True
        Me.lnkGLPRText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkGLPRText.Location = New System.Drawing.Point(265, 104)
        Me.lnkGLPRText.Name = "lnkGLPRText"
        Me.lnkGLPRText.Size = New System.Drawing.Size(189, 13)
        Me.lnkGLPRText.TabIndex = 173
        Me.lnkGLPRText.TabStop = True
        Me.lnkGLPRText.Text = "Vedi Privacy Policy >>>"
        '
        'lnkGLLicText
        '
        Me.lnkGLLicText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkGLLicText.Location = New System.Drawing.Point(494, 544)
        Me.lnkGLLicText.Name = "lnkGLLicText"
        Me.lnkGLLicText.Size = New System.Drawing.Size(294, 26)
        Me.lnkGLLicText.TabIndex = 175
        Me.lnkGLLicText.TabStop = True
        Me.lnkGLLicText.Text = "Licenza d'Uso"
        Me.lnkGLLicText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pictureEvidence
        '
        Me.pictureEvidence.Image = ImageResources.Flash
        Me.pictureEvidence.Location = New System.Drawing.Point(434, 491)
        Me.pictureEvidence.Name = "Evidenzia"
        Me.pictureEvidence.Size = New System.Drawing.Size(55, 42)
        Me.pictureEvidence.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureEvidence.TabIndex = 175
        Me.pictureEvidence.TabStop = False
        '
        'LicenseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 580)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkGLLicText)
        Me.Controls.Add(Me.pictureEvidence)
        Me.Controls.Add(Me.groupOthers)
        Me.Controls.Add(Me.buttonCancel)
        Me.Controls.Add(Me.buttonProceed)
        Me.Controls.Add(Me.buttonUnderstood)
        Me.Controls.Add(Me.groupCustomer)
        Me.Controls.Add(Me.textDisclaimer)
        Me.Controls.Add(Me.buttonAt)
        Me.Controls.Add(Me.groupChoice)
        Me.Name = "frmGestioneLicenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Licenza"
        Me.groupChoice.ResumeLayout(False)
        Me.groupChoice.PerformLayout()
        Me.groupCustomer.ResumeLayout(False)
        Me.groupCustomer.PerformLayout()
        Me.groupOthers.ResumeLayout(False)
        Me.groupOthers.PerformLayout()
        CType(Me.pictureEvidence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents groupChoice As GroupBox
    Friend WithEvents radioBuy As RadioButton
    Friend WithEvents radioTry As RadioButton
    Friend WithEvents groupCustomer As GroupBox
    Friend WithEvents labelCountry As Label
    Friend WithEvents labelAddress2 As Label
    Friend WithEvents textAddress2 As TextBox
    Friend WithEvents checkPrivacyCommercial As CheckBox
    Friend WithEvents checkPrivacyNewsletter As CheckBox
    Friend WithEvents checkPrivacyTreatment As CheckBox
    Friend WithEvents labelCompany As Label
    Friend WithEvents textCompany As TextBox
    Friend WithEvents labelAddress1 As Label
    Friend WithEvents textAddress1 As TextBox
    Friend WithEvents labelPostalCode As Label
    Friend WithEvents textEmail As TextBox
    Friend WithEvents textPostalCode As TextBox
    Friend WithEvents labelEmail As Label
    Friend WithEvents labelCity As Label
    Friend WithEvents textCity As TextBox
    Friend WithEvents labelProvince As Label
    Friend WithEvents textProvince As TextBox
    Friend WithEvents labelFiscalCode As Label
    Friend WithEvents textFiscalCode As TextBox
    Friend WithEvents labelVat As Label
    Friend WithEvents textVat As TextBox
    Friend WithEvents buttonAt As Button
    Friend WithEvents textDisclaimer As TextBox
    Friend WithEvents buttonUnderstood As Button
    Friend WithEvents comboCut As ComboBox
    Friend WithEvents labelCutSize As Label
    Friend WithEvents labelPilot As Label
    Friend WithEvents buttonProceed As Button
    Friend WithEvents labelAmount As Label
    Friend WithEvents textAmount As TextBox
    Friend WithEvents radioRenew As RadioButton
    Friend WithEvents buttonCancel As Button
    Friend WithEvents timerPayment As Timer
    Friend WithEvents labelSdiCode As Label
    Friend WithEvents textSdiCode As TextBox
    Friend WithEvents labelPec As Label
    Friend WithEvents textPec As TextBox
    Friend WithEvents timerWait As Timer
    Friend WithEvents checkMultiCompany As CheckBox
    Friend WithEvents groupOthers As GroupBox
    Friend WithEvents lnkGLPRText As LinkLabel
    Friend WithEvents comboCountry As ComboBox
    Friend WithEvents checkConnInvoices As CheckBox
    Friend WithEvents pictureEvidence As PictureBox
    Friend WithEvents lnkGLLicText As LinkLabel
End Class
