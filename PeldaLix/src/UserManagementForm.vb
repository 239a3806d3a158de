' Lists the application's users in a grid and lets the operator add, edit or delete users and
' reset a password. DefGrid reads the user table into DtUtenti, fills a display column from the
' password bit and binds it to dgUtUtenti sorted by user name. Because that sort makes the grid
' order differ from the table order, each action maps the selected grid row in rig to its DtUtenti
' row through SIE_GetRowFromRowIndex. Every change is written back by Save with the same select
' query. Adding and editing go through RowGestion, which afterwards reselects the affected row by
' its ID.
Imports SieFormLib

Public Class UserManagementForm
    Private QuerySelezione As String = SELECT_UTENTI
    Private DtUtenti As DataTable
    ''' <summary>
    ''' Grid row index of the current user. It starts at 0, is set by CellClick and RowGestion, and
    ''' is clamped after a delete.
    ''' </summary>
    Private rig As Integer = 0

    Private Sub frmUtUtenti_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' TRATTAMENTO DELLA TRADUZIONE
        AppGlobals.Translation.SIE_TraslationForm(Me)

        Me.Text = AppGlobals.Translation.SIE_Lettura(_GestioneUtenti)

        DefGrid()

        ' Runs before the empty check, so Delete is already disabled when there are no users; an
        ' empty table then opens the new-user dialog at once.
        btnEnabled

        If DtUtenti.Rows.Count() = 0 Then

            btnUTNew.PerformClick
        End If

        AppGlobals._Common.ZALVIRIO_ColoraForm(Me)

        Timer1.Enabled = True
        Timer1.Start()
    End Sub

    Private Sub DefGrid()
        dgUtUtenti.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgUtUtenti.SelectionMode = DataGridViewSelectionMode.FullRowSelect


        AppGlobals.SIE_OpenConnection(False)
        DtUtenti = AppGlobals.Database.SIE_LeggiTab(QuerySelezione, "")
        AppGlobals.SIE_CloseConnection()
        ' Each row's display column gets the _withpsw or _nowithpsw text from its _bit_WithPsw
        ' flag. This must happen before the table is bound below.
        For i = 0 To DtUtenti.Rows.Count - 1
            ' ASSOCIO L'ICONA
            DtUtenti.Rows(i).Item(_WithPsw) =
                IIf(DtUtenti.Rows(i).Item(_bit_WithPsw) = True, _
                    _withpsw, _nowithpsw)
        Next


        ' DefGrid runs again after a user is added, so the columns are cleared first to avoid
        ' adding them twice.
        dgUtUtenti.Columns.Clear()

        Dim id As New DataGridViewTextBoxColumn
        Dim u As New DataGridViewTextBoxColumn
        Dim ug As New DataGridViewTextBoxColumn
        Dim bit_ug As New DataGridViewTextBoxColumn
        Dim withPsw As New DataGridViewTextBoxColumn


        ' The hidden ID column is added first. RowGestion reads Cells(0) and looks up IDs in
        ' column 0, so it must stay at index 0.
        id.DataPropertyName = _ID_
        id.HeaderText = _ID_
        id.Name = _IDUT
        id.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        id.Visible = False
        dgUtUtenti.Columns.Add(id)

        u.DataPropertyName = _UserName_
        u.HeaderText = AppGlobals.Translation.SIE_Lettura(Costanti._Utenti)
        u.Name = _LUtUTENTI
        u.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        dgUtUtenti.Columns.Add(u)

        ug.DataPropertyName = _IDUTG
        ug.HeaderText = _IDUTG
        ug.Name = _IDUG
        ug.Visible = False
        dgUtUtenti.Columns.Add(ug)

        bit_ug.DataPropertyName = _bit_WithPsw
        bit_ug.HeaderText = _bit_WithPsw
        bit_ug.Name = _bitUG
        bit_ug.Visible = False
        dgUtUtenti.Columns.Add(bit_ug)

        withPsw.DataPropertyName = _WithPsw
        withPsw.HeaderText = AppGlobals.Translation.SIE_Lettura(_WithPsw)
        withPsw.Name = _WPsw
        withPsw.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        dgUtUtenti.Columns.Add(withPsw)


        ' The view is sorted on user name, and then the grid is sorted on column 1, the user name
        ' column. From here on, grid positions no longer match table positions.
        DtUtenti.DefaultView.Sort = "UserName_ ASC"
        dgUtUtenti.DataSource = DtUtenti

        dgUtUtenti.Sort(dgUtUtenti.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub btnEnabled()

        If DtUtenti.Rows.Count() = 0 Then
            btnUTDelete.Enabled = False
        Else
            btnUTDelete.Enabled = True
        End If

    End Sub

    Private Sub btnUTAbort_Click(sender As Object, e As EventArgs) Handles btnUTAbort.Click
        ' Hides the form rather than closing it, so the instance and its loaded data remain.
        Me.Visible = False
    End Sub

    Private Sub btnUTSelect_Click(sender As Object, e As EventArgs) Handles btnUTSelect.Click
        Me.Visible = False
    End Sub


    Private Sub btnUTDelete_Click(sender As Object, e As EventArgs) Handles btnUTDelete.Click
        Dim iRowRel As Integer
        iRowRel = AppGlobals.SIE_GetRowFromRowIndex(dgUtUtenti, rig, 0) ' indice rel. che indica la riga delle DtUtenti, poiché il grid non è ordinato in modo crescente come la promary key dei DtUtenti

        ' SE SI TENTA DI CANCELLARE UNO PSW SENZA USERNAME
        If DtUtenti.Rows(iRowRel)(_bit_WithPsw) = True Then
            ' Rows with the password bit set cannot be deleted, so the method stops here.
            MessageBox.Show(AppGlobals.Translation.SIE_Lettura(_LoginDefault), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        ' SE SI TENTA DI CANCELLARE L'UTENTE IN LOGIN
        If DtUtenti.Rows(iRowRel)(_ID_) = SolteVo.SolteVo.SIE_UserID Then
            ' The logged-in user cannot delete their own row.
            MessageBox.Show(AppGlobals.Translation.SIE_Lettura(_LoginDeleteDenied), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If


        If MessageBox.Show(AppGlobals.Translation.SIE_Lettura(_DeleteUtente), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            ' Marks the row as deleted, and Save then writes the removal back.
            DtUtenti.Rows(iRowRel).Delete()
            Save()
            ' Keeps rig within the rows left. For example, if rig is 2 and two rows remain, rig
            ' becomes 1.
            If rig > (DtUtenti.Rows.Count - 1) Then
                rig = DtUtenti.Rows.Count - 1
            End If
            dgUtUtenti.Rows(rig).Selected = True

        End If


    End Sub

    Private Sub dgUtUtenti_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgUtUtenti.CellClick
        ' A click on a column header (row -1) keeps the chosen row.
        If e.RowIndex > -1 Then rig = e.RowIndex
    End Sub

    Private Sub Save()

        AppGlobals.SIE_OpenConnection(False)
        ' Writes every pending change in DtUtenti back, opening and closing the connection just
        ' around this call.
        AppGlobals.Database.SIE_ScriviTab(QuerySelezione, DtUtenti, "")
        AppGlobals.SIE_CloseConnection()
    End Sub

    Private Sub btnUTNew_Click(sender As Object, e As EventArgs) Handles btnUTNew.Click

        RowGestion(True)

    End Sub

    Private Sub btnUTModify_Click(sender As Object, e As EventArgs) Handles btnUTModify.Click
        Dim iRowRel As Integer

        iRowRel = AppGlobals.SIE_GetRowFromRowIndex(dgUtUtenti, rig, 0)

        ' SE SI TENTA DI MODIFICARE LA PSW DI DEFAULT
        If DtUtenti.Rows(iRowRel)(_bit_WithPsw) = True Then
            ' Rows with the password bit set cannot be edited either.
            MessageBox.Show(AppGlobals.Translation.SIE_Lettura(_LoginModifyDefault), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        RowGestion(False)
    End Sub

    Private Sub RowGestion(ByVal _New As Boolean)


        ' -1 means no known ID. For a new user it stays -1 unless the dialog added a row.
        Dim nId As Long = -1

        If _New = False Then
            ' When editing, the user's ID is taken from column 0 of the selected grid row.
            nId = dgUtUtenti.Rows(rig).Cells(0).Value
        End If

        With New NewRowForm

            .Newitem = _New

            ' PASSA ALLA FORM IL TIPO DI GESTIONE DA EFFETTUARE
            .modality = NewRowForm.RowKind.User

            .DtGrid = dgUtUtenti
            .rowid = rig
            .FormLoad()

            If .ShowDialog() = DialogResult.OK Then

                ' Takes the table back from the grid, because the dialog edits rows through
                ' dgUtUtenti.
                DtUtenti = .DtGrid.DataSource

                Dim rowCheck As Integer = -1
                ' An added row is expected to be the last one. Its index is kept so that its ID
                ' can be read once the save and reload are done.
                If _New = True AndAlso DtUtenti.Rows(DtUtenti.Rows.Count - 1).RowState = DataRowState.Added Then
                    rowCheck = DtUtenti.Rows.Count - 1
                End If


                ' PER AVERE IL SEMAFORO APERTO IL LOCK DEVE DURARE IL MINOR TEMPO POSSIBILE 


                Save()

                If _New = True Then

                    ' Rebuilds the grid from the stored table so that the new user appears in
                    ' sorted position.
                    DefGrid()

                    If rowCheck > -1 Then
                        nId = DtUtenti.Rows(rowCheck)(0)
                    End If
                End If

            End If

            dgUtUtenti.ClearSelection()
            Dim irow As Integer = AppGlobals.SIE_GetRowFromID(dgUtUtenti, 0, nId)

            ' If the ID is not found, for instance after a cancelled add with nId still -1, the
            ' first row is selected instead.
            If irow = -1 Then
                irow = 0
            End If

            ' The guard prevents selecting a row when the grid is empty.
            If dgUtUtenti.Rows.Count > 0 Then dgUtUtenti.Rows(irow).Selected = True
            rig = irow

            btnEnabled()
            .Dispose()

        End With
    End Sub

    Private Sub btnUTAzzeraPassword_Click(sender As Object, e As EventArgs) Handles btnUTAzzeraPassword.Click

        Dim azzerata As Boolean = False

        If MessageBox.Show(AppGlobals.Translation.SIE_Lettura(_UTAzzeraPassword), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            Dim iRowRel As Integer
            iRowRel = AppGlobals.SIE_GetRowFromRowIndex(dgUtUtenti, rig, 0)

            ' Replaces the stored password with the encrypted form of _Password.
            DtUtenti.Rows(iRowRel)(_PasswordCrittata) = AppGlobals.definizioneCryptazione(_Password, "")
            azzerata = True

        End If

        ' Save runs whether or not the reset was confirmed, but the confirmation message appears
        ' only after an actual reset.
        Save()

        If azzerata Then
            MessageBox.Show(AppGlobals.Translation.SIE_Lettura(_UTPasswordAzzerata), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
