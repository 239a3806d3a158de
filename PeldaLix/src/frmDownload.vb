''' <summary>
''' Sets the current language file, builds the translator from the matching resource, translates the
''' form and its title, and applies the shared colours when the form loads.
''' </summary>
Public Class frmDownload
    Private Sub frmDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SolteVo.SolteVo.SIE_NomeFileLingua = _NomeFileLingua
        Dim objResourceManager = ImageResources.ResourceManager

        'lingua di default
        Translation = New SIE_Translator.Traslation(CStr(objResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        'metodo per traduzine GUI della Form
        Translation.SIE_TraslationForm(Me)
        Me.Text = Translation.SIE_Lettura("D_000076")
        _Common.ZALVIRIO_ColoraForm(Me)

    End Sub
End Class
