' Shows the disclaimers for the current stripe key in a grid, lets the user add, edit and delete
' them through NewRowForm, and exposes the chosen text through SIE_Disclaimer. DefGrid reads the
' rows with QuerySelezione, fills descriptions from SKEYS and binds the grid; Save writes the same
' table back with that query. The grid row index rig is shared by every handler: CellClick sets
' it, RowGestion and delete move it, and -1 means nothing is chosen. Select and Abort only hide
' the form, so the instance and rig stay readable afterwards.
Option Explicit On
Imports System.Windows.Forms.DataGridView
Imports SolteVo.SolteVo

Public Class DisclaimersForm
    ''' <summary>
    ''' Replaced by a fresh table on every DefGrid call and by the grid's data source after an edit,
    ''' so it always backs the grid.
    ''' </summary>
    Dim Disclaimers As New DataTable(GotoSwapLoop.bdh)
    ''' <summary>
    ''' Built once when the form is created, using the stripe key current at that moment; the same
    ''' string is used both to read and to write the table.
    ''' </summary>
    Dim QuerySelezione As String = GotoSwapLoop.bdj & AppGlobals.CurrentStripeKeyID & ")"

    ''' <summary>
    ''' Index of the chosen row in the grid's display order, not in Disclaimers.
    ''' </summary>
    Dim rig As Integer = 0

    ''' <summary>
    ''' Text of the chosen disclaimer (grid row rig); empty when none is chosen.
    ''' </summary>
    Public ReadOnly Property SIE_Disclaimer As String
        Get
            ' Guards against -1 and against a stale index after rows were removed.
            If rig < 0 Or rig >= dgDCDisclaimer.Rows.Count Then Return ""
            ' Column 1 is the visible disclaimer text; appending an empty string turns a Nothing
            ' value into an empty string.
            Return dgDCDisclaimer.Rows(rig).Cells(1).Value & ""
        End Get
    End Property

    Private Sub Disclaimers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '
        ' Legge lingua
        '
        SIE_NomeFileLingua = AppGlobals._NomeFileLingua
        AppGlobals.Translation = New SIE_Translator.Traslation(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua))
        '
        ' Traduzione della form
        '
        AppGlobals.Translation.SIE_TraslationForm(Me)
        '
        ' Titolo form
        '
        Me.Text = AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.bez)
        DefGrid()
        btnEnabled()
        '
        If Disclaimers.Rows.Count = 0 Then
            btnDCNew.PerformClick()
        End If

        AppGlobals._Common.ZALVIRIO_ColoraForm(Me)
        ' The first tick calls DefGrid once more, then stops the timer.
        Timer1.Enabled = True
        Timer1.Start()
    End Sub
    Private Sub DefGrid()
        '
        ' Definizione tabella
        '
        dgDCDisclaimer.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgDCDisclaimer.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        '
        ' Leggo codici contabili
        '
        AppGlobals.SIE_OpenConnection(False)
        ' Reading under a single open connection keeps both queries together before it is closed.
        Disclaimers = AppGlobals.Database.SIE_LeggiTab(QuerySelezione)
        Dim Descriptons As DataTable = AppGlobals.Database.SIE_LeggiTab("SELECT ID, Description FROM SKEYS ORDER BY ID")
        AppGlobals.SIE_CloseConnection()

        For i = 0 To Disclaimers.Rows.Count - 1
            ' Rows whose value here is 0 get fixed text instead of a looked-up description.
            If Disclaimers.Rows(i)(GotoSwapLoop.bfb) = 0 Then
                '
                ' Non può essere eliminato
                '
                Disclaimers.Rows(i)(GotoSwapLoop.bfd) = GotoSwapLoop.bff
            Else
                '
                ' Scrive descrizione
                '
                For j = 0 To Descriptons.Rows.Count - 1
                    ' Linear search over SKEYS; the first matching ID wins, and a row with no
                    ' match keeps its description unchanged.
                    If Disclaimers.Rows(i)(GotoSwapLoop.bfh) = Descriptons.Rows(j)(GotoSwapLoop.bfj) Then
                        Disclaimers.Rows(i)(GotoSwapLoop.bfl) = Descriptons.Rows(j)(GotoSwapLoop.bfn)
                        Exit For
                    End If
                Next
            End If
        Next i
        '
        ' Definizione Griglia
        '
        dgDCDisclaimer.Columns.Clear()
        Dim Col0 As New DataGridViewTextBoxColumn
        Dim Col1 As New DataGridViewTextBoxColumn
        Dim Col2 As New DataGridViewTextBoxColumn
        Dim ColNH As New DataGridViewTextBoxColumn
        Dim ColDS As New DataGridViewTextBoxColumn
        '
        Col0.DataPropertyName = GotoSwapLoop.bfp
        Col0.HeaderText = GotoSwapLoop.bfr
        Col0.Name = GotoSwapLoop.bft
        Col0.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Col0.Visible = False
        ' Hidden key column; RowGestion reads Cells(0) as the row's primary key.
        Me.dgDCDisclaimer.Columns.Add(Col0)
        '
        Col1.DataPropertyName = GotoSwapLoop.bfv
        Col1.HeaderText = AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.bfx)
        Col1.Name = GotoSwapLoop.bfz
        Col1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Fills the remaining width and is the column SIE_Disclaimer reads as Cells(1).
        Me.dgDCDisclaimer.Columns.Add(Col1)
        '
        Col2.DataPropertyName = GotoSwapLoop.bgb
        Col2.HeaderText = AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.bgd)
        Col2.Name = GotoSwapLoop.bgf
        Col2.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Me.dgDCDisclaimer.Columns.Add(Col2)
        '
        ColNH.DataPropertyName = GotoSwapLoop.bgh
        ColNH.HeaderText = GotoSwapLoop.bgj
        ColNH.Name = GotoSwapLoop.bgl
        ColNH.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColNH.Visible = False
        Me.dgDCDisclaimer.Columns.Add(ColNH)
        '
        ColDS.DataPropertyName = GotoSwapLoop.bgn
        ColDS.HeaderText = AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.bgp)
        ColDS.Name = GotoSwapLoop.bgr
        ColDS.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Me.dgDCDisclaimer.Columns.Add(ColDS)

        Disclaimers.DefaultView.Sort = "Disclaimer ASC"
        dgDCDisclaimer.DataSource = Disclaimers
        ' Sorting by column 1 means grid positions differ from row positions in Disclaimers.
        dgDCDisclaimer.Sort(dgDCDisclaimer.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    Private Sub DGDisclaimer_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDCDisclaimer.CellClick
        rig = e.RowIndex
    End Sub
    Private Sub Save()
        '
        ' Scrive tabella
        '
        AppGlobals.SIE_OpenConnection(False)
        Dim MSg As String = ""
        ' Writes the whole table back, so additions, edits and deletions made since the last read
        ' are sent together; the returned message is not examined.
        AppGlobals.Database.SIE_ScriviTab(QuerySelezione, Disclaimers, MSg)
        AppGlobals.SIE_CloseConnection()
    End Sub
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnDCNew.Click
        RowGestion(True)
    End Sub
    Private Sub btnMoodifica_Click(sender As Object, e As EventArgs) Handles btnDCModify.Click
        ' -1 means no row is chosen (none reselected after a cancelled new row), so there is nothing to edit.
        If rig > -1 Then RowGestion(False)
    End Sub
    Private Sub RowGestion(_New As Boolean)

        Dim ID As Long = -1
        '
        ' Se modifica passa PK
        '
        If Not _New Then
            ' For an edit, the key is taken before the dialog so the same row can be found again
            ' afterwards.
            ID = dgDCDisclaimer.Rows(rig).Cells(0).Value
        End If
        '
        ' apre maschera permettendo la modifica del record
        '
        Dim frmRow As New NewRowForm
        frmRow.Newitem = _New
        frmRow.modality = NewRowForm.RowKind.Disclaimer
        frmRow.DtGrid = dgDCDisclaimer
        frmRow.rowid = rig
        frmRow.FormLoad()

        If frmRow.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The dialog edits through the grid, so its data source becomes the working table.
            Disclaimers = frmRow.DtGrid.DataSource
            '
            ' Verifica se è una riga nuova
            '
            Dim NewRow = -1
            If _New Then
                ' Only a last row still in Added state counts as the inserted one; if the dialog
                ' added nothing, ID stays -1.
                If Disclaimers.Rows(Disclaimers.Rows.Count - 1).RowState = DataRowState.Added Then
                    NewRow = Disclaimers.Rows.Count - 1
                End If
            End If

            Save()

            If _New Then
                ' Reloading after a new row fetches it with the key the database assigned.
                DefGrid()
                '
                ' Cerco nuova riga
                '
                If NewRow > -1 Then
                    ID = Disclaimers.Rows(NewRow)(0)
                End If
            End If
        End If

        '
        ' Se chiave = 0 cerca la riga nuova
        '
        dgDCDisclaimer.ClearSelection()
        '
        Dim N_Row As Integer = AppGlobals.SIE_GetRowFromID(dgDCDisclaimer, 0, ID)
        If N_Row > -1 Then
            dgDCDisclaimer.Rows(N_Row).Selected = True
        End If
        rig = N_Row
        '
        btnEnabled()

    End Sub
    Private Sub btnEnabled()
        '
        ' Abilitazioni pulsanti
        '
        If Disclaimers.Rows.Count = 0 Then
            ' Edit is possible only when at least one row exists.
            btnDCModify.Enabled = False
        Else
            btnDCModify.Enabled = True
        End If
    End Sub
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnDCDelete.Click
        '
        ' chiede conferma
        '
        If MessageBox.Show(AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.bgt), "", MessageBoxButtons.YesNo,
                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            ' Since the grid is sorted, position rig is handed to the helper, and its result is
            ' used as the index into Disclaimers.
            Dim n_row As Integer = AppGlobals.SIE_GetRowFromRowIndex(dgDCDisclaimer, rig, 0)
            ' With no row in the list or none chosen there is nothing to delete.
            If n_row = -1 Then Exit Sub
            Disclaimers.Rows(n_row).Delete()
            Save()
            ' Keeps the selection within range after a row is removed; with the last row gone none
            ' is selected.
            If rig > Disclaimers.Rows.Count - 1 Then
                rig = Disclaimers.Rows.Count - 1
            End If
            ' Re-selects the row now at the same grid position.
            If rig > -1 Then dgDCDisclaimer.Rows(rig).Selected = True
        End If
    End Sub
    Private Sub DGDescriptions_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgDCDisclaimer.MouseDoubleClick
        ' Double-clicking reuses the Modify button's path.
        If rig > -1 Then btnDCModify.PerformClick()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        ' Stopping first keeps the tick to a single reload.
        Timer1.Enabled = False
        DefGrid()
    End Sub
    Private Sub btnDCSelect_Click(sender As Object, e As EventArgs) Handles btnDCSelect.Click
        ' Hiding rather than closing keeps the form's state for whoever shows it.
        Me.Visible = False
    End Sub
    Private Sub btnDCAbort_Click(sender As Object, e As EventArgs) Handles btnDCAbort.Click
        Me.Visible = False
    End Sub
End Class
