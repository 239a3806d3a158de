''' <summary>
''' Shows stored memo descriptions ranked by how many words of a given text they contain. Setting
''' SIE_Description fills the text box and runs Init. Init loads the Descriptions rows for key 0 and
''' the current stripe key, along with the SKEYS names. It turns the text into distinct uppercase
''' search words, drops those on an exclusion list, scores each row and keeps the best score in
''' Rating. DefGrid then turns each row's key into a name, keeps only rows scoring at least about
''' half the best, and binds them to the grid. SIE_PecentualeParoleRiscontrate reports the best
''' score as a rounded-up percentage of the search words.
''' </summary>
Public Class frmMemoDescription

    Private _Descr As String
    Private _PercentRating As Integer
    Private Descriptions As DataTable
    Private DescrDT As DataTable
    Private Rating As Integer
    ''' <summary>
    ''' Built once when the form object is created, so it uses the stripe key current at that
    ''' moment. Rows with key 0 are included for every key. The two constant columns give the table
    ''' empty DecodIDKey and Rating fields that Init and DefGrid fill in later.
    ''' </summary>
    Private QuerySelezione As String = "Select ID, " &
                                       "Description_, " &
                                       "Currency_, " &
                                       "Amount, " &
                                       "IDKEY, " &
                                       "'' AS DecodIDKey, " &
                                       "0 AS Rating " &
                                       "From Descriptions " &
                                       "WHERE IDKey IN(0, " & AppGlobals.CurrentStripeKeyID & ")"

    Public Property SIE_Description() As String
        Get
            ' Returns the box text as it was set, not _Descr, which Init rewrites to a cleaned
            ' uppercase form.
            Return txtMDDescription.Text
        End Get
        Set(ByVal value As String)
            _Descr = value
            txtMDDescription.Text = value
            ' Every assignment reloads the data and rebuilds the grid. Init and DefGrid read
            ' AppGlobals.Translation, which the Load handler replaces, so text set before Load
            ' uses the translator that existed at that time.
            Init()
        End Set
    End Property

    Public ReadOnly Property SIE_PecentualeParoleRiscontrate() As Integer
        Get
            ' Stays 0 until SIE_Description has been set, and also when no search word matched any
            ' row.
            Return _PercentRating
        End Get
    End Property

    Private Sub Init()
        Dim words() As String, Esc As String, dico As Collection

        ' Appended on each Init run, so setting the description twice adds the message twice.
        If AppGlobals.License.LicenseState = -1 Then lMDMexIniz.Text &= vbCrLf & AppGlobals.Translation.SIE_Lettura("D_000083")

        'legge Descriptions
        AppGlobals.SIE_OpenConnection(False)
        Descriptions = AppGlobals.Database.SIE_LeggiTab(QuerySelezione, "")
        DescrDT = AppGlobals.Database.SIE_LeggiTab("SELECT ID, Description FROM SKEYS ORDER BY ID", "")
        AppGlobals.SIE_CloseConnection()

        'PULISCE PAROLE RICERCATE IN _DESCR    
        _Descr = _Descr.Replace(",", "")
        _Descr = _Descr.Replace(".", "")
        _Descr = _Descr.Replace("'", "")
        _Descr = _Descr.Replace("""", "")
        _Descr = _Descr.ToUpper()
        ' One pass only halves runs of spaces, so three spaces become two and Split can still
        ' yield empty words.
        _Descr = _Descr.Replace("  ", " ")

        'recupera array parole ricercate
        words = _Descr.Split(" "c)

        'recupera ESCLUSIONI
        Esc = AppGlobals.Translation.SIE_Lettura("D_000047")

        'ESTRAE ARGOMENTI DI RICERCA            
        dico = New Collection()
        For i As Integer = 0 To words.Count - 1
            Try
                ' A word is dropped when it is a whole entry of the exclusion list, so the list must
                ' end each entry with a comma.
                If InStr("," & Esc, "," & words(i).ToUpper & ",") = 0 Then
                    ' The word is also the collection key, so a repeated word makes Add throw. The
                    ' empty Catch skips it, which leaves each distinct word counted once.
                    dico.Add(words(i), words(i))
                End If
            Catch ex As Exception
            End Try
        Next i

        'sui dati legge, conta e imposta rating
        Rating = 0
        _PercentRating = 0
        For i As Integer = 0 To Descriptions.Rows.Count - 1

            Dim Punteggio As Integer = 0

            ' Column 1 is Description_ in QuerySelezione.
            Dim Descr As String = CStr(Descriptions.Rows(i).Item(1))
            Descr = Descr.ToUpper

            For Each par As String In dico
                ' This is a substring test, not a whole-word test: with search words CARD and FEE,
                ' the description "CARDHOLDER FEES" scores 2.
                If InStr(Descr, par) > 0 Then Punteggio += 1
            Next

            Descriptions.Rows(i).Item("Rating") = Punteggio

            ' Rating ends as the best row score, which is used for the percentage and for the grid
            ' cutoff.
            If Punteggio > Rating Then Rating = Punteggio

        Next i

        'CALCOLA PUNTEGGIO RIPETIZIONI
        If Rating > 0 Then
            ' Rounds the match share up, e.g. 2 of 3 words gives 66.67, so 67, while 3 of 3 stays
            ' 100. It runs only when Rating is above 0, so dico.Count is at least 1 here; with no
            ' match the percentage stays 0.
            _PercentRating = Int(Rating / dico.Count * 100 + 0.999999999)
        End If

        'MostraDescriptions
        DefGrid()
    End Sub

    Private Sub frmMemoDescription_Load(sender As Object, e As EventArgs) Handles Me.Load

        'imposta LINGUA e FORM
        SolteVo.SolteVo.SIE_NomeFileLingua = AppGlobals._NomeFileLingua
        ' Builds a new translator from the resource named by the language file name, replacing the
        ' shared AppGlobals.Translation before this form's controls are translated.
        AppGlobals.Translation = New SIE_Translator.Traslation(CStr(ImageResources.ResourceManager.GetObject(SolteVo.SolteVo.SIE_NomeFileLingua)))
        AppGlobals.Translation.SIE_TraslationForm(Me)   'imposta LINGUA

        Me.Text = AppGlobals.Translation.SIE_Lettura("D_000084")

        'centra questo form 
        AppGlobals.CenterForm(Me)

    End Sub

    Private Sub DefGrid()

        dgMemoDescriptions.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgMemoDescriptions.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'SISTEMA CAMPO DA VISUALIZZARE                
        For i As Integer = 0 To Descriptions.Rows.Count - 1
            ' Key 0 gets a fixed label, and GoTo Avanti skips the SKEYS lookup. A key with no
            ' SKEYS row keeps the empty DecodIDKey from the query.
            If Descriptions.Rows(i).Item("IDKEY") = 0 Then Descriptions.Rows(i).Item("DecodIDKey") = "Per tutte" : GoTo Avanti
            For j As Integer = 0 To DescrDT.Rows.Count - 1
                If Descriptions.Rows(i).Item("IDKEY") = DescrDT.Rows(j).Item("ID") Then
                    Descriptions.Rows(i).Item("DecodIDKey") = DescrDT.Rows(j).Item("Description")
                    Exit For
                End If
            Next
Avanti:
        Next

        'IMPOSTA DATA GRID                

        dgMemoDescriptions.Columns.Clear()

        Dim ID As New DataGridViewTextBoxColumn()
        Dim Description_ As New DataGridViewTextBoxColumn()
        Dim Currency_ As New DataGridViewTextBoxColumn()                   'COLONNA Currency
        Dim Amount As New DataGridViewTextBoxColumn()                        'COLONNA Amount

        Dim IDKEY As New DataGridViewTextBoxColumn()
        Dim DecodIDKey As New DataGridViewTextBoxColumn()
        Dim RatingCol As New DataGridViewTextBoxColumn()      'COLONNA Rating

        ID.DataPropertyName = "ID"                               'COLONNA ID 
        ID.HeaderText = "ID"
        ID.Name = "ID"
        ID.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ID.Visible = False                          ' <--- INVISIBILE POSSIAMO NASCONDERLO
        dgMemoDescriptions.Columns.Add(ID)

        Description_.DataPropertyName = "Description_"                           'COLONNA Description
        Description_.HeaderText = AppGlobals.Translation.SIE_Lettura("D_000009")
        Description_.Name = "Description_"
        Description_.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgMemoDescriptions.Columns.Add(Description_)

        Currency_.DataPropertyName = "Currency_"                                  'COLONNA Currency
        Currency_.HeaderText = AppGlobals.Translation.SIE_Lettura("D_000007")
        Currency_.Name = "Currency_"
        Currency_.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgMemoDescriptions.Columns.Add(Currency_)

        Amount.DataPropertyName = "Amount"                               'COLONNA Amount
        Amount.HeaderText = AppGlobals.Translation.SIE_Lettura("D_000010")
        Amount.Name = "Amount"
        Amount.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgMemoDescriptions.Columns.Add(Amount)

        IDKEY.DataPropertyName = "IDKEY"                               'COLONNA IDKEY 
        IDKEY.HeaderText = "IDKEY"
        IDKEY.Name = "IDKEY"
        IDKEY.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        IDKEY.Visible = False                          ' <--- INVISIBILE POSSIAMO NASCONDERLO
        dgMemoDescriptions.Columns.Add(IDKEY)

        DecodIDKey.DataPropertyName = "DecodIDKey"                           'COLONNA DecodIDKey
        DecodIDKey.HeaderText = AppGlobals.Translation.SIE_Lettura("D_000058")
        DecodIDKey.Name = "DecodIDKey"
        DecodIDKey.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgMemoDescriptions.Columns.Add(DecodIDKey)

        RatingCol.DataPropertyName = "Rating"                                  'COLONNA Rating
        RatingCol.HeaderText = AppGlobals.Translation.SIE_Lettura("D_000082")
        RatingCol.Name = "Rating"
        RatingCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgMemoDescriptions.Columns.Add(RatingCol)

        Descriptions.DefaultView.Sort = "Rating DESC"

        'elimina quelli con rating basso
        Dim DTR As DataTable = Descriptions.Clone
        ' Rounds half the best score up: a best of 3 gives 2, 1 gives 1, and 0 gives 0, so with no
        ' matches every row is kept.
        Dim MinRating As Integer = Int(Rating / 2 + 0.5)        'di norma l'argomento piu centrato dovrebbe avere Rating = dico.Count

        For i As Integer = 0 To Descriptions.Rows.Count - 1
            If Descriptions.Rows(i).Item("Rating") >= MinRating Then
                Dim NR As DataRow = DTR.NewRow
                For j As Integer = 0 To Descriptions.Columns.Count - 1
                    ' Copies by column position, which lines up because DTR is a Clone of the
                    ' schema of Descriptions.
                    NR(j) = Descriptions.Rows(i).Item(j)
                Next
                DTR.Rows.Add(NR)
            End If
        Next

        DTR.DefaultView.Sort = "Rating DESC"

        'COLLEGA AL DATAGRID IL DATATABLE            
        dgMemoDescriptions.DataSource = DTR

        ' Sorting the bound grid on Description_ re-sorts the view of DTR, so rows show
        ' alphabetically by description rather than in the Rating order set above.
        dgMemoDescriptions.Sort(dgMemoDescriptions.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

End Class
