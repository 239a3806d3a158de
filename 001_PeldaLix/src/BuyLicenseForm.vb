Imports StripePay
Imports SolteVo.SolteVo
Imports SIE_Translator

Public Class BuyLicenseForm
    ''' <summary>
    ''' Values run 1 to 4 in this order.
    ''' </summary>
    Enum LicenseState
        LicenzeFinite = 1
        LicenzeScadute
        fineProva
        InizioProva
    End Enum
    Private Sub frmBuyLicense_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Translation must already be set before this form loads.
        Translation.SIE_TraslationForm(Me)
        Me.Text = Translation.SIE_Lettura(176)
        _Common.ZALVIRIO_ColoraForm(Me)
    End Sub

    Private Sub btnLBBuyNow_Click(sender As Object, e As System.EventArgs)
        Me.Visible = False
    End Sub
End Class
