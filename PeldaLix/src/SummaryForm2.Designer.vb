<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SummaryForm2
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
        Me.brnSMGoBack = New System.Windows.Forms.Button()
        Me.btnSMOk = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtSMPIVA = New System.Windows.Forms.TextBox()
        Me.txtSMCodFisc = New System.Windows.Forms.TextBox()
        Me.txtSMNazione = New System.Windows.Forms.TextBox()
        Me.txtSMProvinciaStato = New System.Windows.Forms.TextBox()
        Me.txtSMLocalita = New System.Windows.Forms.TextBox()
        Me.txtSMPostalCode = New System.Windows.Forms.TextBox()
        Me.txtSMIndirizzo2 = New System.Windows.Forms.TextBox()
        Me.txtSMIndirizzo1 = New System.Windows.Forms.TextBox()
        Me.lSMNazione = New System.Windows.Forms.Label()
        Me.lSMIndirizzo2 = New System.Windows.Forms.Label()
        Me.lSMIndirizzo1 = New System.Windows.Forms.Label()
        Me.lSMCAP = New System.Windows.Forms.Label()
        Me.lSMLocalita = New System.Windows.Forms.Label()
        Me.lSMProvinciaStato = New System.Windows.Forms.Label()
        Me.lSMCodFisc = New System.Windows.Forms.Label()
        Me.lSMPIVA = New System.Windows.Forms.Label()
        Me.lSMDisclaimer = New System.Windows.Forms.Label()
        Me.txtSMDisclaimer = New System.Windows.Forms.TextBox()
        Me.lSMEmailLanguage = New System.Windows.Forms.Label()
        Me.lSMCustomer = New System.Windows.Forms.Label()
        Me.txtSMCustomer = New System.Windows.Forms.TextBox()
        Me.lSMDescription = New System.Windows.Forms.Label()
        Me.txtSMDescription = New System.Windows.Forms.TextBox()
        Me.lSMEmail = New System.Windows.Forms.Label()
        Me.txtSMEmail = New System.Windows.Forms.TextBox()
        Me.lSMCurrency = New System.Windows.Forms.Label()
        Me.lSMAmount = New System.Windows.Forms.Label()
        Me.lTitle = New System.Windows.Forms.Label()
        Me.txtSMCodFattElettronica = New System.Windows.Forms.TextBox()
        Me.lSMCodFattElettronica = New System.Windows.Forms.Label()
        Me.txtSMPec = New System.Windows.Forms.TextBox()
        Me.lSMPec = New System.Windows.Forms.Label()
        Me.txtSMAmount = New System.Windows.Forms.TextBox()
        Me.cbSMLanguage = New System.Windows.Forms.TextBox()
        Me.cbSMCurrency = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'brnSMGoBack
        '
        Me.brnSMGoBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.brnSMGoBack.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.brnSMGoBack.Image = ImageResources.Button_Back_01
        Me.brnSMGoBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.brnSMGoBack.Location = New System.Drawing.Point(32, 547)
        Me.brnSMGoBack.Name = "brnSMGoBack"
        Me.brnSMGoBack.Size = New System.Drawing.Size(130, 42)
        Me.brnSMGoBack.TabIndex = 17
        Me.brnSMGoBack.Text = "Indietro"
        Me.brnSMGoBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.brnSMGoBack.UseVisualStyleBackColor = True
        '
        'btnSMOk
        '
        Me.btnSMOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSMOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSMOk.Image = ImageResources.Button_Ok_01
        Me.btnSMOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMOk.Location = New System.Drawing.Point(461, 547)
        Me.btnSMOk.Name = "btnSMOk"
        Me.btnSMOk.Size = New System.Drawing.Size(130, 42)
        Me.btnSMOk.TabIndex = 18
        Me.btnSMOk.Text = "Conferma"
        Me.btnSMOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSMOk.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'txtSMPIVA
        '
        Me.txtSMPIVA.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMPIVA.Location = New System.Drawing.Point(120, 264)
        Me.txtSMPIVA.Name = "txtSMPIVA"
        Me.txtSMPIVA.ReadOnly = True
        Me.txtSMPIVA.Size = New System.Drawing.Size(440, 21)
        Me.txtSMPIVA.TabIndex = 9
        '
        'txtSMCodFisc
        '
        Me.txtSMCodFisc.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMCodFisc.Location = New System.Drawing.Point(120, 241)
        Me.txtSMCodFisc.Name = "txtSMCodFisc"
        Me.txtSMCodFisc.ReadOnly = True
        Me.txtSMCodFisc.Size = New System.Drawing.Size(440, 21)
        Me.txtSMCodFisc.TabIndex = 8
        '
        'txtSMNazione
        '
        Me.txtSMNazione.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMNazione.Location = New System.Drawing.Point(120, 218)
        Me.txtSMNazione.Name = "txtSMNazione"
        Me.txtSMNazione.ReadOnly = True
        Me.txtSMNazione.Size = New System.Drawing.Size(440, 21)
        Me.txtSMNazione.TabIndex = 7
        '
        'txtSMProvinciaStato
        '
        Me.txtSMProvinciaStato.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMProvinciaStato.Location = New System.Drawing.Point(120, 195)
        Me.txtSMProvinciaStato.Name = "txtSMProvinciaStato"
        Me.txtSMProvinciaStato.ReadOnly = True
        Me.txtSMProvinciaStato.Size = New System.Drawing.Size(440, 21)
        Me.txtSMProvinciaStato.TabIndex = 6
        '
        'txtSMLocalita
        '
        Me.txtSMLocalita.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMLocalita.Location = New System.Drawing.Point(120, 172)
        Me.txtSMLocalita.Name = "txtSMLocalita"
        Me.txtSMLocalita.ReadOnly = True
        Me.txtSMLocalita.Size = New System.Drawing.Size(440, 21)
        Me.txtSMLocalita.TabIndex = 5
        '
        'txtSMPostalCode
        '
        Me.txtSMPostalCode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMPostalCode.Location = New System.Drawing.Point(120, 149)
        Me.txtSMPostalCode.Name = "txtSMPostalCode"
        Me.txtSMPostalCode.ReadOnly = True
        Me.txtSMPostalCode.Size = New System.Drawing.Size(440, 21)
        Me.txtSMPostalCode.TabIndex = 4
        '
        'txtSMIndirizzo2
        '
        Me.txtSMIndirizzo2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMIndirizzo2.Location = New System.Drawing.Point(120, 126)
        Me.txtSMIndirizzo2.Name = "txtSMIndirizzo2"
        Me.txtSMIndirizzo2.ReadOnly = True
        Me.txtSMIndirizzo2.Size = New System.Drawing.Size(440, 21)
        Me.txtSMIndirizzo2.TabIndex = 3
        '
        'txtSMIndirizzo1
        '
        Me.txtSMIndirizzo1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMIndirizzo1.Location = New System.Drawing.Point(120, 103)
        Me.txtSMIndirizzo1.Name = "txtSMIndirizzo1"
        Me.txtSMIndirizzo1.ReadOnly = True
        Me.txtSMIndirizzo1.Size = New System.Drawing.Size(440, 21)
        Me.txtSMIndirizzo1.TabIndex = 2
        '
        'lSMNazione
        '
        Me.lSMNazione.AutoSize = True
        Me.lSMNazione.Location = New System.Drawing.Point(30, 222)
        Me.lSMNazione.Name = "lSMNazione"
        Me.lSMNazione.Size = New System.Drawing.Size(46, 13)
        Me.lSMNazione.TabIndex = 110
        Me.lSMNazione.Text = "Nazione"
        '
        'lSMIndirizzo2
        '
        Me.lSMIndirizzo2.AutoSize = True
        Me.lSMIndirizzo2.Location = New System.Drawing.Point(30, 130)
        Me.lSMIndirizzo2.Name = "lSMIndirizzo2"
        Me.lSMIndirizzo2.Size = New System.Drawing.Size(51, 13)
        Me.lSMIndirizzo2.TabIndex = 109
        Me.lSMIndirizzo2.Text = "Indirizzo"
        '
        'lSMIndirizzo1
        '
        Me.lSMIndirizzo1.AutoSize = True
        Me.lSMIndirizzo1.Location = New System.Drawing.Point(30, 107)
        Me.lSMIndirizzo1.Name = "lSMIndirizzo1"
        Me.lSMIndirizzo1.Size = New System.Drawing.Size(51, 13)
        Me.lSMIndirizzo1.TabIndex = 103
        Me.lSMIndirizzo1.Text = "Indirizzo"
        '
        'lSMCAP
        '
        Me.lSMCAP.AutoSize = True
        Me.lSMCAP.Location = New System.Drawing.Point(30, 153)
        Me.lSMCAP.Name = "lSMCAP"
        Me.lSMCAP.Size = New System.Drawing.Size(78, 13)
        Me.lSMCAP.TabIndex = 104
        Me.lSMCAP.Text = "Postal Code"
        '
        'lSMLocalita
        '
        Me.lSMLocalita.AutoSize = True
        Me.lSMLocalita.Location = New System.Drawing.Point(30, 176)
        Me.lSMLocalita.Name = "lSMLocalita"
        Me.lSMLocalita.Size = New System.Drawing.Size(44, 13)
        Me.lSMLocalita.TabIndex = 105
        Me.lSMLocalita.Text = "Località"
        '
        'lSMProvinciaStato
        '
        Me.lSMProvinciaStato.AutoSize = True
        Me.lSMProvinciaStato.Location = New System.Drawing.Point(30, 199)
        Me.lSMProvinciaStato.Name = "lSMProvinciaStato"
        Me.lSMProvinciaStato.Size = New System.Drawing.Size(51, 13)
        Me.lSMProvinciaStato.TabIndex = 106
        Me.lSMProvinciaStato.Text = "Provincia"
        '
        'lSMCodFisc
        '
        Me.lSMCodFisc.AutoSize = True
        Me.lSMCodFisc.Location = New System.Drawing.Point(30, 245)
        Me.lSMCodFisc.Name = "lSMCodFisc"
        Me.lSMCodFisc.Size = New System.Drawing.Size(45, 13)
        Me.lSMCodFisc.TabIndex = 107
        Me.lSMCodFisc.Text = "Cod.Fisc"
        '
        'lSMPIVA
        '
        Me.lSMPIVA.AutoSize = True
        Me.lSMPIVA.Location = New System.Drawing.Point(30, 268)
        Me.lSMPIVA.Name = "lSMPIVA"
        Me.lSMPIVA.Size = New System.Drawing.Size(31, 13)
        Me.lSMPIVA.TabIndex = 108
        Me.lSMPIVA.Text = "P.IVA"
        '
        'lSMDisclaimer
        '
        Me.lSMDisclaimer.AutoSize = True
        Me.lSMDisclaimer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSMDisclaimer.Location = New System.Drawing.Point(29, 471)
        Me.lSMDisclaimer.Name = "lSMDisclaimer"
        Me.lSMDisclaimer.Size = New System.Drawing.Size(67, 15)
        Me.lSMDisclaimer.TabIndex = 102
        Me.lSMDisclaimer.Text = "Disclaimer"
        '
        'txtSMDisclaimer
        '
        Me.txtSMDisclaimer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMDisclaimer.Location = New System.Drawing.Point(118, 468)
        Me.txtSMDisclaimer.Multiline = True
        Me.txtSMDisclaimer.Name = "txtSMDisclaimer"
        Me.txtSMDisclaimer.ReadOnly = True
        Me.txtSMDisclaimer.Size = New System.Drawing.Size(472, 64)
        Me.txtSMDisclaimer.TabIndex = 16
        '
        'lSMEmailLanguage
        '
        Me.lSMEmailLanguage.AutoSize = True
        Me.lSMEmailLanguage.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSMEmailLanguage.Location = New System.Drawing.Point(29, 336)
        Me.lSMEmailLanguage.Name = "lSMEmailLanguage"
        Me.lSMEmailLanguage.Size = New System.Drawing.Size(80, 15)
        Me.lSMEmailLanguage.TabIndex = 98
        Me.lSMEmailLanguage.Text = "User Language"
        '
        'lSMCustomer
        '
        Me.lSMCustomer.AutoSize = True
        Me.lSMCustomer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSMCustomer.Location = New System.Drawing.Point(30, 58)
        Me.lSMCustomer.Name = "lSMCustomer"
        Me.lSMCustomer.Size = New System.Drawing.Size(46, 15)
        Me.lSMCustomer.TabIndex = 97
        Me.lSMCustomer.Text = "Cliente"
        '
        'txtSMCustomer
        '
        Me.txtSMCustomer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMCustomer.Location = New System.Drawing.Point(120, 55)
        Me.txtSMCustomer.Name = "txtSMCustomer"
        Me.txtSMCustomer.ReadOnly = True
        Me.txtSMCustomer.Size = New System.Drawing.Size(440, 21)
        Me.txtSMCustomer.TabIndex = 0
        '
        'lSMDescription
        '
        Me.lSMDescription.AutoSize = True
        Me.lSMDescription.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSMDescription.Location = New System.Drawing.Point(29, 357)
        Me.lSMDescription.Name = "lSMDescription"
        Me.lSMDescription.Size = New System.Drawing.Size(72, 15)
        Me.lSMDescription.TabIndex = 96
        Me.lSMDescription.Text = "Descrizione"
        '
        'txtSMDescription
        '
        Me.txtSMDescription.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMDescription.Location = New System.Drawing.Point(119, 356)
        Me.txtSMDescription.Multiline = True
        Me.txtSMDescription.Name = "txtSMDescription"
        Me.txtSMDescription.ReadOnly = True
        Me.txtSMDescription.Size = New System.Drawing.Size(472, 64)
        Me.txtSMDescription.TabIndex = 131
        '
        'lSMEmail
        '
        Me.lSMEmail.AutoSize = True
        Me.lSMEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSMEmail.Location = New System.Drawing.Point(30, 84)
        Me.lSMEmail.Name = "lSMEmail"
        Me.lSMEmail.Size = New System.Drawing.Size(81, 15)
        Me.lSMEmail.TabIndex = 95
        Me.lSMEmail.Text = "Indirizzo EMail"
        '
        'txtSMEmail
        '
        Me.txtSMEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMEmail.Location = New System.Drawing.Point(120, 79)
        Me.txtSMEmail.Name = "txtSMEmail"
        Me.txtSMEmail.ReadOnly = True
        Me.txtSMEmail.Size = New System.Drawing.Size(440, 21)
        Me.txtSMEmail.TabIndex = 1
        '
        'lSMCurrency
        '
        Me.lSMCurrency.AutoSize = True
        Me.lSMCurrency.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSMCurrency.Location = New System.Drawing.Point(29, 423)
        Me.lSMCurrency.Name = "lSMCurrency"
        Me.lSMCurrency.Size = New System.Drawing.Size(41, 15)
        Me.lSMCurrency.TabIndex = 94
        Me.lSMCurrency.Text = "Valuta"
        '
        'lSMAmount
        '
        Me.lSMAmount.AutoSize = True
        Me.lSMAmount.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSMAmount.Location = New System.Drawing.Point(29, 446)
        Me.lSMAmount.Name = "lSMAmount"
        Me.lSMAmount.Size = New System.Drawing.Size(59, 15)
        Me.lSMAmount.TabIndex = 93
        Me.lSMAmount.Text = "Imponibile"
        '
        'lTitle
        '
        Me.lTitle.AutoSize = True
        Me.lTitle.Font = New System.Drawing.Font("Verdana", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lTitle.Location = New System.Drawing.Point(154, 7)
        Me.lTitle.Name = "lTitle"
        Me.lTitle.Size = New System.Drawing.Size(296, 45)
        Me.lTitle.TabIndex = 121
        Me.lTitle.Text = "e-Mail Summary"
        '
        'txtSMCodFattElettronica
        '
        Me.txtSMCodFattElettronica.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMCodFattElettronica.Location = New System.Drawing.Point(119, 310)
        Me.txtSMCodFattElettronica.Name = "txtSMCodFattElettronica"
        Me.txtSMCodFattElettronica.ReadOnly = True
        Me.txtSMCodFattElettronica.Size = New System.Drawing.Size(440, 21)
        Me.txtSMCodFattElettronica.TabIndex = 11
        '
        'lSMCodFattElettronica
        '
        Me.lSMCodFattElettronica.AutoSize = True
        Me.lSMCodFattElettronica.Location = New System.Drawing.Point(29, 314)
        Me.lSMCodFattElettronica.Name = "lSMCodFattElettronica"
        Me.lSMCodFattElettronica.Size = New System.Drawing.Size(83, 13)
        Me.lSMCodFattElettronica.TabIndex = 125
        Me.lSMCodFattElettronica.Text = "Cod. sdi. (SAP)"
        '
        'txtSMPec
        '
        Me.txtSMPec.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMPec.Location = New System.Drawing.Point(119, 287)
        Me.txtSMPec.Name = "txtSMPec"
        Me.txtSMPec.ReadOnly = True
        Me.txtSMPec.Size = New System.Drawing.Size(440, 21)
        Me.txtSMPec.TabIndex = 10
        '
        'lSMPec
        '
        Me.lSMPec.AutoSize = True
        Me.lSMPec.Location = New System.Drawing.Point(29, 291)
        Me.lSMPec.Name = "lSMPec"
        Me.lSMPec.Size = New System.Drawing.Size(28, 13)
        Me.lSMPec.TabIndex = 124
        Me.lSMPec.Text = "PEC"
        '
        'txtSMAmount
        '
        Me.txtSMAmount.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMAmount.Location = New System.Drawing.Point(119, 445)
        Me.txtSMAmount.Name = "txtSMAmount"
        Me.txtSMAmount.ReadOnly = True
        Me.txtSMAmount.Size = New System.Drawing.Size(102, 21)
        Me.txtSMAmount.TabIndex = 15
        Me.txtSMAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbSMLanguage
        '
        Me.cbSMLanguage.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSMLanguage.Location = New System.Drawing.Point(119, 333)
        Me.cbSMLanguage.Name = "cbSMLanguage"
        Me.cbSMLanguage.ReadOnly = True
        Me.cbSMLanguage.Size = New System.Drawing.Size(102, 21)
        Me.cbSMLanguage.TabIndex = 12
        Me.cbSMLanguage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbSMCurrency
        '
        Me.cbSMCurrency.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSMCurrency.Location = New System.Drawing.Point(119, 422)
        Me.cbSMCurrency.Name = "cbSMCurrency"
        Me.cbSMCurrency.ReadOnly = True
        Me.cbSMCurrency.Size = New System.Drawing.Size(102, 21)
        Me.cbSMCurrency.TabIndex = 4
        Me.cbSMCurrency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SummaryForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(605, 594)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbSMCurrency)
        Me.Controls.Add(Me.txtSMAmount)
        Me.Controls.Add(Me.cbSMLanguage)
        Me.Controls.Add(Me.txtSMCodFattElettronica)
        Me.Controls.Add(Me.lSMCodFattElettronica)
        Me.Controls.Add(Me.txtSMPec)
        Me.Controls.Add(Me.lSMPec)
        Me.Controls.Add(Me.lTitle)
        Me.Controls.Add(Me.txtSMPIVA)
        Me.Controls.Add(Me.txtSMCodFisc)
        Me.Controls.Add(Me.txtSMNazione)
        Me.Controls.Add(Me.txtSMProvinciaStato)
        Me.Controls.Add(Me.txtSMLocalita)
        Me.Controls.Add(Me.txtSMPostalCode)
        Me.Controls.Add(Me.txtSMIndirizzo2)
        Me.Controls.Add(Me.txtSMIndirizzo1)
        Me.Controls.Add(Me.lSMNazione)
        Me.Controls.Add(Me.lSMIndirizzo2)
        Me.Controls.Add(Me.lSMIndirizzo1)
        Me.Controls.Add(Me.lSMCAP)
        Me.Controls.Add(Me.lSMLocalita)
        Me.Controls.Add(Me.lSMProvinciaStato)
        Me.Controls.Add(Me.lSMCodFisc)
        Me.Controls.Add(Me.lSMPIVA)
        Me.Controls.Add(Me.lSMDisclaimer)
        Me.Controls.Add(Me.txtSMDisclaimer)
        Me.Controls.Add(Me.lSMEmailLanguage)
        Me.Controls.Add(Me.lSMCustomer)
        Me.Controls.Add(Me.txtSMCustomer)
        Me.Controls.Add(Me.lSMDescription)
        Me.Controls.Add(Me.txtSMDescription)
        Me.Controls.Add(Me.lSMEmail)
        Me.Controls.Add(Me.txtSMEmail)
        Me.Controls.Add(Me.lSMCurrency)
        Me.Controls.Add(Me.lSMAmount)
        Me.Controls.Add(Me.btnSMOk)
        Me.Controls.Add(Me.brnSMGoBack)
        Me.Name = "Summary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sommario...."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents brnSMGoBack As Button
    Friend WithEvents btnSMOk As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents txtSMPIVA As TextBox
    Friend WithEvents txtSMCodFisc As TextBox
    Friend WithEvents txtSMNazione As TextBox
    Friend WithEvents txtSMProvinciaStato As TextBox
    Friend WithEvents txtSMLocalita As TextBox
    Friend WithEvents txtSMPostalCode As TextBox
    Friend WithEvents txtSMIndirizzo2 As TextBox
    Friend WithEvents txtSMIndirizzo1 As TextBox
    Friend WithEvents lSMNazione As Label
    Friend WithEvents lSMIndirizzo2 As Label
    Friend WithEvents lSMIndirizzo1 As Label
    Friend WithEvents lSMCAP As Label
    Friend WithEvents lSMLocalita As Label
    Friend WithEvents lSMProvinciaStato As Label
    Friend WithEvents lSMCodFisc As Label
    Friend WithEvents lSMPIVA As Label
    Friend WithEvents lSMDisclaimer As Label
    Friend WithEvents txtSMDisclaimer As TextBox
    Friend WithEvents lSMEmailLanguage As Label
    Friend WithEvents lSMCustomer As Label
    Friend WithEvents txtSMCustomer As TextBox
    Friend WithEvents lSMDescription As Label
    Friend WithEvents txtSMDescription As TextBox
    Friend WithEvents lSMEmail As Label
    Friend WithEvents txtSMEmail As TextBox
    Friend WithEvents lSMCurrency As Label
    Friend WithEvents lSMAmount As Label
    Friend WithEvents lTitle As Label
    Friend WithEvents txtSMCodFattElettronica As TextBox
    Friend WithEvents lSMCodFattElettronica As Label
    Friend WithEvents txtSMPec As TextBox
    Friend WithEvents lSMPec As Label
    Friend WithEvents txtSMAmount As TextBox
    Friend WithEvents cbSMLanguage As TextBox
    Friend WithEvents cbSMCurrency As TextBox
End Class
