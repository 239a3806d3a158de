<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordChangeForm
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrPwd2 = New System.Windows.Forms.Label()
        Me.ErrPwd1 = New System.Windows.Forms.Label()
        Me.ErrOldPWD = New System.Windows.Forms.Label()
        Me.txtRipetiNuovaPWD = New System.Windows.Forms.TextBox()
        Me.txtNuovaPWD = New System.Windows.Forms.TextBox()
        Me.txtVecchiaPWD = New System.Windows.Forms.TextBox()
        Me.CambioPWD_lbl_RipetiNew = New System.Windows.Forms.Label()
        Me.CambioPWD_lbl_New = New System.Windows.Forms.Label()
        Me.CambioPWD_lbl_Old = New System.Windows.Forms.Label()
        Me.btnRinuncia = New System.Windows.Forms.Button()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnChiuso1 = New System.Windows.Forms.Button()
        Me.btnAperto1 = New System.Windows.Forms.Button()
        Me.btnAperto2 = New System.Windows.Forms.Button()
        Me.btnChiuso2 = New System.Windows.Forms.Button()
        Me.btnAperto3 = New System.Windows.Forms.Button()
        Me.btnChiuso3 = New System.Windows.Forms.Button()
        Me.CambioPWD_lbl_disclaimer = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ErrPwd2
        '
        Me.ErrPwd2.AutoSize = True
        Me.ErrPwd2.BackColor = System.Drawing.Color.White
        Me.ErrPwd2.Font = New System.Drawing.Font(GotoSwapLoop.mj, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrPwd2.ForeColor = System.Drawing.Color.Red
        Me.ErrPwd2.Location = New System.Drawing.Point(324, 67)
        Me.ErrPwd2.Name = GotoSwapLoop.ml
        Me.ErrPwd2.Size = New System.Drawing.Size(12, 16)
        Me.ErrPwd2.TabIndex = 41
        Me.ErrPwd2.Tag = GotoSwapLoop.mn
        Me.ErrPwd2.Text = "!"
        Me.ErrPwd2.Visible = False
        '
        'ErrPwd1
        '
        Me.ErrPwd1.AutoSize = True
        Me.ErrPwd1.BackColor = System.Drawing.Color.White
        Me.ErrPwd1.Font = New System.Drawing.Font(GotoSwapLoop.mp, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrPwd1.ForeColor = System.Drawing.Color.Red
        Me.ErrPwd1.Location = New System.Drawing.Point(324, 39)
        Me.ErrPwd1.Name = GotoSwapLoop.mr
        Me.ErrPwd1.Size = New System.Drawing.Size(12, 16)
        Me.ErrPwd1.TabIndex = 40
        Me.ErrPwd1.Tag = GotoSwapLoop.mt
        Me.ErrPwd1.Text = "!"
        Me.ErrPwd1.Visible = False
        '
        'ErrOldPWD
        '
        Me.ErrOldPWD.AutoSize = True
        Me.ErrOldPWD.BackColor = System.Drawing.Color.White
        Me.ErrOldPWD.Font = New System.Drawing.Font(GotoSwapLoop.mv, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrOldPWD.ForeColor = System.Drawing.Color.Red
        Me.ErrOldPWD.Location = New System.Drawing.Point(324, 10)
        Me.ErrOldPWD.Name = GotoSwapLoop.mx
        Me.ErrOldPWD.Size = New System.Drawing.Size(12, 16)
        Me.ErrOldPWD.TabIndex = 39
        Me.ErrOldPWD.Tag = GotoSwapLoop.mz
        Me.ErrOldPWD.Text = "!"
        Me.ErrOldPWD.Visible = False
        '
        'txtRipetiNuovaPWD
        '
        Me.txtRipetiNuovaPWD.Location = New System.Drawing.Point(127, 65)
        Me.txtRipetiNuovaPWD.Name = GotoSwapLoop.nb
        Me.txtRipetiNuovaPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.txtRipetiNuovaPWD.Size = New System.Drawing.Size(210, 20)
        Me.txtRipetiNuovaPWD.TabIndex = 33
        '
        'txtNuovaPWD
        '
        Me.txtNuovaPWD.Location = New System.Drawing.Point(127, 37)
        Me.txtNuovaPWD.Name = GotoSwapLoop.nd
        Me.txtNuovaPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.txtNuovaPWD.Size = New System.Drawing.Size(210, 20)
        Me.txtNuovaPWD.TabIndex = 32
        '
        'txtVecchiaPWD
        '
        Me.txtVecchiaPWD.Location = New System.Drawing.Point(127, 8)
        Me.txtVecchiaPWD.Name = GotoSwapLoop.nf
        Me.txtVecchiaPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.txtVecchiaPWD.Size = New System.Drawing.Size(210, 20)
        Me.txtVecchiaPWD.TabIndex = 31
        '
        'CambioPWD_lbl_RipetiNew
        '
        Me.CambioPWD_lbl_RipetiNew.AutoSize = True
        Me.CambioPWD_lbl_RipetiNew.ForeColor = System.Drawing.Color.Navy
        Me.CambioPWD_lbl_RipetiNew.Location = New System.Drawing.Point(4, 68)
        Me.CambioPWD_lbl_RipetiNew.Name = GotoSwapLoop.nh
        Me.CambioPWD_lbl_RipetiNew.Size = New System.Drawing.Size(118, 13)
        Me.CambioPWD_lbl_RipetiNew.TabIndex = 38
        Me.CambioPWD_lbl_RipetiNew.Text = GotoSwapLoop.nj
        '
        'CambioPWD_lbl_New
        '
        Me.CambioPWD_lbl_New.AutoSize = True
        Me.CambioPWD_lbl_New.ForeColor = System.Drawing.Color.Navy
        Me.CambioPWD_lbl_New.Location = New System.Drawing.Point(4, 40)
        Me.CambioPWD_lbl_New.Name = GotoSwapLoop.nl
        Me.CambioPWD_lbl_New.Size = New System.Drawing.Size(88, 13)
        Me.CambioPWD_lbl_New.TabIndex = 37
        Me.CambioPWD_lbl_New.Text = GotoSwapLoop.nn
        '
        'CambioPWD_lbl_Old
        '
        Me.CambioPWD_lbl_Old.AutoSize = True
        Me.CambioPWD_lbl_Old.ForeColor = System.Drawing.Color.Navy
        Me.CambioPWD_lbl_Old.Location = New System.Drawing.Point(4, 11)
        Me.CambioPWD_lbl_Old.Name = GotoSwapLoop.np
        Me.CambioPWD_lbl_Old.Size = New System.Drawing.Size(88, 13)
        Me.CambioPWD_lbl_Old.TabIndex = 36
        Me.CambioPWD_lbl_Old.Text = GotoSwapLoop.nr
        '
        'btnRinuncia
        '
        Me.btnRinuncia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRinuncia.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnRinuncia.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRinuncia.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRinuncia.Image = CType(ImageResources.elv, System.Drawing.Image)
        Me.btnRinuncia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRinuncia.Location = New System.Drawing.Point(11, 189)
        Me.btnRinuncia.Name = GotoSwapLoop.nt
        Me.btnRinuncia.Size = New System.Drawing.Size(86, 46)
        Me.btnRinuncia.TabIndex = 35
        Me.btnRinuncia.Text = GotoSwapLoop.nv
        Me.btnRinuncia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRinuncia.UseVisualStyleBackColor = False
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnConferma.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnConferma.Enabled = False
        Me.btnConferma.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnConferma.Image = CType(ImageResources.elt, System.Drawing.Image)
        Me.btnConferma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConferma.Location = New System.Drawing.Point(280, 189)
        Me.btnConferma.Name = GotoSwapLoop.nx
        Me.btnConferma.Size = New System.Drawing.Size(86, 46)
        Me.btnConferma.TabIndex = 34
        Me.btnConferma.Text = GotoSwapLoop.nz
        Me.btnConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConferma.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'btnChiuso1
        '
        Me.btnChiuso1.Image = CType(ImageResources._OcchioChiuso, System.Drawing.Image)
        Me.btnChiuso1.Location = New System.Drawing.Point(343, 6)
        Me.btnChiuso1.Name = GotoSwapLoop.ob
        Me.btnChiuso1.Size = New System.Drawing.Size(23, 23)
        Me.btnChiuso1.TabIndex = 42
        Me.btnChiuso1.UseVisualStyleBackColor = True
        Me.btnChiuso1.Visible = False
        '
        'btnAperto1
        '
        Me.btnAperto1.Image = CType(ImageResources._OcchioAperto, System.Drawing.Image)
        Me.btnAperto1.Location = New System.Drawing.Point(343, 6)
        Me.btnAperto1.Name = GotoSwapLoop.od
        Me.btnAperto1.Size = New System.Drawing.Size(23, 23)
        Me.btnAperto1.TabIndex = 43
        Me.btnAperto1.UseVisualStyleBackColor = True
        '
        'btnAperto2
        '
        Me.btnAperto2.Image = CType(ImageResources._OcchioAperto, System.Drawing.Image)
        Me.btnAperto2.Location = New System.Drawing.Point(343, 35)
        Me.btnAperto2.Name = "btnAperto2"
        Me.btnAperto2.Size = New System.Drawing.Size(23, 23)
        Me.btnAperto2.TabIndex = 45
        Me.btnAperto2.UseVisualStyleBackColor = True
        '
        'btnChiuso2
        '
        Me.btnChiuso2.Image = CType(ImageResources._OcchioChiuso, System.Drawing.Image)
        Me.btnChiuso2.Location = New System.Drawing.Point(343, 35)
        Me.btnChiuso2.Name = "btnChiuso2"
        Me.btnChiuso2.Size = New System.Drawing.Size(23, 23)
        Me.btnChiuso2.TabIndex = 44
        Me.btnChiuso2.UseVisualStyleBackColor = True
        Me.btnChiuso2.Visible = False
        '
        'btnAperto3
        '
        Me.btnAperto3.Image = CType(ImageResources._OcchioAperto, System.Drawing.Image)
        Me.btnAperto3.Location = New System.Drawing.Point(342, 63)
        Me.btnAperto3.Name = "btnAperto3"
        Me.btnAperto3.Size = New System.Drawing.Size(23, 23)
        Me.btnAperto3.TabIndex = 47
        Me.btnAperto3.UseVisualStyleBackColor = True
        '
        'btnChiuso3
        '
        Me.btnChiuso3.Image = CType(ImageResources._OcchioChiuso, System.Drawing.Image)
        Me.btnChiuso3.Location = New System.Drawing.Point(342, 63)
        Me.btnChiuso3.Name = "btnChiuso3"
        Me.btnChiuso3.Size = New System.Drawing.Size(23, 23)
        Me.btnChiuso3.TabIndex = 46
        Me.btnChiuso3.UseVisualStyleBackColor = True
        Me.btnChiuso3.Visible = False
        '
        'CambioPWD_lbl_disclaimer
        '
        Me.CambioPWD_lbl_disclaimer.ForeColor = System.Drawing.Color.Navy
        Me.CambioPWD_lbl_disclaimer.Location = New System.Drawing.Point(4, 89)
        Me.CambioPWD_lbl_disclaimer.Name = "CambioPWD_lbl_disclaimer"
        Me.CambioPWD_lbl_disclaimer.Size = New System.Drawing.Size(361, 97)
        Me.CambioPWD_lbl_disclaimer.TabIndex = 48
        Me.CambioPWD_lbl_disclaimer.Text = GotoSwapLoop.of
        Me.CambioPWD_lbl_disclaimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUtCambioPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 243)
        Me.ControlBox = False
        Me.Controls.Add(Me.CambioPWD_lbl_disclaimer)
        Me.Controls.Add(Me.btnAperto3)
        Me.Controls.Add(Me.btnChiuso3)
        Me.Controls.Add(Me.btnAperto2)
        Me.Controls.Add(Me.btnChiuso2)
        Me.Controls.Add(Me.btnAperto1)
        Me.Controls.Add(Me.btnChiuso1)
        Me.Controls.Add(Me.ErrPwd2)
        Me.Controls.Add(Me.ErrPwd1)
        Me.Controls.Add(Me.ErrOldPWD)
        Me.Controls.Add(Me.txtRipetiNuovaPWD)
        Me.Controls.Add(Me.txtNuovaPWD)
        Me.Controls.Add(Me.txtVecchiaPWD)
        Me.Controls.Add(Me.CambioPWD_lbl_RipetiNew)
        Me.Controls.Add(Me.CambioPWD_lbl_New)
        Me.Controls.Add(Me.CambioPWD_lbl_Old)
        Me.Controls.Add(Me.btnRinuncia)
        Me.Controls.Add(Me.btnConferma)
        Me.Name = "frmUtCambioPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ErrPwd2 As System.Windows.Forms.Label
    Friend WithEvents ErrPwd1 As System.Windows.Forms.Label
    Friend WithEvents ErrOldPWD As System.Windows.Forms.Label
    Friend WithEvents txtRipetiNuovaPWD As System.Windows.Forms.TextBox
    Friend WithEvents txtNuovaPWD As System.Windows.Forms.TextBox
    Friend WithEvents txtVecchiaPWD As System.Windows.Forms.TextBox
    Friend WithEvents CambioPWD_lbl_RipetiNew As System.Windows.Forms.Label
    Friend WithEvents CambioPWD_lbl_New As System.Windows.Forms.Label
    Friend WithEvents CambioPWD_lbl_Old As System.Windows.Forms.Label
    Friend WithEvents btnRinuncia As System.Windows.Forms.Button
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnChiuso1 As System.Windows.Forms.Button
    Friend WithEvents btnAperto1 As System.Windows.Forms.Button
    Friend WithEvents btnAperto2 As System.Windows.Forms.Button
    Friend WithEvents btnChiuso2 As System.Windows.Forms.Button
    Friend WithEvents btnAperto3 As System.Windows.Forms.Button
    Friend WithEvents btnChiuso3 As System.Windows.Forms.Button
    Friend WithEvents CambioPWD_lbl_disclaimer As System.Windows.Forms.Label
End Class
