' The main window's payment jobs: sending a request by e-mail link, checking it, customers,
' descriptions and disclaimers. The window is made as the start makes it (Definitions, ChargeFromCfg,
' DefStripeKeyCbo) on a fresh database in a temp folder; buttons are clicked through their Click event and
' the modal windows are answered by Dialogs.Answering. The licence is the one a fresh database has, except
' where a test gives it transactions through LicenseInfo, as a purchase would.
Public Class PaymentTests
    Implements IDisposable

    ''' <summary>
    ''' The program's folder for this test, which also holds the counter file and the payment store.
    ''' Dispose deletes it.
    ''' </summary>
    Private ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "PaymentTests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Cs As String
    ''' <summary>
    ''' The main window under test, set by Finestra so that Dispose can release it.
    ''' </summary>
    Private F As PaymentRequestForm

    Public Sub New()
        Directory.CreateDirectory(Cartella)
        Cs = TestDatabase.Create()
        ' The payment store is a file in the test folder. The tests count its lines and pass its
        ' first tab-separated field to MarkPaid.
        StripePayment.StripeGateway.StoreFile = Path.Combine(Cartella, "payments.tsv")
        SolteVo.SolteVo.SIE_ConnectionString = Cs
        SolteVo.SolteVo.SIE_AppPath = Cartella
        ' The translation must be loaded before any dialog text can be compared with its entries.
        Translation = New SIE_Translator.Traslation(ImageResources.ResourceManager.GetObject(_NomeFileLingua))
        ' The configuration and the company key the configurator stores (key encrypted twice).
        Sql("INSERT INTO CONFIGURATION (Customer2Description, Email2Description, CustomersSave, Password, SelectedLanguage, PrevalentCurrency, MemoDescrizioni, SelezioneRapidaDescrizioni) VALUES (1, 0, 1, '" & definizioneCryptazione("12345678", "") & "', 'it', 'EUR', 1, 0)")
        Sql("INSERT INTO SKEYS (Description, STRIPECODE) VALUES ('Rossi Srl', '" & definizionedoppiaCryptazione(definizioneCryptazione("sk_test_rossi", "")) & "')")
        ' A new LicenseInfo replaces the previous test's licence. CaricaConfig runs only after the
        ' configuration rows above exist.
        License = New LicenseInfo
        License.CaricaConfig()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If F IsNot Nothing Then F.Dispose()
        Directory.Delete(Cartella, True)
    End Sub

    ''' <summary>
    ''' Runs one statement on a connection opened just for it and closed right after.
    ''' </summary>
    Private Sub Sql(Testo As String)
        SIE_OpenConnection(False)
        Database.SIE_EseguiQuery(Testo, "", Nothing, False)
        SIE_CloseConnection()
    End Sub

    Private Function Campo(Testo As String) As Object
        SIE_OpenConnection(False)
        Campo = Database.SIE_LeggiCampo(Testo, "")
        SIE_CloseConnection()
    End Function

    ''' <summary>
    ''' Looks up a non-public instance method by name and invokes it by reflection. This lets tests
    ''' raise protected On handlers and private setup methods the way the window's own code would.
    ''' </summary>
    Private Shared Sub Chiama(Oggetto As Object, Metodo As String, ParamArray Argomenti() As Object)
        Oggetto.GetType().GetMethod(Metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Oggetto, Argomenti)
    End Sub

    ''' <summary>A click as the user makes it: the control's Click event, served by its Handles clause.</summary>
    Private Shared Sub Clicca(C As Control)
        ' OnClick is protected, so it is reached through Chiama. It raises Click, and that runs
        ' the handlers wired with Handles.
        Chiama(C, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>The main window with the settings read as the start reads them.</summary>
    Private Function Finestra() As PaymentRequestForm
        ' ChargeFromCfg reads the settings before the combo boxes are filled. The first company
        ' key is then selected, so a request has a key to use.
        F = New PaymentRequestForm
        Chiama(F, "ChargeFromCfg")
        SIE_DefCbo_Languages(F.LanguageComboBox)
        F.CurrencyComboBox.DataSource = SIE_Currency()
        Chiama(F, "DefStripeKeyCbo")
        F.StripeKeyComboBox.SelectedIndex = 0
        Return F
    End Function

    ''' <summary>Fills the request and clicks the e-mail link button; Answer answers the summary and the questions.</summary>
    Private Function Invia(Cliente As String, Email As String, Lingua As String, Importo As String, Optional Answer As DialogResult = DialogResult.Yes,
                           Optional Handle As Action(Of Form) = Nothing) As List(Of String)
        ' Currency is always EUR and the description is always the same text. Only the customer,
        ' e-mail, language and amount change between calls.
        F.CustomerTextBox.Text = Cliente
        F.EmailTextBox.Text = Email
        F.LanguageComboBox.Text = Lingua
        F.CurrencyComboBox.Text = "EUR"
        F.AmountTextBox.Text = Importo
        F.DescriptionTextBox.Text = "Consulenza"
        ' The given answer applies to every dialog opened during the click. Their texts are
        ' returned for the assertions.
        Return Dialogs.Answering(Sub() Clicca(F.EmailLinkButton), Answer, Handle)
    End Function

    Private Sub Transazioni(N As Integer)
        ' Saved at once, so a LicenseInfo made later reads the same count.
        License.NumeroTransazioni = N
        License.Salva()
    End Sub

    <Fact>
    Public Sub EmailLink_TwoCustomers_CounterDropsCustomersSavedFieldsCleared()
        ' Two transactions: the first send leaves one and the second leaves none, which a fresh
        ' LicenseInfo confirms at the end.
        Transazioni(2)
        Finestra()
        Dim Riepilogo As String = Nothing
        ' The summary window's e-mail field is read when the window opens, to show that the
        ' summary carries the typed address.
        Invia("Mario Rossi", "mario@example.it", "Italiano", "12,50", Handle:=Sub(Frm) Riepilogo = DirectCast(Frm, SummaryForm).txtMNEmail.Text)
        Assert.Equal("mario@example.it", Riepilogo)
        Assert.Equal(1, License.NumeroTransazioni)
        ' The counter file holds the remaining count, encrypted. Decrypting it after one send
        ' gives 1, the same as the licence.
        Assert.Equal("1", SIE_DeCrypter(File.ReadAllText(Cartella & GotoSwapLoop.CounterFileName.Replace("\", "/")), ""))
        Assert.Contains(Translation.SIE_Lettura(GotoSwapLoop.TitleTransactionsKey) & Str(1), F.Text)
        ' Yes to the question cleared the fields.
        Assert.Equal("", F.EmailTextBox.Text)

        ' No to the clear-fields question keeps the e-mail in its box, and the question's text
        ' must be among the dialogs.
        Dim Visti = Invia("John Smith", "john@example.com", "English", "40", DialogResult.No)
        Assert.Contains(Translation.SIE_Lettura(GotoSwapLoop.ClearFieldsKey), Visti)
        Assert.Equal("john@example.com", F.EmailTextBox.Text)
        Assert.Equal(0, New LicenseInfo().NumeroTransazioni)
        ' Each send adds one line to the store, so two sends give two lines. Each customer is
        ' saved with an id beginning with cus_.
        Assert.Equal(2, File.ReadAllLines(StripePayment.StripeGateway.StoreFile).Length)
        For Each Email In {"mario@example.it", "john@example.com"}
            Assert.StartsWith("cus_", CStr(Campo("SELECT CustomerID FROM CUSTOMERS WHERE Email = '" & Email & "'")))
        Next
    End Sub

    <Fact>
    Public Sub CheckPayment_UnpaidUntilPaid()
        Transazioni(1)
        Finestra()
        Invia("Mario Rossi", "mario@example.it", "Italiano", "12,50")
        ' Clicking CancelButton checks the request's payment. Before MarkPaid the only message is
        ' the unpaid one, and after it the only message is the paid one.
        Assert.Equal({Translation.SIE_Lettura(GotoSwapLoop.PaymentNotPaidKey)}, Dialogs.Answering(Sub() Clicca(F.CancelButton)))
        ' The first tab-separated field of the store's single line identifies the payment to mark
        ' as paid.
        StripePayment.StripeGateway.MarkPaid(File.ReadAllText(StripePayment.StripeGateway.StoreFile).Split(ControlChars.Tab)(0))
        Assert.Equal({Translation.SIE_Lettura(GotoSwapLoop.PaymentPaidKey)}, Dialogs.Answering(Sub() Clicca(F.CancelButton)))
    End Sub

    <Fact>
    Public Sub EmailLink_NoTransactionsLeft_OffersPurchase()
        Finestra()
        ' With no transactions, the only dialog is entry 176, answered Cancel, and nothing reaches
        ' the payment store.
        Dim Visti = Invia("Mario Rossi", "mario@example.it", "Italiano", "12,50", DialogResult.Cancel)
        Assert.Equal({Translation.SIE_Lettura(176)}, Visti)
        Assert.False(File.Exists(StripePayment.StripeGateway.StoreFile))
    End Sub

    <Fact>
    Public Sub EmailLink_EmptyEmailOrZeroAmount_Refused()
        Transazioni(1)
        Finestra()
        ' An empty e-mail leaves the summary's OK disabled: the user can only go back.
        Dim Ok As Boolean = True
        ' The handler reads the OK button's state when the summary opens. Cancel then closes the
        ' summary.
        Invia("Mario Rossi", "", "Italiano", "12,50", DialogResult.Cancel, Sub(Frm) Ok = DirectCast(Frm, SummaryForm).btnSMOk.Enabled)
        Assert.False(Ok)
        ' A zero amount passes the summary and is refused by the payment's own check; the description, stored by
        ' the first try, is on file already.
        Dim Visti = Invia("Mario Rossi", "mario@example.it", "Italiano", "0")
        ' Three dialogs appear. The first is entry M_000069, and the third is not the clear-fields
        ' question.
        Assert.Equal(3, Visti.Count)
        Assert.Equal(Translation.SIE_Lettura("M_000069"), Visti(0))
        Assert.NotEqual(Translation.SIE_Lettura(GotoSwapLoop.ClearFieldsKey), Visti(2))
        ' The refused send spends no transaction and writes no payment.
        Assert.Equal(1, New LicenseInfo().NumeroTransazioni)
        Assert.False(File.Exists(StripePayment.StripeGateway.StoreFile))
    End Sub

    <Fact>
    Public Sub Amount_PlainWhileEdited_FormattedAfter()
        Finestra()
        ' Focus shows the amount plain, empty when there is none. Leaving formats 150 as 150,00,
        ' and focusing again gives back text that Val reads as 150.
        Chiama(F.AmountTextBox, "OnGotFocus", EventArgs.Empty)
        Assert.Equal("", F.AmountTextBox.Text)
        F.AmountTextBox.Text = "150"
        Chiama(F.AmountTextBox, "OnLeave", EventArgs.Empty)
        Assert.Equal("150,00", F.AmountTextBox.Text)
        Chiama(F.AmountTextBox, "OnGotFocus", EventArgs.Empty)
        Assert.Equal(150, Val(F.AmountTextBox.Text))
    End Sub

    <Fact>
    Public Sub CustomerSearch_ByNameAndByEmail_PicksIntoMainWindow()
        Finestra()
        ' Two customers are saved through Button2 with their language and currency. The name and
        ' e-mail are then cleared, so only a search result can fill them again.
        For Each C In {({"Mario Rossi", "mario@example.it", "Italiano"}), ({"John Smith", "john@example.com", "English"})}
            F.CustomerTextBox.Text = C(0) : F.EmailTextBox.Text = C(1) : F.LanguageComboBox.Text = C(2) : F.CurrencyComboBox.Text = "EUR"
            Clicca(F.Button2)
        Next
        F.CustomerTextBox.Text = "" : F.EmailTextBox.Text = ""
        Dim Righe As Integer
        ' Types the filter, records the row count, checks the grid's 14 columns, selects cell 1 of
        ' row 0 and clicks select.
        Dim Cerca = Function(Bottone As Button, Testo As String) Dialogs.Answering(Sub() Clicca(Bottone), DialogResult.OK,
            Sub(Frm)
                Dim Cs = DirectCast(Frm, CustomerSearchForm)
                Cs.searchTextBox.Text = Testo
                Righe = Cs.gridCustomers.Rows.Count
                Assert.Equal(14, Cs.gridCustomers.Columns.Count)
                Cs.gridCustomers.CurrentCell = Cs.gridCustomers.Rows(0).Cells(1)
                Clicca(Cs.selectButton)
            End Sub)
        ' A name fragment from the customer button and an e-mail fragment from the e-mail button
        ' each find one row and copy that customer's other fields into the main window.
        Cerca(F.CustomerClearButton, "rossi")
        Assert.Equal(1, Righe)
        Assert.Equal("mario@example.it", F.EmailTextBox.Text)
        Assert.Equal("Italiano", F.LanguageComboBox.Text)
        Cerca(F.EmailClearButton, "john@")
        Assert.Equal(1, Righe)
        Assert.Equal("John Smith", F.CustomerTextBox.Text)
    End Sub

    <Fact>
    Public Sub CustomerSearch_SortedBySearchedField_ShowsCurrency_TakesBracketsAndEmptyList()
        Finestra()
        ' The customer saved second sorts first by name, but the one saved first has the e-mail
        ' that sorts first. Row 0 therefore shows which field the list is sorted by.
        For Each C In {({"Bruno Neri", "a@example.it", "USD"}), ({"Anna Verdi", "z@example.it", "EUR"})}
            F.CustomerTextBox.Text = C(0) : F.EmailTextBox.Text = C(1) : F.LanguageComboBox.Text = "Italiano" : F.CurrencyComboBox.Text = C(2)
            Clicca(F.Button2)
        Next
        Dim Primi As New List(Of String)
        For Each Bottone In {F.CustomerClearButton, F.EmailClearButton}
            Dialogs.Answering(Sub() Clicca(Bottone), DialogResult.Cancel,
                Sub(Frm)
                    Dim Cs = DirectCast(Frm, CustomerSearchForm)
                    Primi.Add(Cs.gridCustomers.Rows(0).Cells("C").Value & " " & Cs.gridCustomers.Rows(0).Cells("E").Value)
                    ' Brackets and * stand for themselves; a double click on the empty list picks nothing.
                    Cs.searchTextBox.Text = "[x*"
                    Assert.Equal(0, Cs.gridCustomers.Rows.Count)
                    ' A double click on the empty grid must pick nothing and raise no error.
                    ' Cancel then closes the window.
                    Chiama(Cs.gridCustomers, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                End Sub)
        Next
        Assert.Equal({"Anna Verdi EUR", "Bruno Neri USD"}, Primi)
    End Sub

    <Fact>
    Public Sub VatNumberOnFile_Warns()
        Finestra()
        F.CustomerTextBox.Text = "Mario Rossi" : F.EmailTextBox.Text = "mario@example.it" : F.VatTextBox.Text = "IT01234567890"
        Clicca(F.Button2)
        Dim Evento As New ComponentModel.CancelEventArgs
        ' Validating a VAT number already on file shows the warning, and answering No sets Cancel,
        ' so focus stays on the box. A number not on file shows no dialog.
        Dim Visti = Dialogs.Answering(Sub() Chiama(F.VatTextBox, "OnValidating", Evento), DialogResult.No)
        Assert.Equal({Translation.SIE_Lettura(GotoSwapLoop.VatExistsKey)}, Visti)
        Assert.True(Evento.Cancel)
        F.VatTextBox.Text = "IT09876543210"
        Assert.Empty(Dialogs.Answering(Sub() Chiama(F.VatTextBox, "OnValidating", New ComponentModel.CancelEventArgs)))
    End Sub

    ''' <summary>Fills NewRowForm (the Descriptions/Disclaimers kinds) and confirms it.</summary>
    Private Shared Function Riga(Testo As String, Combo2 As String, Optional Importo As String = "") As Action(Of Form)
        ' Takes the first item of the first combo, sets the second combo by its text and sets the
        ' amount, then confirms. The amount stays empty for disclaimers.
        Return Sub(Frm)
                   Dim N = DirectCast(Frm, NewRowForm)
                   N.txGRText1.Text = Testo
                   N.cbGRCombo0.SelectedIndex = 0
                   N.cbGRCombo2.Text = Combo2
                   N.txGRText3.Text = Importo
                   Clicca(N.btnGRConfirm)
               End Sub
    End Function

    ''' <summary>Lets the window's timers run (the list reloads once after it opens), as the user's pause does.</summary>
    Private Shared Sub Attendi()
        ' Pumps the message loop for about 300 milliseconds, so timer ticks are handled on this
        ' thread.
        Dim Fine = Now.AddMilliseconds(300)
        Do While Now < Fine
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Picks grid row 0 of a Descriptions/Disclaimers window and clicks its select button.</summary>
    Private Shared Sub Scegli(Griglia As DataGridView, Seleziona As Button)
        ' Clicks column 1 of row 0 through the grid's protected handler, then clicks the select
        ' button.
        Chiama(Griglia, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
        Clicca(Seleziona)
    End Sub

    <Fact>
    Public Sub Descriptions_NewModifyDelete_PickIntoRequest()
        Finestra()
        Using D As New DescriptionsForm
            ' An empty list opens the new-row window at once.
            Dialogs.Answering(Sub() D.Show(), DialogResult.OK, Riga("Canone", "EUR", "30"))
            Attendi()
            Dialogs.Answering(Sub() Clicca(D.btnDSNew), DialogResult.OK, Riga("Assistenza", "USD", "5"))
            ' After the row at index 1 is modified and the row at index 0 is deleted, only the
            ' modified row must remain.
            Chiama(D.dgDSDescriptions, "OnCellClick", New DataGridViewCellEventArgs(1, 1))
            Dialogs.Answering(Sub() Clicca(D.btnDSModify), DialogResult.OK, Riga("Canone mensile", "EUR", "35,5"))
            Chiama(D.dgDSDescriptions, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
            Dialogs.Answering(Sub() Clicca(D.btnDSDelete), DialogResult.Yes)
        End Using
        ' The amount typed as 35,5 reads back as 35.5, so it is stored as a number rather than as
        ' the typed text.
        Assert.Equal("Canone mensile|EUR|35.5", CStr(Campo("SELECT Description_ || '|' || Currency_ || '|' || Amount FROM DESCRIPTIONS")))

        F.CustomerTextBox.Text = "Mario Rossi"
        Dialogs.Answering(Sub() Clicca(F.DescriptionsButton), DialogResult.OK, Sub(Frm) Scegli(DirectCast(Frm, DescriptionsForm).dgDSDescriptions, DirectCast(Frm, DescriptionsForm).btnDSSelect))
        ' Picking the description puts the customer's name in front of it and copies its amount in
        ' the window's amount format.
        Assert.Equal("Mario Rossi : Canone mensile", F.DescriptionTextBox.Text)
        Assert.Equal(eStr2Amount("35,5"), F.AmountTextBox.Text)
    End Sub

    <Fact>
    Public Sub Disclaimers_NewModifyDelete_FollowsLanguage()
        Finestra()
        Dim Righe, Testo As Integer
        Using D As New DisclaimersForm
            Dialogs.Answering(Sub() D.Show(), DialogResult.OK, Sub(Frm)
                                                                   With DirectCast(Frm, NewRowForm).cbGRCombo2
                                                                       ' The second combo's item height and the height of
                                                                       ' one language name in its font are read while the
                                                                       ' new-row window is open.
                                                                       Righe = .ItemHeight
                                                                       Testo = TextRenderer.MeasureText("Italiano", .Font).Height
                                                                   End With
                                                                   Riga("Pagamento a 30 giorni", "Italiano")(Frm)
                                                               End Sub)
            Attendi()
            Dialogs.Answering(Sub() Clicca(D.btnDCNew), DialogResult.OK, Riga("Due in 30 days", "English"))
            Chiama(D.dgDCDisclaimer, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
            Dialogs.Answering(Sub() Clicca(D.btnDCModify), DialogResult.OK, Riga("Payment due in 30 days", "English"))
            Chiama(D.dgDCDisclaimer, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
            Dialogs.Answering(Sub() Clicca(D.btnDCDelete), DialogResult.Yes)
        End Using
        Assert.Equal("Payment due in 30 days|English", CStr(Campo("SELECT Disclaimer || '|' || Language_ FROM Disclaimers")))
        ' The language list's rows are as high as their text (a fixed 13 cut it under Mono).
        Assert.True(Righe >= Testo, Righe & " < " & Testo)

        ' The disclaimer box follows the language. English shows the remaining disclaimer, while
        ' Italian, which has no row left, clears the box.
        F.LanguageComboBox.Text = "English"
        Assert.Equal("Payment due in 30 days", F.DisclaimerTextBox.Text)
        F.LanguageComboBox.Text = "Italiano"
        Assert.Equal("", F.DisclaimerTextBox.Text)
        Dialogs.Answering(Sub() Clicca(F.DisclaimerButton), DialogResult.OK, Sub(Frm) Scegli(DirectCast(Frm, DisclaimersForm).dgDCDisclaimer, DirectCast(Frm, DisclaimersForm).btnDCSelect))
        Assert.Equal("Payment due in 30 days", F.DisclaimerTextBox.Text)
    End Sub

    <Fact>
    Public Sub DescriptionsAndDisclaimers_LastRowDeleted_NoneChosen_NothingHappens()
        Finestra()
        Using D As New DescriptionsForm
            Dialogs.Answering(Sub() D.Show(), DialogResult.OK, Riga("Canone", "EUR", "30"))
            Attendi()
            ' Two deletes on a one-row list: the second finds nothing chosen and must neither fail
            ' nor remove anything.
            Dialogs.Answering(Sub() Clicca(D.btnDSDelete), DialogResult.Yes)
            Dialogs.Answering(Sub() Clicca(D.btnDSDelete), DialogResult.Yes)
        End Using
        Using D As New DisclaimersForm
            Dialogs.Answering(Sub() D.Show(), DialogResult.OK, Riga("Pagamento a 30 giorni", "Italiano"))
            Attendi()
            ' A cancelled new row leaves none chosen: Modify opens nothing.
            Dialogs.Answering(Sub() Clicca(D.btnDCNew), DialogResult.Cancel)
            Assert.Empty(Dialogs.Answering(Sub() Clicca(D.btnDCModify)))
            Chiama(D.dgDCDisclaimer, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
            Dialogs.Answering(Sub() Clicca(D.btnDCDelete), DialogResult.Yes)
            Dialogs.Answering(Sub() Clicca(D.btnDCDelete), DialogResult.Yes)
        End Using
        ' Both tables must be empty. The two counts are added in one query, and the sum must be 0.
        Assert.Equal(0L, Campo("SELECT (SELECT COUNT(*) FROM DESCRIPTIONS) + (SELECT COUNT(*) FROM Disclaimers)"))
    End Sub

    ''' <summary>Types in the rapid-input grid and leaves it, as the user does.</summary>
    Private Sub Digita(Testo As String)
        ' Sets the text and raises LostFocus on the grid's only text box, which is how the typed
        ' description reaches the window.
        F.RapidInput.SIE_InsertedText = Testo
        Chiama(F.RapidInput.Controls.OfType(Of TextBox).Single(), "OnLostFocus", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub StoreDescription_SimilarOneAsks_RapidInputFindsByTwoWords()
        Finestra()
        F.CurrencyComboBox.Text = "EUR"
        F.AmountTextBox.Text = "100"
        ' Rapid input off, as configured: the text box's description is stored.
        F.DescriptionTextBox.Text = "Manutenzione impianto elettrico"
        ' Storing a new description shows one message, entry M_000068.
        Assert.Equal({Translation.SIE_Lettura("M_000068")}, Dialogs.Answering(Sub() Clicca(F.btnMNDescriptionMemo)))
        ' Two of its three words are stored already: the similar descriptions are shown before storing.
        F.chkMNDescriptionRapidIn.Checked = True
        ' The new text shares two of its three words with the stored one, so the
        ' similar-descriptions window lists that one row before storing. Both descriptions are
        ' then on file.
        Digita("Manutenzione impianto idraulico")
        Dim Simili As Integer
        Dialogs.Answering(Sub() Clicca(F.btnMNDescriptionMemo), DialogResult.OK, Sub(Frm) Simili = DirectCast(Frm, frmMemoDescription).dgMemoDescriptions.Rows.Count)
        Assert.Equal(1, Simili)
        Assert.Equal(2, CInt(Campo("SELECT COUNT(*) FROM DESCRIPTIONS")))
        Digita("Manutenzione impianto elettrico")
        ' Storing a text identical to a stored one shows a different single message, entry
        ' M_000064.
        Assert.Equal({Translation.SIE_Lettura("M_000064")}, Dialogs.Answering(Sub() Clicca(F.btnMNDescriptionMemo)))

        ' Fragments of two words, given in reverse order, find only the description that holds
        ' both, not the one that has only the first word.
        F.RapidInput.SIE_InsertedText = "elettr manut"
        Dim Lista As ListBox = F.RapidInput.Controls.OfType(Of ListBox).Single()
        Assert.Equal({"Manutenzione impianto elettrico"}, Lista.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub DescriptionPrefix_FollowsCustomerAndEmail()
        Finestra()
        F.CustomerTextBox.Text = "Acme"
        F.EmailTextBox.Text = "info@acme.it"
        F.DescriptionTextBox.Text = "Canone"
        ' Leaving the customer box puts a prefix in front of the description. It is the name and a
        ' colon, then the name with the e-mail in brackets, then only the e-mail, as the check
        ' boxes change.
        Chiama(F.CustomerTextBox, "OnLeave", EventArgs.Empty)
        Assert.Equal("Acme : Canone", F.DescriptionTextBox.Text)
        F.EmailDescriptionCheckBox.Checked = True
        Assert.Equal("Acme (info@acme.it): Canone", F.DescriptionTextBox.Text)
        F.CustomerDescriptionCheckBox.Checked = False
        Assert.Equal("(info@acme.it): Canone", F.DescriptionTextBox.Text)
    End Sub

End Class
