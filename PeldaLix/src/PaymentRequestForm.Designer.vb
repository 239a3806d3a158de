<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentRequestForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaymentRequestForm))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.AmountLabel = New System.Windows.Forms.Label()
        Me.AmountTextBox = New System.Windows.Forms.TextBox()
        Me.EmailLinkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.CurrencyLabel = New System.Windows.Forms.Label()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.CurrencyComboBox = New System.Windows.Forms.ComboBox()
        Me.DescriptionsButton = New System.Windows.Forms.Button()
        Me.CustomerLabel = New System.Windows.Forms.Label()
        Me.CustomerTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionClearButton = New System.Windows.Forms.Button()
        Me.CustomerDescriptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.EmailDescriptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColoursMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenTransactionsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HtmlTransactionsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReconciliationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PeldaLixMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerClearButton = New System.Windows.Forms.Button()
        Me.EmailClearButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.LanguageLabel = New System.Windows.Forms.Label()
        Me.LanguageComboBox = New System.Windows.Forms.ComboBox()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.DisclaimerButton = New System.Windows.Forms.Button()
        Me.DisclaimerTextBox = New System.Windows.Forms.TextBox()
        Me.DisclaimerLabel = New System.Windows.Forms.Label()
        Me.DisclaimerClearButton = New System.Windows.Forms.Button()
        Me.ClearFieldsButton = New System.Windows.Forms.Button()
        Me.CountryLabel = New System.Windows.Forms.Label()
        Me.Address2Label = New System.Windows.Forms.Label()
        Me.Address1Label = New System.Windows.Forms.Label()
        Me.PostalCodeLabel = New System.Windows.Forms.Label()
        Me.LocalityLabel = New System.Windows.Forms.Label()
        Me.ProvinceLabel = New System.Windows.Forms.Label()
        Me.FiscalCodeLabel = New System.Windows.Forms.Label()
        Me.VatLabel = New System.Windows.Forms.Label()
        Me.Address1TextBox = New System.Windows.Forms.TextBox()
        Me.Address2TextBox = New System.Windows.Forms.TextBox()
        Me.PostalCodeTextBox = New System.Windows.Forms.TextBox()
        Me.LocalityTextBox = New System.Windows.Forms.TextBox()
        Me.ProvinceTextBox = New System.Windows.Forms.TextBox()
        Me.FiscalCodeTextBox = New System.Windows.Forms.TextBox()
        Me.VatTextBox = New System.Windows.Forms.TextBox()
        Me.PecTextBox = New System.Windows.Forms.TextBox()
        Me.PecLabel = New System.Windows.Forms.Label()
        Me.FeCodeTextBox = New System.Windows.Forms.TextBox()
        Me.FeCodeLabel = New System.Windows.Forms.Label()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.ActivationButton = New System.Windows.Forms.Button()
        Me.StripeKeyComboBox = New System.Windows.Forms.ComboBox()
        Me.StripeKeyLabel = New System.Windows.Forms.Label()
        Me.StripeStatusLabel = New System.Windows.Forms.Label()
        Me.CountryComboBox = New System.Windows.Forms.ComboBox()
        Me.chkMNDescriptionRapidIn = New System.Windows.Forms.CheckBox()
        Me.RapidInput = New SIE_InputSelGrid.InputSelGrid()
        Me.btnMNDescriptionMemo = New System.Windows.Forms.Button()
        Me.lMNAvvisoMemoDescr = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("", 20.0!, System.Drawing.FontStyle.Bold)
        Me.TitleLabel.Location = New System.Drawing.Point(252, -7)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(234, 40)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = ""
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountLabel.Location = New System.Drawing.Point(26, 449)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(49, 15)
        Me.AmountLabel.TabIndex = 13
        Me.AmountLabel.Tag = ""
        Me.AmountLabel.Text = ""
        '
        'AmountTextBox
        '
        Me.AmountTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTextBox.Location = New System.Drawing.Point(116, 448)
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(102, 21)
        Me.AmountTextBox.TabIndex = 20
        Me.AmountTextBox.Tag = ""
        Me.AmountTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EmailLinkButton
        '
        Me.EmailLinkButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.EmailLinkButton.Image = CType(ImageResources.EmailLinkImage, System.Drawing.Image)
        Me.EmailLinkButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EmailLinkButton.Location = New System.Drawing.Point(595, 547)
        Me.EmailLinkButton.Name = "EmailLinkButton"
        Me.EmailLinkButton.Size = New System.Drawing.Size(133, 43)
        Me.EmailLinkButton.TabIndex = 22
        Me.EmailLinkButton.Tag = ""
        Me.EmailLinkButton.Text = ""
        Me.EmailLinkButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EmailLinkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CancelButton.Location = New System.Drawing.Point(233, 547)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(133, 43)
        Me.CancelButton.TabIndex = 23
        Me.CancelButton.Tag = ""
        Me.CancelButton.Text = ""
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'CurrencyLabel
        '
        Me.CurrencyLabel.AutoSize = True
        Me.CurrencyLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrencyLabel.Location = New System.Drawing.Point(26, 426)
        Me.CurrencyLabel.Name = "CurrencyLabel"
        Me.CurrencyLabel.Size = New System.Drawing.Size(41, 15)
        Me.CurrencyLabel.TabIndex = 25
        Me.CurrencyLabel.Tag = ""
        Me.CurrencyLabel.Text = ""
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailLabel.Location = New System.Drawing.Point(26, 84)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(81, 15)
        Me.EmailLabel.TabIndex = 27
        Me.EmailLabel.Text = ""
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailTextBox.Location = New System.Drawing.Point(116, 79)
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(440, 21)
        Me.EmailTextBox.TabIndex = 4
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(26, 357)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(72, 15)
        Me.DescriptionLabel.TabIndex = 29
        Me.DescriptionLabel.Tag = ""
        Me.DescriptionLabel.Text = ""
        '
        'CurrencyComboBox
        '
        Me.CurrencyComboBox.FormattingEnabled = True
        Me.CurrencyComboBox.Location = New System.Drawing.Point(116, 425)
        Me.CurrencyComboBox.Name = "CurrencyComboBox"
        Me.CurrencyComboBox.Size = New System.Drawing.Size(102, 21)
        Me.CurrencyComboBox.TabIndex = 19
        Me.CurrencyComboBox.Tag = ""
        '
        'DescriptionsButton
        '
        Me.DescriptionsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DescriptionsButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DescriptionsButton.Location = New System.Drawing.Point(594, 356)
        Me.DescriptionsButton.Name = "DescriptionsButton"
        Me.DescriptionsButton.Size = New System.Drawing.Size(108, 22)
        Me.DescriptionsButton.TabIndex = 32
        Me.DescriptionsButton.Tag = ""
        Me.DescriptionsButton.Text = ""
        Me.DescriptionsButton.UseVisualStyleBackColor = True
        '
        'CustomerLabel
        '
        Me.CustomerLabel.AutoSize = True
        Me.CustomerLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerLabel.Location = New System.Drawing.Point(26, 58)
        Me.CustomerLabel.Name = "CustomerLabel"
        Me.CustomerLabel.Size = New System.Drawing.Size(46, 15)
        Me.CustomerLabel.TabIndex = 33
        Me.CustomerLabel.Text = ""
        '
        'CustomerTextBox
        '
        Me.CustomerTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerTextBox.Location = New System.Drawing.Point(116, 55)
        Me.CustomerTextBox.Name = "CustomerTextBox"
        Me.CustomerTextBox.Size = New System.Drawing.Size(440, 21)
        Me.CustomerTextBox.TabIndex = 1
        '
        'DescriptionClearButton
        '
        Me.DescriptionClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DescriptionClearButton.Location = New System.Drawing.Point(594, 380)
        Me.DescriptionClearButton.Name = "DescriptionClearButton"
        Me.DescriptionClearButton.Size = New System.Drawing.Size(108, 22)
        Me.DescriptionClearButton.TabIndex = 34
        Me.DescriptionClearButton.Tag = ""
        Me.DescriptionClearButton.Text = ""
        Me.DescriptionClearButton.UseVisualStyleBackColor = True
        '
        'CustomerDescriptionCheckBox
        '
        Me.CustomerDescriptionCheckBox.AutoSize = True
        Me.CustomerDescriptionCheckBox.Location = New System.Drawing.Point(594, 58)
        Me.CustomerDescriptionCheckBox.Name = "CustomerDescriptionCheckBox"
        Me.CustomerDescriptionCheckBox.Size = New System.Drawing.Size(134, 17)
        Me.CustomerDescriptionCheckBox.TabIndex = 3
        Me.CustomerDescriptionCheckBox.Text = ""
        Me.CustomerDescriptionCheckBox.UseVisualStyleBackColor = True
        '
        'EmailDescriptionCheckBox
        '
        Me.EmailDescriptionCheckBox.AutoSize = True
        Me.EmailDescriptionCheckBox.Location = New System.Drawing.Point(594, 83)
        Me.EmailDescriptionCheckBox.Name = "EmailDescriptionCheckBox"
        Me.EmailDescriptionCheckBox.Size = New System.Drawing.Size(134, 17)
        Me.EmailDescriptionCheckBox.TabIndex = 6
        Me.EmailDescriptionCheckBox.Text = ""
        Me.EmailDescriptionCheckBox.UseVisualStyleBackColor = True
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenuItem, Me.ReportMenuItem, Me.HelpMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(738, 24)
        Me.MainMenu.TabIndex = 35
        Me.MainMenu.Text = ""
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationMenuItem, Me.ColoursMenuItem, Me.LicenseMenuItem, Me.StatisticsMenuItem, Me.UsersMenuItem, Me.PasswordMenuItem})
        Me.OptionsMenuItem.Name = "OptionsMenuItem"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.OptionsMenuItem.Text = ""
        '
        'ConfigurationMenuItem
        '
        Me.ConfigurationMenuItem.Name = "ConfigurationMenuItem"
        Me.ConfigurationMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ConfigurationMenuItem.Text = ""
        '
        'ColoursMenuItem
        '
        Me.ColoursMenuItem.Name = "ColoursMenuItem"
        Me.ColoursMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ColoursMenuItem.Text = ""
        '
        'LicenseMenuItem
        '
        Me.LicenseMenuItem.Name = "LicenseMenuItem"
        Me.LicenseMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.LicenseMenuItem.Text = ""
        '
        'StatisticsMenuItem
        '
        Me.StatisticsMenuItem.Name = "StatisticsMenuItem"
        Me.StatisticsMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.StatisticsMenuItem.Text = ""
        '
        'UsersMenuItem
        '
        Me.UsersMenuItem.Name = "UsersMenuItem"
        Me.UsersMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.UsersMenuItem.Text = ""
        '
        'PasswordMenuItem
        '
        Me.PasswordMenuItem.Name = "PasswordMenuItem"
        Me.PasswordMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PasswordMenuItem.Text = ""
        '
        'ReportMenuItem
        '
        Me.ReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenTransactionsReportMenuItem, Me.HtmlTransactionsReportMenuItem, Me.ReconciliationMenuItem})
        Me.ReportMenuItem.Name = "ReportMenuItem"
        Me.ReportMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportMenuItem.Text = ""
        '
        'OpenTransactionsReportMenuItem
        '
        Me.OpenTransactionsReportMenuItem.Name = "OpenTransactionsReportMenuItem"
        Me.OpenTransactionsReportMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.OpenTransactionsReportMenuItem.Text = ""
        '
        'HtmlTransactionsReportMenuItem
        '
        Me.HtmlTransactionsReportMenuItem.Name = "HtmlTransactionsReportMenuItem"
        Me.HtmlTransactionsReportMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.HtmlTransactionsReportMenuItem.Text = ""
        '
        'ReconciliationMenuItem
        '
        Me.ReconciliationMenuItem.Name = "ReconciliationMenuItem"
        Me.ReconciliationMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ReconciliationMenuItem.Text = ""
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DocumentationMenuItem, Me.HelpSeparator, Me.PeldaLixMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.HelpMenuItem.Text = GotoSwapLoop.HelpMenuText
        '
        'DocumentationMenuItem
        '
        Me.DocumentationMenuItem.Name = "DocumentationMenuItem"
        Me.DocumentationMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.DocumentationMenuItem.Text = ""
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "HelpSeparator"
        Me.HelpSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'PeldaLixMenuItem
        '
        Me.PeldaLixMenuItem.Name = "PeldaLixMenuItem"
        Me.PeldaLixMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PeldaLixMenuItem.Text = GotoSwapLoop.AboutMenuText
        '
        'CustomerClearButton
        '
        Me.CustomerClearButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CustomerClearButton.Enabled = False
        Me.CustomerClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CustomerClearButton.Location = New System.Drawing.Point(562, 55)
        Me.CustomerClearButton.Name = "CustomerClearButton"
        Me.CustomerClearButton.Size = New System.Drawing.Size(26, 23)
        Me.CustomerClearButton.TabIndex = 2
        Me.CustomerClearButton.Text = ""
        Me.CustomerClearButton.UseVisualStyleBackColor = True
        '
        'EmailClearButton
        '
        Me.EmailClearButton.Enabled = False
        Me.EmailClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.EmailClearButton.Location = New System.Drawing.Point(562, 79)
        Me.EmailClearButton.Name = "EmailClearButton"
        Me.EmailClearButton.Size = New System.Drawing.Size(26, 23)
        Me.EmailClearButton.TabIndex = 5
        Me.EmailClearButton.Text = ""
        Me.EmailClearButton.UseVisualStyleBackColor = True
        '
        'ExitButton
        '
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ExitButton.Image = CType(ImageResources.ExitImage, System.Drawing.Image)
        Me.ExitButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ExitButton.Location = New System.Drawing.Point(7, 547)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(107, 43)
        Me.ExitButton.TabIndex = 25
        Me.ExitButton.Tag = ""
        Me.ExitButton.Text = ""
        Me.ExitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'LanguageLabel
        '
        Me.LanguageLabel.AutoSize = True
        Me.LanguageLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LanguageLabel.Location = New System.Drawing.Point(26, 336)
        Me.LanguageLabel.Name = "LanguageLabel"
        Me.LanguageLabel.Size = New System.Drawing.Size(80, 15)
        Me.LanguageLabel.TabIndex = 40
        Me.LanguageLabel.Tag = ""
        Me.LanguageLabel.Text = ""
        '
        'LanguageComboBox
        '
        Me.LanguageComboBox.FormattingEnabled = True
        Me.LanguageComboBox.Location = New System.Drawing.Point(116, 333)
        Me.LanguageComboBox.Name = "LanguageComboBox"
        Me.LanguageComboBox.Size = New System.Drawing.Size(121, 21)
        Me.LanguageComboBox.TabIndex = 17
        Me.LanguageComboBox.Tag = ""
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(226, 433)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 15)
        Me.MessageLabel.TabIndex = 42
        '
        'DisclaimerButton
        '
        Me.DisclaimerButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DisclaimerButton.Location = New System.Drawing.Point(595, 471)
        Me.DisclaimerButton.Name = "DisclaimerButton"
        Me.DisclaimerButton.Size = New System.Drawing.Size(108, 22)
        Me.DisclaimerButton.TabIndex = 43
        Me.DisclaimerButton.Tag = ""
        Me.DisclaimerButton.Text = ""
        Me.DisclaimerButton.UseVisualStyleBackColor = True
        '
        'DisclaimerTextBox
        '
        Me.DisclaimerTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisclaimerTextBox.Location = New System.Drawing.Point(116, 471)
        Me.DisclaimerTextBox.Multiline = True
        Me.DisclaimerTextBox.Name = "DisclaimerTextBox"
        Me.DisclaimerTextBox.Size = New System.Drawing.Size(472, 67)
        Me.DisclaimerTextBox.TabIndex = 21
        Me.DisclaimerTextBox.Tag = ""
        '
        'DisclaimerLabel
        '
        Me.DisclaimerLabel.AutoSize = True
        Me.DisclaimerLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisclaimerLabel.Location = New System.Drawing.Point(26, 474)
        Me.DisclaimerLabel.Name = "DisclaimerLabel"
        Me.DisclaimerLabel.Size = New System.Drawing.Size(67, 15)
        Me.DisclaimerLabel.TabIndex = 45
        Me.DisclaimerLabel.Tag = ""
        Me.DisclaimerLabel.Text = ""
        '
        'DisclaimerClearButton
        '
        Me.DisclaimerClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DisclaimerClearButton.Location = New System.Drawing.Point(595, 499)
        Me.DisclaimerClearButton.Name = "DisclaimerClearButton"
        Me.DisclaimerClearButton.Size = New System.Drawing.Size(108, 22)
        Me.DisclaimerClearButton.TabIndex = 46
        Me.DisclaimerClearButton.Tag = ""
        Me.DisclaimerClearButton.Text = ""
        Me.DisclaimerClearButton.UseVisualStyleBackColor = True
        '
        'ClearFieldsButton
        '
        Me.ClearFieldsButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ClearFieldsButton.Location = New System.Drawing.Point(372, 547)
        Me.ClearFieldsButton.Name = "ClearFieldsButton"
        Me.ClearFieldsButton.Size = New System.Drawing.Size(133, 43)
        Me.ClearFieldsButton.TabIndex = 24
        Me.ClearFieldsButton.Tag = ""
        Me.ClearFieldsButton.Text = ""
        Me.ClearFieldsButton.UseVisualStyleBackColor = True
        '
        'CountryLabel
        '
        Me.CountryLabel.AutoSize = True
        Me.CountryLabel.Location = New System.Drawing.Point(26, 222)
        Me.CountryLabel.Name = "CountryLabel"
        Me.CountryLabel.Size = New System.Drawing.Size(46, 13)
        Me.CountryLabel.TabIndex = 78
        Me.CountryLabel.Tag = ""
        Me.CountryLabel.Text = ""
        '
        'Address2Label
        '
        Me.Address2Label.AutoSize = True
        Me.Address2Label.Location = New System.Drawing.Point(26, 130)
        Me.Address2Label.Name = "Address2Label"
        Me.Address2Label.Size = New System.Drawing.Size(51, 13)
        Me.Address2Label.TabIndex = 76
        Me.Address2Label.Tag = ""
        Me.Address2Label.Text = ""
        '
        'Address1Label
        '
        Me.Address1Label.AutoSize = True
        Me.Address1Label.Location = New System.Drawing.Point(26, 107)
        Me.Address1Label.Name = "Address1Label"
        Me.Address1Label.Size = New System.Drawing.Size(51, 13)
        Me.Address1Label.TabIndex = 64
        Me.Address1Label.Tag = ""
        Me.Address1Label.Text = ""
        '
        'PostalCodeLabel
        '
        Me.PostalCodeLabel.AutoSize = True
        Me.PostalCodeLabel.Location = New System.Drawing.Point(26, 153)
        Me.PostalCodeLabel.Name = "PostalCodeLabel"
        Me.PostalCodeLabel.Size = New System.Drawing.Size(78, 13)
        Me.PostalCodeLabel.TabIndex = 66
        Me.PostalCodeLabel.Tag = ""
        Me.PostalCodeLabel.Text = ""
        '
        'LocalityLabel
        '
        Me.LocalityLabel.AutoSize = True
        Me.LocalityLabel.Location = New System.Drawing.Point(26, 176)
        Me.LocalityLabel.Name = "LocalityLabel"
        Me.LocalityLabel.Size = New System.Drawing.Size(44, 13)
        Me.LocalityLabel.TabIndex = 68
        Me.LocalityLabel.Tag = ""
        Me.LocalityLabel.Text = ""
        '
        'ProvinceLabel
        '
        Me.ProvinceLabel.AutoSize = True
        Me.ProvinceLabel.Location = New System.Drawing.Point(26, 199)
        Me.ProvinceLabel.Name = "ProvinceLabel"
        Me.ProvinceLabel.Size = New System.Drawing.Size(51, 13)
        Me.ProvinceLabel.TabIndex = 70
        Me.ProvinceLabel.Tag = ""
        Me.ProvinceLabel.Text = ""
        '
        'FiscalCodeLabel
        '
        Me.FiscalCodeLabel.AutoSize = True
        Me.FiscalCodeLabel.Location = New System.Drawing.Point(26, 245)
        Me.FiscalCodeLabel.Name = "FiscalCodeLabel"
        Me.FiscalCodeLabel.Size = New System.Drawing.Size(45, 13)
        Me.FiscalCodeLabel.TabIndex = 72
        Me.FiscalCodeLabel.Tag = ""
        Me.FiscalCodeLabel.Text = ""
        '
        'VatLabel
        '
        Me.VatLabel.AutoSize = True
        Me.VatLabel.Location = New System.Drawing.Point(26, 268)
        Me.VatLabel.Name = "VatLabel"
        Me.VatLabel.Size = New System.Drawing.Size(31, 13)
        Me.VatLabel.TabIndex = 74
        Me.VatLabel.Tag = ""
        Me.VatLabel.Text = ""
        '
        'Address1TextBox
        '
        Me.Address1TextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address1TextBox.Location = New System.Drawing.Point(116, 103)
        Me.Address1TextBox.Name = "Address1TextBox"
        Me.Address1TextBox.Size = New System.Drawing.Size(440, 21)
        Me.Address1TextBox.TabIndex = 7
        Me.Address1TextBox.Tag = ""
        '
        'Address2TextBox
        '
        Me.Address2TextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address2TextBox.Location = New System.Drawing.Point(116, 126)
        Me.Address2TextBox.Name = "Address2TextBox"
        Me.Address2TextBox.Size = New System.Drawing.Size(440, 21)
        Me.Address2TextBox.TabIndex = 8
        Me.Address2TextBox.Tag = ""
        '
        'PostalCodeTextBox
        '
        Me.PostalCodeTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostalCodeTextBox.Location = New System.Drawing.Point(116, 149)
        Me.PostalCodeTextBox.Name = "PostalCodeTextBox"
        Me.PostalCodeTextBox.Size = New System.Drawing.Size(440, 21)
        Me.PostalCodeTextBox.TabIndex = 9
        Me.PostalCodeTextBox.Tag = ""
        '
        'LocalityTextBox
        '
        Me.LocalityTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocalityTextBox.Location = New System.Drawing.Point(116, 172)
        Me.LocalityTextBox.Name = "LocalityTextBox"
        Me.LocalityTextBox.Size = New System.Drawing.Size(440, 21)
        Me.LocalityTextBox.TabIndex = 10
        Me.LocalityTextBox.Tag = ""
        '
        'ProvinceTextBox
        '
        Me.ProvinceTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinceTextBox.Location = New System.Drawing.Point(116, 195)
        Me.ProvinceTextBox.Name = "ProvinceTextBox"
        Me.ProvinceTextBox.Size = New System.Drawing.Size(440, 21)
        Me.ProvinceTextBox.TabIndex = 11
        Me.ProvinceTextBox.Tag = ""
        '
        'FiscalCodeTextBox
        '
        Me.FiscalCodeTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalCodeTextBox.Location = New System.Drawing.Point(116, 241)
        Me.FiscalCodeTextBox.Name = "FiscalCodeTextBox"
        Me.FiscalCodeTextBox.Size = New System.Drawing.Size(440, 21)
        Me.FiscalCodeTextBox.TabIndex = 13
        Me.FiscalCodeTextBox.Tag = ""
        '
        'VatTextBox
        '
        Me.VatTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VatTextBox.Location = New System.Drawing.Point(116, 264)
        Me.VatTextBox.Name = "VatTextBox"
        Me.VatTextBox.Size = New System.Drawing.Size(440, 21)
        Me.VatTextBox.TabIndex = 14
        Me.VatTextBox.Tag = ""
        '
        'PecTextBox
        '
        Me.PecTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PecTextBox.Location = New System.Drawing.Point(116, 287)
        Me.PecTextBox.Name = "PecTextBox"
        Me.PecTextBox.Size = New System.Drawing.Size(440, 21)
        Me.PecTextBox.TabIndex = 15
        Me.PecTextBox.Tag = ""
        '
        'PecLabel
        '
        Me.PecLabel.AutoSize = True
        Me.PecLabel.Location = New System.Drawing.Point(26, 291)
        Me.PecLabel.Name = "PecLabel"
        Me.PecLabel.Size = New System.Drawing.Size(28, 13)
        Me.PecLabel.TabIndex = 88
        Me.PecLabel.Tag = ""
        Me.PecLabel.Text = ""
        '
        'FeCodeTextBox
        '
        Me.FeCodeTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FeCodeTextBox.Location = New System.Drawing.Point(116, 310)
        Me.FeCodeTextBox.Name = "FeCodeTextBox"
        Me.FeCodeTextBox.Size = New System.Drawing.Size(440, 21)
        Me.FeCodeTextBox.TabIndex = 16
        Me.FeCodeTextBox.Tag = ""
        '
        'FeCodeLabel
        '
        Me.FeCodeLabel.AutoSize = True
        Me.FeCodeLabel.Location = New System.Drawing.Point(26, 314)
        Me.FeCodeLabel.Name = "FeCodeLabel"
        Me.FeCodeLabel.Size = New System.Drawing.Size(83, 13)
        Me.FeCodeLabel.TabIndex = 90
        Me.FeCodeLabel.Tag = ""
        Me.FeCodeLabel.Text = ""
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(116, 356)
        Me.DescriptionTextBox.Multiline = True
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(472, 67)
        Me.DescriptionTextBox.TabIndex = 18
        Me.DescriptionTextBox.Tag = ""
        '
        'ActivationButton
        '
        Me.ActivationButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActivationButton.Location = New System.Drawing.Point(562, 5)
        Me.ActivationButton.Name = "ActivationButton"
        Me.ActivationButton.Size = New System.Drawing.Size(62, 23)
        Me.ActivationButton.TabIndex = 91
        Me.ActivationButton.Text = ""
        Me.ActivationButton.UseVisualStyleBackColor = True
        '
        'StripeKeyComboBox
        '
        Me.StripeKeyComboBox.FormattingEnabled = True
        Me.StripeKeyComboBox.Location = New System.Drawing.Point(116, 31)
        Me.StripeKeyComboBox.Name = "StripeKeyComboBox"
        Me.StripeKeyComboBox.Size = New System.Drawing.Size(440, 21)
        Me.StripeKeyComboBox.TabIndex = 0
        Me.StripeKeyComboBox.Tag = ""
        '
        'StripeKeyLabel
        '
        Me.StripeKeyLabel.AutoSize = True
        Me.StripeKeyLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripeKeyLabel.Location = New System.Drawing.Point(26, 33)
        Me.StripeKeyLabel.Name = "StripeKeyLabel"
        Me.StripeKeyLabel.Size = New System.Drawing.Size(85, 15)
        Me.StripeKeyLabel.TabIndex = 93
        Me.StripeKeyLabel.Text = ""
        '
        'StripeStatusLabel
        '
        Me.StripeStatusLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripeStatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StripeStatusLabel.Location = New System.Drawing.Point(559, 31)
        Me.StripeStatusLabel.Name = "StripeStatusLabel"
        Me.StripeStatusLabel.Size = New System.Drawing.Size(166, 15)
        Me.StripeStatusLabel.TabIndex = 94
        Me.StripeStatusLabel.Text = ""
        Me.StripeStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CountryComboBox
        '
        Me.CountryComboBox.FormattingEnabled = True
        Me.CountryComboBox.Location = New System.Drawing.Point(116, 218)
        Me.CountryComboBox.Name = "CountryComboBox"
        Me.CountryComboBox.Size = New System.Drawing.Size(440, 21)
        Me.CountryComboBox.TabIndex = 12
        Me.CountryComboBox.Tag = ""
        '
        'chkMNDescriptionRapidIn
        '
        Me.chkMNDescriptionRapidIn.AutoSize = True
        Me.chkMNDescriptionRapidIn.Location = New System.Drawing.Point(595, 407)
        Me.chkMNDescriptionRapidIn.Name = "chkMNDescriptionRapidIn"
        Me.chkMNDescriptionRapidIn.Size = New System.Drawing.Size(109, 30)
        Me.chkMNDescriptionRapidIn.TabIndex = 99
        Me.chkMNDescriptionRapidIn.Tag = ""
        Me.chkMNDescriptionRapidIn.Text = "Selezione Rapida" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Descrizioni" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkMNDescriptionRapidIn.UseVisualStyleBackColor = True
        '
        'RapidInput
        '
        Me.RapidInput.Location = New System.Drawing.Point(134, 552)
        Me.RapidInput.Name = "RapidInput"
        Me.RapidInput.SIE_InsertedText = ""
        Me.RapidInput.Size = New System.Drawing.Size(70, 31)
        Me.RapidInput.TabIndex = 18
        Me.RapidInput.Tag = "116; 356|149|126"
        Me.RapidInput.Visible = False
        '
        'btnMNDescriptionMemo
        '
        Me.btnMNDescriptionMemo.Enabled = False
        Me.btnMNDescriptionMemo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMNDescriptionMemo.Location = New System.Drawing.Point(29, 380)
        Me.btnMNDescriptionMemo.Name = "btnMNDescriptionMemo"
        Me.btnMNDescriptionMemo.Size = New System.Drawing.Size(78, 43)
        Me.btnMNDescriptionMemo.TabIndex = 100
        Me.btnMNDescriptionMemo.Tag = "29; 380|173|150"
        Me.btnMNDescriptionMemo.Text = "Memorizza" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Descrizione"
        Me.btnMNDescriptionMemo.UseVisualStyleBackColor = True
        '
        'lMNAvvisoMemoDescr
        '
        Me.lMNAvvisoMemoDescr.Location = New System.Drawing.Point(234, 425)
        Me.lMNAvvisoMemoDescr.Name = "lMNAvvisoMemoDescr"
        Me.lMNAvvisoMemoDescr.Size = New System.Drawing.Size(354, 44)
        Me.lMNAvvisoMemoDescr.TabIndex = 101
        Me.lMNAvvisoMemoDescr.Tag = "234; 425|218|195"
        Me.lMNAvvisoMemoDescr.Text = ""
        Me.lMNAvvisoMemoDescr.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(630, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(103, 21)
        Me.Button2.TabIndex = 102
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'PaymentRequestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(738, 595)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lMNAvvisoMemoDescr)
        Me.Controls.Add(Me.btnMNDescriptionMemo)
        Me.Controls.Add(Me.chkMNDescriptionRapidIn)
        Me.Controls.Add(Me.RapidInput)
        Me.Controls.Add(Me.CountryComboBox)
        Me.Controls.Add(Me.StripeStatusLabel)
        Me.Controls.Add(Me.StripeKeyLabel)
        Me.Controls.Add(Me.StripeKeyComboBox)
        Me.Controls.Add(Me.ActivationButton)
        Me.Controls.Add(Me.FeCodeTextBox)
        Me.Controls.Add(Me.FeCodeLabel)
        Me.Controls.Add(Me.PecTextBox)
        Me.Controls.Add(Me.PecLabel)
        Me.Controls.Add(Me.VatTextBox)
        Me.Controls.Add(Me.FiscalCodeTextBox)
        Me.Controls.Add(Me.ProvinceTextBox)
        Me.Controls.Add(Me.LocalityTextBox)
        Me.Controls.Add(Me.PostalCodeTextBox)
        Me.Controls.Add(Me.Address2TextBox)
        Me.Controls.Add(Me.Address1TextBox)
        Me.Controls.Add(Me.CountryLabel)
        Me.Controls.Add(Me.Address2Label)
        Me.Controls.Add(Me.Address1Label)
        Me.Controls.Add(Me.PostalCodeLabel)
        Me.Controls.Add(Me.LocalityLabel)
        Me.Controls.Add(Me.ProvinceLabel)
        Me.Controls.Add(Me.FiscalCodeLabel)
        Me.Controls.Add(Me.VatLabel)
        Me.Controls.Add(Me.ClearFieldsButton)
        Me.Controls.Add(Me.DisclaimerClearButton)
        Me.Controls.Add(Me.DisclaimerLabel)
        Me.Controls.Add(Me.DisclaimerTextBox)
        Me.Controls.Add(Me.DisclaimerButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.LanguageComboBox)
        Me.Controls.Add(Me.LanguageLabel)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.EmailClearButton)
        Me.Controls.Add(Me.CustomerClearButton)
        Me.Controls.Add(Me.EmailDescriptionCheckBox)
        Me.Controls.Add(Me.CustomerDescriptionCheckBox)
        Me.Controls.Add(Me.DescriptionClearButton)
        Me.Controls.Add(Me.CustomerLabel)
        Me.Controls.Add(Me.CustomerTextBox)
        Me.Controls.Add(Me.DescriptionsButton)
        Me.Controls.Add(Me.CurrencyComboBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.DescriptionTextBox)
        Me.Controls.Add(Me.EmailLabel)
        Me.Controls.Add(Me.EmailTextBox)
        Me.Controls.Add(Me.CurrencyLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.EmailLinkButton)
        Me.Controls.Add(Me.AmountLabel)
        Me.Controls.Add(Me.AmountTextBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.MainMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Emetti una richiesta di Pagamento"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents AmountLabel As System.Windows.Forms.Label
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailLinkButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents CurrencyLabel As System.Windows.Forms.Label
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents CurrencyComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DescriptionsButton As System.Windows.Forms.Button
    Friend WithEvents CustomerLabel As System.Windows.Forms.Label
    Friend WithEvents CustomerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionClearButton As System.Windows.Forms.Button
    Friend WithEvents CustomerDescriptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EmailDescriptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerClearButton As System.Windows.Forms.Button
    Friend WithEvents EmailClearButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents ReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenTransactionsReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReconciliationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LicenseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HtmlTransactionsReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents DisclaimerButton As System.Windows.Forms.Button
    Friend WithEvents DisclaimerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DisclaimerLabel As System.Windows.Forms.Label
    Friend WithEvents DisclaimerClearButton As System.Windows.Forms.Button
    Friend WithEvents ClearFieldsButton As System.Windows.Forms.Button
    Friend WithEvents CountryLabel As System.Windows.Forms.Label
    Friend WithEvents Address2Label As System.Windows.Forms.Label
    Friend WithEvents Address1Label As System.Windows.Forms.Label
    Friend WithEvents PostalCodeLabel As System.Windows.Forms.Label
    Friend WithEvents LocalityLabel As System.Windows.Forms.Label
    Friend WithEvents ProvinceLabel As System.Windows.Forms.Label
    Friend WithEvents FiscalCodeLabel As System.Windows.Forms.Label
    Friend WithEvents VatLabel As System.Windows.Forms.Label
    Friend WithEvents Address1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Address2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents PostalCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LocalityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProvinceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FiscalCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VatTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PecTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PecLabel As System.Windows.Forms.Label
    Friend WithEvents FeCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FeCodeLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PeldaLixMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColoursMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivationButton As System.Windows.Forms.Button
    Friend WithEvents StripeKeyComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StripeKeyLabel As System.Windows.Forms.Label
    Friend WithEvents StripeStatusLabel As System.Windows.Forms.Label
    Friend WithEvents UsersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RapidInput As SIE_InputSelGrid.InputSelGrid
    Friend WithEvents chkMNDescriptionRapidIn As System.Windows.Forms.CheckBox
    Friend WithEvents btnMNDescriptionMemo As System.Windows.Forms.Button
    Friend WithEvents lMNAvvisoMemoDescr As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
