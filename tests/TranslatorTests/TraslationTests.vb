Imports SIE_Translator
Imports Xunit

Public Class TraslationTests
    ' The language file as the program reads it: PeldaLix.Dr1's entry named by the language setting.
    Private Shared Function Lingua(ByVal Nome As String) As Traslation
        Return New Traslation(CStr(ImageResources.ResourceManager.GetObject(Nome)))
    End Function

    ' ReportForm's names: the title and the controls, nested ones included, take the language file's
    ' text; a control without an entry keeps what it holds.
    <Theory>
    <InlineData("Italiano", "Parametri del report Stripe", "Periodo", "Oggi", "Alla data:")>
    <InlineData("English", "Stripe report parameters", "Period", "Today", "To date:")>
    Public Sub TraslationForm_TranslatesTitleAndControls(Nome As String, Titolo As String, Gruppo As String, Opzione As String, Etichetta As String)
        Using frm As New Form With {.Name = "frmReport", .Text = "Stripe Report Parameters"}
            Dim gb As New GroupBox With {.Name = "gbRPInterval"}
            Dim rb As New RadioButton With {.Name = "rbRPToday"}
            Dim lb As New Label With {.Name = "lRPTo"}
            Dim tx As New TextBox With {.Name = "txtRPToDate", .Text = "31/12/2024"}
            gb.Controls.Add(rb)
            frm.Controls.AddRange(New Control() {gb, lb, tx})

            Lingua(Nome).SIE_TraslationForm(frm)

            Assert.Equal(New String() {Titolo, Gruppo, Opzione, Etichetta, "31/12/2024"},
                         New String() {frm.Text, gb.Text, rb.Text, lb.Text, tx.Text})
        End Using
    End Sub

    ' Parameters go in order into {0} and {1}; each reading empties them, as LicenseForm's cut list relies on.
    <Fact>
    Public Sub Lettura_PutsParametersInOrderThenForgetsThem()
        Dim T As New Traslation("' commento" & vbCrLf & "M_1={1} di {0}" & vbCrLf & "29=Riepilogo")
        T.SIE_ParametriAdd = "ACME"
        T.SIE_ParametriAdd = 3
        Assert.Equal("3 di ACME", T.SIE_Lettura("M_1"))
        Assert.Equal("{1} di {0}", T.SIE_Lettura("M_1"))
        Assert.Equal("Riepilogo", T.SIE_Lettura(29))
    End Sub
End Class
