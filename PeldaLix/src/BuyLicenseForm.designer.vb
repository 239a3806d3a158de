<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuyLicenseForm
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lBLTit = New System.Windows.Forms.Label()
        Me.lBL1 = New System.Windows.Forms.Label()
        Me.lBL5 = New System.Windows.Forms.Label()
        Me.btnLBBuyNow = New System.Windows.Forms.Button()
        Me.btnLBExit = New System.Windows.Forms.Button()
        Me.lBL2 = New System.Windows.Forms.Label()
        Me.lBL3 = New System.Windows.Forms.Label()
        Me.lBL4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lBLTit
        '
        Me.lBLTit.Font = New System.Drawing.Font(SIE_LangFont.LFntTitle.sSIE_Title_Font, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBLTit.Location = New System.Drawing.Point(31, 9)
        Me.lBLTit.Name = SIE_LangFont.LFntSmallNoUnder.sSIE_Small_Name
        Me.lBLTit.Size = New System.Drawing.Size(317, 23)
        Me.lBLTit.TabIndex = 0
        Me.lBLTit.Text = SIE_LangFont.LFntSmallNoUnder.sSIE_Small_Text
        Me.lBLTit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lBL1
        '
        Me.lBL1.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBL1.Location = New System.Drawing.Point(32, 60)
        Me.lBL1.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lBL1.Size = New System.Drawing.Size(317, 35)
        Me.lBL1.TabIndex = 1
        Me.lBL1.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lBL5
        '
        Me.lBL5.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBL5.Location = New System.Drawing.Point(32, 113)
        Me.lBL5.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lBL5.Size = New System.Drawing.Size(317, 61)
        Me.lBL5.TabIndex = 2
        Me.lBL5.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'btnLBBuyNow
        '
        Me.btnLBBuyNow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnLBBuyNow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLBBuyNow.Image = ImageResources.OK16
        Me.btnLBBuyNow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLBBuyNow.Location = New System.Drawing.Point(267, 198)
        Me.btnLBBuyNow.Name = SIE_LangFont.LFntNormNoUnder.sSIE_Button_Name
        Me.btnLBBuyNow.Size = New System.Drawing.Size(104, 43)
        Me.btnLBBuyNow.TabIndex = 20
        Me.btnLBBuyNow.Tag = SIE_LangFont.LFntNormNoUnder.sSIE_ButtonOK_Tag
        Me.btnLBBuyNow.Text = SIE_LangFont.LFntNormNoUnder.sSIE_Button_Text
        Me.btnLBBuyNow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBBuyNow.UseVisualStyleBackColor = True
        '
        'btnLBExit
        '
        Me.btnLBExit.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnLBExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLBExit.Image = ImageResources.TRASMIT
        Me.btnLBExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLBExit.Location = New System.Drawing.Point(7, 198)
        Me.btnLBExit.Name = SIE_LangFont.LFntNormUnderN.sSIE_ButtonUN_Name
        Me.btnLBExit.Size = New System.Drawing.Size(104, 43)
        Me.btnLBExit.TabIndex = 23
        Me.btnLBExit.Tag = SIE_LangFont.LFntNormUnderN.sSIE_ButtonUN_Tag
        Me.btnLBExit.Text = SIE_LangFont.LFntNormUnderN.sSIE_ButtonUN_Text
        Me.btnLBExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLBExit.UseVisualStyleBackColor = True
        '
        'lBL2
        '
        Me.lBL2.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBL2.Location = New System.Drawing.Point(32, 60)
        Me.lBL2.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lBL2.Size = New System.Drawing.Size(317, 53)
        Me.lBL2.TabIndex = 24
        Me.lBL2.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lBL3
        '
        Me.lBL3.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBL3.Location = New System.Drawing.Point(31, 60)
        Me.lBL3.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lBL3.Size = New System.Drawing.Size(317, 53)
        Me.lBL3.TabIndex = 25
        Me.lBL3.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lBL4
        '
        Me.lBL4.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBL4.Location = New System.Drawing.Point(32, 60)
        Me.lBL4.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lBL4.Size = New System.Drawing.Size(317, 53)
        Me.lBL4.TabIndex = 26
        Me.lBL4.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'BuyLicenseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 244)
        Me.ControlBox = False
        Me.Controls.Add(Me.lBL4)
        Me.Controls.Add(Me.lBL3)
        Me.Controls.Add(Me.lBL2)
        Me.Controls.Add(Me.btnLBExit)
        Me.Controls.Add(Me.btnLBBuyNow)
        Me.Controls.Add(Me.lBL5)
        Me.Controls.Add(Me.lBL1)
        Me.Controls.Add(Me.lBLTit)
        Me.Name = SIE_LangFont.LFntGen.sSIE_Form_Name
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = SIE_LangFont.LFntGen.sSIE_Form_Text
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lBLTit As System.Windows.Forms.Label
    Friend WithEvents lBL1 As System.Windows.Forms.Label
    Friend WithEvents lBL5 As System.Windows.Forms.Label
    Friend WithEvents btnLBBuyNow As System.Windows.Forms.Button
    Friend WithEvents btnLBExit As System.Windows.Forms.Button
    Friend WithEvents lBL2 As System.Windows.Forms.Label
    Friend WithEvents lBL3 As System.Windows.Forms.Label
    Friend WithEvents lBL4 As System.Windows.Forms.Label
End Class
