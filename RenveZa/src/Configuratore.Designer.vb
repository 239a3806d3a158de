Imports System.ComponentModel
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuratore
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
        Me.CfgColori_lbl_SfondoFinestra = New System.Windows.Forms.Label()
        Me.CfgColori_lbl_TestoFinestra = New System.Windows.Forms.Label()
        Me.CfgColori_lbl_TestoButton = New System.Windows.Forms.Label()
        Me.CfgColori_lbl_SfondoButton = New System.Windows.Forms.Label()
        Me.CfgColori_lbl_SfondoInputGriglia = New System.Windows.Forms.Label()
        Me.BtnSfondoMaschera = New System.Windows.Forms.Button()
        Me.BtnTestoMaschera = New System.Windows.Forms.Button()
        Me.BtnSfondoButton = New System.Windows.Forms.Button()
        Me.btnTestoButton = New System.Windows.Forms.Button()
        Me.btnInputGriglia = New System.Windows.Forms.Button()
        Me.CfgColori_Btn_Standard = New System.Windows.Forms.Button()
        Me.Conferma = New System.Windows.Forms.Button()
        Me.CfgColori_lbl_TestoLinkLaber = New System.Windows.Forms.Label()
        Me.BtnIpertesti = New System.Windows.Forms.Button()
        Me.Uscita = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CfgColori_lbl_SfondoFinestra
        '
        Me.CfgColori_lbl_SfondoFinestra.AutoSize = True
        Me.CfgColori_lbl_SfondoFinestra.Location = New System.Drawing.Point(26, 29)
        Me.CfgColori_lbl_SfondoFinestra.Name = "CfgColori_lbl_SfondoFinestra"
        Me.CfgColori_lbl_SfondoFinestra.Size = New System.Drawing.Size(81, 13)
        Me.CfgColori_lbl_SfondoFinestra.TabIndex = 0
        Me.CfgColori_lbl_SfondoFinestra.Text = "SfondoFinestra"
        '
        'CfgColori_lbl_TestoFinestra
        '
        Me.CfgColori_lbl_TestoFinestra.AutoSize = True
        Me.CfgColori_lbl_TestoFinestra.Location = New System.Drawing.Point(26, 59)
        Me.CfgColori_lbl_TestoFinestra.Name = "CfgColori_lbl_TestoFinestra"
        Me.CfgColori_lbl_TestoFinestra.Size = New System.Drawing.Size(74, 13)
        Me.CfgColori_lbl_TestoFinestra.TabIndex = 1
        Me.CfgColori_lbl_TestoFinestra.Text = "TestoFinestra"
        '
        'CfgColori_lbl_TestoButton
        '
        Me.CfgColori_lbl_TestoButton.AutoSize = True
        Me.CfgColori_lbl_TestoButton.Location = New System.Drawing.Point(26, 116)
        Me.CfgColori_lbl_TestoButton.Name = "CfgColori_lbl_TestoButton"
        Me.CfgColori_lbl_TestoButton.Size = New System.Drawing.Size(74, 13)
        Me.CfgColori_lbl_TestoButton.TabIndex = 3
        Me.CfgColori_lbl_TestoButton.Text = "TestoButtons"
        '
        'CfgColori_lbl_SfondoButton
        '
        Me.CfgColori_lbl_SfondoButton.AutoSize = True
        Me.CfgColori_lbl_SfondoButton.Location = New System.Drawing.Point(26, 89)
        Me.CfgColori_lbl_SfondoButton.Name = "CfgColori_lbl_SfondoButton"
        Me.CfgColori_lbl_SfondoButton.Size = New System.Drawing.Size(81, 13)
        Me.CfgColori_lbl_SfondoButton.TabIndex = 2
        Me.CfgColori_lbl_SfondoButton.Text = "SfondoButtons"
        '
        'CfgColori_lbl_SfondoInputGriglia
        '
        Me.CfgColori_lbl_SfondoInputGriglia.AutoSize = True
        Me.CfgColori_lbl_SfondoInputGriglia.Location = New System.Drawing.Point(26, 144)
        Me.CfgColori_lbl_SfondoInputGriglia.Name = "CfgColori_lbl_SfondoInputGriglia"
        Me.CfgColori_lbl_SfondoInputGriglia.Size = New System.Drawing.Size(100, 13)
        Me.CfgColori_lbl_SfondoInputGriglia.TabIndex = 4
        Me.CfgColori_lbl_SfondoInputGriglia.Text = "SfondoInputGriglia"
        '
        'BtnSfondoMaschera
        '
        Me.BtnSfondoMaschera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSfondoMaschera.Location = New System.Drawing.Point(158, 24)
        Me.BtnSfondoMaschera.Name = "BtnSfondoMaschera"
        Me.BtnSfondoMaschera.Size = New System.Drawing.Size(30, 23)
        Me.BtnSfondoMaschera.TabIndex = 5
        Me.BtnSfondoMaschera.Text = "..."
        Me.BtnSfondoMaschera.UseVisualStyleBackColor = True
        '
        'BtnTestoMaschera
        '
        Me.BtnTestoMaschera.Location = New System.Drawing.Point(158, 54)
        Me.BtnTestoMaschera.Name = "BtnTestoMaschera"
        Me.BtnTestoMaschera.Size = New System.Drawing.Size(30, 23)
        Me.BtnTestoMaschera.TabIndex = 6
        Me.BtnTestoMaschera.Text = "..."
        Me.BtnTestoMaschera.UseVisualStyleBackColor = True
        '
        'BtnSfondoButton
        '
        Me.BtnSfondoButton.Location = New System.Drawing.Point(158, 84)
        Me.BtnSfondoButton.Name = "BtnSfondoButton"
        Me.BtnSfondoButton.Size = New System.Drawing.Size(30, 23)
        Me.BtnSfondoButton.TabIndex = 7
        Me.BtnSfondoButton.Text = "..."
        Me.BtnSfondoButton.UseVisualStyleBackColor = True
        '
        'btnTestoButton
        '
        Me.btnTestoButton.Location = New System.Drawing.Point(158, 111)
        Me.btnTestoButton.Name = "btnTestoButton"
        Me.btnTestoButton.Size = New System.Drawing.Size(30, 23)
        Me.btnTestoButton.TabIndex = 8
        Me.btnTestoButton.Text = "..."
        Me.btnTestoButton.UseVisualStyleBackColor = True
        '
        'btnInputGriglia
        '
        Me.btnInputGriglia.Location = New System.Drawing.Point(158, 139)
        Me.btnInputGriglia.Name = "btnInputGriglia"
        Me.btnInputGriglia.Size = New System.Drawing.Size(30, 23)
        Me.btnInputGriglia.TabIndex = 9
        Me.btnInputGriglia.Text = "..."
        Me.btnInputGriglia.UseVisualStyleBackColor = True
        '
        'CfgColori_Btn_Standard
        '
        Me.CfgColori_Btn_Standard.Location = New System.Drawing.Point(29, 206)
        Me.CfgColori_Btn_Standard.Name = "CfgColori_Btn_Standard"
        Me.CfgColori_Btn_Standard.Size = New System.Drawing.Size(159, 23)
        Me.CfgColori_Btn_Standard.TabIndex = 10
        Me.CfgColori_Btn_Standard.Text = "Ripristino colori standard"
        Me.CfgColori_Btn_Standard.UseVisualStyleBackColor = True
        '
        'Conferma
        '
        Me.Conferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Conferma.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Conferma.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Conferma.Image = Global.AppResources.Ok_32x32
        Me.Conferma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Conferma.Location = New System.Drawing.Point(192, 268)
        Me.Conferma.Name = "Conferma"
        Me.Conferma.Size = New System.Drawing.Size(86, 46)
        Me.Conferma.TabIndex = 33
        Me.Conferma.Text = "&Ok"
        Me.Conferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Conferma.UseVisualStyleBackColor = False
        '
        'CfgColori_lbl_TestoLinkLaber
        '
        Me.CfgColori_lbl_TestoLinkLaber.AutoSize = True
        Me.CfgColori_lbl_TestoLinkLaber.Location = New System.Drawing.Point(26, 171)
        Me.CfgColori_lbl_TestoLinkLaber.Name = "CfgColori_lbl_TestoLinkLaber"
        Me.CfgColori_lbl_TestoLinkLaber.Size = New System.Drawing.Size(121, 13)
        Me.CfgColori_lbl_TestoLinkLaber.TabIndex = 35
        Me.CfgColori_lbl_TestoLinkLaber.Text = "TestoLinkLabel Ipertesti"
        '
        'BtnIpertesti
        '
        Me.BtnIpertesti.Location = New System.Drawing.Point(158, 166)
        Me.BtnIpertesti.Name = "BtnIpertesti"
        Me.BtnIpertesti.Size = New System.Drawing.Size(30, 23)
        Me.BtnIpertesti.TabIndex = 36
        Me.BtnIpertesti.Text = "..."
        Me.BtnIpertesti.UseVisualStyleBackColor = True
        '
        'Uscita
        '
        Me.Uscita.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Uscita.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Uscita.Image = Global.AppResources.Cancel_32x32
        Me.Uscita.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Uscita.Location = New System.Drawing.Point(8, 268)
        Me.Uscita.Name = "Uscita"
        Me.Uscita.Size = New System.Drawing.Size(86, 46)
        Me.Uscita.TabIndex = 44
        Me.Uscita.Text = "&Uscita"
        Me.Uscita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Configuratore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.Uscita)
        Me.Controls.Add(Me.BtnIpertesti)
        Me.Controls.Add(Me.CfgColori_lbl_TestoLinkLaber)
        Me.Controls.Add(Me.Conferma)
        Me.Controls.Add(Me.CfgColori_Btn_Standard)
        Me.Controls.Add(Me.btnInputGriglia)
        Me.Controls.Add(Me.btnTestoButton)
        Me.Controls.Add(Me.BtnSfondoButton)
        Me.Controls.Add(Me.BtnTestoMaschera)
        Me.Controls.Add(Me.BtnSfondoMaschera)
        Me.Controls.Add(Me.CfgColori_lbl_SfondoInputGriglia)
        Me.Controls.Add(Me.CfgColori_lbl_TestoButton)
        Me.Controls.Add(Me.CfgColori_lbl_SfondoButton)
        Me.Controls.Add(Me.CfgColori_lbl_TestoFinestra)
        Me.Controls.Add(Me.CfgColori_lbl_SfondoFinestra)
        Me.Name = "Configuratore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione colori"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CfgColori_lbl_SfondoFinestra As Label
    Friend WithEvents CfgColori_lbl_TestoFinestra As Label
    Friend WithEvents CfgColori_lbl_TestoButton As Label
    Friend WithEvents CfgColori_lbl_SfondoButton As Label
    Friend WithEvents CfgColori_lbl_SfondoInputGriglia As Label
    Friend WithEvents BtnSfondoMaschera As Button
    Friend WithEvents BtnTestoMaschera As Button
    Friend WithEvents BtnSfondoButton As Button
    Friend WithEvents btnTestoButton As Button
    Friend WithEvents btnInputGriglia As Button
    Friend WithEvents CfgColori_Btn_Standard As Button
    Friend WithEvents Conferma As Button
    Friend WithEvents CfgColori_lbl_TestoLinkLaber As Label
    Friend WithEvents BtnIpertesti As Button
    Friend WithEvents Uscita As Button
End Class
