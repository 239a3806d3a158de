<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartupForm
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
        Me.lSCTitle = New System.Windows.Forms.Label()
        Me.lSC1 = New System.Windows.Forms.Label()
        Me.lSC2 = New System.Windows.Forms.Label()
        Me.lSC3 = New System.Windows.Forms.Label()
        Me.lSC4 = New System.Windows.Forms.Label()
        Me.lSC5 = New System.Windows.Forms.Label()
        Me.lSCRelease = New System.Windows.Forms.Label()
        Me.btnSCClose = New System.Windows.Forms.Button()
        Me.btnSCSendData = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lSCTitle
        '
        Me.lSCTitle.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSCTitle.Location = New System.Drawing.Point(6, 30)
        Me.lSCTitle.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lSCTitle.Size = New System.Drawing.Size(342, 23)
        Me.lSCTitle.TabIndex = 0
        Me.lSCTitle.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        Me.lSCTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lSC1
        '
        Me.lSC1.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSC1.Location = New System.Drawing.Point(12, 118)
        Me.lSC1.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lSC1.Size = New System.Drawing.Size(339, 16)
        Me.lSC1.TabIndex = 1
        Me.lSC1.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lSC2
        '
        Me.lSC2.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSC2.Location = New System.Drawing.Point(12, 143)
        Me.lSC2.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lSC2.Size = New System.Drawing.Size(339, 16)
        Me.lSC2.TabIndex = 2
        Me.lSC2.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lSC3
        '
        Me.lSC3.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSC3.Location = New System.Drawing.Point(12, 171)
        Me.lSC3.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lSC3.Size = New System.Drawing.Size(339, 16)
        Me.lSC3.TabIndex = 3
        Me.lSC3.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lSC4
        '
        Me.lSC4.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSC4.Location = New System.Drawing.Point(12, 198)
        Me.lSC4.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lSC4.Size = New System.Drawing.Size(339, 16)
        Me.lSC4.TabIndex = 4
        Me.lSC4.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lSC5
        '
        Me.lSC5.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSC5.Location = New System.Drawing.Point(12, 225)
        Me.lSC5.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lSC5.Size = New System.Drawing.Size(339, 16)
        Me.lSC5.TabIndex = 5
        Me.lSC5.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        '
        'lSCRelease
        '
        Me.lSCRelease.Font = New System.Drawing.Font(SIE_LangFont.LFntGen.sSIE_Label_Font, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSCRelease.Location = New System.Drawing.Point(9, 65)
        Me.lSCRelease.Name = SIE_LangFont.LFntGen.sSIE_Label_Name
        Me.lSCRelease.Size = New System.Drawing.Size(339, 16)
        Me.lSCRelease.TabIndex = 6
        Me.lSCRelease.Text = SIE_LangFont.LFntGen.sSIE_Label_Text
        Me.lSCRelease.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSCClose
        '
        Me.btnSCClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSCClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSCClose.Font = New System.Drawing.Font(SIE_LangFont.LFntNormNoUnder.sSIE_Button_Font, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSCClose.Image = ImageResources.TRASMIT
        Me.btnSCClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSCClose.Location = New System.Drawing.Point(135, 297)
        Me.btnSCClose.Name = SIE_LangFont.LFntNormNoUnder.sSIE_Button_Name
        Me.btnSCClose.Size = New System.Drawing.Size(84, 43)
        Me.btnSCClose.TabIndex = 7
        Me.btnSCClose.Text = SIE_LangFont.LFntNormNoUnder.sSIE_Button_Text
        Me.btnSCClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSCClose.UseVisualStyleBackColor = True
        '
        'btnSCSendData
        '
        Me.btnSCSendData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSCSendData.Font = New System.Drawing.Font(SIE_LangFont.LFntTitle.sSIE_Title_Font, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSCSendData.Location = New System.Drawing.Point(37, 265)
        Me.btnSCSendData.Name = SIE_LangFont.LFntTitle.sSIE_Title_Name
        Me.btnSCSendData.Size = New System.Drawing.Size(293, 23)
        Me.btnSCSendData.TabIndex = 8
        Me.btnSCSendData.Text = SIE_LangFont.LFntTitle.sSIE_Title_Text
        Me.btnSCSendData.UseVisualStyleBackColor = True
        Me.btnSCSendData.Visible = False
        '
        'StartupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 348)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSCSendData)
        Me.Controls.Add(Me.btnSCClose)
        Me.Controls.Add(Me.lSCRelease)
        Me.Controls.Add(Me.lSC5)
        Me.Controls.Add(Me.lSC4)
        Me.Controls.Add(Me.lSC3)
        Me.Controls.Add(Me.lSC2)
        Me.Controls.Add(Me.lSC1)
        Me.Controls.Add(Me.lSCTitle)
        Me.Name = SIE_LangFont.LFntGen.sSIE_Form_Name
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = SIE_LangFont.LFntGen.sSIE_Form_Text
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lSCTitle As System.Windows.Forms.Label
    Friend WithEvents lSC1 As System.Windows.Forms.Label
    Friend WithEvents lSC2 As System.Windows.Forms.Label
    Friend WithEvents lSC3 As System.Windows.Forms.Label
    Friend WithEvents lSC4 As System.Windows.Forms.Label
    Friend WithEvents lSC5 As System.Windows.Forms.Label
    Friend WithEvents lSCRelease As System.Windows.Forms.Label
    Friend WithEvents btnSCClose As System.Windows.Forms.Button
    Friend WithEvents btnSCSendData As System.Windows.Forms.Button
End Class
