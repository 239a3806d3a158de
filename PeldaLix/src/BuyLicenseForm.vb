' Shows a license-purchase prompt whose title message depends on the reason for the purchase. The
' caller sets TipoLicenza before showing the form. On load the form is translated and coloured,
' and the title is chosen from that reason. Clicking buy-now only hides the form.
Imports StripePay
Imports SolteVo.SolteVo
Imports SIE_Translator

Public Class BuyLicenseForm
    Enum LicenseState
        LicenzeFinite = 1
        LicenzeScadute
        fineProva
        InizioProva
    End Enum
    Private _TipoLicenza As LicenseState
    ''' <summary>
    ''' Why the purchase is proposed; the title label shows its message.
    ''' </summary>
    Public WriteOnly Property TipoLicenza As LicenseState
        Set(value As LicenseState)
            _TipoLicenza = value
        End Set
    End Property
    Private Sub frmBuyLicense_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Translation.SIE_TraslationForm(Me)
        Me.Text = Translation.SIE_Lettura(176)
        _Common.ZALVIRIO_ColoraForm(Me)
        ' Choose is 1-based, which is why the enum starts at 1: fineProva (3) picks "M_000402". An
        ' unset value of 0 makes Choose return Nothing.
        lBLTit.Text = Translation.SIE_Lettura(Choose(_TipoLicenza, "M_000401", "M_000033", "M_000402", "M_000403"))
    End Sub

    Private Sub btnLBBuyNow_Click(sender As Object, e As System.EventArgs) Handles btnLBBuyNow.Click
        Me.Visible = False
    End Sub
End Class
