''' <summary>
''' Checks SolteVo's shared helpers: number padding and parsing, quoting for SQL text, file writing
''' that replaces earlier content, and ColoraForm, which paints a form with the palette saved for
''' the shared UserID and ConnectionString.
''' </summary>
Public Class SolteVoTests

    <Fact>
    Public Sub NumberFormattingAndQuoting()
        ' The expected strings below use "." as the decimal point, so the culture is fixed first.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        ' Width 8 with 2 decimals pads "12.50" with spaces or zeros; width 5 with no decimals
        ' gives "   12".
        Assert.Equal("   12.50", SolteVo.SolteVo.ZALVIRIOFunra(12.5, 8, 2))
        Assert.Equal("00012.50", SolteVo.SolteVo.ZALVIRIOFunraz(12.5, 8, 2))
        Assert.Equal("   12", SolteVo.SolteVo.ZALVIRIOFunra(12.4, 5))
        ' The input is read as Italian text ("." for thousands, "," for decimals), and totals are
        ' written with a comma.
        Assert.Equal(1234.56, SolteVo.SolteVo.ZALVIRIOFunViaPunti("1.234,56"))
        Assert.Equal("1,13", SolteVo.SolteVo.ZALVIRIOFunFormattaTotali(1.125))
        Assert.Equal("'l''auto'", SolteVo.SolteVo.ZALVIRIO_fnNormString("l'auto"))
    End Sub

    <Fact>
    Public Sub ScriviFileThenLeggiFile()
        Dim F As String = IO.Path.GetTempFileName()
        SolteVo.SolteVo.ZALVIRIO_ScriviFile(F, "contatore 12")
        SolteVo.SolteVo.ZALVIRIO_ScriviFile(F, "7")
        ' The second, shorter text replaces the file: nothing of the first stays at the end.
        Assert.Equal("7", SolteVo.SolteVo.ZALVIRIO_LeggiFile(F))
        IO.File.Delete(F)
    End Sub

    <Fact>
    Public Sub ColoraForm_UsesTheUsersSavedPalette()
        Dim Cs As String = TestDatabase.Create()
        Dim Cc As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_ConnectionString = Cs, .ZALVIRIO_UserID = 5}
        Cc.ZALVIRIO_Carica()
        Cc.ZALVIRIO_SfondoFinestra = Color.Ivory
        Cc.ZALVIRIO_SfondoButton = Color.Orange
        Cc.ZALVIRIO_SalvaColori()

        ' ColoraForm reads these class-wide settings and uses user 5's saved colours;
        ' SIE_SfondoButton reports the button colour it applied.
        SolteVo.SolteVo.SIE_UserID = 5
        SolteVo.SolteVo.SIE_ConnectionString = Cs
        Using Frm As New Form With {.Name = "frm"}, Common As New SolteVo.SolteVo
            Dim Btn As New Button With {.Name = "btn"}
            Frm.Controls.Add(Btn)
            Common.ZALVIRIO_ColoraForm(Frm)
            Assert.Equal(Color.Ivory.ToArgb(), Frm.BackColor.ToArgb())
            Assert.Equal(Color.Orange.ToArgb(), Btn.BackColor.ToArgb())
            Assert.Equal(Color.Orange.ToArgb(), Common.SIE_SfondoButton.ToArgb())
        End Using
    End Sub

End Class
