<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanguageSelectForm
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
        Me.rbLSITA = New System.Windows.Forms.RadioButton()
        Me.rbLSEng = New System.Windows.Forms.RadioButton()
        Me.btnLSExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rbLSITA
        '
        Me.rbLSITA.AutoSize = True
        Me.rbLSITA.Location = New System.Drawing.Point(26, 12)
        Me.rbLSITA.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_rbLSITA_Name
        Me.rbLSITA.Size = New System.Drawing.Size(59, 17)
        Me.rbLSITA.TabIndex = 0
        Me.rbLSITA.TabStop = True
        Me.rbLSITA.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_rbLSITA_Text
        Me.rbLSITA.UseVisualStyleBackColor = True
        '
        'rbLSEng
        '
        Me.rbLSEng.AutoSize = True
        Me.rbLSEng.Location = New System.Drawing.Point(26, 35)
        Me.rbLSEng.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_rbLSEng_Name
        Me.rbLSEng.Size = New System.Drawing.Size(59, 17)
        Me.rbLSEng.TabIndex = 1
        Me.rbLSEng.TabStop = True
        Me.rbLSEng.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_rbLSEng_Text
        Me.rbLSEng.UseVisualStyleBackColor = True
        '
        'btnLSExit
        '
        Me.btnLSExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnLSExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLSExit.Image = ImageResources.Confirm
        Me.btnLSExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLSExit.Location = New System.Drawing.Point(29, 162)
        Me.btnLSExit.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_btnLSExit_Name
        Me.btnLSExit.Size = New System.Drawing.Size(84, 43)
        Me.btnLSExit.TabIndex = 4
        Me.btnLSExit.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_btnLSExit_Text
        Me.btnLSExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLSExit.UseVisualStyleBackColor = True
        '
        'LanguageSelectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(142, 212)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnLSExit)
        Me.Controls.Add(Me.rbLSEng)
        Me.Controls.Add(Me.rbLSITA)
        Me.Name = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_Name
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.PeldaLix.My.Resources.Resource_Italiano.frmLanguageSelect_Text
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbLSITA As System.Windows.Forms.RadioButton
    Friend WithEvents rbLSEng As System.Windows.Forms.RadioButton
    Friend WithEvents btnLSExit As System.Windows.Forms.Button
End Class
