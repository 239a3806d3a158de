<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseForm2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseForm2))
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.TextLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.Check1CheckBox = New System.Windows.Forms.CheckBox()
        Me.Step1Button = New System.Windows.Forms.Button()
        Me.Step2Button = New System.Windows.Forms.Button()
        Me.Check2CheckBox = New System.Windows.Forms.CheckBox()
        Me.Step3Button = New System.Windows.Forms.Button()
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.AbortButton = New System.Windows.Forms.Button()
        Me.Step4Button = New System.Windows.Forms.Button()
        Me.VexLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.HiddenBypassButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MessageLabel
        '
        Me.MessageLabel.Font = New System.Drawing.Font(GotoSwapLoop.bhx, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(25, 9)
        Me.MessageLabel.Name = GotoSwapLoop.bhz
        Me.MessageLabel.Size = New System.Drawing.Size(542, 184)
        Me.MessageLabel.TabIndex = 0
        Me.MessageLabel.Text = GotoSwapLoop.dqg(resources.GetString("lLCMex.Text"))
        '
        'TextLinkLabel
        '
        Me.TextLinkLabel.AutoSize = True
        Me.TextLinkLabel.Font = New System.Drawing.Font(GotoSwapLoop.bib, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextLinkLabel.Location = New System.Drawing.Point(25, 201)
        Me.TextLinkLabel.Name = GotoSwapLoop.bid
        Me.TextLinkLabel.Size = New System.Drawing.Size(117, 15)
        Me.TextLinkLabel.TabIndex = 0
        Me.TextLinkLabel.TabStop = True
        Me.TextLinkLabel.Text = GotoSwapLoop.bif
        '
        'Check1CheckBox
        '
        Me.Check1CheckBox.AutoSize = True
        Me.Check1CheckBox.Enabled = False
        Me.Check1CheckBox.Location = New System.Drawing.Point(29, 230)
        Me.Check1CheckBox.Name = GotoSwapLoop.bih
        Me.Check1CheckBox.Size = New System.Drawing.Size(136, 17)
        Me.Check1CheckBox.TabIndex = 2
        Me.Check1CheckBox.Text = GotoSwapLoop.bij
        Me.Check1CheckBox.UseVisualStyleBackColor = True
        '
        'Step1Button
        '
        Me.Step1Button.Enabled = False
        Me.Step1Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Step1Button.Location = New System.Drawing.Point(217, 196)
        Me.Step1Button.Name = GotoSwapLoop.bil
        Me.Step1Button.Size = New System.Drawing.Size(75, 23)
        Me.Step1Button.TabIndex = 1
        Me.Step1Button.Text = GotoSwapLoop.bin
        Me.Step1Button.UseVisualStyleBackColor = True
        '
        'Step2Button
        '
        Me.Step2Button.Enabled = False
        Me.Step2Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Step2Button.Location = New System.Drawing.Point(217, 225)
        Me.Step2Button.Name = GotoSwapLoop.bip
        Me.Step2Button.Size = New System.Drawing.Size(75, 23)
        Me.Step2Button.TabIndex = 3
        Me.Step2Button.Text = GotoSwapLoop.bir
        Me.Step2Button.UseVisualStyleBackColor = True
        '
        'Check2CheckBox
        '
        Me.Check2CheckBox.AutoSize = True
        Me.Check2CheckBox.Enabled = False
        Me.Check2CheckBox.Location = New System.Drawing.Point(28, 285)
        Me.Check2CheckBox.Name = GotoSwapLoop.bit
        Me.Check2CheckBox.Size = New System.Drawing.Size(186, 17)
        Me.Check2CheckBox.TabIndex = 6
        Me.Check2CheckBox.Text = GotoSwapLoop.biv
        Me.Check2CheckBox.UseVisualStyleBackColor = True
        '
        'Step3Button
        '
        Me.Step3Button.Enabled = False
        Me.Step3Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Step3Button.Location = New System.Drawing.Point(216, 281)
        Me.Step3Button.Name = GotoSwapLoop.bix
        Me.Step3Button.Size = New System.Drawing.Size(75, 23)
        Me.Step3Button.TabIndex = 7
        Me.Step3Button.Text = GotoSwapLoop.biz
        Me.Step3Button.UseVisualStyleBackColor = True
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ConfirmButton.Enabled = False
        Me.ConfirmButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ConfirmButton.Image = ImageResources.elt
        Me.ConfirmButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ConfirmButton.Location = New System.Drawing.Point(483, 317)
        Me.ConfirmButton.Name = GotoSwapLoop.bjb
        Me.ConfirmButton.Size = New System.Drawing.Size(84, 43)
        Me.ConfirmButton.TabIndex = 9
        Me.ConfirmButton.Text = GotoSwapLoop.bjd
        Me.ConfirmButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'AbortButton
        '
        Me.AbortButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AbortButton.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.AbortButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AbortButton.Image = ImageResources.elv
        Me.AbortButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AbortButton.Location = New System.Drawing.Point(26, 317)
        Me.AbortButton.Name = GotoSwapLoop.bjf
        Me.AbortButton.Size = New System.Drawing.Size(84, 43)
        Me.AbortButton.TabIndex = 8
        Me.AbortButton.Text = GotoSwapLoop.bjh
        Me.AbortButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbortButton.UseVisualStyleBackColor = True
        '
        'Step4Button
        '
        Me.Step4Button.Enabled = False
        Me.Step4Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Step4Button.Location = New System.Drawing.Point(216, 253)
        Me.Step4Button.Name = GotoSwapLoop.bjj
        Me.Step4Button.Size = New System.Drawing.Size(75, 23)
        Me.Step4Button.TabIndex = 5
        Me.Step4Button.Text = GotoSwapLoop.bjl
        Me.Step4Button.UseVisualStyleBackColor = True
        '
        'VexLinkLabel
        '
        Me.VexLinkLabel.AutoSize = True
        Me.VexLinkLabel.Enabled = False
        Me.VexLinkLabel.Font = New System.Drawing.Font(GotoSwapLoop.bjn, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VexLinkLabel.Location = New System.Drawing.Point(24, 258)
        Me.VexLinkLabel.Name = GotoSwapLoop.bjp
        Me.VexLinkLabel.Size = New System.Drawing.Size(190, 15)
        Me.VexLinkLabel.TabIndex = 4
        Me.VexLinkLabel.TabStop = True
        Me.VexLinkLabel.Text = GotoSwapLoop.bjr
        '
        'HiddenBypassButton
        '
        Me.HiddenBypassButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.HiddenBypassButton.Location = New System.Drawing.Point(304, 337)
        Me.HiddenBypassButton.Name = GotoSwapLoop.bjt
        Me.HiddenBypassButton.Size = New System.Drawing.Size(75, 23)
        Me.HiddenBypassButton.TabIndex = 10
        Me.HiddenBypassButton.Text = GotoSwapLoop.bjv
        Me.HiddenBypassButton.UseVisualStyleBackColor = True
        '
        'LicenseForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.HiddenBypassButton)
        Me.Controls.Add(Me.Step4Button)
        Me.Controls.Add(Me.VexLinkLabel)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.AbortButton)
        Me.Controls.Add(Me.Step3Button)
        Me.Controls.Add(Me.Check2CheckBox)
        Me.Controls.Add(Me.Step2Button)
        Me.Controls.Add(Me.Step1Button)
        Me.Controls.Add(Me.Check1CheckBox)
        Me.Controls.Add(Me.TextLinkLabel)
        Me.Controls.Add(Me.MessageLabel)
        Me.Name = GotoSwapLoop.bjx
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = GotoSwapLoop.bjz
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MessageLabel As Label
    Friend WithEvents TextLinkLabel As LinkLabel
    Friend WithEvents Check1CheckBox As CheckBox
    Friend WithEvents Step1Button As Button
    Friend WithEvents Step2Button As Button
    Friend WithEvents Check2CheckBox As CheckBox
    Friend WithEvents Step3Button As Button
    Friend WithEvents ConfirmButton As Button
    Friend WithEvents AbortButton As Button
    Friend WithEvents Step4Button As Button
    Friend WithEvents VexLinkLabel As LinkLabel
    Friend WithEvents HiddenBypassButton As Button
End Class
