Partial Public Class SolteVo

    Private Sub InitializeComponent()
        '
        'SolteVo
        '
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Name = ResourceStrings.DecodedKeyC
        Me.ResumeLayout(False)

    End Sub

End Class
