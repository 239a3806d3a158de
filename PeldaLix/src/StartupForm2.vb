''' <summary>
''' Second start dialog, shown after the splash and before the update check and the licence
''' calls that need the web server: it tells whether this computer is connected to the internet
''' (SellaTra.ConnessioneInternet).
''' </summary>
Public Class StartupForm2
    Inherits Form

    Private lWSMessage As New Label
    Private btnWSOk As New Button

    Public Sub New()
        lWSMessage.Name = "lWSMessage"
        lWSMessage.SetBounds(12, 12, 360, 60)
        btnWSOk.Name = "btnWSOk"
        btnWSOk.SetBounds(288, 80, 84, 30)
        btnWSOk.DialogResult = DialogResult.OK
        Controls.Add(lWSMessage)
        Controls.Add(btnWSOk)
        AcceptButton = btnWSOk
        ClientSize = New Size(384, 122)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub StartupForm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Translation.SIE_Lettura("D_000401")
        btnWSOk.Text = Translation.SIE_Lettura("btnRPConfirm")
        If New SellaTra.ConnessioneInternet().IsConnect Then
            lWSMessage.Text = Translation.SIE_Lettura("M_000404")
        Else
            lWSMessage.Text = Translation.SIE_Lettura("M_000405")
        End If
        _Common.ZALVIRIO_ColoraForm(Me)
    End Sub
End Class
