<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnlockCodeForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UnlockCodeForm))
        Me.lUCText = New System.Windows.Forms.Label()
        Me.lUCCode = New System.Windows.Forms.Label()
        Me.txtUCCode = New System.Windows.Forms.TextBox()
        Me.btnUCExit = New System.Windows.Forms.Button()
        Me.btnUCAbort = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lUCText
        '
        Me.lUCText.Font = New System.Drawing.Font(GotoSwapLoop.cll, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lUCText.Location = New System.Drawing.Point(7, 22)
        Me.lUCText.Name = GotoSwapLoop.cln
        Me.lUCText.Size = New System.Drawing.Size(466, 122)
        Me.lUCText.TabIndex = 0
        Me.lUCText.Text = GotoSwapLoop.dqg(resources.GetString("lUCText.Text"))
        '
        'lUCCode
        '
        Me.lUCCode.Location = New System.Drawing.Point(135, 159)
        Me.lUCCode.Name = GotoSwapLoop.clp
        Me.lUCCode.Size = New System.Drawing.Size(109, 13)
        Me.lUCCode.TabIndex = 1
        Me.lUCCode.Text = GotoSwapLoop.clr
        '
        'txtUCCode
        '
        Me.txtUCCode.Location = New System.Drawing.Point(250, 156)
        Me.txtUCCode.Name = GotoSwapLoop.clt
        Me.txtUCCode.Size = New System.Drawing.Size(100, 20)
        Me.txtUCCode.TabIndex = 2
        '
        'btnUCExit
        '
        Me.btnUCExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUCExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnUCExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUCExit.Image = ImageResources.elt
        Me.btnUCExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUCExit.Location = New System.Drawing.Point(389, 184)
        Me.btnUCExit.Name = GotoSwapLoop.clv
        Me.btnUCExit.Size = New System.Drawing.Size(84, 43)
        Me.btnUCExit.TabIndex = 14
        Me.btnUCExit.Text = GotoSwapLoop.clx
        Me.btnUCExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUCExit.UseVisualStyleBackColor = True
        '
        'btnUCAbort
        '
        Me.btnUCAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUCAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnUCAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUCAbort.Image = ImageResources.elv
        Me.btnUCAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUCAbort.Location = New System.Drawing.Point(12, 184)
        Me.btnUCAbort.Name = GotoSwapLoop.clz
        Me.btnUCAbort.Size = New System.Drawing.Size(84, 43)
        Me.btnUCAbort.TabIndex = 15
        Me.btnUCAbort.Text = GotoSwapLoop.cmb
        Me.btnUCAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUCAbort.UseVisualStyleBackColor = True
        '
        'UnlockCodeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 232)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnUCAbort)
        Me.Controls.Add(Me.btnUCExit)
        Me.Controls.Add(Me.txtUCCode)
        Me.Controls.Add(Me.lUCCode)
        Me.Controls.Add(Me.lUCText)
        Me.Name = GotoSwapLoop.cmd
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = GotoSwapLoop.cmf
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lUCText As Global.System.Windows.Forms.Label
    Friend WithEvents lUCCode As Global.System.Windows.Forms.Label
    Friend WithEvents txtUCCode As Global.System.Windows.Forms.TextBox
    Friend WithEvents btnUCExit As Global.System.Windows.Forms.Button
    Friend WithEvents btnUCAbort As Global.System.Windows.Forms.Button
End Class
