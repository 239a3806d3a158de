<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CustomerSearchForm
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
        Me.gridCustomers = New System.Windows.Forms.DataGridView()
        Me.searchTextBox = New System.Windows.Forms.TextBox()
        Me.searchLabel = New System.Windows.Forms.Label()
        Me.abortButton = New System.Windows.Forms.Button()
        Me.selectButton = New System.Windows.Forms.Button()
        Me.refreshTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.gridCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridCustomers
        '
        Me.gridCustomers.AllowUserToAddRows = False
        Me.gridCustomers.AllowUserToDeleteRows = False
        Me.gridCustomers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridCustomers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCustomers.Location = New System.Drawing.Point(17, 53)
        Me.gridCustomers.Name = "dgCSCustomers"
        Me.gridCustomers.RowHeadersVisible = False
        Me.gridCustomers.Size = New System.Drawing.Size(580, 346)
        Me.gridCustomers.TabIndex = 0
        '
        'searchTextBox
        '
        Me.searchTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.searchTextBox.Location = New System.Drawing.Point(151, 17)
        Me.searchTextBox.Name = "txtCSSearchField"
        Me.searchTextBox.Size = New System.Drawing.Size(446, 20)
        Me.searchTextBox.TabIndex = 1
        '
        'searchLabel
        '
        Me.searchLabel.Location = New System.Drawing.Point(12, 20)
        Me.searchLabel.Name = "lCSSearchField"
        Me.searchLabel.Size = New System.Drawing.Size(133, 17)
        Me.searchLabel.TabIndex = 2
        Me.searchLabel.Text = "Search"
        '
        'abortButton
        '
        Me.abortButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.abortButton.DialogResult = System.Windows.Forms.DialogResult.No
        Me.abortButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.abortButton.Image = ImageResources.button_cancel
        Me.abortButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.abortButton.Location = New System.Drawing.Point(17, 406)
        Me.abortButton.Name = "btnCSAbort"
        Me.abortButton.Size = New System.Drawing.Size(84, 43)
        Me.abortButton.TabIndex = 3
        Me.abortButton.Text = "btnCSAbort"
        Me.abortButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.abortButton.UseVisualStyleBackColor = True
        '
        'selectButton
        '
        Me.selectButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.selectButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.selectButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selectButton.Image = ImageResources.tick
        Me.selectButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selectButton.Location = New System.Drawing.Point(513, 406)
        Me.selectButton.Name = "btnCSSelect"
        Me.selectButton.Size = New System.Drawing.Size(84, 43)
        Me.selectButton.TabIndex = 4
        Me.selectButton.Text = "btnCSSelect"
        Me.selectButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.selectButton.UseVisualStyleBackColor = True
        '
        'CustomerSearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.selectButton)
        Me.Controls.Add(Me.abortButton)
        Me.Controls.Add(Me.searchLabel)
        Me.Controls.Add(Me.searchTextBox)
        Me.Controls.Add(Me.gridCustomers)
        Me.Name = "l"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form"
        CType(Me.gridCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gridCustomers As System.Windows.Forms.DataGridView
    Friend WithEvents searchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents searchLabel As System.Windows.Forms.Label
    Friend WithEvents abortButton As System.Windows.Forms.Button
    Friend WithEvents selectButton As System.Windows.Forms.Button
    Friend WithEvents refreshTimer As System.Windows.Forms.Timer
End Class
