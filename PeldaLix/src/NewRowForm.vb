' A dialog that adds or edits one row of the DataTable behind a caller's grid, for one of four row
' kinds. The caller sets Newitem, modality, DtGrid and, when editing, rowid, then calls FormLoad
' before showing the form. FormLoad fills a detached working row, _DR, and shows the controls its
' kind uses. The Load event reloads the translation and sets the labels. btnConfirm_Click checks
' the key, writes the controls into _DR by kind, and then appends _DR or copies it onto the edited
' table row.
Option Explicit On
Option Strict Off

Imports SolteVo.SolteVo
Imports SIE_Translator

Partial Public Class NewRowForm

    'imposta table definition
    Enum RowKind
        ''' <summary>
        ''' These values decide which controls FormLoad shows, which labels Etichette sets and which
        ''' column layout btnConfirm_Click writes.
        ''' </summary>
        Description = 1
        Disclaimer = 2
        Configuration = 3
        User = 4
    End Enum
    Private _gstRowType As RowKind
    ''' <summary>
    ''' Detached working row; the table changes only in btnConfirm_Click, so closing without
    ''' confirming leaves the table untouched.
    ''' </summary>
    Private _DR As DataRow
    Private _New As Boolean
    Private _DataGrid As DataGridView
    Private _RowNumber As Integer
    Private _DT As DataTable
    ''' <summary>
    ''' Index in the table itself, which can differ from _RowNumber when the grid is sorted.
    ''' </summary>
    Private _DT_RowNumber As Integer

    Public WriteOnly Property Newitem As Boolean
        Set(value As Boolean)
            _New = value
        End Set
    End Property

    Public WriteOnly Property modality As RowKind
        Set(value As RowKind)
            _gstRowType = value
        End Set
    End Property

    ''' <summary>
    ''' The grid whose DataTable (its DataSource) the dialog edits.
    ''' </summary>
    Public Property DtGrid As DataGridView
        Get
            Return _DataGrid
        End Get
        Set(value As DataGridView)
            _DataGrid = value
        End Set
    End Property

    ''' <summary>
    ''' Grid row index of the row to edit; not used for a new row.
    ''' </summary>
    Public WriteOnly Property rowid As Integer
        Set(value As Integer)
            _RowNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Prepares the dialog: _DR starts as a new row of the grid's table, or as a copy of the
    ''' edited row, which btnConfirm_Click writes back column by column; the controls the row kind
    ''' uses are shown and filled.
    ''' </summary>
    Public Sub FormLoad()
        ' Under Option Strict Off the DataSource is converted at run time, so a source that is not
        ' a DataTable throws here.
        _DT = _DataGrid.DataSource
        ' NewRow gives the table's schema, so the ItemArray copy below lines up column by column.
        _DR = _DT.NewRow
        If Not _New Then
            ' The grid is sorted, so its row is found in the table through the bound row.
            Dim Riga As DataRow = CType(_DataGrid.Rows(_RowNumber).DataBoundItem, DataRowView).Row
            _DT_RowNumber = _DT.Rows.IndexOf(Riga)
            _DR.ItemArray = Riga.ItemArray
        End If

        Dim ConChiave As Boolean = _gstRowType = RowKind.Description Or _gstRowType = RowKind.Disclaimer
        lElement0.Visible = ConChiave
        cbGRCombo0.Visible = ConChiave
        cbGRCombo2.Visible = ConChiave
        lElement3.Visible = _gstRowType = RowKind.Description
        txGRText3.Visible = _gstRowType = RowKind.Description
        txGRText2.Visible = _gstRowType = RowKind.Configuration
        ckGRAdmin.Visible = _gstRowType = RowKind.User

        If ConChiave Then
            SIE_StripeKeyCbo(cbGRCombo0, True)
            If _gstRowType = RowKind.Description Then
                cbGRCombo2.DataSource = SIE_Currency()
            Else
                SIE_DefCbo_Languages(cbGRCombo2)
                ' Bound to the list, so that SelectedValue tells a valid choice (cbGRCombo2_Validating).
                cbGRCombo2.DataSource = New ArrayList(cbGRCombo2.Items)
            End If
            If Not _New Then
                ' The key sits in column 4 for Description and column 3 for Disclaimer, matching
                ' the layouts written in btnConfirm_Click.
                cbGRCombo0.SelectedValue = _DR.Item(IIf(_gstRowType = RowKind.Description, 4, 3))
                ' Appending "" turns a DBNull cell into an empty string instead of failing.
                cbGRCombo2.Text = _DR.Item(2) & ""
            End If
        End If

        If _gstRowType = RowKind.Configuration Then
            ' One line for the account name, with its note below it and the key's note under the key.
            txGRText1.Multiline = False
            lbNRDisclaimer2.Visible = True
            lbNRDisclaimer1.Location = New Point(txGRText2.Left, txGRText2.Bottom + 3)
            lbNRDisclaimer1.Visible = True
            btRNFilmatoKey.Visible = True
        End If

        If Not _New Then
            txGRText1.Text = _DR.Item(1) & ""
            ' Column 3 holds the Description amount, shown through eStr2Amount just as Text3Format
            ' formats it on Leave.
            If _gstRowType = RowKind.Description Then txGRText3.Text = eStr2Amount(_DR.Item(3) & "")
            If _gstRowType = RowKind.Configuration Then txGRText2.Text = _DR.Item(3) & ""
            If _gstRowType = RowKind.User Then ckGRAdmin.Checked = CBool(_DR.Item(3))
        End If
    End Sub

    ''' <summary>
    ''' Labels of the kinds other than Description, set after the form is translated by Name.
    ''' </summary>
    Private Sub Etichette()
        If _gstRowType = RowKind.Disclaimer Then
            lElement1.Text = Translation.SIE_Lettura("DisclaimerLabel")
            lElement2.Text = Translation.SIE_Lettura("Language")
        ElseIf _gstRowType = RowKind.Configuration Then
            lElement1.Text = Translation.SIE_Lettura("D_000058")
            lElement2.Text = Translation.SIE_Lettura("lCFStripeKey")
        ElseIf _gstRowType = RowKind.User Then
            ' The resource keys here come from the variables _Utenti and _WithPsw, not from
            ' literal names.
            lElement1.Text = Translation.SIE_Lettura(_Utenti)
            lElement2.Text = Translation.SIE_Lettura(_WithPsw)
        End If
    End Sub

    Public Sub New()

        'Metodo richiesto per la Progettazione di Windows Form
        InitializeComponent()

        'usiamo la nostra traduzione
        Translation.SIE_TraslationForm(Me)
    End Sub

    Private Sub txText3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txGRText3.Leave
        Text3Format()
    End Sub

    ''' <summary>
    ''' Only Description rows treat txGRText3 as an amount; for other kinds this does nothing.
    ''' </summary>
    Private Sub Text3Format()
        If _gstRowType = RowKind.Description Then
            txGRText3.Text = eStr2Amount(txGRText3.Text)
            txGRText3.TextAlign = HorizontalAlignment.Right
        End If
    End Sub

    ''' <summary>
    ''' The constructor translates with the Translation already loaded. This handler then rebuilds
    ''' it from _NomeFileLingua before Etichette runs, so the labels use that language file.
    ''' </summary>
    Private Sub gstRow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SIE_NomeFileLingua = _NomeFileLingua
        Translation = New Traslation(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua))  'faccio la traduzione
        _Common.ZALVIRIO_ColoraForm(Me)
        Etichette()
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGRConfirm.Click
        ' Both keyed kinds need a key. Without one, an error is shown and Exit Sub leaves _DR and
        ' the table unchanged.
        If _gstRowType = RowKind.Description Or _gstRowType = RowKind.Disclaimer Then
            If cbGRCombo0.Text = "" Then
                Translation.SIE_ParametriAdd = Translation.SIE_Lettura(tbl_flx_liv)
                MessageBox.Show(Translation.SIE_Lettura("D_000020"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        If _gstRowType = RowKind.Description Then
            _DR.Item(1) = txGRText1.Text
            _DR.Item(2) = cbGRCombo2.Text
            ' Val reads only the leading number of the result of ZALVIRIOFunViaPunti and gives 0
            ' when there is none, so empty text stores 0.
            _DR.Item(3) = Val(SolteVo.SolteVo.ZALVIRIOFunViaPunti(txGRText3.Text))
            ' Column 4 stores the key value and column 5 its displayed text, so the grid can show
            ' the text without a lookup.
            _DR.Item(4) = cbGRCombo0.SelectedValue
            _DR.Item(5) = cbGRCombo0.Text
        ElseIf _gstRowType = RowKind.Disclaimer Then
            _DR.Item(1) = txGRText1.Text
            _DR.Item(2) = cbGRCombo2.Text
            _DR.Item(3) = cbGRCombo0.SelectedValue
            _DR.Item(4) = cbGRCombo0.Text
        ElseIf _gstRowType = RowKind.Configuration Then
            _DR.Item(1) = txGRText1.Text
            ' Configuration rows use only columns 1 and 3; columns 2 and 4 are cleared.
            _DR.Item(2) = DBNull.Value
            _DR.Item(3) = txGRText2.Text
            _DR.Item(4) = DBNull.Value
        ElseIf _gstRowType = RowKind.User Then
            _DR.Item(1) = txGRText1.Text
            ' A default password is set only for a new user; an edit keeps column 2 as copied in
            ' FormLoad.
            If _New Then
                _DR.Item(2) = definizioneCryptazione(_Password, "")   'imposta password di default
            End If
            _DR.Item(3) = ckGRAdmin.Checked
            _DR.Item(4) = IIf(ckGRAdmin.Checked, tbl_usr_adm, "No")
        End If

        ' When editing, the copy starts at column 1, so column 0 of the existing row is never
        ' overwritten; a new row keeps whatever NewRow gave column 0.
        If _New Then
            _DT.Rows.Add(_DR)
        Else
            For i As Integer = 1 To _DT.Columns.Count - 1
                _DT.Rows(_DT_RowNumber).Item(i) = _DR.Item(i)
            Next
        End If

    End Sub

    Private Sub cbGRCombo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGRCombo2.SelectedIndexChanged
    End Sub

    Private Sub cbGRCombo2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbGRCombo2.Validating
        ' Text is upper-cased first so the typed entry can match the list. When no list item is
        ' selected, the text is cleared and Cancel keeps focus in the combo.
        cbGRCombo2.Text = cbGRCombo2.Text.ToUpper
        If cbGRCombo2.SelectedValue Is Nothing Then
            cbGRCombo2.Text = ""
            e.Cancel = True
        End If


    End Sub

    Private Sub cbGRCombo0_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbGRCombo0.Validating
        If cbGRCombo0.SelectedValue Is Nothing Then
            cbGRCombo0.Text = ""
            ' An empty key list has no valid choice, so trapping focus would lock the user in; the
            ' form shows an error and hides instead.
            If cbGRCombo0.Items.Count = 0 Then
                MessageBox.Show(Translation.SIE_Lettura("M_000053"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Visible = False
            Else
                e.Cancel = True
            End If
        End If


    End Sub
    Private Sub btRNFilmatoKey_Click(sender As Object, e As EventArgs) Handles btRNFilmatoKey.Click
        ' Opens the key video guide page with the system's default handler.
        SIE_OpenWithSystem("http://www.videoguide.example/Filmato1.htm")
    End Sub
End Class
