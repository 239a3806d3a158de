<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisclaimersForm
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnDCDelete = New System.Windows.Forms.Button()
        Me.btnDCModify = New System.Windows.Forms.Button()
        Me.btnDCNew = New System.Windows.Forms.Button()
        Me.dgDCDisclaimer = New System.Windows.Forms.DataGridView()
        Me.Disclaimer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lDCDescription = New System.Windows.Forms.Label()
        Me.lDCAdvice = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnDCSelect = New System.Windows.Forms.Button()
        Me.btnDCAbort = New System.Windows.Forms.Button()
        CType(Me.dgDCDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDCDelete
        '
        Me.btnDCDelete.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDCDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDCDelete.Location = New System.Drawing.Point(268, 406)
        Me.btnDCDelete.Name = GotoSwapLoop.bdl
        Me.btnDCDelete.Size = New System.Drawing.Size(84, 43)
        Me.btnDCDelete.TabIndex = 14
        Me.btnDCDelete.Text = GotoSwapLoop.bdn
        Me.btnDCDelete.UseVisualStyleBackColor = True
        '
        'btnDCModify
        '
        Me.btnDCModify.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDCModify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDCModify.Location = New System.Drawing.Point(448, 406)
        Me.btnDCModify.Name = GotoSwapLoop.bdp
        Me.btnDCModify.Size = New System.Drawing.Size(84, 43)
        Me.btnDCModify.TabIndex = 13
        Me.btnDCModify.Text = GotoSwapLoop.bdr
        Me.btnDCModify.UseVisualStyleBackColor = True
        '
        'btnDCNew
        '
        Me.btnDCNew.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDCNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDCNew.Location = New System.Drawing.Point(358, 406)
        Me.btnDCNew.Name = GotoSwapLoop.bdt
        Me.btnDCNew.Size = New System.Drawing.Size(84, 43)
        Me.btnDCNew.TabIndex = 10
        Me.btnDCNew.Text = GotoSwapLoop.bdv
        Me.btnDCNew.UseVisualStyleBackColor = True
        '
        'dgDCDisclaimer
        '
        Me.dgDCDisclaimer.AllowUserToAddRows = False
        Me.dgDCDisclaimer.AllowUserToDeleteRows = False
        Me.dgDCDisclaimer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDCDisclaimer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDCDisclaimer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Disclaimer})
        Me.dgDCDisclaimer.Location = New System.Drawing.Point(27, 41)
        Me.dgDCDisclaimer.Name = GotoSwapLoop.bdx
        Me.dgDCDisclaimer.ReadOnly = True
        Me.dgDCDisclaimer.RowHeadersVisible = False
        Me.dgDCDisclaimer.RowTemplate.Height = 30
        Me.dgDCDisclaimer.Size = New System.Drawing.Size(749, 359)
        Me.dgDCDisclaimer.TabIndex = 9
        '
        'Disclaimer
        '
        Me.Disclaimer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Disclaimer.DefaultCellStyle = DataGridViewCellStyle1
        Me.Disclaimer.HeaderText = GotoSwapLoop.bdz
        Me.Disclaimer.Name = GotoSwapLoop.beb
        Me.Disclaimer.ReadOnly = True
        '
        'lDCDescription
        '
        Me.lDCDescription.AutoSize = True
        Me.lDCDescription.Location = New System.Drawing.Point(24, 25)
        Me.lDCDescription.Name = GotoSwapLoop.bed
        Me.lDCDescription.Size = New System.Drawing.Size(55, 13)
        Me.lDCDescription.TabIndex = 8
        Me.lDCDescription.Text = GotoSwapLoop.bef
        '
        'lDCAdvice
        '
        Me.lDCAdvice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lDCAdvice.Font = New System.Drawing.Font(GotoSwapLoop.beh, 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDCAdvice.Location = New System.Drawing.Point(24, 3)
        Me.lDCAdvice.Name = GotoSwapLoop.bej
        Me.lDCAdvice.Size = New System.Drawing.Size(752, 23)
        Me.lDCAdvice.TabIndex = 15
        Me.lDCAdvice.Text = GotoSwapLoop.bel
        Me.lDCAdvice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'btnDCSelect
        '
        Me.btnDCSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDCSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDCSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDCSelect.Image = CType(ImageResources.ImgOk, System.Drawing.Image)
        Me.btnDCSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDCSelect.Location = New System.Drawing.Point(692, 406)
        Me.btnDCSelect.Name = GotoSwapLoop.ben
        Me.btnDCSelect.Size = New System.Drawing.Size(84, 43)
        Me.btnDCSelect.TabIndex = 16
        Me.btnDCSelect.Text = GotoSwapLoop.bep
        Me.btnDCSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDCSelect.UseVisualStyleBackColor = True
        '
        'btnDCAbort
        '
        Me.btnDCAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDCAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnDCAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDCAbort.Image = CType(ImageResources.ImgAbort, System.Drawing.Image)
        Me.btnDCAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDCAbort.Location = New System.Drawing.Point(27, 406)
        Me.btnDCAbort.Name = GotoSwapLoop.ber
        Me.btnDCAbort.Size = New System.Drawing.Size(84, 43)
        Me.btnDCAbort.TabIndex = 17
        Me.btnDCAbort.Text = GotoSwapLoop.bet
        Me.btnDCAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDCAbort.UseVisualStyleBackColor = True
        '
        'DisclaimersForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDCAbort)
        Me.Controls.Add(Me.btnDCSelect)
        Me.Controls.Add(Me.lDCAdvice)
        Me.Controls.Add(Me.btnDCDelete)
        Me.Controls.Add(Me.btnDCModify)
        Me.Controls.Add(Me.btnDCNew)
        Me.Controls.Add(Me.dgDCDisclaimer)
        Me.Controls.Add(Me.lDCDescription)
        Me.Name = GotoSwapLoop.bev
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = GotoSwapLoop.bex
        CType(Me.dgDCDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnDCDelete As Button
    Friend WithEvents btnDCModify As System.Windows.Forms.Button
    Friend WithEvents btnDCNew As System.Windows.Forms.Button
    Friend WithEvents dgDCDisclaimer As System.Windows.Forms.DataGridView
    Friend WithEvents lDCDescription As System.Windows.Forms.Label
    Friend WithEvents Disclaimer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lDCAdvice As Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnDCSelect As System.Windows.Forms.Button
    Friend WithEvents btnDCAbort As System.Windows.Forms.Button
End Class
