''' <summary>
''' Traduttore dell'interfaccia, costruito dal testo di un file lingua (Italiano, English).
''' Il file ha una voce per riga, CHIAVE=testo; le righe che iniziano con ' sono commenti e \n nel
''' testo va a capo. Le chiavi sono i codici dei messaggi (M_000001, D_000001), i numeri e i Name
''' dei form e dei controlli.
''' </summary>
Public Class Traslation
    Private ReadOnly _Testi As New Dictionary(Of String, String)
    Private ReadOnly _Parametri As New List(Of Object)

    Public Sub New(ByVal TestoLingua As String)
        For Each Riga As String In (TestoLingua & "").Split(ControlChars.Lf)
            Riga = Riga.TrimEnd(ControlChars.Cr)
            Dim Uguale As Integer = Riga.IndexOf("="c)
            If Uguale > 0 AndAlso Not Riga.StartsWith("'") Then
                ' A key given twice keeps its last text.
                _Testi(Riga.Substring(0, Uguale).Trim) = Riga.Substring(Uguale + 1).Replace("\n", vbCrLf)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Accoda un parametro per la prossima SIE_Lettura: il primo va al posto di {0}, il secondo di {1}, ...
    ''' </summary>
    Public WriteOnly Property SIE_ParametriAdd As Object
        Set(ByVal value As Object)
            _Parametri.Add(value)
        End Set
    End Property

    ''' <summary>
    ''' Testo della chiave (stringa o numero) con i parametri accodati al loro posto; la lettura
    ''' svuota i parametri. Una chiave che il file non ha torna com'e'.
    ''' </summary>
    Public Function SIE_Lettura(ByVal Chiave As Object) As String
        Dim Testo As String = Nothing
        If Not _Testi.TryGetValue(Chiave & "", Testo) Then Testo = Chiave & ""
        For Indice As Integer = 0 To _Parametri.Count - 1
            Testo = Testo.Replace("{" & Indice & "}", CStr(_Parametri(Indice)))
        Next
        _Parametri.Clear()
        Return Testo
    End Function

    ''' <summary>
    ''' Traduce il form e, uno per uno, tutti i controlli che contiene: chi ha una voce per il suo
    ''' Name prende quel testo come Text, gli altri restano come sono.
    ''' </summary>
    Public Sub SIE_TraslationForm(ByVal frm As Control)
        Dim Testo As String = Nothing
        If _Testi.TryGetValue(frm.Name, Testo) Then frm.Text = Testo
        For Each Controllo As Control In frm.Controls
            SIE_TraslationForm(Controllo)
        Next
    End Sub
End Class
