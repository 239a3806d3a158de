''' <summary>
''' Shows the description rows for the current stripe key in a grid and hands the chosen row's
''' description, currency and amount back to the caller through read-only properties. Carica
''' translates and colours the form, then DefGrid reads the rows, fills in each row's key
''' description and rebinds the grid. New and Modify open NewRowForm on the grid, and Delete removes
''' a row; each then writes the whole table back through Save. The row index rig is shared by every
''' handler and property, and -1 means no row is chosen.
''' </summary>
Public Class DescriptionsForm

    Dim Descriptions As New DataTable(c_Common.Descriptions)
    ''' <summary>
    ''' The stripe key ID is read once, when the form is built, so every later load and save of this
    ''' instance uses that key.
    ''' </summary>
    Dim QuerySelezione As String = Q_SELECT_SEL & AppGlobals.CurrentStripeKeyID & ")"

    ''' <summary>
    ''' Holds a grid row index, not a DataTable index. It is set by cell clicks, the
    ''' SIE_SelectedItem setter, RowGestion and delete.
    ''' </summary>
    Dim rig As Integer = -1

    ''' <summary>
    ''' Reads grid column 1, the description column added second in DefGrid. It returns "" when the
    ''' grid is empty, no row is chosen, or the cell is DBNull.
    ''' </summary>
    Public ReadOnly Property SIE_RapidDescription As String
        Get
            If dgDSDescriptions.Rows.Count > 0 Then
                If rig = -1 Then
                    Return ""
                Else
                    If Not dgDSDescriptions.Rows(rig).Cells(1).Value Is DBNull.Value Then
                        Return CStr(dgDSDescriptions.Rows(rig).Cells(1).Value)
                    Else
                        Return ""
                    End If
                End If
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads grid column 2, the currency column, with the same empty-string fallbacks as
    ''' SIE_RapidDescription.
    ''' </summary>
    Public ReadOnly Property SIE_RapidCurrency As String
        Get
            If dgDSDescriptions.Rows.Count > 0 Then
                If rig = -1 Then
                    Return ""
                Else
                    If Not dgDSDescriptions.Rows(rig).Cells(2).Value Is DBNull.Value Then
                        Return CStr(dgDSDescriptions.Rows(rig).Cells(2).Value)
                    Else
                        Return ""
                    End If
                End If
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads grid column 3, the amount column. It returns 0 for an empty grid, no chosen row or a
    ''' DBNull cell.
    ''' </summary>
    Public ReadOnly Property SIE_RapidAmount As Double
        Get
            If dgDSDescriptions.Rows.Count > 0 Then
                If rig = -1 Then
                    Return 0
                Else
                    If Not dgDSDescriptions.Rows(rig).Cells(3).Value Is DBNull.Value Then
                        Return CDbl(dgDSDescriptions.Rows(rig).Cells(3).Value)
                    Else
                        Return 0
                    End If
                End If
            Else
                Return 0
            End If
        End Get
    End Property
    Dim _SelectedItem As String
    ''' <summary>
    ''' Reloads the grid, then picks the first row whose description equals the value and hides the
    ''' form. If no row matches, rig keeps its old value and the form stays visible.
    ''' </summary>
    Public WriteOnly Property SIE_SelectedItem As String
        Set(value As String)
            _SelectedItem = value
            Carica()

            For i As Integer = 0 To dgDSDescriptions.Rows.Count - 1
                If dgDSDescriptions.Rows(i).Cells(1).Value = value Then
                    rig = i
                    Visible = False
                    Exit For
                End If
            Next
        End Set
    End Property

    Private Sub Descriptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Carica()
    End Sub
    Private Sub Carica()

        'riporto il file di configurazione della lingua nel puntatore della funzione Traslate
        ' traducting of Label and so on
        SolteVo.SolteVo.SIE_NomeFileLingua = _NomeFileLingua
        Dim objResourceManager = ImageResources.ResourceManager
        'lingua di default
        Translation = New SIE_Translator.Traslation(CStr(objResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        'metodo per traduzine GUI della Form
        Translation.SIE_TraslationForm(Me)
        Me.Text = Translation.SIE_Lettura("D_000018")

        DefGrid()
        btnEnabled()

        ' maschera acceso da click di addizione automatica descrizione
        If Descriptions.Rows.Count = 0 Then
            btnDSNew.PerformClick()
        End If

        _Common.ZALVIRIO_ColoraForm(Me)
        ' Schedules one deferred rebuild of the grid; Timer1_Tick stops the timer before calling
        ' DefGrid.
        Timer1.Enabled = True
        Timer1.Start()

    End Sub
    'imposta le proprietà e il datasource del databrid
    Private Sub DefGrid()
        ' Column order matters: index 0 is the hidden Id, 1 is the description, 2 the currency and
        ' 3 the amount. The properties and RowGestion read these indexes directly.
        Dim c As DataGridViewTextBoxColumn
        dgDSDescriptions.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgDSDescriptions.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Both reads run between SIE_OpenConnection(False) and SIE_CloseConnection(), the same pairing Save
        ' uses; keep them paired.
        SIE_OpenConnection(False)
        Descriptions.Rows.Clear()
        ' Replaces the table object itself, and the grid is rebound to the new object further
        ' down.
        Descriptions = Database.SIE_LeggiTab(QuerySelezione, "")

        ' The key descriptions are read once and looked up row by row in the loop below.
        Dim dta_s As DataTable = Database.SIE_LeggiTab("SELECT ID, Description FROM SKEYS ORDER BY ID", "")

        SIE_CloseConnection()
        ' Rows with SelectionType 0 are marked Selection_None. Every other row copies the
        ' Description of the key whose ID matches its stripeKeyID, so stripeKeyID 5 takes the text
        ' of key 5. A row with no matching key keeps the value it was read with.
        For Each r As DataRow In Descriptions.Rows
            If r(SelectionType) = 0 Then
                r(Selection) = Selection_None

            Else
                For j As Integer = 0 To dta_s.Rows.Count - 1
                    If r(stripeKeyID) = dta_s.Rows(j)(S_ID) Then
                        r(S_Description) = dta_s.Rows(j)(S_Description)
                        Exit For
                    End If
                Next
            End If


        Next
        dgDSDescriptions.Columns.Clear()

        c = New DataGridViewTextBoxColumn
        Dim cA As New DataGridViewTextBoxColumn

        Dim cCurrency As New DataGridViewTextBoxColumn
        Dim cAmount As New DataGridViewTextBoxColumn
        Dim cKeyID As New DataGridViewTextBoxColumn
        Dim cCompany As New DataGridViewTextBoxColumn

        c.DataPropertyName = Id 'campo della sql
        c.HeaderText = Code
        c.Name = Id
        c.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        c.Visible = False
        dgDSDescriptions.Columns.Add(c)

        cA.DataPropertyName = Description_
        cA.HeaderText = Translation.SIE_Lettura(c_Common.Description)
        cA.Name = Description_
        cA.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgDSDescriptions.Columns.Add(cA)

        cCurrency.DataPropertyName = Currency
        cCurrency.HeaderText = Translation.SIE_Lettura(Currency)
        cCurrency.Name = Currency
        cCurrency.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgDSDescriptions.Columns.Add(cCurrency)

        cAmount.DataPropertyName = Amount
        cAmount.HeaderText = Translation.SIE_Lettura(Amount)
        cAmount.Name = Amount
        cAmount.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgDSDescriptions.Columns.Add(cAmount)

        cKeyID.DataPropertyName = stripeKeyID
        cKeyID.HeaderText = stripeKeyID
        cKeyID.Name = stripeKeyID
        cKeyID.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        cKeyID.Visible = False
        dgDSDescriptions.Columns.Add(cKeyID)

        cCompany.DataPropertyName = S_Description
        cCompany.HeaderText = Translation.SIE_Lettura(S_Description)
        cCompany.Name = S_Description
        cCompany.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgDSDescriptions.Columns.Add(cCompany)

        ' The view and the grid are both sorted by description, so a grid row index can differ
        ' from the table row index.
        Descriptions.DefaultView.Sort = "Description_ ASC"

        'definizione del datasource dei multilanguages
        dgDSDescriptions.DataSource = Descriptions

        'Ordinamento dei dati in base al Sort della tabella 
        dgDSDescriptions.Sort(dgDSDescriptions.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnDSAbort.Click
        ' Only hides the form and leaves rig unchanged, so the properties still return the last
        ' clicked row.
        Visible = False
    End Sub

    Private Sub DGDescriptions_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDSDescriptions.CellClick
        ' A header click gives RowIndex -1, which clears the choice.
        rig = e.RowIndex
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnDSSelect.Click
        Visible = False
    End Sub
    Private Sub Save()
        ' rendo sempre prioritaria la modifica della banca DATI REMOTA
        ' almeno che non ci sia un errore bloccante di ACCESSO alla banca stessa
        SIE_OpenConnection(False)
        ' eseguo eventualmente il ricnd. oppure l'aggiunta della riga
        Call Database.SIE_ScriviTab(QuerySelezione, Descriptions, "")
        SIE_CloseConnection()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnDSNew.Click
        RowGestion(True)
    End Sub

    Private Sub btnMoodifica_Click(sender As Object, e As EventArgs) Handles btnDSModify.Click
        RowGestion(False)
    End Sub

    Private Sub RowGestion(_New As Boolean)

        ' Keeps -1 for a new row until an ID is read back after the reload.
        Dim idD As Long = -1
        ' select sure if first row exist

        If rig = -1 And dgDSDescriptions.Rows.Count > 0 Then
            ' Falls back to the first row when rows exist but none has been clicked.
            rig = 0
        End If

        ' exit for unhandle condition
        If rig = -1 And _New = False Then Exit Sub

        ' Column 0 is the hidden Id, used later to reselect the same record.
        If _New = False Then idD = dgDSDescriptions.Rows.Item(rig).Cells(0).Value

        'Get the form for User modification
        Dim DSFormInp = New NewRowForm
        ' set value of modality of Work
        DSFormInp.Newitem = _New
        DSFormInp.modality = NewRowForm.RowKind.Description
        DSFormInp.DtGrid = dgDSDescriptions
        DSFormInp.rowid = rig
        ' FormLoad must run after the mode, grid and row index are set and before ShowDialog.
        DSFormInp.FormLoad()

        ' if response OK then I copy Datatable on the myDataTable and save all data on the remote DB
        If DSFormInp.ShowDialog() = DialogResult.OK Then
            ' Takes the dialog's bound table back as the form's table.
            Descriptions = DSFormInp.DtGrid.DataSource
            Dim rowAdded As Integer = -1
            ' check if added new row on the datatable
            If _New = True AndAlso
                Descriptions.Rows(Descriptions.Rows.Count - 1).RowState = DataRowState.Added Then
                rowAdded = Descriptions.Rows.Count - 1
            End If

            ' save datatable on the remote dataBase
            Call Save()
            If _New = True Then
                ' definisco il grid...
                DefGrid()
                ' ricupero dal grid l'ID Description
                If rowAdded > -1 Then
                    idD = Descriptions.Rows(rowAdded)(0)
                End If
            End If
        End If

        ' riposiziono il record in testa scoltato grid
        dgDSDescriptions.ClearSelection()
        ' Reselects the record by its Id in column 0. If no match is found, nothing is selected.
        Dim rowToSelect As Integer = SIE_GetRowFromID(dgDSDescriptions, 0, idD)
        If rowToSelect > -1 Then
            dgDSDescriptions.Rows(rowToSelect).Selected = True
        End If

        ' check if you can genter setup
        btnEnabled()
    End Sub
    ' button enabled
    Private Sub btnEnabled()
        ' Modify is disabled when there is nothing to change.
        If Descriptions.Rows.Count = 0 Then
            btnDSModify.Enabled = False
        Else
            btnDSModify.Enabled = True

        End If
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnDSDelete.Click
        ' The question defaults to No (Button2), so pressing Enter does not delete.
        If MessageBox.Show(Translation.SIE_Lettura(D_000020), "",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            ' vedo qual'è la riga correntemente da trattare
            If dgDSDescriptions.Rows.Count > 0 And rig = -1 Then
                rig = 0
            End If

            ' Turns the sorted grid position into an index into Descriptions.Rows, because the two
            ' orders can differ.
            Dim row As Integer = SIE_GetRowFromRowIndex(dgDSDescriptions, rig, 0)
            ' With no row in the list there is nothing to delete.
            If row = -1 Then Exit Sub

            Descriptions.Rows(row).Delete()
            Call Save()
            ' correg posiz. rig
            If rig > Descriptions.Rows.Count - 1 Then rig = Descriptions.Rows.Count - 1
            If Descriptions.Rows.Count > 0 Then
                dgDSDescriptions.Rows(rig).Selected = True
            End If
        End If
    End Sub

    Private Sub DGDescriptions_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgDSDescriptions.MouseDoubleClick
        ' A double-click opens Modify only after a row has been chosen.
        If rig > -1 Then btnDSModify.PerformClick()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Timer1.Enabled = False
        DefGrid()
    End Sub

    Private Sub dgDSDescriptions_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDSDescriptions.CellContentClick

    End Sub
End Class
