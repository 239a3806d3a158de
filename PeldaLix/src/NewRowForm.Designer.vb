<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewRowForm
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
        Me.lElement1 = New System.Windows.Forms.Label()
        Me.lElement2 = New System.Windows.Forms.Label()
        Me.lElement3 = New System.Windows.Forms.Label()
        Me.txGRText1 = New System.Windows.Forms.TextBox()
        Me.cbGRCombo2 = New System.Windows.Forms.ComboBox()
        Me.txGRText2 = New System.Windows.Forms.TextBox()
        Me.txGRText3 = New System.Windows.Forms.TextBox()
        Me.btnGRConfirm = New System.Windows.Forms.Button()
        Me.btnGRAbort = New System.Windows.Forms.Button()
        Me.lElement0 = New System.Windows.Forms.Label()
        Me.cbGRCombo0 = New System.Windows.Forms.ComboBox()
        Me.ckGRAdmin = New System.Windows.Forms.CheckBox()
        Me.lbNRDisclaimer1 = New System.Windows.Forms.Label()
        Me.lbNRDisclaimer2 = New System.Windows.Forms.Label()
        Me.btRNFilmatoKey = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lElement1
        '
        Me.lElement1.Location = New System.Drawing.Point(12, 74)
        Me.lElement1.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement1_Name
        Me.lElement1.Size = New System.Drawing.Size(135, 13)
        Me.lElement1.TabIndex = 0
        Me.lElement1.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement1_Text
        '
        'lElement2
        '
        Me.lElement2.Location = New System.Drawing.Point(12, 158)
        Me.lElement2.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement2_Name
        Me.lElement2.Size = New System.Drawing.Size(135, 13)
        Me.lElement2.TabIndex = 1
        Me.lElement2.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement2_Text
        '
        'lElement3
        '
        Me.lElement3.Location = New System.Drawing.Point(12, 188)
        Me.lElement3.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement3_Name
        Me.lElement3.Size = New System.Drawing.Size(135, 13)
        Me.lElement3.TabIndex = 2
        Me.lElement3.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement3_Text
        '
        'txGRText1
        '
        Me.txGRText1.Font = New System.Drawing.Font(Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_txGRText1_Font_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txGRText1.Location = New System.Drawing.Point(153, 74)
        Me.txGRText1.Multiline = True
        Me.txGRText1.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_txGRText1_Name
        Me.txGRText1.Size = New System.Drawing.Size(449, 64)
        Me.txGRText1.TabIndex = 1
        '
        'cbGRCombo2
        '
        Me.cbGRCombo2.FormattingEnabled = True
        Me.cbGRCombo2.Location = New System.Drawing.Point(153, 154)
        Me.cbGRCombo2.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_cbGRCombo2_Name
        Me.cbGRCombo2.Size = New System.Drawing.Size(121, 21)
        Me.cbGRCombo2.TabIndex = 2
        '
        'txGRText2
        '
        Me.txGRText2.Location = New System.Drawing.Point(153, 155)
        Me.txGRText2.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_txGRText2_Name
        Me.txGRText2.Size = New System.Drawing.Size(100, 20)
        Me.txGRText2.TabIndex = 2
        '
        'txGRText3
        '
        Me.txGRText3.Location = New System.Drawing.Point(153, 188)
        Me.txGRText3.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_txGRText3_Name
        Me.txGRText3.Size = New System.Drawing.Size(100, 20)
        Me.txGRText3.TabIndex = 3
        '
        'btnGRConfirm
        '
        Me.btnGRConfirm.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnGRConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGRConfirm.Image = ImageResources.Confirm
        Me.btnGRConfirm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGRConfirm.Location = New System.Drawing.Point(518, 400)
        Me.btnGRConfirm.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_btnGRConfirm_Name
        Me.btnGRConfirm.Size = New System.Drawing.Size(84, 43)
        Me.btnGRConfirm.TabIndex = 10
        Me.btnGRConfirm.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_btnGRConfirm_Text
        Me.btnGRConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGRConfirm.UseVisualStyleBackColor = True
        '
        'btnGRAbort
        '
        Me.btnGRAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnGRAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGRAbort.Image = ImageResources.Abort
        Me.btnGRAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGRAbort.Location = New System.Drawing.Point(12, 400)
        Me.btnGRAbort.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_btnGRAbort_Name
        Me.btnGRAbort.Size = New System.Drawing.Size(84, 43)
        Me.btnGRAbort.TabIndex = 9
        Me.btnGRAbort.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_btnGRAbort_Text
        Me.btnGRAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGRAbort.UseVisualStyleBackColor = True
        '
        'lElement0
        '
        Me.lElement0.Location = New System.Drawing.Point(12, 41)
        Me.lElement0.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement0_Name
        Me.lElement0.Size = New System.Drawing.Size(135, 33)
        Me.lElement0.TabIndex = 11
        Me.lElement0.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lElement0_Text
        '
        'cbGRCombo0
        '
        Me.cbGRCombo0.FormattingEnabled = True
        Me.cbGRCombo0.Location = New System.Drawing.Point(153, 38)
        Me.cbGRCombo0.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_cbGRCombo0_Name
        Me.cbGRCombo0.Size = New System.Drawing.Size(121, 21)
        Me.cbGRCombo0.TabIndex = 0
        '
        'ckGRAdmin
        '
        Me.ckGRAdmin.AutoSize = True
        Me.ckGRAdmin.Location = New System.Drawing.Point(153, 158)
        Me.ckGRAdmin.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_ckGRAdmin_Name
        Me.ckGRAdmin.Size = New System.Drawing.Size(15, 14)
        Me.ckGRAdmin.TabIndex = 12
        Me.ckGRAdmin.UseVisualStyleBackColor = True
        Me.ckGRAdmin.Visible = False
        '
        'lbNRDisclaimer1
        '
        Me.lbNRDisclaimer1.Location = New System.Drawing.Point(153, 96)
        Me.lbNRDisclaimer1.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lbNRDisclaimer1_Name
        Me.lbNRDisclaimer1.Size = New System.Drawing.Size(449, 30)
        Me.lbNRDisclaimer1.TabIndex = 13
        Me.lbNRDisclaimer1.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmGstRow_lbNRDisclaimer1_Text
        Me.lbNRDisclaimer1.Visible = False
        '
        'lbNRDisclaimer2
        '
        Me.lbNRDisclaimer2.Location = New System.Drawing.Point(153, 96)
        Me.lbNRDisclaimer2.Name = "lbNRDisclaimer2"
        Me.lbNRDisclaimer2.Size = New System.Drawing.Size(449, 30)
        Me.lbNRDisclaimer2.TabIndex = 14
        Me.lbNRDisclaimer2.Text = "Inserisci un identificativo dell'account Stripe che ti permetta di distinguerlo da" &
    "gli altri Account a tua disposizione."
        Me.lbNRDisclaimer2.Visible = False
        '
        'btRNFilmatoKey
        '
        Me.btRNFilmatoKey.Location = New System.Drawing.Point(153, 211)
        Me.btRNFilmatoKey.Name = "btRNFilmatoKey"
        Me.btRNFilmatoKey.Size = New System.Drawing.Size(449, 25)
        Me.btRNFilmatoKey.TabIndex = 15
        Me.btRNFilmatoKey.Text = "Vedi il filmato per sapere dove trovare la chiave Stripe"
        Me.btRNFilmatoKey.UseVisualStyleBackColor = True
        Me.btRNFilmatoKey.Visible = False
        '
        'NewRowForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 450)
        Me.ControlBox = False
        Me.Controls.Add(Me.btRNFilmatoKey)
        Me.Controls.Add(Me.lbNRDisclaimer2)
        Me.Controls.Add(Me.lbNRDisclaimer1)
        Me.Controls.Add(Me.ckGRAdmin)
        Me.Controls.Add(Me.cbGRCombo0)
        Me.Controls.Add(Me.lElement0)
        Me.Controls.Add(Me.btnGRConfirm)
        Me.Controls.Add(Me.btnGRAbort)
        Me.Controls.Add(Me.txGRText3)
        Me.Controls.Add(Me.txGRText2)
        Me.Controls.Add(Me.cbGRCombo2)
        Me.Controls.Add(Me.txGRText1)
        Me.Controls.Add(Me.lElement3)
        Me.Controls.Add(Me.lElement2)
        Me.Controls.Add(Me.lElement1)
        Me.Name = "frmGstRow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuova Riga"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lElement1 As Label
    Friend WithEvents lElement2 As Label
    Friend WithEvents lElement3 As Label
    Friend WithEvents txGRText1 As TextBox
    Friend WithEvents cbGRCombo2 As ComboBox
    Friend WithEvents txGRText2 As TextBox
    Friend WithEvents txGRText3 As TextBox
    Friend WithEvents btnGRConfirm As Button
    Friend WithEvents btnGRAbort As Button
    Friend WithEvents lElement0 As Label
    Friend WithEvents cbGRCombo0 As ComboBox
    Friend WithEvents ckGRAdmin As CheckBox
    Friend WithEvents lbNRDisclaimer1 As Label
    Friend WithEvents lbNRDisclaimer2 As Label
    Friend WithEvents btRNFilmatoKey As Button
End Class
