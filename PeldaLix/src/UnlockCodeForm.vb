' On load, the form loads the language resource named by the global setting, translates and styles
' itself, and exposes the typed code as IdHw; both buttons only hide it.
Imports SolteVo.SolteVo
Imports SIE_Translator

Partial Public Class UnlockCodeForm
    ''' <summary>
    ''' The hardware ID typed by the user, in upper case.
    ''' </summary>
    Public ReadOnly Property IdHw As String
        Get
            ' Trimming before upper-casing keeps surrounding spaces from reaching callers; an
            ' empty box gives an empty string.
            Return txtUCCode.Text.Trim.ToUpper
        End Get
    End Property
    Private Sub frmUnlockCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SolteVo.SolteVo.SIE_NomeFileLingua = AppGlobals._NomeFileLingua
        ' This line depends on the previous one, because the resource lookup reads
        ' SIE_NomeFileLingua.
        AppGlobals.Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        AppGlobals.Translation.SIE_TraslationForm(Me)
        Me.Text = CStr(AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.cmh))
        AppGlobals._Common.ZALVIRIO_ColoraForm(Me)
    End Sub
    Private Sub btnUCAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUCAbort.Click
        ' The form is hidden, not closed, so IdHw stays readable afterwards.
        Me.Visible = False
    End Sub
    Private Sub btnUCExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUCExit.Click

        Me.Visible = False
    End Sub


End Class
