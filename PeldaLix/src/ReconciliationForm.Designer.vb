<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReconciliationForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.dgRCReconciliation = New System.Windows.Forms.DataGridView()
        Me.btnRCExit = New System.Windows.Forms.Button()
        Me.btnRCExport = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.btnRCHTML = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgRCReconciliation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgRCReconciliation
        '
        Me.dgRCReconciliation.AllowUserToAddRows = False
        Me.dgRCReconciliation.AllowUserToDeleteRows = False
        Me.dgRCReconciliation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRCReconciliation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRCReconciliation.Location = New System.Drawing.Point(4, 10)
        Me.dgRCReconciliation.Name = "dgRCReconciliation"
        Me.dgRCReconciliation.Size = New System.Drawing.Size(788, 419)
        Me.dgRCReconciliation.TabIndex = 1
        '
        'btnRCExit
        '
        Me.btnRCExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRCExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRCExit.Image = ImageResources._Exit
        Me.btnRCExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRCExit.Location = New System.Drawing.Point(4, 435)
        Me.btnRCExit.Name = "btnRCExit"
        Me.btnRCExit.Size = New System.Drawing.Size(84, 43)
        Me.btnRCExit.TabIndex = 4
        Me.btnRCExit.Text = "&Exit"
        Me.btnRCExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRCExit.UseVisualStyleBackColor = True
        '
        'btnRCExport
        '
        Me.btnRCExport.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRCExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRCExport.Location = New System.Drawing.Point(708, 435)
        Me.btnRCExport.Name = "btnRCExport"
        Me.btnRCExport.Size = New System.Drawing.Size(84, 43)
        Me.btnRCExport.TabIndex = 5
        Me.btnRCExport.Text = "E&xport.."
        Me.btnRCExport.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'btnRCHTML
        '
        Me.btnRCHTML.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRCHTML.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRCHTML.Location = New System.Drawing.Point(606, 435)
        Me.btnRCHTML.Name = "btnRCHTML"
        Me.btnRCHTML.Size = New System.Drawing.Size(84, 43)
        Me.btnRCHTML.TabIndex = 6
        Me.btnRCHTML.Text = "H&TML"
        Me.btnRCHTML.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'formReconciliation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 483)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRCHTML)
        Me.Controls.Add(Me.btnRCExport)
        Me.Controls.Add(Me.btnRCExit)
        Me.Controls.Add(Me.dgRCReconciliation)
        Me.Name = "formReconciliation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reconciliation"
        CType(Me.dgRCReconciliation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgRCReconciliation As System.Windows.Forms.DataGridView
    Friend WithEvents btnRCExit As System.Windows.Forms.Button
    Friend WithEvents btnRCExport As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btnRCHTML As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
