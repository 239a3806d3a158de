''' <summary>
''' Exercises ConfigurazioneColori, which loads a user's palette from COLORS or falls back to the
''' ConfigurazioneStandard colours, saves a single row per user, and gives the stored palette back
''' through PallettePersonale. RipristinaColori and ColoraForm act on forms without a database, and
''' RenveZa's configurator dialog is driven by a timer while it is modal. The connection is given
''' either as a text or as a provider connection with an explicit database type.
''' </summary>
Public Class RenveZaTests

    ''' <summary>
    ''' A separate DB object reads the rows, so each count shows what is in the database, not what
    ''' the tested object holds.
    ''' </summary>
    Private Shared Function Righe(Cs As String) As DataTable
        Dim Db As New SieDb.DB With {.SIE_ConnectionString = Cs}
        Db.SIE_OpenConn()
        Righe = Db.SIE_LeggiTab("SELECT * FROM COLORS")
        Db.SIE_closeConnection()
    End Function

    <Fact>
    Public Sub ConfigurazioneColori_LoadInsertUpdateReload()
        Dim Cs As String = TestDatabase.Create()
        Dim Std As New RenveZa.ConfigurazioneStandard
        Dim Cc As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_ConnectionString = Cs, .ZALVIRIO_UserID = 3}
        ' The table starts empty, so Carica falls back to the standard colours, as the TestoButton
        ' check shows.
        Cc.ZALVIRIO_Carica()
        Assert.Equal(Std.ZALVIRIO_TestoButton, Cc.ZALVIRIO_TestoButton)
        Cc.ZALVIRIO_SalvaColori()
        Assert.Equal(1, Righe(Cs).Rows.Count)

        Cc.ZALVIRIO_Carica()
        Cc.ZALVIRIO_TestoButton = Color.Red
        Cc.ZALVIRIO_SalvaColori()
        ' After a reload and a change, the second save still leaves one row: user 3's row is
        ' updated, not inserted again.
        Assert.Equal(1, Righe(Cs).Rows.Count)

        ' A new object that is never loaded reads the saved palette: the changed colour comes back
        ' red and the untouched ones keep the standard values.
        Dim Letta As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_ConnectionString = Cs, .ZALVIRIO_UserID = 3}
        ' Colours are compared by ToArgb because Color.Red, a named colour, is not Equal to a
        ' colour rebuilt from the same integer.
        Assert.Equal(Color.Red.ToArgb(), Letta.ZALVIRIO_PallettePersonale.ZALVIRIO_TestoButton.ToArgb())
        Assert.Equal(Std.ZALVIRIO_SfondoFinestra.ToArgb(), Letta.ZALVIRIO_PallettePersonale.ZALVIRIO_SfondoFinestra.ToArgb())
    End Sub

    <Fact>
    Public Sub RipristinaColori_ThenColoraForm()
        Dim Std As New RenveZa.ConfigurazioneStandard
        Dim Cc As New RenveZa.ConfigurazioneColori
        Cc.ZALVIRIO_TestoButton = Color.Red
        ' Restoring puts the standard colour back over the red one, with no connection set.
        Cc.ZALVIRIO_RipristinaColori()
        Using Frm As New Form With {.Name = "frm"}
            Dim Grp As New GroupBox With {.Name = "grp"}
            Dim Btn As New Button With {.Name = "btn"}
            Dim Fisso As New Button With {.Name = "fisso", .Tag = "NoColorButton", .ForeColor = Color.Green}
            Dim Lbl As New Label With {.Name = "lbl"}
            Dim Link As New LinkLabel With {.Name = "link"}
            ' The controls sit inside the group box, so the checks below only pass if ColoraForm
            ' recurses into nested controls.
            Grp.Controls.AddRange({Btn, Lbl, Link})
            Frm.Controls.AddRange({Grp, Fisso})
            Cc.ZALVIRIO_ColoraForm(Frm)
            Assert.Equal(Std.ZALVIRIO_SfondoFinestra, Frm.BackColor)
            Assert.Equal(Std.ZALVIRIO_SfondoFinestra, Grp.BackColor)
            Assert.Equal(Std.ZALVIRIO_SfondoButton, Btn.BackColor)
            Assert.Equal(Std.ZALVIRIO_TestoButton, Btn.ForeColor)
            Assert.Equal(Std.ZALVIRIO_TestoFinestra, Lbl.ForeColor)
            Assert.Equal(Std.ZALVIRIO_TestoLinkLabel, Link.LinkColor)
            ' A button whose Tag holds the marker keeps its own colours.
            Assert.Equal(Color.Green, Fisso.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub VisualizzaConfiguratore_ConfermaSavesThePalette()
        Dim Cs As String = TestDatabase.Create()
        Dim Db As New SieDb.DB With {.SIE_ConnectionString = Cs}
        Db.SIE_OpenConn()
        ' User 9 starts with a saved palette of arbitrary values, so the final check proves that
        ' Standard and Conferma replaced it.
        Db.SIE_EseguiQuery("INSERT INTO COLORS VALUES (9, 1, 2, 3, 4, " & Color.Red.ToArgb() & ", 6)")
        Db.SIE_closeConnection()

        Dim Conn As Common.DbConnection = Common.DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()
        Conn.ConnectionString = Cs
        Dim Rz As New RenveZa.RenveZa With {.SIE_Connessione = Conn, .SIE_UserID = 9, .SIE_FileLingua = "Italiano"}
        Dim Aperto As Boolean, Errore As Exception = Nothing
        ' The dialog is modal: a timer clicks Standard then Conferma on it, and closes it whatever happens.
        Dim T As New Timer With {.Interval = 200}
        ' The handler stops the timer first so it fires once; the last open form is the modal
        ' dialog. A missing button makes Find's (0) throw, which is kept in Errore, and Finally
        ' closes the dialog so the call below returns.
        AddHandler T.Tick, Sub()
                               T.Stop()
                               Dim Frm As Form = Application.OpenForms.Cast(Of Form).Last()
                               Try
                                   Aperto = TypeOf Frm Is RenveZa.Configuratore
                                   CType(Frm.Controls.Find("CfgColori_Btn_Standard", True)(0), Button).PerformClick()
                                   CType(Frm.Controls.Find("Conferma", True)(0), Button).PerformClick()
                               Catch ex As Exception
                                   Errore = ex
                               Finally
                                   Frm.Close()
                               End Try
                           End Sub
        T.Start()
        ' This call blocks until the dialog closes; the timer's Tick runs on this thread through
        ' the message loop the modal dialog pumps.
        Rz.SIE_VisualizzaConfiguratore()

        Assert.Null(Errore)
        Assert.True(Aperto)
        Dim Letta As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_ConnectionString = Cs, .ZALVIRIO_UserID = 9}
        Assert.Equal(New RenveZa.ConfigurazioneStandard().ZALVIRIO_TestoButton.ToArgb(), Letta.ZALVIRIO_PallettePersonale.ZALVIRIO_TestoButton.ToArgb())
    End Sub

    <Fact>
    Public Sub SalvaColori_TwiceWithoutReloadAndWithoutALoad()
        Dim Cs As String = TestDatabase.Create()
        Dim Cc As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_ConnectionString = Cs, .ZALVIRIO_UserID = 3}
        Cc.ZALVIRIO_Carica()
        Cc.ZALVIRIO_SalvaColori()
        Cc.ZALVIRIO_TestoButton = Color.Red
        ' A second save with no reload must still update user 3's row; Nuova saves user 4 without
        ' ever calling Carica.
        Cc.ZALVIRIO_SalvaColori()
        Dim Nuova As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_ConnectionString = Cs, .ZALVIRIO_UserID = 4, .ZALVIRIO_TestoButton = Color.Blue}
        Nuova.ZALVIRIO_SalvaColori()

        Dim Letta As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_ConnectionString = Cs, .ZALVIRIO_UserID = 3}
        Assert.Equal(Color.Red.ToArgb(), Letta.ZALVIRIO_PallettePersonale.ZALVIRIO_TestoButton.ToArgb())
        ' The same object then returns user 4's blue palette, so the palette read depends on
        ' UserID at the time of reading.
        Letta.ZALVIRIO_UserID = 4
        Assert.Equal(Color.Blue.ToArgb(), Letta.ZALVIRIO_PallettePersonale.ZALVIRIO_TestoButton.ToArgb())
    End Sub

    <Fact>
    Public Sub ConfigurazioneColori_UsesTheConfiguredTypeAndConnection()
        Dim Cs As String = TestDatabase.Create()
        ' A SQLite connection text without the Version marker, so only the configured type tells it.
        Dim Conn As Common.DbConnection = Common.DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()
        Conn.ConnectionString = Cs.Replace("Version=3;", "")
        Dim Cc As New RenveZa.ConfigurazioneColori With {.ZALVIRIO_myConnType = SieDb.DB.SIE_myConnDBType.SQLite, .ZALVIRIO_Connessione = Conn, .ZALVIRIO_UserID = 6}
        Cc.ZALVIRIO_Carica()
        Cc.ZALVIRIO_TestoButton = Color.Red
        Cc.ZALVIRIO_SalvaColori()
        ' Only one row exists, and TestoButton is stored as the colour's ARGB integer.
        Assert.Equal(Color.Red.ToArgb(), CInt(Righe(Cs).Rows(0)("TestoButton")))
    End Sub

End Class
