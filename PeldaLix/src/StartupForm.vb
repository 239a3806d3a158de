' On load, builds the shared Translation object that later SIE_Lettura calls use, then translates,
' titles and colours this form.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports SolteVo.SolteVo

Public Class StartupForm

    Private Sub btnSendData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSCSendData.Click

    End Sub

    Private Sub frmPeldaLix_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        SIE_NomeFileLingua = _NomeFileLingua  'Nome del file della lingua italiana    

        ' The language file name serves as a resource key, so the language text comes from
        ' embedded resources rather than from disk.
        Translation = New SIE_Translator.Traslation(CType(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua), String))
        Translation.SIE_TraslationForm(Me)

        Me.Text = Translation.SIE_Lettura(LFrmPeldaLix.ksTitle)
        Me.lSCRelease.Text = Translation.SIE_Lettura(LFrmPeldaLix.kslblSCRelease) & _Release

        _Common.ZALVIRIO_ColoraForm(Me)

    End Sub
End Class
