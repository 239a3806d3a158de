<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentWaitForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaymentWaitForm))
        Me.lAPMsg = New System.Windows.Forms.Label()
        Me.btnAPInterrompi = New System.Windows.Forms.Button()
        Me.lAPPratt = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lAPMsg
        '
        Me.lAPMsg.Font = New System.Drawing.Font(GotoSwapLoop.rn, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAPMsg.Location = New System.Drawing.Point(11, 29)
        Me.lAPMsg.Name = GotoSwapLoop.rp
        Me.lAPMsg.Size = New System.Drawing.Size(335, 138)
        Me.lAPMsg.TabIndex = 0
        Me.lAPMsg.Text = GotoSwapLoop.dqg(resources.GetString("lAPMsg.Text"))
        '
        'btnAPInterrompi
        '
        Me.btnAPInterrompi.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnAPInterrompi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAPInterrompi.Image = CType(ImageResources.ImgAbort, System.Drawing.Image)
        Me.btnAPInterrompi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAPInterrompi.Location = New System.Drawing.Point(112, 174)
        Me.btnAPInterrompi.Name = GotoSwapLoop.rr
        Me.btnAPInterrompi.Size = New System.Drawing.Size(133, 45)
        Me.btnAPInterrompi.TabIndex = 1
        Me.btnAPInterrompi.Text = GotoSwapLoop.rt
        Me.btnAPInterrompi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAPInterrompi.UseVisualStyleBackColor = True
        '
        'lAPPratt
        '
        Me.lAPPratt.Font = New System.Drawing.Font(GotoSwapLoop.rv, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAPPratt.Location = New System.Drawing.Point(11, 8)
        Me.lAPPratt.Name = GotoSwapLoop.rx
        Me.lAPPratt.Size = New System.Drawing.Size(335, 21)
        Me.lAPPratt.TabIndex = 2
        Me.lAPPratt.Text = GotoSwapLoop.rz
        Me.lAPPratt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PaymentWaitForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 227)
        Me.ControlBox = False
        Me.Controls.Add(Me.lAPPratt)
        Me.Controls.Add(Me.btnAPInterrompi)
        Me.Controls.Add(Me.lAPMsg)
        Me.Name = GotoSwapLoop.sb
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = GotoSwapLoop.sd
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lAPMsg As System.Windows.Forms.Label
    Friend WithEvents btnAPInterrompi As System.Windows.Forms.Button
    Friend WithEvents lAPPratt As Label
End Class
