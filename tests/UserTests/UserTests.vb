' Users, password change, colour palette, about box and documentation, each through the program's own forms
' and, where the main menu opens them, through its menu items.
Public Class UserTests

    Private ReadOnly Cs As String
    Private ReadOnly Db As New SieDb.DB

    Public Sub New()
        Cs = TestDatabase.Create()
        SolteVo.SolteVo.SIE_ConnectionString = Cs
        SolteVo.SolteVo.SIE_UserID = 0
        PeldaLix.AppGlobals.DefaultDatabasePath = Cs
        PeldaLix.AppGlobals.Translation = New SIE_Translator.Traslation(PeldaLix.ImageResources.ResourceManager.GetObject(PeldaLix.AppGlobals._NomeFileLingua))
        Db.SIE_ConnectionString = Cs
    End Sub

    Private Function Campo(Query As String) As Object
        Db.SIE_OpenConn()
        Campo = Db.SIE_LeggiCampo(Query)
        Db.SIE_closeConnection()
    End Function

    ''' <summary>Adds a user with the given password (stored encrypted, as the program does) and returns its ID.</summary>
    Private Function Utente(Nome As String, Password As String) As Long
        Db.SIE_OpenConn()
        Db.SIE_EseguiQuery("INSERT INTO USERS (UserName_, PasswordCrittata, IsAdmin) VALUES ('" & Nome & "', '" &
                           PeldaLix.AppGlobals.definizioneCryptazione(Password, "") & "', 0)")
        Db.SIE_closeConnection()
        Return Campo("SELECT MAX(ID) FROM USERS")
    End Function

    Private Function Password(Id As Long) As String
        Return PeldaLix.AppGlobals.SIE_DeCrypter(Campo("SELECT PasswordCrittata FROM USERS WHERE ID = " & Id), "")
    End Function

    Private Shared Sub Clic(F As Control, Nome As String)
        CType(F.Controls.Find(Nome, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>Fills the user dialog (NewRowForm) as a user would: the name typed, then Conferma.</summary>
    Private Shared Sub Nome(F As Form, Testo As String)
        Dim Riga = TryCast(F, PeldaLix.NewRowForm)
        If Riga Is Nothing Then Return
        ' Under Mono a close by code validates the hidden company combo (the user kind has none), which a
        ' user's click never reaches.
        Riga.cbGRCombo0.CausesValidation = False
        Riga.txGRText1.Text = Testo
        Riga.btnGRConfirm.PerformClick()
    End Sub

    ''' <summary>The user clicks row Riga of the users grid.</summary>
    Private Shared Sub Riga(Frm As Form, Riga As Integer)
        Dim Griglia = CType(Frm.Controls.Find("dgUtUtenti", True)(0), DataGridView)
        Griglia.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Griglia, {New DataGridViewCellEventArgs(1, Riga)})
    End Sub

    <Fact>
    Sub Users_ResetNewModifyDelete()
        Dim Zeta As Long = Utente("zeta", "vecchia99")
        Dim Frm As New PeldaLix.UserManagementForm
        Frm.Show()
        ' The grid is sorted by name: the default user (no name) first, then zeta.
        Riga(Frm, 1)
        Dialogs.Answering(Sub() Clic(Frm, "btnUTAzzeraPassword"), DialogResult.Yes)
        Assert.Equal("12345678", Password(Zeta))
        ' The new user is selected after the save, so it is the one changed and deleted.
        Dialogs.Answering(Sub() Clic(Frm, "btnUTNew"), DialogResult.OK, Sub(F) Nome(F, "anna"))
        Dim Anna As Long = Campo("SELECT ID FROM USERS WHERE UserName_ = 'anna'")
        Assert.NotEqual("12345678", Campo("SELECT PasswordCrittata FROM USERS WHERE ID = " & Anna))
        Assert.Equal("12345678", Password(Anna))
        Dialogs.Answering(Sub() Clic(Frm, "btnUTModify"), DialogResult.OK, Sub(F) Nome(F, "anna.b"))
        Assert.Equal("zeta,anna.b", Campo("SELECT GROUP_CONCAT(UserName_) FROM USERS"))
        Dialogs.Answering(Sub() Clic(Frm, "btnUTDelete"), DialogResult.Yes)
        Frm.Close()
        Assert.Equal("zeta", Campo("SELECT GROUP_CONCAT(UserName_) FROM USERS"))
    End Sub

    <Fact>
    Sub Users_DefaultUserAndLoggedInUserAreKept()
        SolteVo.SolteVo.SIE_UserID = Utente("io", "vecchia99")
        Dim Frm As New PeldaLix.UserManagementForm
        ' Row 0 is the default user (an administrator), row 1 the logged-in user.
        Dim Testi = Dialogs.Answering(Sub()
                                          Frm.Show()
                                          Clic(Frm, "btnUTDelete")
                                          Clic(Frm, "btnUTModify")
                                          Riga(Frm, 1)
                                          ' A click on a column header (row -1, as Windows reports it) keeps row 1 chosen.
                                          Frm.GetType().GetMethod("dgUtUtenti_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Frm, {Nothing, New DataGridViewCellEventArgs(1, -1)})
                                          Clic(Frm, "btnUTDelete")
                                      End Sub, DialogResult.Yes)
        Frm.Close()
        Dim L = PeldaLix.AppGlobals.Translation
        Assert.Equal({L.SIE_Lettura(PeldaLix.Costanti._LoginDefault), L.SIE_Lettura(PeldaLix.Costanti._LoginModifyDefault),
                      L.SIE_Lettura(PeldaLix.Costanti._LoginDeleteDenied)}, Testi)
        Assert.Equal(2L, Campo("SELECT COUNT(*) FROM USERS"))
    End Sub

    <Fact>
    Sub Password_ChangedFromTheMenuStoredEncrypted()
        Dim Io As Long = Utente("io", "vecchia99")
        SolteVo.SolteVo.SIE_UserID = Io
        Dim Main As New PeldaLix.PaymentRequestForm
        Dialogs.Answering(Sub() Main.PasswordMenuItem.PerformClick(), DialogResult.Cancel,
                          Sub(F)
                              Dim P = CType(F, PeldaLix.PasswordChangeForm)
                              P.txtVecchiaPWD.Text = "vecchia99"
                              P.txtNuovaPWD.Text = "nuova1234"
                              P.txtRipetiNuovaPWD.Text = "nuova1234"
                              P.btnConferma.PerformClick()
                          End Sub)
        Assert.NotEqual("nuova1234", Campo("SELECT PasswordCrittata FROM USERS WHERE ID = " & Io))
        Assert.Equal("nuova1234", Password(Io))
    End Sub

    <Fact>
    Sub Password_WrongOldOrDifferentNewRefused_FirstAccessAsksNoOld()
        Using P As New PeldaLix.PasswordChangeForm With {.SIE_PasswEl = "vecchia99"}
            P.Show()
            P.txtVecchiaPWD.Text = "sbagliata"
            P.txtNuovaPWD.Text = "nuova1234"
            P.txtRipetiNuovaPWD.Text = "nuova1234"
            Assert.False(P.btnConferma.Enabled)
            P.txtVecchiaPWD.Text = "vecchia99"
            P.txtRipetiNuovaPWD.Text = "nuova4321"
            Assert.False(P.btnConferma.Enabled)
            P.txtRipetiNuovaPWD.Text = "nuova1234"
            Assert.True(P.btnConferma.Enabled)
            ' A character more in the confirmation no longer matches.
            P.txtRipetiNuovaPWD.Text = "nuova12345"
            Assert.False(P.btnConferma.Enabled)
            ' The eye buttons show the typed password and hide it again.
            P.btnAperto2.PerformClick()
            Assert.Equal(ChrW(0), P.txtNuovaPWD.PasswordChar)
            P.btnChiuso2.PerformClick()
            Assert.Equal(ChrW(8226), P.txtNuovaPWD.PasswordChar)
        End Using
        Using P As New PeldaLix.PasswordChangeForm With {.SIE_PasswEl = "12345678"}
            P.Show()
            Assert.False(P.txtVecchiaPWD.Visible)
            P.txtNuovaPWD.Text = "nuova1234"
            P.txtRipetiNuovaPWD.Text = "nuova1234"
            Assert.True(P.btnConferma.Enabled)
        End Using
    End Sub

    <Fact>
    Sub Palette_PickedSavedAndMainWindowRecoloured()
        Dim Main As New PeldaLix.PaymentRequestForm
        Dim Scelta As Color
        Dialogs.Answering(Sub() Main.ColoursMenuItem.PerformClick(), DialogResult.Cancel,
                          Sub(F)
                              ' The colour dialog, answered OK by a timer of the test, gives its own colour (black).
                              Dim T As New Timer With {.Interval = 100}
                              AddHandler T.Tick, Sub()
                                                     For Each D In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot F AndAlso x.Modal).ToList()
                                                         D.DialogResult = DialogResult.OK
                                                         D.Close()
                                                     Next
                                                 End Sub
                              T.Start()
                              Clic(F, "BtnSfondoMaschera")
                              T.Dispose()
                              Scelta = F.BackColor
                              Clic(F, "Conferma")
                          End Sub)
        Assert.Equal(Color.Black.ToArgb(), Scelta.ToArgb())
        Assert.Equal(Scelta.ToArgb(), Main.BackColor.ToArgb())
        Assert.Equal(CLng(Scelta.ToArgb()), Campo("SELECT SfondoFinestra FROM COLORS WHERE UserId = 0"))
    End Sub

    <Fact>
    Sub About_ShowsTheRelease()
        Dim Main As New PeldaLix.PaymentRequestForm
        Dim Rilascio As String = ""
        Dim Testi = Dialogs.Answering(Sub() Main.PeldaLixMenuItem.PerformClick(), DialogResult.OK,
                                      Sub(F) Rilascio = CType(F, PeldaLix.StartupForm).lSCRelease.Text)
        Dim L = PeldaLix.AppGlobals.Translation
        Assert.Equal({L.SIE_Lettura(PeldaLix.LFrmPeldaLix.ksTitle)}, Testi)
        Assert.Equal(L.SIE_Lettura(PeldaLix.LFrmPeldaLix.kslblSCRelease) & PeldaLix.AppGlobals._Release, Rilascio)
        Assert.Equal(PeldaLix.AppGlobals._Release, Campo("SELECT Rel FROM RELEASE_PRG"))
    End Sub

    <Fact>
    Sub Documentation_OpensItsPageWithTheSystem_ProgramGoesOn()
        Dim Cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "UserTests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Cartella)
        Try
            Dim Record As String = Browser.Recording(Cartella)
            Using Main As New PeldaLix.PaymentRequestForm
                ' The handler returns: nothing thrown that would end the program.
                Main.DocumentationMenuItem.PerformClick()
                Assert.Equal({PeldaLix.GotoSwapLoop.DocumentationUrl}, Browser.Opened(Record))
            End Using
        Finally
            IO.Directory.Delete(Cartella, True)
        End Try
    End Sub

End Class
