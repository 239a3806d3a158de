<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SummaryForm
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtMNCodFattElettronica = New System.Windows.Forms.TextBox()
        Me.lMNCodFattElettronica = New System.Windows.Forms.Label()
        Me.txtMNPec = New System.Windows.Forms.TextBox()
        Me.lMNPec = New System.Windows.Forms.Label()
        Me.txtMNPIVA = New System.Windows.Forms.TextBox()
        Me.txtMNCodFisc = New System.Windows.Forms.TextBox()
        Me.cboMNNazione = New System.Windows.Forms.TextBox()
        Me.txtMNProvinciaStato = New System.Windows.Forms.TextBox()
        Me.txtMNLocalita = New System.Windows.Forms.TextBox()
        Me.txtMNPostalCode = New System.Windows.Forms.TextBox()
        Me.txtMNIndirizzo2 = New System.Windows.Forms.TextBox()
        Me.txtMNIndirizzo1 = New System.Windows.Forms.TextBox()
        Me.lMNNazione = New System.Windows.Forms.Label()
        Me.lMNIndirizzo2 = New System.Windows.Forms.Label()
        Me.lMNIndirizzo1 = New System.Windows.Forms.Label()
        Me.lMNCAP = New System.Windows.Forms.Label()
        Me.lMNLocalita = New System.Windows.Forms.Label()
        Me.lMNProvincia = New System.Windows.Forms.Label()
        Me.lMNCodFisc = New System.Windows.Forms.Label()
        Me.lMNPIVA = New System.Windows.Forms.Label()
        Me.lMNDisclaimer = New System.Windows.Forms.Label()
        Me.txtMNDisclaimer = New System.Windows.Forms.TextBox()
        Me.lCustomerCurrency = New System.Windows.Forms.Label()
        Me.lMNEmailLanguage = New System.Windows.Forms.Label()
        Me.lMNCustomer = New System.Windows.Forms.Label()
        Me.txtMNCustomer = New System.Windows.Forms.TextBox()
        Me.lMNDescription = New System.Windows.Forms.Label()
        Me.txtMNDescription = New System.Windows.Forms.TextBox()
        Me.lMNEmail = New System.Windows.Forms.Label()
        Me.txtMNEmail = New System.Windows.Forms.TextBox()
        Me.lMNCurrency = New System.Windows.Forms.Label()
        Me.lMNAmount = New System.Windows.Forms.Label()
        Me.txtMNAmount = New System.Windows.Forms.TextBox()
        Me.lTitle = New System.Windows.Forms.Label()
        Me.cbMNCurrency = New System.Windows.Forms.TextBox()
        Me.cbMNLanguage = New System.Windows.Forms.TextBox()
        Me.btnSMOk = New System.Windows.Forms.Button()
        Me.brnSMGoBack = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'txtMNCodFattElettronica
        '
        Me.txtMNCodFattElettronica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNCodFattElettronica.Location = New System.Drawing.Point(116, 310)
        Me.txtMNCodFattElettronica.Name = "FeCodeTextBox"
        Me.txtMNCodFattElettronica.ReadOnly = True
        Me.txtMNCodFattElettronica.Size = New System.Drawing.Size(440, 21)
        Me.txtMNCodFattElettronica.TabIndex = 102
        Me.txtMNCodFattElettronica.Tag = "468"
        '
        'lMNCodFattElettronica
        '
        Me.lMNCodFattElettronica.AutoSize = True
        Me.lMNCodFattElettronica.Location = New System.Drawing.Point(26, 314)
        Me.lMNCodFattElettronica.Name = "lMNCodFattElettronica"
        Me.lMNCodFattElettronica.Size = New System.Drawing.Size(83, 13)
        Me.lMNCodFattElettronica.TabIndex = 125
        Me.lMNCodFattElettronica.Tag = "469"
        Me.lMNCodFattElettronica.Text = "CodFattElettron"
        '
        'txtMNPec
        '
        Me.txtMNPec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNPec.Location = New System.Drawing.Point(116, 287)
        Me.txtMNPec.Name = "PecTextBox"
        Me.txtMNPec.ReadOnly = True
        Me.txtMNPec.Size = New System.Drawing.Size(440, 21)
        Me.txtMNPec.TabIndex = 101
        Me.txtMNPec.Tag = "459"
        '
        'lMNPec
        '
        Me.lMNPec.AutoSize = True
        Me.lMNPec.Location = New System.Drawing.Point(27, 291)
        Me.lMNPec.Name = "lMNPec"
        Me.lMNPec.Size = New System.Drawing.Size(28, 13)
        Me.lMNPec.TabIndex = 124
        Me.lMNPec.Tag = "460"
        Me.lMNPec.Text = "PEC"
        '
        'txtMNPIVA
        '
        Me.txtMNPIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNPIVA.Location = New System.Drawing.Point(116, 264)
        Me.txtMNPIVA.Name = "VatTextBox"
        Me.txtMNPIVA.ReadOnly = True
        Me.txtMNPIVA.Size = New System.Drawing.Size(440, 21)
        Me.txtMNPIVA.TabIndex = 100
        Me.txtMNPIVA.Tag = "457"
        '
        'txtMNCodFisc
        '
        Me.txtMNCodFisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNCodFisc.Location = New System.Drawing.Point(116, 241)
        Me.txtMNCodFisc.Name = "FiscalCodeTextBox"
        Me.txtMNCodFisc.ReadOnly = True
        Me.txtMNCodFisc.Size = New System.Drawing.Size(440, 21)
        Me.txtMNCodFisc.TabIndex = 99
        Me.txtMNCodFisc.Tag = "454"
        '
        'cboMNNazione
        '
        Me.cboMNNazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMNNazione.Location = New System.Drawing.Point(116, 218)
        Me.cboMNNazione.Name = "CountryComboBox"
        Me.cboMNNazione.ReadOnly = True
        Me.cboMNNazione.Size = New System.Drawing.Size(440, 21)
        Me.cboMNNazione.TabIndex = 98
        Me.cboMNNazione.Tag = "452"
        '
        'txtMNProvinciaStato
        '
        Me.txtMNProvinciaStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNProvinciaStato.Location = New System.Drawing.Point(116, 195)
        Me.txtMNProvinciaStato.Name = "ProvinceTextBox"
        Me.txtMNProvinciaStato.ReadOnly = True
        Me.txtMNProvinciaStato.Size = New System.Drawing.Size(440, 21)
        Me.txtMNProvinciaStato.TabIndex = 97
        Me.txtMNProvinciaStato.Tag = "450"
        '
        'txtMNLocalita
        '
        Me.txtMNLocalita.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNLocalita.Location = New System.Drawing.Point(116, 172)
        Me.txtMNLocalita.Name = "LocalityTextBox"
        Me.txtMNLocalita.ReadOnly = True
        Me.txtMNLocalita.Size = New System.Drawing.Size(440, 21)
        Me.txtMNLocalita.TabIndex = 96
        Me.txtMNLocalita.Tag = "448"
        '
        'txtMNPostalCode
        '
        Me.txtMNPostalCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNPostalCode.Location = New System.Drawing.Point(116, 149)
        Me.txtMNPostalCode.Name = "PostalCodeTextBox"
        Me.txtMNPostalCode.ReadOnly = True
        Me.txtMNPostalCode.Size = New System.Drawing.Size(440, 21)
        Me.txtMNPostalCode.TabIndex = 95
        Me.txtMNPostalCode.Tag = "446"
        '
        'txtMNIndirizzo2
        '
        Me.txtMNIndirizzo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNIndirizzo2.Location = New System.Drawing.Point(116, 126)
        Me.txtMNIndirizzo2.Name = "Address2TextBox"
        Me.txtMNIndirizzo2.ReadOnly = True
        Me.txtMNIndirizzo2.Size = New System.Drawing.Size(440, 21)
        Me.txtMNIndirizzo2.TabIndex = 94
        Me.txtMNIndirizzo2.Tag = "444"
        '
        'txtMNIndirizzo1
        '
        Me.txtMNIndirizzo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNIndirizzo1.Location = New System.Drawing.Point(116, 103)
        Me.txtMNIndirizzo1.Name = "Address1TextBox"
        Me.txtMNIndirizzo1.ReadOnly = True
        Me.txtMNIndirizzo1.Size = New System.Drawing.Size(440, 21)
        Me.txtMNIndirizzo1.TabIndex = 93
        Me.txtMNIndirizzo1.Tag = "442"
        '
        'lMNNazione
        '
        Me.lMNNazione.AutoSize = True
        Me.lMNNazione.Location = New System.Drawing.Point(26, 222)
        Me.lMNNazione.Name = "lMNNazione"
        Me.lMNNazione.Size = New System.Drawing.Size(46, 13)
        Me.lMNNazione.TabIndex = 123
        Me.lMNNazione.Tag = "453"
        Me.lMNNazione.Text = "Nazione"
        '
        'lMNIndirizzo2
        '
        Me.lMNIndirizzo2.AutoSize = True
        Me.lMNIndirizzo2.Location = New System.Drawing.Point(26, 130)
        Me.lMNIndirizzo2.Name = "lMNIndirizzo2"
        Me.lMNIndirizzo2.Size = New System.Drawing.Size(51, 13)
        Me.lMNIndirizzo2.TabIndex = 122
        Me.lMNIndirizzo2.Tag = "445"
        Me.lMNIndirizzo2.Text = "Address 2"
        '
        'lMNIndirizzo1
        '
        Me.lMNIndirizzo1.AutoSize = True
        Me.lMNIndirizzo1.Location = New System.Drawing.Point(26, 107)
        Me.lMNIndirizzo1.Name = "lMNIndirizzo1"
        Me.lMNIndirizzo1.Size = New System.Drawing.Size(51, 13)
        Me.lMNIndirizzo1.TabIndex = 116
        Me.lMNIndirizzo1.Tag = "441"
        Me.lMNIndirizzo1.Text = "Address 1"
        '
        'lMNCAP
        '
        Me.lMNCAP.AutoSize = True
        Me.lMNCAP.Location = New System.Drawing.Point(26, 153)
        Me.lMNCAP.Name = "lMNCAP"
        Me.lMNCAP.Size = New System.Drawing.Size(78, 13)
        Me.lMNCAP.TabIndex = 117
        Me.lMNCAP.Tag = "447"
        Me.lMNCAP.Text = "Codice Postale"
        '
        'lMNLocalita
        '
        Me.lMNLocalita.AutoSize = True
        Me.lMNLocalita.Location = New System.Drawing.Point(26, 176)
        Me.lMNLocalita.Name = "lMNLocalita"
        Me.lMNLocalita.Size = New System.Drawing.Size(44, 13)
        Me.lMNLocalita.TabIndex = 118
        Me.lMNLocalita.Tag = "449"
        Me.lMNLocalita.Text = "Località"
        '
        'lMNProvincia
        '
        Me.lMNProvincia.AutoSize = True
        Me.lMNProvincia.Location = New System.Drawing.Point(26, 199)
        Me.lMNProvincia.Name = "lMNProvincia"
        Me.lMNProvincia.Size = New System.Drawing.Size(51, 13)
        Me.lMNProvincia.TabIndex = 119
        Me.lMNProvincia.Tag = "451"
        Me.lMNProvincia.Text = "Provincia"
        '
        'lMNCodFisc
        '
        Me.lMNCodFisc.AutoSize = True
        Me.lMNCodFisc.Location = New System.Drawing.Point(26, 245)
        Me.lMNCodFisc.Name = "lMNCodFisc"
        Me.lMNCodFisc.Size = New System.Drawing.Size(45, 13)
        Me.lMNCodFisc.TabIndex = 120
        Me.lMNCodFisc.Tag = "455"
        Me.lMNCodFisc.Text = "CodFisc"
        '
        'lMNPIVA
        '
        Me.lMNPIVA.AutoSize = True
        Me.lMNPIVA.Location = New System.Drawing.Point(27, 268)
        Me.lMNPIVA.Name = "lMNPIVA"
        Me.lMNPIVA.Size = New System.Drawing.Size(31, 13)
        Me.lMNPIVA.TabIndex = 121
        Me.lMNPIVA.Tag = "458"
        Me.lMNPIVA.Text = "PIVA"
        '
        'lMNDisclaimer
        '
        Me.lMNDisclaimer.AutoSize = True
        Me.lMNDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMNDisclaimer.Location = New System.Drawing.Point(26, 474)
        Me.lMNDisclaimer.Name = "lMNDisclaimer"
        Me.lMNDisclaimer.Size = New System.Drawing.Size(67, 15)
        Me.lMNDisclaimer.TabIndex = 115
        Me.lMNDisclaimer.Tag = "491"
        Me.lMNDisclaimer.Text = "Disclaimer"
        '
        'txtMNDisclaimer
        '
        Me.txtMNDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNDisclaimer.Location = New System.Drawing.Point(116, 471)
        Me.txtMNDisclaimer.Multiline = True
        Me.txtMNDisclaimer.Name = "DisclaimerTextBox"
        Me.txtMNDisclaimer.ReadOnly = True
        Me.txtMNDisclaimer.Size = New System.Drawing.Size(472, 67)
        Me.txtMNDisclaimer.TabIndex = 108
        Me.txtMNDisclaimer.Tag = "492"
        '
        'lCustomerCurrency
        '
        Me.lCustomerCurrency.AutoSize = True
        Me.lCustomerCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCustomerCurrency.Location = New System.Drawing.Point(226, 433)
        Me.lCustomerCurrency.Name = "lCustomerCurrency"
        Me.lCustomerCurrency.Size = New System.Drawing.Size(0, 15)
        Me.lCustomerCurrency.TabIndex = 114
        '
        'lMNEmailLanguage
        '
        Me.lMNEmailLanguage.AutoSize = True
        Me.lMNEmailLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMNEmailLanguage.Location = New System.Drawing.Point(26, 336)
        Me.lMNEmailLanguage.Name = "lMNEmailLanguage"
        Me.lMNEmailLanguage.Size = New System.Drawing.Size(80, 15)
        Me.lMNEmailLanguage.TabIndex = 113
        Me.lMNEmailLanguage.Tag = "486"
        Me.lMNEmailLanguage.Text = "Lingua Email"
        '
        'lMNCustomer
        '
        Me.lMNCustomer.AutoSize = True
        Me.lMNCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMNCustomer.Location = New System.Drawing.Point(26, 58)
        Me.lMNCustomer.Name = "lMNCustomer"
        Me.lMNCustomer.Size = New System.Drawing.Size(46, 15)
        Me.lMNCustomer.TabIndex = 112
        Me.lMNCustomer.Text = "Cliente"
        '
        'txtMNCustomer
        '
        Me.txtMNCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNCustomer.Location = New System.Drawing.Point(116, 55)
        Me.txtMNCustomer.Name = "CustomerTextBox"
        Me.txtMNCustomer.ReadOnly = True
        Me.txtMNCustomer.Size = New System.Drawing.Size(440, 21)
        Me.txtMNCustomer.TabIndex = 91
        '
        'lMNDescription
        '
        Me.lMNDescription.AutoSize = True
        Me.lMNDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMNDescription.Location = New System.Drawing.Point(26, 357)
        Me.lMNDescription.Name = "lMNDescription"
        Me.lMNDescription.Size = New System.Drawing.Size(72, 15)
        Me.lMNDescription.TabIndex = 111
        Me.lMNDescription.Tag = "488"
        Me.lMNDescription.Text = "Descrizione"
        '
        'txtMNDescription
        '
        Me.txtMNDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNDescription.Location = New System.Drawing.Point(116, 356)
        Me.txtMNDescription.Multiline = True
        Me.txtMNDescription.Name = "DescriptionTextBox"
        Me.txtMNDescription.ReadOnly = True
        Me.txtMNDescription.Size = New System.Drawing.Size(472, 67)
        Me.txtMNDescription.TabIndex = 105
        Me.txtMNDescription.Tag = "489"
        '
        'lMNEmail
        '
        Me.lMNEmail.AutoSize = True
        Me.lMNEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMNEmail.Location = New System.Drawing.Point(26, 84)
        Me.lMNEmail.Name = "lMNEmail"
        Me.lMNEmail.Size = New System.Drawing.Size(81, 15)
        Me.lMNEmail.TabIndex = 110
        Me.lMNEmail.Text = "E-Mail Cliente"
        '
        'txtMNEmail
        '
        Me.txtMNEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNEmail.Location = New System.Drawing.Point(116, 79)
        Me.txtMNEmail.Name = "EmailTextBox"
        Me.txtMNEmail.ReadOnly = True
        Me.txtMNEmail.Size = New System.Drawing.Size(440, 21)
        Me.txtMNEmail.TabIndex = 92
        '
        'lMNCurrency
        '
        Me.lMNCurrency.AutoSize = True
        Me.lMNCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMNCurrency.Location = New System.Drawing.Point(27, 426)
        Me.lMNCurrency.Name = "lMNCurrency"
        Me.lMNCurrency.Size = New System.Drawing.Size(41, 15)
        Me.lMNCurrency.TabIndex = 109
        Me.lMNCurrency.Tag = "495"
        Me.lMNCurrency.Text = "Valuta"
        '
        'lMNAmount
        '
        Me.lMNAmount.AutoSize = True
        Me.lMNAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMNAmount.Location = New System.Drawing.Point(26, 449)
        Me.lMNAmount.Name = "lMNAmount"
        Me.lMNAmount.Size = New System.Drawing.Size(49, 15)
        Me.lMNAmount.TabIndex = 103
        Me.lMNAmount.Tag = "490"
        Me.lMNAmount.Text = "Importo"
        '
        'txtMNAmount
        '
        Me.txtMNAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMNAmount.Location = New System.Drawing.Point(116, 448)
        Me.txtMNAmount.Name = "AmountTextBox"
        Me.txtMNAmount.ReadOnly = True
        Me.txtMNAmount.Size = New System.Drawing.Size(102, 21)
        Me.txtMNAmount.TabIndex = 107
        Me.txtMNAmount.Tag = "493"
        Me.txtMNAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lTitle
        '
        Me.lTitle.AutoSize = True
        Me.lTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lTitle.Location = New System.Drawing.Point(155, 4)
        Me.lTitle.Name = "lTitle"
        Me.lTitle.Size = New System.Drawing.Size(296, 45)
        Me.lTitle.TabIndex = 126
        Me.lTitle.Text = "Riepilogo Fattura"
        '
        'cbMNCurrency
        '
        Me.cbMNCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMNCurrency.Location = New System.Drawing.Point(116, 425)
        Me.cbMNCurrency.Name = "CurrencyComboBox"
        Me.cbMNCurrency.ReadOnly = True
        Me.cbMNCurrency.Size = New System.Drawing.Size(102, 21)
        Me.cbMNCurrency.TabIndex = 127
        Me.cbMNCurrency.Tag = "495"
        '
        'cbMNLanguage
        '
        Me.cbMNLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMNLanguage.Location = New System.Drawing.Point(116, 333)
        Me.cbMNLanguage.Name = "LanguageComboBox"
        Me.cbMNLanguage.ReadOnly = True
        Me.cbMNLanguage.Size = New System.Drawing.Size(102, 21)
        Me.cbMNLanguage.TabIndex = 128
        Me.cbMNLanguage.Tag = "486"
        '
        'btnSMOk
        '
        Me.btnSMOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSMOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSMOk.Image = ImageResources.button_ok
        Me.btnSMOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMOk.Location = New System.Drawing.Point(455, 550)
        Me.btnSMOk.Name = "btnSMOk"
        Me.btnSMOk.Size = New System.Drawing.Size(130, 42)
        Me.btnSMOk.TabIndex = 130
        Me.btnSMOk.Tag = "306"
        Me.btnSMOk.Text = "Ok"
        Me.btnSMOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSMOk.UseVisualStyleBackColor = True
        '
        'brnSMGoBack
        '
        Me.brnSMGoBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.brnSMGoBack.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.brnSMGoBack.Image = ImageResources.button_cancel
        Me.brnSMGoBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.brnSMGoBack.Location = New System.Drawing.Point(26, 550)
        Me.brnSMGoBack.Name = "brnSMGoBack"
        Me.brnSMGoBack.Size = New System.Drawing.Size(130, 42)
        Me.brnSMGoBack.TabIndex = 129
        Me.brnSMGoBack.Tag = "307"
        Me.brnSMGoBack.Text = "Annulla"
        Me.brnSMGoBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.brnSMGoBack.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'SummaryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(611, 597)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSMOk)
        Me.Controls.Add(Me.brnSMGoBack)
        Me.Controls.Add(Me.cbMNLanguage)
        Me.Controls.Add(Me.cbMNCurrency)
        Me.Controls.Add(Me.lTitle)
        Me.Controls.Add(Me.txtMNCodFattElettronica)
        Me.Controls.Add(Me.lMNCodFattElettronica)
        Me.Controls.Add(Me.txtMNPec)
        Me.Controls.Add(Me.lMNPec)
        Me.Controls.Add(Me.txtMNPIVA)
        Me.Controls.Add(Me.txtMNCodFisc)
        Me.Controls.Add(Me.cboMNNazione)
        Me.Controls.Add(Me.txtMNProvinciaStato)
        Me.Controls.Add(Me.txtMNLocalita)
        Me.Controls.Add(Me.txtMNPostalCode)
        Me.Controls.Add(Me.txtMNIndirizzo2)
        Me.Controls.Add(Me.txtMNIndirizzo1)
        Me.Controls.Add(Me.lMNNazione)
        Me.Controls.Add(Me.lMNIndirizzo2)
        Me.Controls.Add(Me.lMNIndirizzo1)
        Me.Controls.Add(Me.lMNCAP)
        Me.Controls.Add(Me.lMNLocalita)
        Me.Controls.Add(Me.lMNProvincia)
        Me.Controls.Add(Me.lMNCodFisc)
        Me.Controls.Add(Me.lMNPIVA)
        Me.Controls.Add(Me.lMNDisclaimer)
        Me.Controls.Add(Me.txtMNDisclaimer)
        Me.Controls.Add(Me.lCustomerCurrency)
        Me.Controls.Add(Me.lMNEmailLanguage)
        Me.Controls.Add(Me.lMNCustomer)
        Me.Controls.Add(Me.txtMNCustomer)
        Me.Controls.Add(Me.lMNDescription)
        Me.Controls.Add(Me.txtMNDescription)
        Me.Controls.Add(Me.lMNEmail)
        Me.Controls.Add(Me.txtMNEmail)
        Me.Controls.Add(Me.lMNCurrency)
        Me.Controls.Add(Me.lMNAmount)
        Me.Controls.Add(Me.txtMNAmount)
        Me.Name = "Summary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Summary"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtMNCodFattElettronica As TextBox
    Friend WithEvents lMNCodFattElettronica As Label
    Friend WithEvents txtMNPec As TextBox
    Friend WithEvents lMNPec As Label
    Friend WithEvents txtMNPIVA As TextBox
    Friend WithEvents txtMNCodFisc As TextBox
    Friend WithEvents cboMNNazione As TextBox
    Friend WithEvents txtMNProvinciaStato As TextBox
    Friend WithEvents txtMNLocalita As TextBox
    Friend WithEvents txtMNPostalCode As TextBox
    Friend WithEvents txtMNIndirizzo2 As TextBox
    Friend WithEvents txtMNIndirizzo1 As TextBox
    Friend WithEvents lMNNazione As Label
    Friend WithEvents lMNIndirizzo2 As Label
    Friend WithEvents lMNIndirizzo1 As Label
    Friend WithEvents lMNCAP As Label
    Friend WithEvents lMNLocalita As Label
    Friend WithEvents lMNProvincia As Label
    Friend WithEvents lMNCodFisc As Label
    Friend WithEvents lMNPIVA As Label
    Friend WithEvents lMNDisclaimer As Label
    Friend WithEvents txtMNDisclaimer As TextBox
    Friend WithEvents lCustomerCurrency As Label
    Friend WithEvents lMNEmailLanguage As Label
    Friend WithEvents lMNCustomer As Label
    Friend WithEvents txtMNCustomer As TextBox
    Friend WithEvents lMNDescription As Label
    Friend WithEvents txtMNDescription As TextBox
    Friend WithEvents lMNEmail As Label
    Friend WithEvents txtMNEmail As TextBox
    Friend WithEvents lMNCurrency As Label
    Friend WithEvents lMNAmount As Label
    Friend WithEvents txtMNAmount As TextBox
    Friend WithEvents lTitle As Label
    Friend WithEvents cbMNCurrency As TextBox
    Friend WithEvents cbMNLanguage As TextBox
    Friend WithEvents btnSMOk As Button
    Friend WithEvents brnSMGoBack As Button
    Friend WithEvents Timer1 As Timer
End Class
