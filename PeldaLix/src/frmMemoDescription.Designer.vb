<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMemoDescription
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMemoDescription))
        Me.dgMemoDescriptions = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lMDDescription = New System.Windows.Forms.Label()
        Me.txtMDDescription = New System.Windows.Forms.TextBox()
        Me.lMDGridTitle = New System.Windows.Forms.Label()
        Me.btnMDSelect = New System.Windows.Forms.Button()
        Me.btnMDAbort = New System.Windows.Forms.Button()
        Me.lMDMexIniz = New System.Windows.Forms.Label()
        CType(Me.dgMemoDescriptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgMemoDescriptions
        '
        Me.dgMemoDescriptions.AllowUserToAddRows = False
        Me.dgMemoDescriptions.AllowUserToDeleteRows = False
        Me.dgMemoDescriptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgMemoDescriptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMemoDescriptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description})
        Me.dgMemoDescriptions.Location = New System.Drawing.Point(5, 260)
        Me.dgMemoDescriptions.Name = "dgMemoDescriptions"
        Me.dgMemoDescriptions.ReadOnly = True
        Me.dgMemoDescriptions.RowHeadersVisible = False
        Me.dgMemoDescriptions.RowHeadersWidth = 15
        Me.dgMemoDescriptions.RowTemplate.Height = 30
        Me.dgMemoDescriptions.Size = New System.Drawing.Size(756, 268)
        Me.dgMemoDescriptions.TabIndex = 2
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        Me.Description.DefaultCellStyle = DataGridViewCellStyle4
        Me.Description.HeaderText = "Descrizione"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'lMDDescription
        '
        Me.lMDDescription.Location = New System.Drawing.Point(3, 117)
        Me.lMDDescription.Name = "lMDDescription"
        Me.lMDDescription.Size = New System.Drawing.Size(127, 13)
        Me.lMDDescription.TabIndex = 3
        Me.lMDDescription.Text = "Descrizione Inserita"
        '
        'txtMDDescription
        '
        Me.txtMDDescription.Location = New System.Drawing.Point(135, 114)
        Me.txtMDDescription.Multiline = True
        Me.txtMDDescription.Name = "txtMDDescription"
        Me.txtMDDescription.Size = New System.Drawing.Size(626, 57)
        Me.txtMDDescription.TabIndex = 4
        '
        'lMDGridTitle
        '
        Me.lMDGridTitle.Location = New System.Drawing.Point(3, 244)
        Me.lMDGridTitle.Name = "lMDGridTitle"
        Me.lMDGridTitle.Size = New System.Drawing.Size(127, 13)
        Me.lMDGridTitle.TabIndex = 8
        Me.lMDGridTitle.Text = "Elenco Descrizioni simili"
        '
        'btnMDSelect
        '
        Me.btnMDSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMDSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMDSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMDSelect.Image = ImageResources.btn_ok
        Me.btnMDSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMDSelect.Location = New System.Drawing.Point(662, 180)
        Me.btnMDSelect.Name = "btnMDSelect"
        Me.btnMDSelect.Size = New System.Drawing.Size(92, 43)
        Me.btnMDSelect.TabIndex = 10
        Me.btnMDSelect.Text = "Memorizza" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Descrizion"
        Me.btnMDSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMDSelect.UseVisualStyleBackColor = True
        '
        'btnMDAbort
        '
        Me.btnMDAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMDAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnMDAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMDAbort.Image = ImageResources.btn_ko
        Me.btnMDAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMDAbort.Location = New System.Drawing.Point(5, 180)
        Me.btnMDAbort.Name = "btnMDAbort"
        Me.btnMDAbort.Size = New System.Drawing.Size(99, 43)
        Me.btnMDAbort.TabIndex = 9
        Me.btnMDAbort.Text = "Non " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Memorizzare"
        Me.btnMDAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMDAbort.UseVisualStyleBackColor = True
        '
        'lMDMexIniz
        '
        Me.lMDMexIniz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMDMexIniz.Location = New System.Drawing.Point(3, 9)
        Me.lMDMexIniz.Name = "lMDMexIniz"
        Me.lMDMexIniz.Size = New System.Drawing.Size(758, 102)
        Me.lMDMexIniz.TabIndex = 11
        Me.lMDMexIniz.Text = resources.GetString("lMDMexIniz.Text")
        '
        'frmMemoDescription
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 591)
        Me.ControlBox = False
        Me.Controls.Add(Me.lMDMexIniz)
        Me.Controls.Add(Me.btnMDSelect)
        Me.Controls.Add(Me.btnMDAbort)
        Me.Controls.Add(Me.lMDGridTitle)
        Me.Controls.Add(Me.txtMDDescription)
        Me.Controls.Add(Me.lMDDescription)
        Me.Controls.Add(Me.dgMemoDescriptions)
        Me.Name = "frmMemoDescription"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Salvataggio nuova Descrizione"
        CType(Me.dgMemoDescriptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgMemoDescriptions As DataGridView
    Friend WithEvents Description As DataGridViewTextBoxColumn
    Friend WithEvents lMDDescription As Label
    Friend WithEvents txtMDDescription As TextBox
    Friend WithEvents lMDGridTitle As Label
    Friend WithEvents btnMDSelect As Button
    Friend WithEvents btnMDAbort As Button
    Friend WithEvents lMDMexIniz As Label
End Class
