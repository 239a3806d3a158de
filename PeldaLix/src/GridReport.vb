Public Class GridReport
    Private _ColGridName As Collection
    Private _ColGridTitle As Collection
    Public Enum SelectionType2
        All = 1
        Payed = 2
        Umpayed = 3
    End Enum
    Private _SelectionType As SelectionType2
    Private _EasyReport As Boolean
    Private _Titles As Collection
    Private _Reconciliation As Boolean
    Private _ID As Long
    Private _Conciliacion As String = ""
    ''' <summary>
    ''' Status the payment gateway gives a paid payment in the report.
    ''' </summary>
    Private Const Pagato As String = "paid"

    Public WriteOnly Property SelectionType As SelectionType2
        Set(value As SelectionType2)
            _SelectionType = value
        End Set
    End Property

    ''' <summary>
    ''' True for the reconciliation: ChargeData also counts the payments (ID) and totals them by
    ''' status and currency (Conciliacion).
    ''' </summary>
    Public WriteOnly Property Reconciliation As Boolean
        Set(value As Boolean)
            _Reconciliation = value
        End Set
    End Property

    Public ReadOnly Property ID As Long
        Get
            Return _ID
        End Get
    End Property

    Public ReadOnly Property Conciliacion As String
        Get
            Return _Conciliacion
        End Get
    End Property

    ''' <summary>
    ''' The payments of the last StripePay report (the CSV file it writes in the temp folder: a
    ''' header line, then one payment a line, fields separated by Chr(254)) that match the
    ''' selection: paid, not paid, or all.
    ''' </summary>
    Public Function ChargeData() As DataTable
        Dim DT As New DataTable
        Dim Righe() As String = IO.File.ReadAllLines(IO.Path.GetTempPath() & StripePay.ExternalStrings.CsvFileName)
        For Each Campo As String In Righe(0).Split(ChrW(254))
            DT.Columns.Add(Campo)
        Next
        ' The amounts are written with a point for decimals.
        DT.Locale = Globalization.CultureInfo.InvariantCulture
        DT.Columns("Amount").DataType = GetType(Decimal)
        For i As Integer = 1 To Righe.Length - 1
            Dim Campi() As String = Righe(i).Split(ChrW(254))
            Dim Pagata As Boolean = Campi(DT.Columns("Status").Ordinal) = Pagato
            If _SelectionType = SelectionType2.All Or Pagata = (_SelectionType = SelectionType2.Payed) Then DT.Rows.Add(Campi)
        Next
        If _Reconciliation Then
            _ID = DT.Rows.Count
            _Conciliacion = ""
            For Each Totale As String In Totali(DT, "Status")
                _Conciliacion &= Totale & " "
            Next
            _Conciliacion = _Conciliacion.Trim
        End If
        Return DT
    End Function

    ''' <summary>
    ''' One line per buyer (e-mail) and currency: number of payments and their total.
    ''' </summary>
    Public Function ChargeDataByBuyer() As Collection
        Return Totali(ChargeData(), "Email")
    End Function

    ''' <summary>
    ''' Groups the payments by the given column and the currency: "value currency: count, total".
    ''' </summary>
    Private Function Totali(DT As DataTable, Colonna As String) As Collection
        Dim Conti As New Dictionary(Of String, Integer)
        Dim Somme As New Dictionary(Of String, Decimal)
        For Each Riga As DataRow In DT.Rows
            Dim Chiave As String = Riga(Colonna) & " " & Riga("Currency")
            If Not Conti.ContainsKey(Chiave) Then
                Conti(Chiave) = 0
                Somme(Chiave) = 0
            End If
            Conti(Chiave) += 1
            Somme(Chiave) += CDec(Riga("Amount"))
        Next
        Dim Risultato As New Collection
        For Each Chiave As String In Conti.Keys
            Risultato.Add(Chiave & ": " & Conti(Chiave) & ", " & Somme(Chiave).ToString("0.00"))
        Next
        Return Risultato
    End Function

    Sub New()
        _ColGridName = New Collection()
        _ColGridTitle = New Collection()
        _EasyReport = False
        _Titles = New Collection()
    End Sub
End Class
