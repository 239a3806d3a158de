<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserManagementForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnUTAbort = New System.Windows.Forms.Button()
        Me.btnUTSelect = New System.Windows.Forms.Button()
        Me.btnUTModify = New System.Windows.Forms.Button()
        Me.btnUTDelete = New System.Windows.Forms.Button()
        Me.btnUTNew = New System.Windows.Forms.Button()
        Me.dgUtUtenti = New System.Windows.Forms.DataGridView()
        Me.Utenti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lUtDescription = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnUTAzzeraPassword = New System.Windows.Forms.Button()
        CType(Me.dgUtUtenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnUTAbort
        '
        Me.btnUTAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUTAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnUTAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUTAbort.Image = ImageResources.Annulla32
        Me.btnUTAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUTAbort.Location = New System.Drawing.Point(27, 405)
        Me.btnUTAbort.Name = "btnUTAbort"
        Me.btnUTAbort.Size = New System.Drawing.Size(84, 43)
        Me.btnUTAbort.TabIndex = 25
        Me.btnUTAbort.Text = "Abort"
        Me.btnUTAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUTAbort.UseVisualStyleBackColor = True
        '
        'btnUTSelect
        '
        Me.btnUTSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUTSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnUTSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUTSelect.Image = ImageResources.Accetto32
        Me.btnUTSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUTSelect.Location = New System.Drawing.Point(692, 405)
        Me.btnUTSelect.Name = "btnUTSelect"
        Me.btnUTSelect.Size = New System.Drawing.Size(84, 43)
        Me.btnUTSelect.TabIndex = 24
        Me.btnUTSelect.Text = "OK"
        Me.btnUTSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUTSelect.UseVisualStyleBackColor = True
        '
        'btnUTModify
        '
        Me.btnUTModify.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnUTModify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUTModify.Location = New System.Drawing.Point(268, 405)
        Me.btnUTModify.Name = "btnUTModify"
        Me.btnUTModify.Size = New System.Drawing.Size(84, 43)
        Me.btnUTModify.TabIndex = 22
        Me.btnUTModify.Text = "Modifica"
        Me.btnUTModify.UseVisualStyleBackColor = True
        '
        'btnUTDelete
        '
        Me.btnUTDelete.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnUTDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUTDelete.Location = New System.Drawing.Point(448, 405)
        Me.btnUTDelete.Name = "btnUTDelete"
        Me.btnUTDelete.Size = New System.Drawing.Size(84, 43)
        Me.btnUTDelete.TabIndex = 21
        Me.btnUTDelete.Text = "Elimina"
        Me.btnUTDelete.UseVisualStyleBackColor = True
        '
        'btnUTNew
        '
        Me.btnUTNew.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnUTNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUTNew.Location = New System.Drawing.Point(358, 405)
        Me.btnUTNew.Name = "btnUTNew"
        Me.btnUTNew.Size = New System.Drawing.Size(84, 43)
        Me.btnUTNew.TabIndex = 20
        Me.btnUTNew.Text = "Nuova"
        Me.btnUTNew.UseVisualStyleBackColor = True
        '
        'dgUtUtenti
        '
        Me.dgUtUtenti.AllowUserToAddRows = False
        Me.dgUtUtenti.AllowUserToDeleteRows = False
        Me.dgUtUtenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgUtUtenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUtUtenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Utenti})
        Me.dgUtUtenti.Location = New System.Drawing.Point(27, 27)
        Me.dgUtUtenti.Name = "dgUtUtenti"
        Me.dgUtUtenti.ReadOnly = True
        Me.dgUtUtenti.RowHeadersVisible = False
        Me.dgUtUtenti.RowTemplate.Height = 30
        Me.dgUtUtenti.Size = New System.Drawing.Size(749, 372)
        Me.dgUtUtenti.TabIndex = 19
        '
        'Utenti
        '
        Me.Utenti.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Utenti.DefaultCellStyle = DataGridViewCellStyle1
        Me.Utenti.HeaderText = "Utenti"
        Me.Utenti.Name = "Utenti"
        Me.Utenti.ReadOnly = True
        '
        'lUtDescription
        '
        Me.lUtDescription.AutoSize = True
        Me.lUtDescription.Location = New System.Drawing.Point(24, 11)
        Me.lUtDescription.Name = "lUtDescription"
        Me.lUtDescription.Size = New System.Drawing.Size(35, 13)
        Me.lUtDescription.TabIndex = 18
        Me.lUtDescription.Text = "label1"
        '
        'btnUTAzzeraPassword
        '
        Me.btnUTAzzeraPassword.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnUTAzzeraPassword.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUTAzzeraPassword.Location = New System.Drawing.Point(570, 405)
        Me.btnUTAzzeraPassword.Name = "btnUTAzzeraPassword"
        Me.btnUTAzzeraPassword.Size = New System.Drawing.Size(84, 43)
        Me.btnUTAzzeraPassword.TabIndex = 26
        Me.btnUTAzzeraPassword.Text = "Azzera PWD"
        Me.btnUTAzzeraPassword.UseVisualStyleBackColor = True
        '
        'UserManagementForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnUTAzzeraPassword)
        Me.Controls.Add(Me.btnUTAbort)
        Me.Controls.Add(Me.btnUTSelect)
        Me.Controls.Add(Me.btnUTModify)
        Me.Controls.Add(Me.btnUTDelete)
        Me.Controls.Add(Me.btnUTNew)
        Me.Controls.Add(Me.dgUtUtenti)
        Me.Controls.Add(Me.lUtDescription)
        Me.Name = "UserManagementForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione utenti"
        CType(Me.dgUtUtenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnUTAbort As Button
    Private WithEvents btnUTSelect As Button
    Private WithEvents btnUTDelete As Button
    Private WithEvents btnUTModify As Button
    Private WithEvents btnUTNew As Button
    Private WithEvents dgUtUtenti As DataGridView
    Private WithEvents lUtDescription As Label
    Private WithEvents Utenti As DataGridViewTextBoxColumn
    Private WithEvents Timer1 As Timer
    Private WithEvents btnUTAzzeraPassword As Button
End Class
