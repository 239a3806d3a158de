' Loads one configuration row and a table of company keys from the database, lets the user edit
' settings and company entries, and writes both tables back. Read fills Configuration and
' Companies, decrypts each stored STRIPECODE into the skKey1 column, sets the checkboxes and
' combos, and then DefGrid binds Companies to the grid. Save checks every changed key online
' through chkKey and chkKeyStripe before it writes anything, then writes the configuration with
' Pwd encrypted and re-encrypts skKey1 into STRIPECODE. Pwd is shared state: DefGrid and
' EnableButtons compare it with txCFPassw.Text to decide whether keys are shown and company
' buttons work. InitialCharge keeps the CheckedChanged prompts quiet while Load sets up the
' controls.
Imports System.ComponentModel
Imports StripePay
Imports System.IO

Public Class ConfiguratorForm
    ''' <summary>
    ''' Holds the decrypted stored password after Read, or "12345678" when Read finds no single
    ''' configuration row. Save encrypts it back, and the form unlocks its company controls when the
    ''' typed password matches it.
    ''' </summary>
    Private Pwd As String = ""
    ''' <summary>
    ''' Rows returned by QuerySelezione. Read loads settings only when it holds exactly one row;
    ''' Save adds a row when the table is empty.
    ''' </summary>
    Private Configuration As New DataTable
    ''' <summary>
    ''' Bound to dgCFCompanies by DefGrid. Read replaces this object, so the grid must be rebound
    ''' after each Read.
    ''' </summary>
    Private Companies As New DataTable
    Private QuerySelezione As String = GotoSwapLoop.ahe
    ''' <summary>
    ''' The two '' columns exist only in the DataTable, so the grid can hold a plain key next to the
    ''' encrypted STRIPECODE. Save writes the whole table back with this same query.
    ''' </summary>
    Private QuerySelezioneAz As String = "Select ID, Description, STRIPECODE, '' as skKey1, '' as skKey2  From SKEYS"
    ''' <summary>
    ''' Stays True until Load has finished changing the checkboxes, so the CheckedChanged handlers
    ''' skip their confirmation prompts during setup.
    ''' </summary>
    Private InitialCharge As Boolean = True
    ''' <summary>
    ''' Index of the last clicked grid row, set by the CellClick handler. It is a grid index, not a
    ''' Companies index, because the grid is sorted.
    ''' </summary>
    Private Rig As Integer
    Private _IDKey As Long
    ''' <summary>
    ''' Closes the form only after Save succeeds (under Mono hiding a modal window leaves the
    ''' windows below disabled); while Pwd equals GotoSwapLoop.alu it shows a message and stays open.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnCFExit.Click
        If Pwd = GotoSwapLoop.alu Then
            MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.alw))
            Exit Sub
        Else
            If Save() Then Me.Close()
        End If
    End Sub

    Private Sub Configurator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The language file name must be set before the translator is built from that resource.
        ' Every later SIE_Lettura call depends on it, including those inside Read.
        SolteVo.SolteVo.SIE_NomeFileLingua = _NomeFileLingua
        Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        Translation.SIE_TraslationForm(Me)
        Me.Text = Translation.SIE_Lettura(GotoSwapLoop.aly)
        Dim xLicenza As New SellaTra.SerialNum()
        If My.Computer.Name = GotoSwapLoop.ama And xLicenza.SerialNumber = GotoSwapLoop.amc Then
            Button1.Visible = False
        Else
            Button1.Visible = False
        End If

        ' Item order defines the MemoDescrizioni value Save stores: 0, 1 or 2; added before Read,
        ' so that the text Read sets selects its item.
        cbCFMemoDescrizioni.Items.Add(Translation.SIE_Lettura(GotoSwapLoop.ame))
        cbCFMemoDescrizioni.Items.Add(Translation.SIE_Lettura(GotoSwapLoop.amg))
        cbCFMemoDescrizioni.Items.Add(Translation.SIE_Lettura(GotoSwapLoop.ami))
        ' Read runs after the memo items exist and before the language and currency lists are
        ' filled. It sets the Text of those combos directly.
        Read()
        SIE_DefCbo_Languages(cbCFLanguage)
        Dim Lista As Collection = SIE_Currency()
        ' Each string in the collection becomes one currency item, in the order SIE_Currency
        ' returns them.
        For Each p As String In Lista
            cbCFCurrency_.Items.Add(p)
        Next

        _Common.ZALVIRIO_ColoraForm(Me)
        ' Compares the typed password with the Pwd that Read has just loaded.
        EnableButtons()

        ' Each assignment raises ckCFCompleteCustomerData_CheckedChanged. That handler skips its
        ' prompt because InitialCharge is still True, but it still calls enabledSaveCustomers, so
        ' ckCFCustomersSave follows the state set here.
        If AppGlobals.License.ConnInvoices = 0 Then
            ckCFCompleteCustomerData.Checked = False
            ckCFCompleteCustomerData.Enabled = False
        Else
            ckCFCompleteCustomerData.Checked = True
            ckCFCompleteCustomerData.Enabled = True
        End If
        ' From here on, the checkbox handlers ask for confirmation on user changes.
        InitialCharge = False
        ' Timer1 is one-shot: its Tick stops it and rebuilds the grid once the form is running.
        Timer1.Enabled = True
        Timer1.Start()

        ' Pwd has this value only when Read found no single configuration row, or when the stored
        ' password is this value. The block presets first-run settings and then forces a new
        ' password.
        If Pwd = "12345678" Then
            ckCFCustomer2Description.Checked = True
            ckCFEmail2Description.Checked = True
            ckCFCustomersSave.Checked = True
            cbCFMemoDescrizioni.Text = Translation.SIE_Lettura(GotoSwapLoop.amk)
            ckCFSelezioneRapidaDescrizioni.Checked = True
            If LicenseCode = GotoSwapLoop.amm Then
                cbCFCurrency_.Text = "EUR"
            End If
            MessageBox.Show(Translation.SIE_Lettura("M_000001"))

' Target of the GoTo below. The password dialog reopens until it returns OK, so Load cannot finish
' this block without a new password.
SI:
            Dim xPassword As New PasswordChangeForm
            xPassword.SIE_PasswEl = Pwd
            xPassword.SIE_Access = False
            If xPassword.ShowDialog = DialogResult.OK Then
                txCFNewPassword.Text = xPassword.SIE_NewPassw
                ' txCFPassw changes while Pwd still holds the old value, so its TextChanged
                ' handler compares against the old password and leaves btnCFNew disabled. The
                ' assignment two lines below re-enables it directly.
                txCFPassw.Text = xPassword.SIE_NewPassw
                Pwd = xPassword.SIE_NewPassw
                btnCFNew.Enabled = True
                ' With no companies yet, the new-company dialog is requested right after the
                ' password is set.
                If dgCFCompanies.Rows.Count = 0 Then
                    btnCFNew.PerformClick()
                End If
            Else
                MessageBox.Show(Translation.SIE_Lettura("M_000001"))
                GoTo SI
            End If
        End If

        ' Pwd is tested after the first-run block may have replaced it. This check therefore also
        ' runs on a first run when the grid is still empty at this point.
        If Pwd <> "12345678" And dgCFCompanies.Rows.Count = 0 Then
            MessageBox.Show(Translation.SIE_Lettura("M_000056"))
            btnCFNew.PerformClick()
        End If

    End Sub
    Private Sub btnChangePwd_Click(sender As Object, e As EventArgs) Handles btnChangePwd.Click
        ' The current password must be typed before it can be changed.
        If txCFPassw.Text = Pwd Then
            Dim xPassword As New PasswordChangeForm
            xPassword.SIE_PasswEl = Pwd
            xPassword.SIE_Access = False
            If xPassword.ShowDialog = DialogResult.OK Then
                txCFNewPassword.Text = xPassword.SIE_NewPassw
                ' txCFPassw is set before Pwd, so TextChanged still sees the old value. That is
                ' why DefGrid and EnableButtons run again here, after Pwd is updated, to show the
                ' unlocked layout.
                txCFPassw.Text = xPassword.SIE_NewPassw
                Pwd = xPassword.SIE_NewPassw
                DefGrid()
                EnableButtons()
            End If
        Else
            MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.amo), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first key that fails its online check, before any table is written, and
    ''' the callers then keep the form open. A row whose amq cell is DBNull only shows a message and
    ''' is skipped. After validation, it writes the configuration, then the companies, then
    ''' refreshes the license key collection.
    ''' </summary>
    Private Function Save() As Boolean
        Dim xstMsg As String = ""
        ' Walks the grid rows rather than Companies, so it reads values through the sorted, bound
        ' view by column name.
        For xNumRiga = 0 To dgCFCompanies.Rows.Count - 1
            If dgCFCompanies(GotoSwapLoop.amq, xNumRiga).Value Is DBNull.Value Then
                Translation.SIE_ParametriAdd = CStr(dgCFCompanies("Description", xNumRiga).Value)
                MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.ams), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Continue For
            End If
            ' When this cell is DBNull, the key is checked against an empty old key. chkKey then
            ' runs the online check only when the new key is not empty.
            If dgCFCompanies(GotoSwapLoop.amu, xNumRiga).Value Is DBNull.Value Then
                If Not chkKey(CStr(dgCFCompanies(GotoSwapLoop.amw, xNumRiga).Value), "", CStr(dgCFCompanies(GotoSwapLoop.amy, xNumRiga).Value)) Then
                    ' Clearing the cell before returning makes the next Save see the row as
                    ' unchecked again.
                    dgCFCompanies(GotoSwapLoop.ana, xNumRiga).Value = DBNull.Value
                    Return False
                End If
            Else
                'Se skKey1 e diversa da skKey2 verifica
                If dgCFCompanies("skKey1", xNumRiga).Value <> dgCFCompanies("skKey2", xNumRiga).Value Then
                    If Not chkKey(CStr(dgCFCompanies(GotoSwapLoop.anh, xNumRiga).Value), CStr(dgCFCompanies("skKey2", xNumRiga).Value), CStr(dgCFCompanies(GotoSwapLoop.anl, xNumRiga).Value)) Then
                        dgCFCompanies("skKey1", xNumRiga).Value = DBNull.Value
                        Return False
                    End If
                End If
            End If
        Next
        ' Looks only at grid row 0. With False, every path of canAcceptSkKey returns True. Here
        ' the call only uses up one trial when row 0's key columns differ and trials remain.
        If dgCFCompanies.Rows.Count > 0 Then
            If canAcceptSkKey(False) = False Then Return False
        End If

        ' LicenseCode comes from the language combo text through defValue before it is stored, and
        ' chkKeyStripe later uses it to pick the report language.
        LicenseCode = defValue(cbCFLanguage.Text)
        DisableDisclaimers = ckCFDisableDisclaimer.Checked
        '  Scrittura configurazione
        SIE_OpenConnection(False)
        ' Reads the configuration again inside this connection, so the write updates the current
        ' row rather than the one Read loaded.
        Configuration = Database.SIE_LeggiTab(QuerySelezione, xstMsg)

        If Configuration.Rows.Count = 0 Then
            Dim NewRow As DataRow = Configuration.NewRow()
            NewRow(GotoSwapLoop.ann) = IIf(ckCFCustomer2Description.Checked, 1, 0)
            NewRow(GotoSwapLoop.anp) = IIf(ckCFEmail2Description.Checked, 1, 0)
            NewRow(GotoSwapLoop.anr) = IIf(ckCFCustomersSave.Checked, 1, 0)
            ' Stored encrypted with definizioneCryptazione. Read reverses it with SIE_DeCrypter.
            NewRow(GotoSwapLoop.ant) = definizioneCryptazione(Pwd, "")
            NewRow(GotoSwapLoop.anv) = LicenseCode
            NewRow(GotoSwapLoop.anx) = cbCFCurrency_.Text
            NewRow(GotoSwapLoop.anz) = ckCFDisableDisclaimer.Checked
            NewRow(GotoSwapLoop.aob) = ckCFCompleteCustomerData.Checked
            NewRow("RadarSecurity") = ckRadarSecurity.Checked
            ' No selection is stored as DBNull. Read turns DBNull back into an empty combo text.
            NewRow(GotoSwapLoop.aod) = IIf(cbCFMemoDescrizioni.SelectedIndex = -1, DBNull.Value, cbCFMemoDescrizioni.SelectedIndex)
            NewRow(GotoSwapLoop.aof) = ckCFSelezioneRapidaDescrizioni.Checked
            Configuration.Rows.Add(NewRow)
        Else
            Configuration.Rows(0)(GotoSwapLoop.aoh) = ckCFCustomer2Description.Checked
            Configuration.Rows(0)(GotoSwapLoop.aoj) = ckCFEmail2Description.Checked
            Configuration.Rows(0)(GotoSwapLoop.aol) = ckCFCustomersSave.Checked
            Configuration.Rows(0)(GotoSwapLoop.aon) = definizioneCryptazione(Pwd, "")
            Configuration.Rows(0)("SelectedLanguage") = LicenseCode
            Configuration.Rows(0)("PrevalentCurrency") = cbCFCurrency_.Text
            Configuration.Rows(0)("DisableDisclaimer") = ckCFDisableDisclaimer.Checked
            Configuration.Rows(0)("CompleteCustomerData") = ckCFCompleteCustomerData.Checked
            Configuration.Rows(0)("RadarSecurity") = ckRadarSecurity.Checked
            Configuration.Rows(0)("MemoDescrizioni") = IIf(cbCFMemoDescrizioni.SelectedIndex = -1, DBNull.Value, cbCFMemoDescrizioni.SelectedIndex)
            Configuration.Rows(0)("SelezioneRapidaDescrizioni") = ckCFSelezioneRapidaDescrizioni.Checked
        End If

        Database.SIE_ScriviTab(QuerySelezione, Configuration, xstMsg)

        'Gestione scrittura SkKey1  
        For riga = 0 To Companies.Rows.Count - 1
            ' Rows marked Deleted are skipped because reading a field of a deleted DataRow throws.
            ' Their removal reaches the database through SIE_ScriviTab below.
            If Companies.Rows(riga).RowState <> DataRowState.Deleted Then
                If Companies.Rows(riga)("skKey1") IsNot DBNull.Value Then
                    ' The plain key is encrypted and then double-encrypted. Read undoes this in
                    ' reverse order: definizionedoppiaDescryptazione first, then SIE_DeCrypter.
                    Companies.Rows(riga)("STRIPECODE") = definizionedoppiaCryptazione(definizioneCryptazione(CStr(Companies.Rows(riga)("skKey1")), ""))
                End If
            End If
        Next

        Database.SIE_ScriviTab(QuerySelezioneAz, Companies, xstMsg)

        ' Same pairing as in Read: SIE_OpenConnection(False) before the table access, SIE_CloseConnection()
        ' after it.
        Call SIE_CloseConnection()
        ' Runs only after both tables are written, so the license key collection reflects what was
        ' just stored.
        Call AppGlobals.License.UpdateKeyColl()
        ' The global currency changes only when Save reaches its end.
        PrevalentCurrency = cbCFCurrency_.Text

        Return True
    End Function
    ''' <summary>
    ''' Judges only grid row 0. It returns True when either key cell is DBNull or the two key
    ''' columns are equal. With _BeforeInput True and changed keys, the result depends on
    ''' SIE_SkeyEntryTrials. 4 accepts silently. 3 or above 4 asks with aox, 2 asks with aoz, and 1
    ''' asks with aov; each returns the user's Yes. 0 shows M_000006 and returns False. A negative
    ''' count returns True.
    ''' </summary>
    Private Function canAcceptSkKey(ByVal _BeforeInput As Boolean) As Boolean
        If dgCFCompanies(GotoSwapLoop.aop, 0).Value Is DBNull.Value Or dgCFCompanies(GotoSwapLoop.aor, 0).Value Is DBNull.Value Then Return True
        If dgCFCompanies(GotoSwapLoop.aot, 0).Value <> dgCFCompanies("skKey2", 0).Value Then
            If Not _BeforeInput Then
                ' When no trials remain in this mode, nothing is decremented, and the function
                ' falls through to return True.
                If AppGlobals.License.SIE_SkeyEntryTrials > 0 Then
                    AppGlobals.License.SIE_SkeyEntryTrials = AppGlobals.License.SIE_SkeyEntryTrials - 1
                    ' Persists the decremented trial count.
                    AppGlobals.License.SIE_ModificaSkeyTrials()
                    Return True
                End If

            Else
                If _BeforeInput Then
                    If AppGlobals.License.SIE_SkeyEntryTrials = 1 Then
                        If MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.aov), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Return True
                        Else
                            Return False
                        End If

                    ElseIf AppGlobals.License.SIE_SkeyEntryTrials = 4 Then
                        Return True
                    ElseIf AppGlobals.License.SIE_SkeyEntryTrials > 2 Then
                        If MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.aox), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Return True
                        Else
                            Return False
                        End If
                    ElseIf AppGlobals.License.SIE_SkeyEntryTrials = 2 Then
                        If MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.aoz), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Return True
                        Else
                            Return False
                        End If
                    ElseIf AppGlobals.License.SIE_SkeyEntryTrials = 0 Then
                        MessageBox.Show(Translation.SIE_Lettura("M_000006"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If

                Else
                    Return True
                End If
            End If
            Return True
        End If
        Return True
    End Function

    Private Sub Read()
        'Legge la configurazione
        SIE_OpenConnection(False)
        Configuration = Database.SIE_LeggiTab(QuerySelezione, "")
        Companies = Database.SIE_LeggiTab(QuerySelezioneAz, "")

        Call SIE_CloseConnection()

        ' For each company with a stored code, fills skKey1 with the plain key. Every row also
        ' gets its apf column copied from aph, whether or not a code exists.
        For riga = 0 To Companies.Rows.Count - 1
            If Companies.Rows(riga)(GotoSwapLoop.apb) IsNot DBNull.Value Then Companies.Rows(riga)("skKey1") = SIE_DeCrypter(definizionedoppiaDescryptazione(CStr(Companies.Rows(riga)(GotoSwapLoop.apd))), "")
            Companies.Rows(riga)(GotoSwapLoop.apf) = Companies.Rows(riga)(GotoSwapLoop.aph)
        Next

        ' With zero rows, or more than one, no control is loaded from the table and Pwd falls back
        ' to "12345678".
        If Configuration.Rows.Count = 1 Then
            ckCFCustomer2Description.Checked = CBool(Configuration.Rows(0)(GotoSwapLoop.apj))
            ckCFEmail2Description.Checked = CBool(Configuration.Rows(0)(GotoSwapLoop.apl))
            ckCFCustomersSave.Checked = CBool(Configuration.Rows(0)("CustomersSave"))
            Pwd = SIE_DeCrypter(CStr(Configuration.Rows(0)(GotoSwapLoop.apn)), "")
            LicenseCode = CStr(Configuration.Rows(0)(GotoSwapLoop.app))
            ' The stored language text is shown first. The Select Case below overrides it for "it"
            ' and "en".
            cbCFLanguage.Text = CStr(Configuration.Rows(0)(GotoSwapLoop.apr))
            cbCFCurrency_.Text = CStr(Configuration.Rows(0)(GotoSwapLoop.apt))
            ckCFDisableDisclaimer.Checked = CBool(Configuration.Rows(0)(GotoSwapLoop.apv))
            ckCFCompleteCustomerData.Checked = CBool(Configuration.Rows(0)(GotoSwapLoop.apx))
            ckRadarSecurity.Checked = CBool(Configuration.Rows(0)(GotoSwapLoop.apz))
            If Configuration.Rows(0)(GotoSwapLoop.aqb) IsNot DBNull.Value Then
                ' Stored values 0, 1 and 2 map to the three translated item texts. Any other value
                ' leaves the combo text unchanged.
                If Configuration.Rows(0)(GotoSwapLoop.aqd) = 0 Then
                    cbCFMemoDescrizioni.Text = Translation.SIE_Lettura("D_000085")
                ElseIf Configuration.Rows(0)("MemoDescrizioni") = 1 Then
                    cbCFMemoDescrizioni.Text = Translation.SIE_Lettura("D_000086")
                ElseIf Configuration.Rows(0)("MemoDescrizioni") = 2 Then
                    cbCFMemoDescrizioni.Text = Translation.SIE_Lettura("D_000087")
                End If
            Else
                cbCFMemoDescrizioni.Text = ""
            End If
            ' A missing value counts as True, so quick description selection is on unless it was
            ' stored as False.
            ckCFSelezioneRapidaDescrizioni.Checked = CBool(IIf(Configuration.Rows(0)("SelezioneRapidaDescrizioni") Is DBNull.Value, True, Configuration.Rows(0)("SelezioneRapidaDescrizioni")))
        Else
            Pwd = "12345678"
        End If

        ' Runs even when no configuration row was loaded. LicenseCode then keeps whatever value it
        ' already had.
        Select Case LicenseCode
            Case "it"
                cbCFLanguage.Text = "Italiano"
            Case "en"
                cbCFLanguage.Text = "English"
        End Select

        ' Read replaced the Companies object, so the grid must be rebound to the new table.
        DefGrid()

        ' Applied after the checkboxes are loaded, so a stored complete-data setting locks
        ' ckCFCustomersSave.
        enabledSaveCustomers()
    End Sub
    ''' <summary>
    ''' Rebuilds every column on each call, because the layout depends on whether txCFPassw.Text
    ''' equals Pwd at that moment. It is called from Read, from the timer, after a password change
    ''' and when the typed password matches.
    ''' </summary>
    Private Sub DefGrid()
        dgCFCompanies.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgCFCompanies.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        dgCFCompanies.Columns.Clear()

        Dim IDRC As New DataGridViewTextBoxColumn
        Dim DescrizioneC As New DataGridViewTextBoxColumn
        Dim StripecodeC As New DataGridViewTextBoxColumn
        Dim SkKey1C As New DataGridViewTextBoxColumn
        Dim skKey2 As New DataGridViewTextBoxColumn

        IDRC.DataPropertyName = GotoSwapLoop.aqf
        IDRC.HeaderText = GotoSwapLoop.aqh
        IDRC.Name = GotoSwapLoop.aqj
        IDRC.Visible = False
        dgCFCompanies.Columns.Add(IDRC)

        DescrizioneC.DataPropertyName = GotoSwapLoop.aql
        DescrizioneC.HeaderText = Translation.SIE_Lettura(GotoSwapLoop.aqn)
        DescrizioneC.Name = GotoSwapLoop.aqp
        ' Unlocked, the description column gets a fixed 150 width and the plain key column fills
        ' the rest. Locked, the key column is hidden and the description fills the grid.
        If Pwd = txCFPassw.Text Then
            DescrizioneC.Width = 150
        Else
            DescrizioneC.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End If

        dgCFCompanies.Columns.Add(DescrizioneC)

        StripecodeC.DataPropertyName = GotoSwapLoop.aqr
        StripecodeC.HeaderText = lCFStripeKey.Text
        StripecodeC.Name = GotoSwapLoop.aqt
        StripecodeC.Visible = False
        dgCFCompanies.Columns.Add(StripecodeC)

        SkKey1C.DataPropertyName = GotoSwapLoop.aqv
        SkKey1C.HeaderText = lCFStripeKey.Text
        SkKey1C.Name = GotoSwapLoop.aqx
        If Pwd = txCFPassw.Text Then
            SkKey1C.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            SkKey1C.Visible = True
        Else
            SkKey1C.Visible = False
        End If

        dgCFCompanies.Columns.Add(SkKey1C)

        skKey2.DataPropertyName = GotoSwapLoop.aqz
        skKey2.HeaderText = GotoSwapLoop.arb
        skKey2.Name = GotoSwapLoop.ard
        skKey2.Visible = False
        dgCFCompanies.Columns.Add(skKey2)
        Companies.DefaultView.Sort = GotoSwapLoop.arf
        ' Turned off before DataSource is set, so only the five columns built above appear.
        dgCFCompanies.AutoGenerateColumns = False ' Mono would add a second column for each bound one
        dgCFCompanies.DataSource = Companies
        If Companies.Rows.Count > 0 Then
            ' Sorts by column 1, the description. Grid row indices then differ from Companies row
            ' indices, which is why deletion maps Rig through SIE_GetRowFromRowIndex.
            dgCFCompanies.Sort(dgCFCompanies.Columns(1), ListSortDirection.Ascending)
        End If
        dgCFCompanies.ClearSelection()
        If dgCFCompanies.Rows.Count > 0 Then
            dgCFCompanies.Rows(0).Selected = True
        End If

        With dgCFCompanies.Columns(0)
            .Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Opens NewRowForm on the grid for a new row or for row Rig. On OK it saves, and after an add
    ''' it reloads so the row carries its database ID. Afterwards it reselects the row by its
    ''' description.
    ''' </summary>
    Private Sub RowGestion(ByVal _New As Boolean)

        Dim _Description As String = ""
        If Not _New Then
            ' For an edit, the current description is kept so the same row can be found again
            ' after Save re-sorts the grid.
            If Not dgCFCompanies.Rows(Rig).Cells(1).Value Is DBNull.Value Then
                _Description = CStr(dgCFCompanies.Rows(Rig).Cells(1).Value)
            End If
        End If


        Dim frmCompany As New NewRowForm
        With frmCompany
            .Newitem = _New
            .modality = NewRowForm.RowKind.Configuration
            .DtGrid = dgCFCompanies
            .rowid = Rig
            .FormLoad()
            If .ShowDialog = DialogResult.OK Then
                ' The dialog edits the grid's data source, so Companies is taken back from it to
                ' pick up the added or changed row.
                Companies = .DtGrid.DataSource
                Dim FlagNewRow As Integer = -1
                If _New Then
                    ' A new row is expected as the last row, in Added state. Its index is
                    ' remembered because Read replaces the table.
                    If Companies.Rows(Companies.Rows.Count - 1).RowState = DataRowState.Added Then
                        FlagNewRow = Companies.Rows.Count - 1
                    End If
                End If

                ' On a failed key check, it leaves without reloading or reselecting. The edit
                ' stays in Companies until the next Save or Read.
                If Not Save() Then Exit Sub

                If _New Then
                    Read() ' the new row's ID is the one the database gave it, so it can be modified or deleted
                    ' Reads the description at the remembered index in the reloaded table.
                    If FlagNewRow > -1 Then _Description = CStr(Companies.Rows(FlagNewRow).Item(1))
                End If
            End If
        End With

        dgCFCompanies.ClearSelection()
        Try
            ' Finds the grid row whose column 1 equals the description. Any exception, such as an
            ' index of -1 or a missing description, is caught, and no row is selected.
            Dim newRow As Integer = SIE_GetRowFromID(dgCFCompanies, 1, _Description)
            dgCFCompanies.Rows(newRow).Selected = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DGDescriptions_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCFCompanies.CellClick
        ' Clicking a column header gives -1 here. btnCFDelete_Click then relies on
        ' SIE_GetRowFromRowIndex and the single-key fallback.
        Rig = e.RowIndex
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Computer.Clipboard.SetText(GotoSwapLoop.arh)
    End Sub

    Private Sub cbCurrency__SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCFCurrency_.SelectedIndexChanged
    End Sub

    Private Sub cbCurrency__Validating(sender As Object, e As CancelEventArgs) Handles cbCFCurrency_.Validating
        ' Runs when focus leaves the box, so "eur" is stored as "EUR".
        cbCFCurrency_.Text = cbCFCurrency_.Text.ToUpper()
    End Sub

    ''' <summary>
    ''' Asks only when the box is turned on after load. Answering No sets it back to False, which
    ''' re-enters this handler with Checked False and asks nothing more.
    ''' </summary>
    Private Sub DisableDisclaimer_CheckedChanged(sender As Object, e As EventArgs) Handles ckCFDisableDisclaimer.CheckedChanged
        If InitialCharge Then Exit Sub
        If ckCFDisableDisclaimer.Checked Then
            If MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.arj), "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                ckCFDisableDisclaimer.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The online check runs only when the key changed. For example, NewKey "sk" with OldKey "sk"
    ''' returns True without a call. On failure, Description is passed to the translated message as
    ''' its parameter.
    ''' </summary>
    Private Function chkKey(NewKey As String, OldKey As String, Description As String) As Boolean
        If NewKey <> OldKey Then
            If Not chkKeyStripe(NewKey) Then
                Translation.SIE_ParametriAdd = Description
                MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.arl), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Sends a report request for today with the given key, in Italian when LicenseCode is "it" and
    ''' in English otherwise. It returns True only if SIE_GetReport succeeds and a file then exists
    ''' in the temp folder.
    ''' </summary>
    Private Function chkKeyStripe(_Key As String) As Boolean
        Dim Payment As New StripeReport
        Payment.SIE_PaymentParameters.SIE_sk_live_Key = _Key
        Payment.SIE_ReportParameters.SIE_Today = True
        With Payment.SIE_PaymentParameters
            If LicenseCode = "it" Then
                .SIE_Language = PaymentParameters.SIE_Languages.Italiano
            Else
                .SIE_Language = PaymentParameters.SIE_Languages.English
            End If
        End With

        ' Removes a file from the temp folder before the request, so an earlier run cannot decide
        ' the existence check below.
        If File.Exists(Path.GetTempPath() & GotoSwapLoop.arp) Then Kill(Path.GetTempPath() & GotoSwapLoop.arr)
        If Not Payment.SIE_GetReport Then
            ' One specific generic error returns False with no message of its own, leaving the
            ' caller's message as the only one shown. Any other failure shows the payment error
            ' text first.
            If Payment.SIE_Errors.SIE_GenericError = GotoSwapLoop.art Then
                Return False
            Else
                MessageBox.Show(Payment.SIE_Errors.SIE_Error)
                Return False
            End If
        End If
        If File.Exists(Path.GetTempPath() & GotoSwapLoop.arv) Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnCFNew.Click
        RowGestion(True)
        EnableButtons()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping on the first tick makes this a single delayed DefGrid after Load.
        Timer1.Stop()
        Timer1.Enabled = False
        DefGrid()
    End Sub

    Private Sub btnCFDelete_Click(sender As Object, e As EventArgs) Handles btnCFDelete.Click
        ' Button2 makes No the default answer.
        Dim ris As DialogResult = MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.arx), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If ris = DialogResult.Yes Then
            ' Maps the clicked grid row to a Companies index through the description column,
            ' because the grid is sorted.
            Dim riga As Integer = SIE_GetRowFromRowIndex(dgCFCompanies, Rig, 1)
            If riga = -1 Then
                ' When mapping fails and the license has exactly one key, the only row, index 0,
                ' is used. Otherwise the user is told to pick a row.
                If AppGlobals.License.NumeroChiavi = 1 Then
                    riga = 0
                Else
                    MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.arz), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' Delete only marks the row. The Save call writes the removal, and its encryption loop
            ' skips the row.
            Companies.Rows(riga).Delete()

            Save()

        End If
        EnableButtons()

    End Sub

    Private Sub btnCFModify_Click(sender As Object, e As EventArgs) Handles btnCFModify.Click
        RowGestion(False)
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Company buttons are enabled only while the typed password is non-empty and equals Pwd.
    ''' Adding is allowed when MultiAzienda is 1, otherwise only while the grid has no rows.
    ''' </summary>
    Private Sub EnableButtons()
        If txCFPassw.Text <> "" Then
            If Pwd = txCFPassw.Text Then
                ' Delete and Modify need at least one company row to act on.
                If dgCFCompanies.Rows.Count = 0 Then
                    btnCFDelete.Enabled = False
                    btnCFModify.Enabled = False
                Else
                    btnCFDelete.Enabled = True
                    btnCFModify.Enabled = True
                End If
                ' When MultiAzienda is not 1, a second company cannot be added once one exists.
                If AppGlobals.License.MultiAzienda = 1 Then
                    btnCFNew.Enabled = True
                Else
                    If dgCFCompanies.Rows.Count = 0 Then
                        btnCFNew.Enabled = True
                    Else
                        btnCFNew.Enabled = False
                    End If
                End If
            Else
                btnCFDelete.Enabled = False
                btnCFModify.Enabled = False
                btnCFNew.Enabled = False
            End If
        Else
            btnCFDelete.Enabled = False
            btnCFModify.Enabled = False
            btnCFNew.Enabled = False
        End If
    End Sub

    Private Sub ckCFCompleteCustomerData_CheckedChanged(sender As Object, e As EventArgs) Handles ckCFCompleteCustomerData.CheckedChanged
        If Not InitialCharge Then
            ' Asks only when the box is cleared after load. Answering No checks it again, and the
            ' re-entered handler asks nothing more.
            If Not ckCFCompleteCustomerData.Checked Then
                If MessageBox.Show(Translation.SIE_Lettura(GotoSwapLoop.asb), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    ckCFCompleteCustomerData.Checked = True
                End If
            End If
        End If
        ' Runs on every change, including the ones made during Load while InitialCharge suppresses
        ' the prompt.
        enabledSaveCustomers()
    End Sub
    Private Sub enabledSaveCustomers()
        ' Complete customer data forces customer saving on and locks it. Clearing complete data
        ' unlocks ckCFCustomersSave but keeps its current value.
        If ckCFCompleteCustomerData.Checked Then
            ckCFCustomersSave.Enabled = False
            ckCFCustomersSave.Checked = True
        Else
            ckCFCustomersSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving; the stored settings are those of the last successful Save.
    ''' </summary>
    Private Sub btnDSAbort_Click(sender As Object, e As EventArgs) Handles btnDSAbort.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each help label below is shown only while the pointer is over its control.
    ''' </summary>
    Private Sub cbCFLanguage_MouseEnter(sender As Object, e As EventArgs) Handles cbCFLanguage.MouseEnter
        lCFDocLingua.Visible = True
    End Sub

    Private Sub cbCFLanguage_MouseLeave(sender As Object, e As EventArgs) Handles cbCFLanguage.MouseLeave
        lCFDocLingua.Visible = False
    End Sub

    Private Sub cbCFCurrency__MouseLeave(sender As Object, e As EventArgs) Handles cbCFCurrency_.MouseLeave
        lCFDocDivisa.Visible = False
    End Sub

    Private Sub cbCFCurrency__MouseEnter(sender As Object, e As EventArgs) Handles cbCFCurrency_.MouseEnter
        lCFDocDivisa.Visible = True
    End Sub

    Private Sub lCFDocDivisa_Click(sender As Object, e As EventArgs) Handles lCFDocDivisa.Click

    End Sub

    Private Sub ckCFCustomer2Description_CheckedChanged(sender As Object, e As EventArgs) Handles ckCFCustomer2Description.CheckedChanged

    End Sub

    Private Sub ckCFCustomer2Description_MouseEnter(sender As Object, e As EventArgs) Handles ckCFCustomer2Description.MouseEnter
        lCFDocClienteDescrizione.Visible = True
    End Sub

    Private Sub ckCFCustomer2Description_MouseLeave(sender As Object, e As EventArgs) Handles ckCFCustomer2Description.MouseLeave
        lCFDocClienteDescrizione.Visible = False
    End Sub

    Private Sub ckCFEmail2Description_CheckedChanged(sender As Object, e As EventArgs) Handles ckCFEmail2Description.CheckedChanged

    End Sub

    Private Sub ckCFEmail2Description_MouseEnter(sender As Object, e As EventArgs) Handles ckCFEmail2Description.MouseEnter
        lCFDocClienteEmail.Visible = True
    End Sub

    Private Sub ckCFEmail2Description_MouseLeave(sender As Object, e As EventArgs) Handles ckCFEmail2Description.MouseLeave
        lCFDocClienteEmail.Visible = False
    End Sub

    Private Sub ckCFCustomersSave_CheckedChanged(sender As Object, e As EventArgs) Handles ckCFCustomersSave.CheckedChanged

    End Sub

    Private Sub ckCFCustomersSave_MouseEnter(sender As Object, e As EventArgs) Handles ckCFCustomersSave.MouseEnter
        lCFDocMemoClienti.Visible = True
    End Sub

    Private Sub ckCFCustomersSave_MouseLeave(sender As Object, e As EventArgs) Handles ckCFCustomersSave.MouseLeave
        lCFDocMemoClienti.Visible = False
    End Sub

    Private Sub ckCFCompleteCustomerData_MouseEnter(sender As Object, e As EventArgs) Handles ckCFCompleteCustomerData.MouseEnter
        lCFDocDatiCompleti.Visible = True
    End Sub

    Private Sub ckCFCompleteCustomerData_MouseLeave(sender As Object, e As EventArgs) Handles ckCFCompleteCustomerData.MouseLeave
        lCFDocDatiCompleti.Visible = False
    End Sub

    Private Sub ckCFDisableDisclaimer_MouseEnter(sender As Object, e As EventArgs) Handles ckCFDisableDisclaimer.MouseEnter
        lCFDocInibDisclaimer.Visible = True
    End Sub

    Private Sub ckCFDisableDisclaimer_MouseLeave(sender As Object, e As EventArgs) Handles ckCFDisableDisclaimer.MouseLeave
        lCFDocInibDisclaimer.Visible = False
    End Sub

    Private Sub ckRadarSecurity_CheckedChanged(sender As Object, e As EventArgs) Handles ckRadarSecurity.CheckedChanged

    End Sub

    Private Sub ckRadarSecurity_MouseEnter(sender As Object, e As EventArgs) Handles ckRadarSecurity.MouseEnter
        lCFDocRadar.Visible = True
    End Sub

    Private Sub ckRadarSecurity_MouseLeave(sender As Object, e As EventArgs) Handles ckRadarSecurity.MouseLeave
        lCFDocRadar.Visible = False
    End Sub

    Private Sub btnCFRadar_Click(sender As Object, e As EventArgs) Handles btnCFRadar.Click
        ' Opens the translated text of resource D_000081 with the system's default handler.
        SIE_OpenWithSystem(Translation.SIE_Lettura("D_000081"))
    End Sub

    Private Sub txCFPassw_TextChanged(sender As Object, e As EventArgs) Handles txCFPassw.TextChanged
        ' A matching password rebuilds the grid in its unlocked layout. The buttons are recomputed
        ' on every keystroke, match or not.
        If txCFPassw.Text = Pwd Then
            DefGrid()
        End If
        EnableButtons()
    End Sub

    Private Sub LCFCompleteCustomerData_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this handler and the other unbound ones here run only if attached
    ''' with AddHandler.
    ''' </summary>
    Private Sub LCFCompleteCustomerData_MouseEnter(sender As Object, e As EventArgs)
        lCFDocDatiCompleti.Visible = True
    End Sub

    Private Sub LCFCompleteCustomerData_MouseLeave(sender As Object, e As EventArgs)
        lCFDocDatiCompleti.Visible = False
    End Sub

    Private Sub lCFDisableDisclaimer_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lCFDisableDisclaimer_MouseEnter(sender As Object, e As EventArgs)
        lCFDocInibDisclaimer.Visible = True
    End Sub

    Private Sub lCFDisableDisclaimer_MouseLeave(sender As Object, e As EventArgs)
        lCFDocInibDisclaimer.Visible = False
    End Sub

    Private Sub ckCFMemoDescrizioni_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ckCFMemoDescrizioni_MouseEnter(sender As Object, e As EventArgs)
        lCFDocMemoDescrizioni.Visible = True
    End Sub

    Private Sub ckCFMemoDescrizioni_MouseLeave(sender As Object, e As EventArgs)
        lCFDocMemoDescrizioni.Visible = False
    End Sub

    Private Sub ckCFSelezioneRapidaDescrizioni_MouseEnter(sender As Object, e As EventArgs) Handles ckCFSelezioneRapidaDescrizioni.MouseEnter
        lckCFDOCSelezioneRapidaDescrizioni.Visible = True
    End Sub

    Private Sub ckCFSelezioneRapidaDescrizioni_MouseLeave(sender As Object, e As EventArgs) Handles ckCFSelezioneRapidaDescrizioni.MouseLeave
        lckCFDOCSelezioneRapidaDescrizioni.Visible = False
    End Sub

    Private Sub cbCFMemoDescrizioni_MouseEnter(sender As Object, e As EventArgs) Handles cbCFMemoDescrizioni.MouseEnter
        lCFDocMemoDescrizioni.Visible = True
    End Sub

    Private Sub cbCFMemoDescrizioni_MouseLeave(sender As Object, e As EventArgs) Handles cbCFMemoDescrizioni.MouseLeave
        lCFDocMemoDescrizioni.Visible = False
    End Sub

    Private Sub cbCFMemoDescrizioni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCFMemoDescrizioni.SelectedIndexChanged

    End Sub

    Private Sub ckCFSelezioneRapidaDescrizioni_CheckedChanged(sender As Object, e As EventArgs) Handles ckCFSelezioneRapidaDescrizioni.CheckedChanged

    End Sub
End Class
