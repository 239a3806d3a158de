<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DescriptionsForm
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lDSDescription = New System.Windows.Forms.Label()
        Me.dgDSDescriptions = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDSNew = New System.Windows.Forms.Button()
        Me.btnDSAbort = New System.Windows.Forms.Button()
        Me.btnDSSelect = New System.Windows.Forms.Button()
        Me.btnDSModify = New System.Windows.Forms.Button()
        Me.btnDSDelete = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgDSDescriptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lDSDescription
        '
        Me.lDSDescription.AutoSize = True
        Me.lDSDescription.Location = New System.Drawing.Point(21, 9)
        Me.lDSDescription.Name = "lDSDescription"
        Me.lDSDescription.Size = New System.Drawing.Size(58, 13)
        Me.lDSDescription.TabIndex = 0
        Me.lDSDescription.Text = "lDSDescrizione"
        '
        'dgDSDescriptions
        '
        Me.dgDSDescriptions.AllowUserToAddRows = False
        Me.dgDSDescriptions.AllowUserToDeleteRows = False
        Me.dgDSDescriptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgDSDescriptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDSDescriptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description})
        Me.dgDSDescriptions.Location = New System.Drawing.Point(24, 25)
        Me.dgDSDescriptions.Name = "dgDSDescriptions"
        Me.dgDSDescriptions.ReadOnly = True
        Me.dgDSDescriptions.RowHeadersVisible = False
        Me.dgDSDescriptions.RowHeadersWidth = 15
        Me.dgDSDescriptions.RowTemplate.Height = 30
        Me.dgDSDescriptions.Size = New System.Drawing.Size(749, 375)
        Me.dgDSDescriptions.TabIndex = 1
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Description.DefaultCellStyle = DataGridViewCellStyle1
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'btnDSNew
        '
        Me.btnDSNew.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDSNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDSNew.Location = New System.Drawing.Point(358, 411)
        Me.btnDSNew.Name = "btnDSNew"
        Me.btnDSNew.Size = New System.Drawing.Size(84, 43)
        Me.btnDSNew.TabIndex = 3
        Me.btnDSNew.Text = "btnDSNew"
        Me.btnDSNew.UseVisualStyleBackColor = True
        '
        'btnDSAbort
        '
        Me.btnDSAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDSAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnDSAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDSAbort.Image = ImageResources.Exit_24x24
        Me.btnDSAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDSAbort.Location = New System.Drawing.Point(24, 411)
        Me.btnDSAbort.Name = "btnDSAbort"
        Me.btnDSAbort.Size = New System.Drawing.Size(84, 43)
        Me.btnDSAbort.TabIndex = 4
        Me.btnDSAbort.Text = "btnDSAbort"
        Me.btnDSAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDSAbort.UseVisualStyleBackColor = True
        '
        'btnDSSelect
        '
        Me.btnDSSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDSSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDSSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDSSelect.Image = ImageResources.Ok_24x24
        Me.btnDSSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDSSelect.Location = New System.Drawing.Point(689, 411)
        Me.btnDSSelect.Name = "btnDSSelect"
        Me.btnDSSelect.Size = New System.Drawing.Size(84, 43)
        Me.btnDSSelect.TabIndex = 5
        Me.btnDSSelect.Text = "btnDSSelect"
        Me.btnDSSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDSSelect.UseVisualStyleBackColor = True
        '
        'btnDSModify
        '
        Me.btnDSModify.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDSModify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDSModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDSModify.Location = New System.Drawing.Point(451, 411)
        Me.btnDSModify.Name = "btnDSModify"
        Me.btnDSModify.Size = New System.Drawing.Size(84, 43)
        Me.btnDSModify.TabIndex = 6
        Me.btnDSModify.Text = "btnDSModify"
        Me.btnDSModify.UseVisualStyleBackColor = True
        '
        'btnDSDelete
        '
        Me.btnDSDelete.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDSDelete.Location = New System.Drawing.Point(264, 411)
        Me.btnDSDelete.Name = "btnDSDelete"
        Me.btnDSDelete.Size = New System.Drawing.Size(84, 43)
        Me.btnDSDelete.TabIndex = 7
        Me.btnDSDelete.Text = "btnDSDelete"
        Me.btnDSDelete.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'DescriptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 459)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDSDelete)
        Me.Controls.Add(Me.btnDSModify)
        Me.Controls.Add(Me.btnDSSelect)
        Me.Controls.Add(Me.btnDSAbort)
        Me.Controls.Add(Me.btnDSNew)
        Me.Controls.Add(Me.dgDSDescriptions)
        Me.Controls.Add(Me.lDSDescription)
        Me.Name = "Descriptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descriptions"
        CType(Me.dgDSDescriptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lDSDescription As System.Windows.Forms.Label
    Friend WithEvents dgDSDescriptions As System.Windows.Forms.DataGridView
    Friend WithEvents btnDSNew As System.Windows.Forms.Button
    Friend WithEvents btnDSAbort As System.Windows.Forms.Button
    Friend WithEvents btnDSSelect As System.Windows.Forms.Button
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDSModify As System.Windows.Forms.Button
    Friend WithEvents btnDSDelete As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
