' Shows the customer rows read with QuerySelezione in a grid, filters them by name or e-mail as
' the user types, and copies the picked row into private fields that the caller reads through the
' properties. The same fields feed InsertCustomer, InsertCustomerID and ChkVatId. Each of these
' reads the table again through RigaCliente, finds the row by name and e-mail, and writes the
' whole table back with Salva. SearcherType must be set before the form loads, because Load,
' DefGrid and the search handler all read _SearchColumn. After the first DefGrid at load, the
' timer runs DefGrid once more.
Imports SolteVo.SolteVo
Imports SIE_Translator

Partial Class CustomerSearchForm
    ''' <summary>
    ''' Result of ChkVatId. The numeric values are fixed, so callers can store or compare them as
    ''' integers.
    ''' </summary>
    Public Enum TaxIdChoice
        NewTaxID = 0
        DifferentTaxID = 1
        ExistingTaxID = 2
    End Enum
    ''' <summary>
    ''' Numbered 1 to 14 in the same order as the customer columns that InsertCustomer writes and
    ''' selectButton_Click reads.
    ''' </summary>
    Private Enum Columns
        Custom = 1
        Email = 2
        Currency = 3
        Language = 4
        Address1 = 5
        Address2 = 6
        PostalCode = 7
        City = 8
        ProvinceState = 9
        Nation = 10
        FiscalCode = 11
        TaxID = 12
        PEC = 13
        FECode = 14
    End Enum

    ''' <summary>
    ''' Holds the table from the latest DefGrid. The search handler builds its results from this
    ''' table, so typed text is matched against the rows read at the last refresh, not against the
    ''' database.
    ''' </summary>
    Dim DTCustomSercher As New DataTable
    Dim DV As DataView
    ''' <summary>
    ''' Set only through SearcherType. It picks the label text, the column of the first current
    ''' cell, the column the grid sorts on (minus one) and the column the search matches.
    ''' </summary>
    Dim _SearchColumn As Integer
    Dim _SearchValue As String
    ''' <summary>
    ''' The same query both reads the rows and writes them back in SIE_ScriviTab, so the table saved
    ''' in Salva must come from this query.
    ''' </summary>
    Dim QuerySelezione As String = SQLCustomers
    Dim flagNuovo As Boolean
    ''' <summary>
    ''' These fields are shared by the properties, the grid selection and the database methods.
    ''' selectButton_Click overwrites all of them at once, including _CustomerID.
    ''' </summary>
    Private _Custom As String
    Private _Email As String
    Private _Currency As String
    Private _Language As String
    Private _Address1 As String
    Private _Address2 As String
    Private _PostalCode As String
    Private _City As String
    Private _ProvinceState As String
    Private _Nation As String
    Private _FiscalCode As String
    Private _TaxID As String
    Private _PEC As String
    Private _FECode As String
    Private _CustomerID As String

    ''' <summary>
    ''' Read and written as the Customer column, exactly as stored. RigaCliente matches on this
    ''' value, so a name taken from the grid finds its own row again.
    ''' </summary>
    Public Property Nome As String
        Get
            Return _Custom
        End Get
        Set(value As String)
            _Custom = value
        End Set
    End Property
    Public Property Email As String
        Get
            Return _Email
        End Get
        Set(value As String)
            _Email = value
        End Set
    End Property
    ''' <summary>
    ''' The customer's currency (column Currency).
    ''' </summary>
    Public Property MacroRegione As String
        Get
            Return _Currency
        End Get
        Set(value As String)
            _Currency = value
        End Set
    End Property
    Public Property Lingua As String
        Get
            Return _Language
        End Get
        Set(value As String)
            _Language = value
        End Set
    End Property
    Public Property Indirizzo1 As String
        Get
            Return _Address1
        End Get
        Set(value As String)
            _Address1 = value
        End Set
    End Property
    Public Property Indirizzo2 As String
        Get
            Return _Address2
        End Get
        Set(value As String)
            _Address2 = value
        End Set
    End Property
    Public Property PostalCode As String
        Get
            Return _PostalCode
        End Get
        Set(value As String)
            _PostalCode = value
        End Set
    End Property
    Public Property Localita As String
        Get
            Return _City
        End Get
        Set(value As String)
            _City = value
        End Set
    End Property
    Public Property Prov_State As String
        Get
            Return _ProvinceState
        End Get
        Set(value As String)
            _ProvinceState = value
        End Set
    End Property
    Public Property Nazione As String
        Get
            Return _Nation
        End Get
        Set(value As String)
            _Nation = value
        End Set
    End Property
    Public Property CodFiscale As String
        Get
            Return _FiscalCode
        End Get
        Set(value As String)
            _FiscalCode = value
        End Set
    End Property
    ''' <summary>
    ''' ChkVatId compares this value with the stored TaxID, ignoring case and outer spaces.
    ''' </summary>
    Public Property PIVA As String
        Get
            Return _TaxID
        End Get
        Set(value As String)
            _TaxID = value
        End Set
    End Property
    Public Property PEC As String
        Get
            Return _PEC
        End Get
        Set(value As String)
            _PEC = value
        End Set
    End Property
    Public Property CodFattElet As String
        Get
            Return _FECode
        End Get
        Set(value As String)
            _FECode = value
        End Set
    End Property
    ''' <summary>
    ''' The customer's Stripe customer ID (column CustomerID).
    ''' </summary>
    Public Property ID As String
        Get
            Return _CustomerID
        End Get
        Set(value As String)
            _CustomerID = value
        End Set
    End Property
    ''' <summary>
    ''' 1 searches by name, 2 by e-mail.
    ''' </summary>
    Public WriteOnly Property SearcherType As Integer
        Set(value As Integer)
            _SearchColumn = value
        End Set
    End Property

    ''' <summary>
    ''' Reads CUSTOMERS and returns the row of the customer with this name and e-mail, Nothing when
    ''' there is none; the table is returned in DT for SIE_ScriviTab.
    ''' </summary>
    Private Function RigaCliente(ByRef DT As DataTable) As DataRow
        ' Each call opens a connection, loads the full table and closes it again, so the returned
        ' row reflects the database at this moment. DT is handed back ByRef so callers can change
        ' the row and save the same table.
        SIE_OpenConnection(False)
        DT = Database.SIE_LeggiTab(QuerySelezione, "")
        SIE_CloseConnection()
        For Each Riga As DataRow In DT.Rows
            ' Concatenating with "" turns DBNull into an empty string before the exact comparison.
            ' If several rows share the name and e-mail, the first one in table order wins.
            If Riga("Customer") & "" = _Custom And Riga("Email") & "" = _Email Then Return Riga
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Stores the customer's data in CUSTOMERS: the row with the same name and e-mail is updated,
    ''' otherwise a row is added.
    ''' </summary>
    Public Sub InsertCustomer()
        Dim DT As DataTable = Nothing
        ' DT is filled by RigaCliente even when no row matches, so NewRow below always has a table
        ' with the query's schema.
        Dim Riga As DataRow = RigaCliente(DT)
        If Riga Is Nothing Then
            ' The new row is added before its values are set. It reaches the database only when
            ' Salva writes DT.
            Riga = DT.NewRow
            DT.Rows.Add(Riga)
        End If
        ' CustomerID is not touched here. An updated row keeps its stored value, and a new row
        ' gets one only through InsertCustomerID.
        Riga("Customer") = _Custom
        Riga("Email") = _Email
        Riga("Currency") = _Currency
        Riga("Language") = _Language
        Riga("Address1") = _Address1
        Riga("Address2") = _Address2
        Riga("PostalCode") = _PostalCode
        Riga("City") = _City
        Riga("ProvinceState") = _ProvinceState
        Riga("Nation") = _Nation
        Riga("FiscalCode") = _FiscalCode
        Riga("TaxID") = _TaxID
        Riga("PEC") = _PEC
        Riga("FECode") = _FECode
        ' The whole table is written back, not just this row.
        Salva(DT)
    End Sub

    ''' <summary>
    ''' Stores the Stripe customer ID on the customer with this name and e-mail, if saved.
    ''' </summary>
    Public Sub InsertCustomerID()
        Dim DT As DataTable = Nothing
        Dim Riga As DataRow = RigaCliente(DT)
        ' When no row matches name and e-mail, nothing is written, so InsertCustomer has to run
        ' first for a new customer.
        If Riga IsNot Nothing Then
            Riga("CustomerID") = _CustomerID
            Salva(DT)
        End If
    End Sub

    Private Sub Salva(DT As DataTable)
        ' Opens and closes its own connection, matching RigaCliente, so no connection stays open
        ' between reading and writing.
        SIE_OpenConnection(False)
        Database.SIE_ScriviTab(QuerySelezione, DT, "")
        SIE_CloseConnection()
    End Sub

    ''' <summary>
    ''' Compares the VAT ID with the one stored for the customer with this name and e-mail: none
    ''' stored for them gives NewTaxID, the same one ExistingTaxID, another one DifferentTaxID.
    ''' </summary>
    Public Function ChkVatId() As TaxIdChoice
        Dim DT As DataTable = Nothing
        Dim Riga As DataRow = RigaCliente(DT)
        ' A missing customer and an empty stored TaxID both count as new. DBNull becomes ""
        ' through the concatenation.
        If Riga Is Nothing OrElse Riga("TaxID") & "" = "" Then Return TaxIdChoice.NewTaxID
        ' Example: stored " ab12" and _TaxID "AB12 " both become "AB12", giving ExistingTaxID. A
        ' stored "AB13" would give DifferentTaxID.
        If CStr(Riga("TaxID")).Trim.ToUpper = (_TaxID & "").Trim.ToUpper Then Return TaxIdChoice.ExistingTaxID
        Return TaxIdChoice.DifferentTaxID
    End Function

    ''' <summary>
    ''' The chosen customer (the grid's current row) becomes the data the caller reads.
    ''' </summary>
    Private Sub selectButton_Click(sender As Object, e As EventArgs) Handles selectButton.Click
        ' Without a current row the fields keep their previous values, so the caller reads
        ' whatever was set before.
        If gridCustomers.CurrentRow Is Nothing Then Exit Sub
        ' The bound item is the DataRowView of the source table. It gives every column of the
        ' query, including CustomerID, which has no grid column.
        Dim Riga As DataRowView = gridCustomers.CurrentRow.DataBoundItem
        ' Each value is concatenated with "", so DBNull cells become empty strings and the
        ' properties never return DBNull.
        _Custom = Riga("Customer") & ""
        _Email = Riga("Email") & ""
        _Currency = Riga("Currency") & ""
        _Language = Riga("Language") & ""
        _Address1 = Riga("Address1") & ""
        _Address2 = Riga("Address2") & ""
        _PostalCode = Riga("PostalCode") & ""
        _City = Riga("City") & ""
        _ProvinceState = Riga("ProvinceState") & ""
        _Nation = Riga("Nation") & ""
        _FiscalCode = Riga("FiscalCode") & ""
        _TaxID = Riga("TaxID") & ""
        _PEC = Riga("PEC") & ""
        _FECode = Riga("FECode") & ""
        _CustomerID = Riga("CustomerID") & ""
    End Sub

    Private Sub CustomerSeracher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The translation has to be loaded before SIE_TraslationForm and the SIE_Lettura calls
        ' below use it.
        SIE_NomeFileLingua = _NomeFileLingua
        Translation = New Traslation(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua))
        Translation.SIE_TraslationForm(Me)
        _Common.ZALVIRIO_ColoraForm(Me)

        Me.Text = Translation.SIE_Lettura("SIE_CustomerList")
        ' Any value other than 1 or 2 leaves the label text as the designer set it.
        If _SearchColumn = 1 Then
            searchLabel.Text = Translation.SIE_Lettura("Custom")
        ElseIf _SearchColumn = 2 Then
            searchLabel.Text = Translation.SIE_Lettura("Email")
        End If
        DefGrid()
        If gridCustomers.Rows.Count > 0 Then
            ' The cell index is _SearchColumn itself. With 1 this is grid column 1, the Email
            ' column, because the hidden Customer column is index 0.
            gridCustomers.CurrentCell = gridCustomers.Rows(0).Cells(_SearchColumn)
        End If
        ' The tick handler stops the timer and calls DefGrid, so the grid is rebuilt once more
        ' after loading.
        refreshTimer.Enabled = True
        refreshTimer.Start()
    End Sub
    Private Sub DefGrid()
        ' Clearing first lets DefGrid run again from the timer without adding the columns twice.
        gridCustomers.Columns.Clear()
        gridCustomers.AutoGenerateColumns = False ' only the columns below: the query's ID, CustomerID, C and D stay out of sight
        gridCustomers.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        SIE_OpenConnection(False)
        DTCustomSercher = Database.SIE_LeggiTab(QuerySelezione, "")
        SIE_CloseConnection()
        ' For each row, the values SIE_DeCrypter returns for Customer and Email go into C and D.
        ' The grid binds to Customer and Email, and the search matches those columns too.
        For Each r As DataRow In DTCustomSercher.Rows
            r("C") = SIE_DeCrypter(r("Customer"), "")
            r("D") = SIE_DeCrypter(r("Email"), "")
        Next
        Dim Custom As New DataGridViewTextBoxColumn
        Dim Email As New DataGridViewTextBoxColumn
        Dim Currency As New DataGridViewTextBoxColumn
        Dim Language As New DataGridViewTextBoxColumn
        Dim Address1 As New DataGridViewTextBoxColumn
        Dim Address2 As New DataGridViewTextBoxColumn
        Dim PostalCode As New DataGridViewTextBoxColumn
        Dim City As New DataGridViewTextBoxColumn
        Dim ProvinceState As New DataGridViewTextBoxColumn
        Dim Nation As New DataGridViewTextBoxColumn
        Dim FiscalCode As New DataGridViewTextBoxColumn
        Dim TaxID As New DataGridViewTextBoxColumn
        Dim PEC As New DataGridViewTextBoxColumn
        Dim FECode As New DataGridViewTextBoxColumn
        Dim CustomerID As New DataGridViewTextBoxColumn
        ' Columns are added in this order, so the grid index follows it: Customer 0, Email 1,
        ' Currency 2, and so on. Load and the Sort call below index columns by these positions.
        Custom.DataPropertyName = "Customer"       'nome della colonna inizializzata
        Custom.HeaderText = "Customer"             'testata delle colonne
        Custom.Name = "C"
        Custom.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ' Hidden columns still carry their values, so selectButton_Click can read them through the
        ' bound row.
        Custom.Visible = False
        gridCustomers.Columns.Add(Custom)
        '-------------------------------------------------------------------------
        Email.DataPropertyName = "Email"
        Email.HeaderText = Translation.SIE_Lettura("Email")
        Email.Name = "D"
        Email.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        gridCustomers.Columns.Add(Email)
        '-------------------------------------------------------------------------
        Currency.DataPropertyName = "Currency"
        Currency.HeaderText = Translation.SIE_Lettura("Currency")
        Currency.Name = "E"
        Currency.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        gridCustomers.Columns.Add(Currency)
        '-------------------------------------------------------------------------
        Language.DataPropertyName = "Language"
        Language.HeaderText = Translation.SIE_Lettura("Language")
        Language.Name = "F"
        Language.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        gridCustomers.Columns.Add(Language)
        '-------------------------------------------------------------------------
        Address1.DataPropertyName = "Address1"
        Address1.HeaderText = Translation.SIE_Lettura("Address1")
        Address1.Name = "G"
        Address1.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        gridCustomers.Columns.Add(Address1)
        '-------------------------------------------------------------------------
        Address2.DataPropertyName = "Address2"
        Address2.HeaderText = "Address2"
        Address2.Name = "H"
        Address2.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Address2.Visible = False
        gridCustomers.Columns.Add(Address2)
        '-------------------------------------------------------------------------------------
        PostalCode.DataPropertyName = "PostalCode"
        PostalCode.HeaderText = Translation.SIE_Lettura("PostalCode")
        PostalCode.Name = "I"
        PostalCode.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        PostalCode.Visible = False
        gridCustomers.Columns.Add(PostalCode)
        '-------------------------------------------------------------------------
        City.DataPropertyName = "City"
        City.HeaderText = Translation.SIE_Lettura("City")
        City.Name = "J"
        City.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        City.Visible = False
        gridCustomers.Columns.Add(City)
        '------------------------------------------------------------------------
        ProvinceState.DataPropertyName = "ProvinceState"
        ProvinceState.HeaderText = Translation.SIE_Lettura("ProvinceState")
        ProvinceState.Name = "K"
        ProvinceState.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ProvinceState.Visible = False
        gridCustomers.Columns.Add(ProvinceState)
        '-------------------------------------------------------------------------
        Nation.DataPropertyName = "Nation"
        Nation.HeaderText = "Nation"
        Nation.Name = "L"
        Nation.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Nation.Visible = False
        gridCustomers.Columns.Add(Nation)
        '-------------------------------------------------------------------------
        FiscalCode.DataPropertyName = "FiscalCode"
        FiscalCode.HeaderText = "FiscalCode"
        FiscalCode.Name = "M"
        FiscalCode.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        FiscalCode.Visible = False
        gridCustomers.Columns.Add(FiscalCode)
        '-------------------------------------------------------------------------
        TaxID.DataPropertyName = "TaxID"
        TaxID.HeaderText = "TaxID"
        TaxID.Name = "N"
        TaxID.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        TaxID.Visible = False
        gridCustomers.Columns.Add(TaxID)
        '-------------------------------------------------------------------------
        PEC.DataPropertyName = "PEC"
        PEC.HeaderText = "PEC"
        PEC.Name = "O"
        PEC.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        PEC.Visible = False
        gridCustomers.Columns.Add(PEC)
        '-------------------------------------------------------------------------
        FECode.DataPropertyName = "FECode"
        FECode.HeaderText = "FECode"
        FECode.Name = "P"
        FECode.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        FECode.Visible = False
        gridCustomers.Columns.Add(FECode)

        DV = New DataView(DTCustomSercher)
        If _SearchColumn = 0 Then
            DTCustomSercher.DefaultView.Sort = "[Customer] ASC"
        ElseIf _SearchColumn = 1 Then
            DTCustomSercher.DefaultView.Sort = "[Email] ASC"
        End If

        ' Rows with an empty Customer are kept in DTCustomSercher but do not show in this view.
        DV.RowFilter = "Customer <> ''"
        gridCustomers.DataSource = DV
        ' Sorting through the grid orders the bound view, so this column sets the order shown:
        ' search column 1 is grid column 0 (Customer), 2 is grid column 1 (Email).
        gridCustomers.Sort(gridCustomers.Columns(_SearchColumn - 1), System.ComponentModel.ListSortDirection.Ascending)

    End Sub
    Private Sub SearchField_TextChanged(sender As Object, e As EventArgs) Handles searchTextBox.TextChanged
        ' Rows is filled only for search column 1 or 2.
        DV = New DataView(DTCustomSercher)
        Dim Rows() As DataRow = Nothing
        ' Quotes are doubled so the typed text stays inside the quoted literal of the Select
        ' expression. For example, O'Brien becomes O''Brien. Trim drops outer spaces, so they
        ' never reach the pattern. [ ] and * are wildcards of the LIKE pattern: each is put in
        ' brackets to stand for itself.
        Dim Testo As String = System.Text.RegularExpressions.Regex.Replace(searchTextBox.Text.Trim.Replace("'", "''"), "[\[\]*]", "[$0]")
        If _SearchColumn = 1 Then
            searchLabel.Text = Translation.SIE_Lettura("SIE_Customer")
            ' An empty box gives the pattern '%%', which returns the whole table, including rows
            ' with an empty Customer that DefGrid's view hides.
            Rows = DTCustomSercher.Select("Customer like '%" & Testo & "%'")
        ElseIf _SearchColumn = 2 Then
            searchLabel.Text = Translation.SIE_Lettura("SIE_eMail")
            Rows = DTCustomSercher.Select("Email like '%" & Testo & "%'")
        End If
        ' Copy keeps the schema, and clearing the rows leaves an empty table. ImportRow then
        ' copies each match with all its columns, hidden ones included, so selectButton_Click
        ' still finds every value.
        Dim NewTable As DataTable = DTCustomSercher.Copy
        NewTable.Rows.Clear()
        For Each Riga As DataRow In Rows
            NewTable.ImportRow(Riga)
        Next
        ' The grid is bound to this new table rather than to DV, so DefGrid's RowFilter and sort
        ' no longer apply to the results.
        gridCustomers.DataSource = NewTable
    End Sub
    Private Sub txtCSSearchField_KeyPress(sender As Object, e As KeyPressEventArgs) Handles searchTextBox.KeyPress
        ' % is the LIKE wildcard and the escaping in the search handler does not bracket it, so
        ' the typed character is swallowed instead.
        If e.KeyChar = "%" Then e.Handled = True
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles refreshTimer.Tick
        ' Stopping first makes the refresh run only once per start.
        refreshTimer.Stop()
        refreshTimer.Enabled = False
        DefGrid()
    End Sub
    Private Sub dgCSCustomers_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles gridCustomers.MouseDoubleClick
        ' With no current cell, the ?. operator yields Nothing, the comparison is not True and no
        ' selection happens.
        If gridCustomers.CurrentCell?.RowIndex > -1 Then
            selectButton.PerformClick()
        End If
    End Sub

End Class
