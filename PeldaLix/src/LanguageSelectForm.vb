Option Explicit On
Option Strict On

Imports SolteVo.SolteVo
Imports System.Globalization
Imports SIE_Translator

Public Class LanguageSelectForm

    Public Sub New()

        'Metodo richiesto per la Progettazione di Windows Form
        InitializeComponent()

    End Sub

    Private Sub LanguageSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SIE_NomeFileLingua = _NomeFileLingua
        ' Option Strict On requires the explicit CStr on the resource object.
        Translation = New Traslation(CStr(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua)))  'faccio la traduzione
        Translation.SIE_TraslationForm(Me)   'va a tradurre i campi del form(Me)

        'text
        Me.Text = Translation.SIE_Lettura("M_000001")

        'vede quale dalla versione installata (per impostazione standard)
        Dim ci As CultureInfo = My.Computer.Info.InstalledUICulture
        ' Keeps only the part before the hyphen, e.g. "it-IT" gives "it".
        Dim CultureInfoInstalled As String = ci.Name.Split("-"c)(0)
        'determina il default
        If CultureInfoInstalled = traITA Then
            rbLSITA.Checked = True
        ElseIf CultureInfoInstalled = traENG Then
            rbLSEng.Checked = True
        Else
            ' Any other installed language preselects English.
            rbLSEng.Checked = True
        End If
        _Common.ZALVIRIO_ColoraForm(Me)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLSExit.Click
        If rbLSITA.Checked Then
            LicenseCode = traITA
        ElseIf rbLSEng.Checked Then
            LicenseCode = traENG
        Else
            ' Neither button checked falls back to English, so LicenseCode is always set.
            LicenseCode = traENG
        End If
    End Sub
End Class
