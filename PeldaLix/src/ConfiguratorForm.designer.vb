<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfiguratorForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfiguratorForm))
        Me.ckCFCustomer2Description = New System.Windows.Forms.CheckBox()
        Me.ckCFEmail2Description = New System.Windows.Forms.CheckBox()
        Me.ckCFCustomersSave = New System.Windows.Forms.CheckBox()
        Me.btnCFExit = New System.Windows.Forms.Button()
        Me.txCFPassw = New System.Windows.Forms.TextBox()
        Me.lCFPassword = New System.Windows.Forms.Label()
        Me.lCFStripeKey = New System.Windows.Forms.Label()
        Me.btnChangePwd = New System.Windows.Forms.Button()
        Me.txCFNewPassword = New System.Windows.Forms.TextBox()
        Me.lCFNewPassword = New System.Windows.Forms.Label()
        Me.lCFLanguage = New System.Windows.Forms.Label()
        Me.cbCFLanguage = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cbCFCurrency_ = New System.Windows.Forms.ComboBox()
        Me.lCFPrevalentCurrency = New System.Windows.Forms.Label()
        Me.ckCFDisableDisclaimer = New System.Windows.Forms.CheckBox()
        Me.ckCFCompleteCustomerData = New System.Windows.Forms.CheckBox()
        Me.ckRadarSecurity = New System.Windows.Forms.CheckBox()
        Me.OldKey = New System.Windows.Forms.TextBox()
        Me.dgCFCompanies = New System.Windows.Forms.DataGridView()
        Me.Azienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCFDelete = New System.Windows.Forms.Button()
        Me.btnCFModify = New System.Windows.Forms.Button()
        Me.btnCFNew = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnDSAbort = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lCFDocLingua = New System.Windows.Forms.Label()
        Me.lCFDocDivisa = New System.Windows.Forms.Label()
        Me.lCFDocClienteDescrizione = New System.Windows.Forms.Label()
        Me.lCFDocClienteEmail = New System.Windows.Forms.Label()
        Me.lCFDocMemoClienti = New System.Windows.Forms.Label()
        Me.lCFDocDatiCompleti = New System.Windows.Forms.Label()
        Me.lCFDocInibDisclaimer = New System.Windows.Forms.Label()
        Me.lCFDocRadar = New System.Windows.Forms.Label()
        Me.btnCFRadar = New System.Windows.Forms.Button()
        Me.lCFDocMemoDescrizioni = New System.Windows.Forms.Label()
        Me.ckCFSelezioneRapidaDescrizioni = New System.Windows.Forms.CheckBox()
        Me.lckCFDOCSelezioneRapidaDescrizioni = New System.Windows.Forms.Label()
        Me.lCFMemoDescrizioni = New System.Windows.Forms.Label()
        Me.cbCFMemoDescrizioni = New System.Windows.Forms.ComboBox()
        CType(Me.dgCFCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ckCFCustomer2Description
        '
        Me.ckCFCustomer2Description.AutoSize = True
        Me.ckCFCustomer2Description.Location = New System.Drawing.Point(118, 315)
        Me.ckCFCustomer2Description.Name = "ckCFDocumentResizeTosingleSheet"
        Me.ckCFCustomer2Description.Size = New System.Drawing.Size(180, 17)
        Me.ckCFCustomer2Description.TabIndex = 2
        Me.ckCFCustomer2Description.Text = "Document resize to single sheet"
        Me.ckCFCustomer2Description.UseVisualStyleBackColor = True
        '
        'ckCFEmail2Description
        '
        Me.ckCFEmail2Description.AutoSize = True
        Me.ckCFEmail2Description.Location = New System.Drawing.Point(118, 339)
        Me.ckCFEmail2Description.Name = "ckCFAuditPrint"
        Me.ckCFEmail2Description.Size = New System.Drawing.Size(173, 17)
        Me.ckCFEmail2Description.TabIndex = 3
        Me.ckCFEmail2Description.Text = "Audit at the conclusion of transactions"
        Me.ckCFEmail2Description.UseVisualStyleBackColor = True
        '
        'ckCFCustomersSave
        '
        Me.ckCFCustomersSave.AutoSize = True
        Me.ckCFCustomersSave.Location = New System.Drawing.Point(118, 363)
        Me.ckCFCustomersSave.Name = "ckCFCustomOptins"
        Me.ckCFCustomersSave.Size = New System.Drawing.Size(111, 17)
        Me.ckCFCustomersSave.TabIndex = 4
        Me.ckCFCustomersSave.Text = "Customers Save"
        Me.ckCFCustomersSave.UseVisualStyleBackColor = True
        '
        'btnCFExit
        '
        Me.btnCFExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCFExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCFExit.Image = ImageResources.Arrow_Exit_icon
        Me.btnCFExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCFExit.Location = New System.Drawing.Point(690, 551)
        Me.btnCFExit.Name = "btnCFExit"
        Me.btnCFExit.Size = New System.Drawing.Size(84, 43)
        Me.btnCFExit.TabIndex = 11
        Me.btnCFExit.Text = "USCITA"
        Me.btnCFExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCFExit.UseVisualStyleBackColor = True
        '
        'txCFPassw
        '
        Me.txCFPassw.Location = New System.Drawing.Point(118, 19)
        Me.txCFPassw.Name = "txCFPassw"
        Me.txCFPassw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.txCFPassw.Size = New System.Drawing.Size(100, 20)
        Me.txCFPassw.TabIndex = 0
        '
        'lCFPassword
        '
        Me.lCFPassword.Location = New System.Drawing.Point(12, 15)
        Me.lCFPassword.Name = "lCFPassword"
        Me.lCFPassword.Size = New System.Drawing.Size(100, 31)
        Me.lCFPassword.TabIndex = 6
        Me.lCFPassword.Text = "Password"
        '
        'lCFStripeKey
        '
        Me.lCFStripeKey.Location = New System.Drawing.Point(12, 49)
        Me.lCFStripeKey.Name = "lCFStripeKey"
        Me.lCFStripeKey.Size = New System.Drawing.Size(140, 25)
        Me.lCFStripeKey.TabIndex = 7
        Me.lCFStripeKey.Text = "Chiave Stripe"
        '
        'btnChangePwd
        '
        Me.btnChangePwd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChangePwd.Location = New System.Drawing.Point(224, 17)
        Me.btnChangePwd.Name = "btnChangePwd"
        Me.btnChangePwd.Size = New System.Drawing.Size(115, 23)
        Me.btnChangePwd.TabIndex = 8
        Me.btnChangePwd.Text = "Cambia Password"
        Me.btnChangePwd.UseVisualStyleBackColor = True
        '
        'txCFNewPassword
        '
        Me.txCFNewPassword.Location = New System.Drawing.Point(467, 18)
        Me.txCFNewPassword.Name = "txCFNewPassword"
        Me.txCFNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.txCFNewPassword.Size = New System.Drawing.Size(100, 20)
        Me.txCFNewPassword.TabIndex = 3
        Me.txCFNewPassword.Visible = False
        '
        'lCFNewPassword
        '
        Me.lCFNewPassword.Location = New System.Drawing.Point(349, 21)
        Me.lCFNewPassword.Name = "lCFNewPassword"
        Me.lCFNewPassword.Size = New System.Drawing.Size(114, 17)
        Me.lCFNewPassword.TabIndex = 11
        Me.lCFNewPassword.Text = "Nuova Password"
        Me.lCFNewPassword.Visible = False
        '
        'lCFLanguage
        '
        Me.lCFLanguage.Location = New System.Drawing.Point(12, 269)
        Me.lCFLanguage.Name = "lCFLanguage"
        Me.lCFLanguage.Size = New System.Drawing.Size(84, 13)
        Me.lCFLanguage.TabIndex = 14
        Me.lCFLanguage.Text = "Lingua"
        '
        'cbCFLanguage
        '
        Me.cbCFLanguage.FormattingEnabled = True
        Me.cbCFLanguage.Location = New System.Drawing.Point(118, 261)
        Me.cbCFLanguage.Name = "cbCFLanguage"
        Me.cbCFLanguage.Size = New System.Drawing.Size(121, 21)
        Me.cbCFLanguage.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(636, 232)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 23)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Cambia Password"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'cbCFCurrency_
        '
        Me.cbCFCurrency_.FormattingEnabled = True
        Me.cbCFCurrency_.Location = New System.Drawing.Point(118, 288)
        Me.cbCFCurrency_.Name = "cbCFCurrency_"
        Me.cbCFCurrency_.Size = New System.Drawing.Size(121, 21)
        Me.cbCFCurrency_.TabIndex = 1
        '
        'lCFPrevalentCurrency
        '
        Me.lCFPrevalentCurrency.Location = New System.Drawing.Point(12, 296)
        Me.lCFPrevalentCurrency.Name = "lCFPrevalentCurrency"
        Me.lCFPrevalentCurrency.Size = New System.Drawing.Size(100, 13)
        Me.lCFPrevalentCurrency.TabIndex = 18
        Me.lCFPrevalentCurrency.Text = "Divisa"
        '
        'ckCFDisableDisclaimer
        '
        Me.ckCFDisableDisclaimer.Location = New System.Drawing.Point(118, 454)
        Me.ckCFDisableDisclaimer.Name = "ckCFDisableDisclaimer"
        Me.ckCFDisableDisclaimer.Size = New System.Drawing.Size(189, 30)
        Me.ckCFDisableDisclaimer.TabIndex = 8
        Me.ckCFDisableDisclaimer.Tag = ""
        Me.ckCFDisableDisclaimer.Text = "Inibisci Disclaimer"
        Me.ckCFDisableDisclaimer.UseVisualStyleBackColor = True
        '
        'ckCFCompleteCustomerData
        '
        Me.ckCFCompleteCustomerData.Location = New System.Drawing.Point(118, 427)
        Me.ckCFCompleteCustomerData.Name = "ckCFCompleteCustomerData"
        Me.ckCFCompleteCustomerData.Size = New System.Drawing.Size(190, 30)
        Me.ckCFCompleteCustomerData.TabIndex = 7
        Me.ckCFCompleteCustomerData.Tag = "LCOMPLETECUSTOMERDATA"
        Me.ckCFCompleteCustomerData.Text = "Completa Dati Clienti"
        Me.ckCFCompleteCustomerData.UseVisualStyleBackColor = True
        '
        'ckRadarSecurity
        '
        Me.ckRadarSecurity.AutoSize = True
        Me.ckRadarSecurity.Location = New System.Drawing.Point(118, 484)
        Me.ckRadarSecurity.Name = "ckRadarSecurity"
        Me.ckRadarSecurity.Size = New System.Drawing.Size(152, 17)
        Me.ckRadarSecurity.TabIndex = 9
        Me.ckRadarSecurity.Text = "Radar Security Criteria"
        Me.ckRadarSecurity.UseVisualStyleBackColor = True
        '
        'OldKey
        '
        Me.OldKey.Location = New System.Drawing.Point(636, 206)
        Me.OldKey.Name = "OldKey"
        Me.OldKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.OldKey.Size = New System.Drawing.Size(100, 20)
        Me.OldKey.TabIndex = 20
        Me.OldKey.Visible = False
        '
        'dgCFCompanies
        '
        Me.dgCFCompanies.AllowUserToAddRows = False
        Me.dgCFCompanies.AllowUserToDeleteRows = False
        Me.dgCFCompanies.AllowUserToOrderColumns = True
        Me.dgCFCompanies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCFCompanies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Azienda})
        Me.dgCFCompanies.Location = New System.Drawing.Point(14, 66)
        Me.dgCFCompanies.Name = "dgCFCompanies"
        Me.dgCFCompanies.ReadOnly = True
        Me.dgCFCompanies.RowHeadersVisible = False
        Me.dgCFCompanies.RowHeadersWidth = 15
        Me.dgCFCompanies.RowTemplate.Height = 30
        Me.dgCFCompanies.Size = New System.Drawing.Size(760, 140)
        Me.dgCFCompanies.TabIndex = 21
        '
        'Azienda
        '
        Me.Azienda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.Azienda.DefaultCellStyle = DataGridViewCellStyle5
        Me.Azienda.HeaderText = "Azienda"
        Me.Azienda.Name = "Azienda"
        Me.Azienda.ReadOnly = True
        '
        'btnCFDelete
        '
        Me.btnCFDelete.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCFDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCFDelete.Location = New System.Drawing.Point(258, 212)
        Me.btnCFDelete.Name = "btnCFDelete"
        Me.btnCFDelete.Size = New System.Drawing.Size(84, 43)
        Me.btnCFDelete.TabIndex = 24
        Me.btnCFDelete.Text = "CANCELLA"
        Me.btnCFDelete.UseVisualStyleBackColor = True
        '
        'btnCFModify
        '
        Me.btnCFModify.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCFModify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCFModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCFModify.Location = New System.Drawing.Point(445, 212)
        Me.btnCFModify.Name = "btnCFModify"
        Me.btnCFModify.Size = New System.Drawing.Size(84, 43)
        Me.btnCFModify.TabIndex = 23
        Me.btnCFModify.Text = "MODIFICA"
        Me.btnCFModify.UseVisualStyleBackColor = True
        '
        'btnCFNew
        '
        Me.btnCFNew.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCFNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCFNew.Location = New System.Drawing.Point(352, 212)
        Me.btnCFNew.Name = "btnCFNew"
        Me.btnCFNew.Size = New System.Drawing.Size(84, 43)
        Me.btnCFNew.TabIndex = 22
        Me.btnCFNew.Text = "NUOVA"
        Me.btnCFNew.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'btnDSAbort
        '
        Me.btnDSAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDSAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnDSAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDSAbort.Image = ImageResources.Arrow_Undo_icon
        Me.btnDSAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDSAbort.Location = New System.Drawing.Point(15, 551)
        Me.btnDSAbort.Name = "btnDSAbort"
        Me.btnDSAbort.Size = New System.Drawing.Size(84, 43)
        Me.btnDSAbort.TabIndex = 182
        Me.btnDSAbort.Text = "INDIETRO"
        Me.btnDSAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDSAbort.UseVisualStyleBackColor = True
        '
        'lCFDocLingua
        '
        Me.lCFDocLingua.Location = New System.Drawing.Point(318, 261)
        Me.lCFDocLingua.Name = "lCFDocLingua"
        Me.lCFDocLingua.Size = New System.Drawing.Size(456, 55)
        Me.lCFDocLingua.TabIndex = 183
        Me.lCFDocLingua.Text = "Seleziona la lingua."
        Me.lCFDocLingua.Visible = False
        '
        'lCFDocDivisa
        '
        Me.lCFDocDivisa.Location = New System.Drawing.Point(318, 288)
        Me.lCFDocDivisa.Name = "lCFDocDivisa"
        Me.lCFDocDivisa.Size = New System.Drawing.Size(456, 55)
        Me.lCFDocDivisa.TabIndex = 184
        Me.lCFDocDivisa.Text = "Indica la divisa generalmente usata nell'azienda. Al lancio del programma, questa" &
    " divisa verrà proposta per impostazione predefinita in quanto valore prevalente." &
    ""
        Me.lCFDocDivisa.Visible = False
        '
        'lCFDocClienteDescrizione
        '
        Me.lCFDocClienteDescrizione.Location = New System.Drawing.Point(318, 315)
        Me.lCFDocClienteDescrizione.Name = "lCFDocClienteDescrizione"
        Me.lCFDocClienteDescrizione.Size = New System.Drawing.Size(456, 55)
        Me.lCFDocClienteDescrizione.TabIndex = 185
        Me.lCFDocClienteDescrizione.Text = resources.GetString("lCFDocClienteDescrizione.Text")
        Me.lCFDocClienteDescrizione.Visible = False
        '
        'lCFDocClienteEmail
        '
        Me.lCFDocClienteEmail.Location = New System.Drawing.Point(318, 339)
        Me.lCFDocClienteEmail.Name = "lCFDocClienteEmail"
        Me.lCFDocClienteEmail.Size = New System.Drawing.Size(456, 55)
        Me.lCFDocClienteEmail.TabIndex = 186
        Me.lCFDocClienteEmail.Text = resources.GetString("lCFDocClienteEmail.Text")
        Me.lCFDocClienteEmail.Visible = False
        '
        'lCFDocMemoClienti
        '
        Me.lCFDocMemoClienti.Location = New System.Drawing.Point(317, 363)
        Me.lCFDocMemoClienti.Name = "lCFDocMemoClienti"
        Me.lCFDocMemoClienti.Size = New System.Drawing.Size(456, 41)
        Me.lCFDocMemoClienti.TabIndex = 187
        Me.lCFDocMemoClienti.Text = "Abilita la gestione dell'anagrafica clienti."
        Me.lCFDocMemoClienti.Visible = False
        '
        'lCFDocDatiCompleti
        '
        Me.lCFDocDatiCompleti.Location = New System.Drawing.Point(318, 427)
        Me.lCFDocDatiCompleti.Name = "lCFDocDatiCompleti"
        Me.lCFDocDatiCompleti.Size = New System.Drawing.Size(415, 66)
        Me.lCFDocDatiCompleti.TabIndex = 188
        Me.lCFDocDatiCompleti.Text = "Se attivato, al lancio della procedura di pagamento, richiederà l'inserimento obb" &
    "ligatorio dei dati registrati nell'anagrafica clienti."
        Me.lCFDocDatiCompleti.Visible = False
        '
        'lCFDocInibDisclaimer
        '
        Me.lCFDocInibDisclaimer.Location = New System.Drawing.Point(317, 454)
        Me.lCFDocInibDisclaimer.Name = "lCFDocInibDisclaimer"
        Me.lCFDocInibDisclaimer.Size = New System.Drawing.Size(455, 66)
        Me.lCFDocInibDisclaimer.TabIndex = 189
        Me.lCFDocInibDisclaimer.Text = resources.GetString("lCFDocInibDisclaimer.Text")
        Me.lCFDocInibDisclaimer.Visible = False
        '
        'lCFDocRadar
        '
        Me.lCFDocRadar.Location = New System.Drawing.Point(316, 484)
        Me.lCFDocRadar.Name = "lCFDocRadar"
        Me.lCFDocRadar.Size = New System.Drawing.Size(368, 94)
        Me.lCFDocRadar.TabIndex = 190
        Me.lCFDocRadar.Text = resources.GetString("lCFDocRadar.Text")
        Me.lCFDocRadar.Visible = False
        '
        'btnCFRadar
        '
        Me.btnCFRadar.Location = New System.Drawing.Point(135, 502)
        Me.btnCFRadar.Name = "btnCFRadar"
        Me.btnCFRadar.Size = New System.Drawing.Size(135, 45)
        Me.btnCFRadar.TabIndex = 10
        Me.btnCFRadar.Text = "Documentazione Criteri di Sicurezza Radar"
        Me.btnCFRadar.UseVisualStyleBackColor = True
        '
        'lCFDocMemoDescrizioni
        '
        Me.lCFDocMemoDescrizioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lCFDocMemoDescrizioni.Location = New System.Drawing.Point(317, 383)
        Me.lCFDocMemoDescrizioni.Name = "lCFDocMemoDescrizioni"
        Me.lCFDocMemoDescrizioni.Size = New System.Drawing.Size(456, 110)
        Me.lCFDocMemoDescrizioni.TabIndex = 195
        Me.lCFDocMemoDescrizioni.Text = resources.GetString("lCFDocMemoDescrizioni.Text")
        Me.lCFDocMemoDescrizioni.Visible = False
        '
        'ckCFSelezioneRapidaDescrizioni
        '
        Me.ckCFSelezioneRapidaDescrizioni.AutoSize = True
        Me.ckCFSelezioneRapidaDescrizioni.Location = New System.Drawing.Point(118, 410)
        Me.ckCFSelezioneRapidaDescrizioni.Name = "ckCFSelezioneRapidaDescrizioni"
        Me.ckCFSelezioneRapidaDescrizioni.Size = New System.Drawing.Size(163, 17)
        Me.ckCFSelezioneRapidaDescrizioni.TabIndex = 6
        Me.ckCFSelezioneRapidaDescrizioni.Text = "Selezione Rapida Descrizioni"
        Me.ckCFSelezioneRapidaDescrizioni.UseVisualStyleBackColor = True
        '
        'lckCFDOCSelezioneRapidaDescrizioni
        '
        Me.lckCFDOCSelezioneRapidaDescrizioni.Location = New System.Drawing.Point(316, 410)
        Me.lckCFDOCSelezioneRapidaDescrizioni.Name = "lckCFDOCSelezioneRapidaDescrizioni"
        Me.lckCFDOCSelezioneRapidaDescrizioni.Size = New System.Drawing.Size(456, 47)
        Me.lckCFDOCSelezioneRapidaDescrizioni.TabIndex = 197
        Me.lckCFDOCSelezioneRapidaDescrizioni.Text = "La selezione sarà facilitata dalla presenza di un elenco a discesa, con l'immissio" &
    "ne delle due parole antecedenti."
        Me.lckCFDOCSelezioneRapidaDescrizioni.Visible = False
        '
        'lCFMemoDescrizioni
        '
        Me.lCFMemoDescrizioni.Location = New System.Drawing.Point(12, 380)
        Me.lCFMemoDescrizioni.Name = "lCFMemoDescrizioni"
        Me.lCFMemoDescrizioni.Size = New System.Drawing.Size(100, 28)
        Me.lCFMemoDescrizioni.TabIndex = 198
        Me.lCFMemoDescrizioni.Text = "Memorizza Descrizioni"
        '
        'cbCFMemoDescrizioni
        '
        Me.cbCFMemoDescrizioni.FormattingEnabled = True
        Me.cbCFMemoDescrizioni.Location = New System.Drawing.Point(118, 383)
        Me.cbCFMemoDescrizioni.Name = "cbCFMemoDescrizioni"
        Me.cbCFMemoDescrizioni.Size = New System.Drawing.Size(121, 21)
        Me.cbCFMemoDescrizioni.TabIndex = 199
        '
        'frmConfigurator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbCFMemoDescrizioni)
        Me.Controls.Add(Me.lCFDocMemoDescrizioni)
        Me.Controls.Add(Me.lCFMemoDescrizioni)
        Me.Controls.Add(Me.lckCFDOCSelezioneRapidaDescrizioni)
        Me.Controls.Add(Me.ckCFSelezioneRapidaDescrizioni)
        Me.Controls.Add(Me.btnCFRadar)
        Me.Controls.Add(Me.lCFDocRadar)
        Me.Controls.Add(Me.lCFDocInibDisclaimer)
        Me.Controls.Add(Me.lCFDocDatiCompleti)
        Me.Controls.Add(Me.ckCFCompleteCustomerData)
        Me.Controls.Add(Me.lCFDocMemoClienti)
        Me.Controls.Add(Me.lCFDocClienteEmail)
        Me.Controls.Add(Me.lCFDocClienteDescrizione)
        Me.Controls.Add(Me.lCFDocDivisa)
        Me.Controls.Add(Me.lCFDocLingua)
        Me.Controls.Add(Me.btnDSAbort)
        Me.Controls.Add(Me.btnCFDelete)
        Me.Controls.Add(Me.btnCFModify)
        Me.Controls.Add(Me.btnCFNew)
        Me.Controls.Add(Me.dgCFCompanies)
        Me.Controls.Add(Me.OldKey)
        Me.Controls.Add(Me.ckRadarSecurity)
        Me.Controls.Add(Me.ckCFDisableDisclaimer)
        Me.Controls.Add(Me.lCFPrevalentCurrency)
        Me.Controls.Add(Me.cbCFCurrency_)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cbCFLanguage)
        Me.Controls.Add(Me.lCFLanguage)
        Me.Controls.Add(Me.txCFNewPassword)
        Me.Controls.Add(Me.lCFNewPassword)
        Me.Controls.Add(Me.btnChangePwd)
        Me.Controls.Add(Me.lCFStripeKey)
        Me.Controls.Add(Me.lCFPassword)
        Me.Controls.Add(Me.txCFPassw)
        Me.Controls.Add(Me.btnCFExit)
        Me.Controls.Add(Me.ckCFCustomersSave)
        Me.Controls.Add(Me.ckCFEmail2Description)
        Me.Controls.Add(Me.ckCFCustomer2Description)
        Me.Name = "frmConfigurator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuratore"
        CType(Me.dgCFCompanies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckCFCustomer2Description As CheckBox
    Friend WithEvents ckCFEmail2Description As CheckBox
    Friend WithEvents ckCFCustomersSave As CheckBox
    Friend WithEvents btnCFExit As Button
    Friend WithEvents txCFPassw As TextBox
    Friend WithEvents lCFPassword As Label
    Friend WithEvents lCFStripeKey As Label
    Friend WithEvents btnChangePwd As Button
    Friend WithEvents txCFNewPassword As TextBox
    Friend WithEvents lCFNewPassword As Label
    Friend WithEvents lCFLanguage As Label
    Friend WithEvents cbCFLanguage As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents cbCFCurrency_ As ComboBox
    Friend WithEvents lCFPrevalentCurrency As Label
    Friend WithEvents ckCFDisableDisclaimer As CheckBox
    Friend WithEvents ckCFCompleteCustomerData As CheckBox
    Friend WithEvents ckRadarSecurity As CheckBox
    Friend WithEvents OldKey As TextBox
    Friend WithEvents dgCFCompanies As DataGridView
    Friend WithEvents btnCFDelete As Button
    Friend WithEvents btnCFModify As Button
    Friend WithEvents btnCFNew As Button
    Friend WithEvents Azienda As DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btnDSAbort As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lCFDocLingua As Label
    Friend WithEvents lCFDocDivisa As Label
    Friend WithEvents lCFDocClienteDescrizione As Label
    Friend WithEvents lCFDocClienteEmail As Label
    Friend WithEvents lCFDocMemoClienti As Label
    Friend WithEvents lCFDocDatiCompleti As Label
    Friend WithEvents lCFDocInibDisclaimer As Label
    Friend WithEvents lCFDocRadar As Label
    Friend WithEvents btnCFRadar As Button
    Friend WithEvents lCFDocMemoDescrizioni As Label
    Friend WithEvents ckCFSelezioneRapidaDescrizioni As CheckBox
    Friend WithEvents lckCFDOCSelezioneRapidaDescrizioni As Label
    Friend WithEvents lCFMemoDescrizioni As Label
    Friend WithEvents cbCFMemoDescrizioni As ComboBox
End Class
