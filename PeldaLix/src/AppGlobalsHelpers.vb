Partial Module AppGlobals
    ''' <summary>
    ''' Design-time positions of the controls SIE_Offset has moved, so every layout starts from them.
    ''' </summary>
    Private PosizioniDesigner As New Runtime.CompilerServices.ConditionalWeakTable(Of Control, Object)

    ''' <summary>
    ''' Gives Database the program's connection string and opens it; Transaction True begins the
    ''' transaction that SIE_EseguiQuery(…, True) and SIE_Commit use.
    ''' </summary>
    Public Sub SIE_OpenConnection(Transaction As Boolean)
        Database.SIE_ConnectionString = SolteVo.SolteVo.SIE_ConnectionString
        Database.SIE_OpenConn("", Transaction)
    End Sub

    Public Sub SIE_CloseConnection()
        Database.SIE_closeConnection()
    End Sub

    ''' <summary>
    ''' DES text encryption of ValvaDor.Crypto with the given key; SIE_DeCrypter reverses it.
    ''' </summary>
    Public Function definizioneCryptazione(Testo As String, Chiave As String) As String
        Return New ValvaDor.Crypto().SIE_EncryptText(Testo, Chiave)
    End Function

    Public Function SIE_DeCrypter(Testo As String, Chiave As String) As String
        Return New ValvaDor.Crypto().SIE_DecryptText(Testo, Chiave)
    End Function

    ''' <summary>
    ''' The second layer put on Stripe keys: ValvaDor.Crypto's AES SK form.
    ''' </summary>
    Public Function definizionedoppiaCryptazione(Testo As String) As String
        Return New ValvaDor.Crypto().SIE_EncryptTextSK(Testo)
    End Function

    Public Function definizionedoppiaDescryptazione(Testo As String) As String
        Return New ValvaDor.Crypto().SIE_DecryptTextSK(Testo)
    End Function

    ''' <summary>
    ''' Amount text (typed, or shown as "1234,50") shown with two decimals after a comma; empty
    ''' text stays empty. SolteVo.ZALVIRIOFunViaPunti turns it back into a number.
    ''' </summary>
    Public Function eStr2Amount(Importo As String) As String
        If Importo.Trim = "" Then Return ""
        Return SolteVo.SolteVo.ZALVIRIOFunFormattaTotali(SolteVo.SolteVo.ZALVIRIOFunViaPunti(Importo))
    End Function

    ''' <summary>
    ''' Date text for the licence web service.
    ''' </summary>
    Public Function FormatDate(Data As Date) As String
        Return Data.ToString("yyyy-MM-dd HH:mm:ss")
    End Function

    ''' <summary>
    ''' The report dialog's date boxes accept only text that reads as a date.
    ''' </summary>
    Public Function SIE_ControlloFormato(Txt As TextBox) As Boolean
        Return IsDate(Txt.Text)
    End Function

    Public Sub CenterForm(Frm As Form)
        Dim Area As Rectangle = Screen.FromControl(Frm).WorkingArea
        Frm.Location = New Point(Area.Left + (Area.Width - Frm.Width) \ 2, Area.Top + (Area.Height - Frm.Height) \ 2)
    End Sub

    ''' <summary>
    ''' Position of a control of the payment forms in layout 0 (all ten customer rows, 23 points
    ''' apart from Y 103), 1 (only the postal code, row 2) or 2 (none): the control moves up by the
    ''' hidden rows above its design-time position.
    ''' </summary>
    Public Function SIE_Offset(Obj As Control, Layout As Integer) As Point
        Dim P As Point = PosizioniDesigner.GetValue(Obj, Function(c) c.Location)
        Dim Righe As Integer = 0
        For Riga As Integer = 0 To 9
            If Layout > 0 AndAlso 113 + Riga * 23 < P.Y AndAlso Not (Layout = 1 And Riga = 2) Then Righe += 1
        Next
        Return New Point(P.X, P.Y - Righe * 23)
    End Function

    ''' <summary>
    ''' Index of the grid row whose cell in column Colonna holds Valore (a key or a text), -1 when
    ''' none does.
    ''' </summary>
    Public Function SIE_GetRowFromID(Grid As DataGridView, Colonna As Integer, Valore As Object) As Integer
        For Each R As DataGridViewRow In Grid.Rows
            If Convert.ToString(R.Cells(Colonna).Value) = Convert.ToString(Valore) Then Return R.Index
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Index, in the DataTable bound to the grid, of the row shown at grid row Riga (the grid may be
    ''' sorted), found through the key in column Colonna; -1 when Riga is no row.
    ''' </summary>
    Public Function SIE_GetRowFromRowIndex(Grid As DataGridView, Riga As Integer, Colonna As Integer) As Integer
        If Riga < 0 OrElse Riga >= Grid.Rows.Count Then Return -1
        Dim Tabella As DataTable = Grid.DataSource
        Dim Chiave As Object = Grid.Rows(Riga).Cells(Colonna).Value
        For i As Integer = 0 To Tabella.Rows.Count - 1
            If Tabella.Rows(i).RowState <> DataRowState.Deleted AndAlso Tabella.Rows(i)(Grid.Columns(Colonna).DataPropertyName).Equals(Chiave) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Refuses the keys the field does not take: amounts take digits and separators, e-mail
    ''' addresses letters, digits and @ . _ - +.
    ''' </summary>
    Public Sub SIE_Only_Type(Txt As TextBox, Tipo As ValidationType)
        AddHandler Txt.KeyPress, Sub(sender As Object, e As KeyPressEventArgs)
                                     If Char.IsControl(e.KeyChar) Then Exit Sub
                                     If Tipo = ValidationType.Only_Numbers Then e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "."c OrElse e.KeyChar = ","c)
                                     If Tipo = ValidationType.Only_Email Then e.Handled = Not (Char.IsLetterOrDigit(e.KeyChar) OrElse "@._-+".Contains(e.KeyChar))
                                 End Sub
    End Sub

    ''' <summary>
    ''' Language names from the Languages table.
    ''' </summary>
    Public Sub SIE_DefCbo_Languages(Cbo As ComboBox)
        For Each R As DataRow In Lingue().Rows
            Cbo.Items.Add(R("Language_"))
        Next
    End Sub

    ''' <summary>
    ''' The code (Abbreviation) of a language name of the Languages table, "" for any other text.
    ''' </summary>
    Public Function defValue(Lingua As String) As String
        For Each R As DataRow In Lingue().Rows
            If CStr(R("Language_")) = Lingua Then Return CStr(R("Abbreviation"))
        Next
        Return ""
    End Function

    Private Function Lingue() As DataTable
        SIE_OpenConnection(False)
        Lingue = Database.SIE_LeggiTab("SELECT Language_, Abbreviation FROM Languages ORDER BY Language_", "")
        SIE_CloseConnection()
    End Function

    ''' <summary>
    ''' The two-letter country codes Stripe takes in an address.
    ''' </summary>
    Public Sub SIE_DefCbo_Country(Cbo As ComboBox)
        Cbo.Items.AddRange(Regioni(Function(r) r.TwoLetterISORegionName).ToArray())
    End Sub

    ''' <summary>
    ''' The ISO currency codes, e.g. EUR.
    ''' </summary>
    Public Function SIE_Currency() As Collection
        SIE_Currency = New Collection
        For Each Valuta As String In Regioni(Function(r) r.ISOCurrencySymbol)
            SIE_Currency.Add(Valuta)
        Next
    End Function

    Private Function Regioni(Campo As Func(Of Globalization.RegionInfo, String)) As List(Of String)
        Return Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.SpecificCultures).Select(Function(c) Campo(New Globalization.RegionInfo(c.Name))).Distinct().OrderBy(Function(s) s).ToList()
    End Function

    ''' <summary>
    ''' The Stripe keys (companies) of SKEYS: Description shown, ID as SelectedValue, the first
    ''' selected unless Vuota.
    ''' </summary>
    Public Sub SIE_StripeKeyCbo(Cbo As ComboBox, Vuota As Boolean)
        SIE_OpenConnection(False)
        Dim Chiavi As DataTable = Database.SIE_LeggiTab("SELECT ID, Description FROM SKEYS ORDER BY ID", "")
        SIE_CloseConnection()
        Cbo.DisplayMember = "Description"
        Cbo.ValueMember = "ID"
        Cbo.DataSource = Chiavi
        If Vuota Then Cbo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Asks Stripe (StripePay) whether the payment was paid.
    ''' </summary>
    Public Function fnVerificaStripePyament(PaymentID As String, Chiave As String) As Boolean
        Dim SP As New StripePay.StripePay
        SP.SIE_PaymentParameters.SIE_sk_live_Key = Chiave
        SP.SIE_ParametersOutput.SIE_PaymentID = PaymentID
        Return SP.SIE_CheckPayment()
    End Function

    ''' <summary>
    ''' E-mails a notice to the vendor through the licence web service.
    ''' </summary>
    Public Sub SIE_SendMessageEmail(Testo As String)
        Dim WS As New SellaTra.SieWS
        WS.SIE_WebServiceUrl = WebServiceUrl
        WS.SIE_P_STestoEmail = Testo
        WS.SIE_P_L_IDHW = License.IdHw
        WS.SIE_P_C_Email = Ct_SIE_Mail_Info_PeldaLix
        WS.SIE_M_EmailIDHW()
    End Sub

    ''' <summary>
    ''' Opens a web page or a document with the system: on Windows as Process.Start opens it, elsewhere through
    ''' xdg-open (Mono hands no URL or document to the desktop itself), a path's backslashes read as MONO_IOMAP
    ''' reads them.
    ''' </summary>
    Public Sub SIE_OpenWithSystem(Target As String)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Process.Start(Target)
        Else
            Process.Start("xdg-open", """" & Target.Replace("\", "/") & """")
        End If
    End Sub
End Module
