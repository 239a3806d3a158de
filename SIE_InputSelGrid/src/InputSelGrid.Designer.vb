<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class InputSelGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Input = New System.Windows.Forms.TextBox()
        Me.Data = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Input
        '
        Me.Input.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Input.Location = New System.Drawing.Point(0, 0)
        Me.Input.Multiline = True
        Me.Input.Name = "Input"
        Me.Input.Size = New System.Drawing.Size(400, 20)
        Me.Input.TabIndex = 0
        '
        'Data
        '
        Me.Data.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Data.FormattingEnabled = True
        Me.Data.Location = New System.Drawing.Point(0, 22)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(400, 212)
        Me.Data.TabIndex = 1
        '
        'InputSelGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Data)
        Me.Controls.Add(Me.Input)
        Me.Name = "InputSelGrid"
        Me.Size = New System.Drawing.Size(400, 236)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Input As TextBox
    Friend WithEvents Data As ListBox
End Class
