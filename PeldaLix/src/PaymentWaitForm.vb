' Waiting dialog that loads the language resource, translates and colours itself on load, and
' closes when the interrupt button is pressed.
Imports SolteVo.SolteVo

Public Class PaymentWaitForm
    Private Sub btnInterrompi_Click(sender As Object, e As EventArgs) Handles btnAPInterrompi.Click
        '
        ' Risponde con il comando dall'esterno
        '
        Me.Close()
        Me.Visible = False
    End Sub

    Private Sub frmAttesaPagamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '
        ' Legge lingua
        '
        SIE_NomeFileLingua = AppGlobals._NomeFileLingua
        ' Rebuilds the shared AppGlobals.Translation from the language file named in AppGlobals,
        ' as DisclaimersForm also does.
        AppGlobals.Translation = New SIE_Translator.Traslation(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua))
        '
        ' Traduzione della form
        '
        AppGlobals.Translation.SIE_TraslationForm(Me)

        Me.Text = AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.sf)

        AppGlobals._Common.ZALVIRIO_ColoraForm(Me)

    End Sub
End Class
