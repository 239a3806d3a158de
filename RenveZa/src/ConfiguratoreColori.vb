Imports SIE_Translator
Imports EvvaTor
Imports SieDb.DB

''' <summary>
''' The palette lives twice: in the private fields and in PallettePersonale. ZALVIRIO_ColoraForm
''' and ZALVIRIO_SalvaColori use only the fields.
''' </summary>
Public Class ConfigurazioneColori

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
    'La classe ConfigurazioneColori permette di gestire la paletta di colori di ogni utente.
    '
    'Le voci che possono cambiare colore sono le seguenti:
    '- Sfondo finestra
    '- Sfondo button
    '- Sfondo input griglia
    '- Testo finestra
    '- Testo button
    '- Testo link label
    '
    'La classe prevede la connessione al DB e alla tabella dove è memorizzata la paletta di colori dell'utente identificato mediante user_id.
    'Con ZALVIRIO_Carica i valori della paletta colori vengono popolati a partire dal codice utente che deve essere trasmesso alla classe.
    'Ove dovessero mancare i colori per l'utente verranno automaticamente caricati i colori standard ma senza aggiorniare il DB.
    '
    'La classe contiene le funzioni minime per la creazione ed esecuzione delle query per la gestione dei colori.
    '
    '    Revision history
    '
    '    Date       Version      Comments
    '    12/04/2017 1.0          Prima versione
    '
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////

    'Definizione delle variable
    Dim _SfondoFinestra As Color
    Dim _SfondoButton As Color
    Dim _SfondoInputGriglia As Color
    Dim _TestoFinestra As Color
    Dim _TestoButton As Color
    Dim _TestoLinkLabel As Color

    Dim _UserId As Long 'User Id dell'utente
    Dim ConfigColoriStandard As New ConfigurazioneStandard 'Oggetto per effettuare il richiamo alla classe per la gestione dei colori STANDARD
    Dim FlagNuovo As Boolean 'Flag che viene impostato a True qualora non ci siano i parametri per l'utente nella tabella colori. Viene poi utilizzato nella generazione della query SQL.
    Dim PallettePersonale As New ConfigurazionePersonale

    '**************************************************************************************************************************************************************************************
    'Definizione delle property per la connessione al DB e alla tabella
    '**************************************************************************************************************************************************************************************
    Public WriteOnly Property ZALVIRIO_ConnectionString As String
        Set(ByVal value As String)
            ' Shared through AppState and read by OpenConn on every load and save.
            AppState._strConn = value
        End Set
    End Property

    Dim ConnectionType
    Public WriteOnly Property ZALVIRIO_myConnType As SIE_myConnDBType
        Set(ByVal value As SIE_myConnDBType)
            ' ConnectionType has no declared type, so it is Nothing until this setter runs.
            ConnectionType = value
        End Set
    End Property

    ''' <summary>
    ''' Set ZALVIRIO_myConnType before this property, because ConnectionType is passed on as it
    ''' is at this moment.
    ''' </summary>
    Public WriteOnly Property ZALVIRIO_Connessione As Common.DbConnection
        Set(ByVal value As Common.DbConnection)
            AppState._mycon = value
            AppState._strConn = value.ConnectionString
            AppState.Database.SIE_myConnType = ConnectionType
            AppState.Database.SIE_Connection = AppState._mycon
        End Set
    End Property

    Public WriteOnly Property ZALVIRIO_UserID As Long
        Set(ByVal value As Long)
            _UserId = value
        End Set
    End Property

    '**************************************************************************************************************************************************************************************
    'Carica i dati della paletta personali
    '**************************************************************************************************************************************************************************************
    Public Sub ZALVIRIO_Carica()
        Dim RS As DataTable

        'Apre la tabella dove sono memorizzati i colori dell'utente
        OpenConn()
        Dim SQL As String = UiStrings.SqlLeggiColori & CStr(_UserId)
        RS = AppState.Database.SIE_LeggiTab(SQL, "")
        ' A DataTable keeps its rows after the connection closes, so RS can be read below.
        CloseConn()

        'Se i dati sulla tabella non erano presenti usa i colori STANDARD, 
        'altrimenti carica i colori
        If IsNothing(RS) Then
            Dim ColoriStandard As New ConfigurazioneStandard
            _SfondoFinestra = ColoriStandard.ZALVIRIO_SfondoFinestra
            _SfondoButton = ColoriStandard.ZALVIRIO_SfondoButton
            _SfondoInputGriglia = ColoriStandard.ZALVIRIO_SfondoInputGriglia
            _TestoFinestra = ColoriStandard.ZALVIRIO_TestoFinestra
            _TestoButton = ColoriStandard.ZALVIRIO_TestoButton
            _TestoLinkLabel = ColoriStandard.ZALVIRIO_TestoLinkLabel
            FlagNuovo = True

        Else
            ' Only the first row is read if the user has more than one.
            If RS.Rows.Count > 0 Then
                'I parametri dell'utente erano presenti nelle tabelle
                _SfondoFinestra = Color.FromArgb(RS.Rows(0).Item(UiStrings.CampoSfondoFinestra))
                _SfondoButton = Color.FromArgb(RS.Rows(0).Item(UiStrings.CampoSfondoButton))
                _SfondoInputGriglia = Color.FromArgb(RS.Rows(0).Item(UiStrings.CampoSfondoInputGriglia))
                _TestoFinestra = Color.FromArgb(RS.Rows(0).Item(UiStrings.CampoTestoFinestra))
                _TestoButton = Color.FromArgb(RS.Rows(0).Item(UiStrings.CampoTestoButton))
                _TestoLinkLabel = Color.FromArgb(RS.Rows(0).Item(UiStrings.CampoTestoLinkLabel))
                FlagNuovo = False
            Else
                Dim ColoriStandard As New ConfigurazioneStandard
                _SfondoFinestra = ColoriStandard.ZALVIRIO_SfondoFinestra
                _SfondoButton = ColoriStandard.ZALVIRIO_SfondoButton
                _SfondoInputGriglia = ColoriStandard.ZALVIRIO_SfondoInputGriglia
                _TestoFinestra = ColoriStandard.ZALVIRIO_TestoFinestra
                _TestoButton = ColoriStandard.ZALVIRIO_TestoButton
                _TestoLinkLabel = ColoriStandard.ZALVIRIO_TestoLinkLabel
                FlagNuovo = True
            End If
        End If

        'Memorizza i colori nella paletta colori personalizzata
        With PallettePersonale
            .ZALVIRIO_SfondoFinestra = _SfondoFinestra
            .ZALVIRIO_SfondoButton = _SfondoButton
            .ZALVIRIO_SfondoInputGriglia = _SfondoInputGriglia
            .ZALVIRIO_TestoFinestra = _TestoFinestra
            .ZALVIRIO_TestoButton = _TestoButton
            .ZALVIRIO_TestoLinkLabel = _TestoLinkLabel
        End With

    End Sub

    '**************************************************************************************************************************************************************************************
    'Restituisce l'oggetto palette colori personale dell'utente
    '**************************************************************************************************************************************************************************************
    Public ReadOnly Property ZALVIRIO_PallettePersonale() As ConfigurazionePersonale
        Get
            'Ricarica i colori personalizzati dal DB (onde evitare di avere delle configurazione non allineata col DB)
            ZALVIRIO_Carica()
            ' Because ZALVIRIO_Carica runs first, any colour set through this class but not
            ' yet saved with ZALVIRIO_SalvaColori is replaced by the database values. This
            ' applies to both the fields and the returned object. Each read also opens a
            ' connection. The same ConfigurazionePersonale instance is returned every time, so
            ' a caller keeping it sees later loads.
            Return PallettePersonale
        End Get
    End Property

    '**************************************************************************************************************************************************************************************
    'Gestisce le property dei colori
    '**************************************************************************************************************************************************************************************
    Public WriteOnly Property ZALVIRIO_SfondoFinestra As Color
        Set(ByVal Value As Color)
            ' Unlike the other colour setters, this one also updates PallettePersonale.
            PallettePersonale.ZALVIRIO_SfondoFinestra = Value
            _SfondoFinestra = Value
        End Set
    End Property

    Public Property ZALVIRIO_SfondoButton() As Color
        Get
            Return _SfondoButton
        End Get
        Set(ByVal Value As Color)
            _SfondoButton = Value
        End Set
    End Property

    Public Property ZALVIRIO_SfondoInputGriglia() As Color
        Get
            Return _SfondoInputGriglia
        End Get
        Set(ByVal Value As Color)
            _SfondoInputGriglia = Value
        End Set
    End Property

    Public Property ZALVIRIO_TestoFinestra() As Color
        Get
            Return _TestoFinestra
        End Get
        Set(ByVal Value As Color)
            _TestoFinestra = Value
        End Set
    End Property

    Public Property ZALVIRIO_TestoButton() As Color
        Get
            Return _TestoButton
        End Get
        Set(ByVal Value As Color)
            _TestoButton = Value
        End Set
    End Property

    Public Property ZALVIRIO_TestoLinkLabel() As Color
        Get
            Return _TestoLinkLabel
        End Get
        Set(ByVal Value As Color)
            _TestoLinkLabel = Value
        End Set
    End Property

    '**************************************************************************************************************************************************************************************
    'Gestione delle funzioni
    '**************************************************************************************************************************************************************************************

    '**************************************************************************************************************************************************************************************
    'Applica in automatico il colore alla maschera
    '**************************************************************************************************************************************************************************************
    Public Sub ZALVIRIO_ColoraForm(ByRef Contenitore As Control)
        'Lista delle sotto maschere MDI
        Dim ListaContenitori As Collection = AppState.EXPL.EsplodoControlli(Contenitore, EvvaTor.EsplodiControlli.TipoControllo.TipoContenitore)
        'Lista dei radiobutton, checkbox (cambiano in automatico)
        Dim ListaAutoChange As Collection = AppState.EXPL.EsplodoControlli(Contenitore)
        'Lista dei button (da differenziare)
        Dim ListaButton As Collection = AppState.EXPL.EsplodoControlli(Contenitore, EvvaTor.EsplodiControlli.TipoControllo.TipoButton)
        ' After the merge, the controls from both type lists are recoloured by the same rules
        ' as the rest.
        For Each c As Control In ListaButton
            ' Collection keys must be unique, ignoring case. Two controls with the same Name
            ' across these lists make Add throw, and nothing here catches it.
            ListaAutoChange.Add(c, c.Name)
        Next
        For Each c As Control In ListaContenitori
            ListaAutoChange.Add(c, c.Name)
        Next
        ListaButton = Nothing

        'Cambia il colore  di sfondo e di testo del form
        Try
            ' Each assignment has its own Try, so one failure does not stop the rest. WinForms
            ' throws when a colour with alpha below 255 is given to a control that does not
            ' support transparent backgrounds. A colour loaded from the table can carry any
            ' alpha.
            Contenitore.BackColor = _SfondoFinestra
        Catch ex As Exception

        End Try
        Try
            Contenitore.ForeColor = _TestoFinestra
        Catch ex As Exception

        End Try
        Dim Controllo As Control
        For Each Controllo In ListaAutoChange

            'Cambia il colore per i link label 
            'ATTENZIONE: una linklable deve sempre essere inserita all'interni di un Panel o un GroupBox
            If TypeOf Controllo Is LinkLabel And InStr(Controllo.Tag, UiStrings.IgnoraLinkLabel) = 0 Then
                Try
                    ' For a LinkLabel only BackColor and LinkColor change; ForeColor is left
                    ' as it is.
                    Controllo.BackColor = _SfondoFinestra
                Catch ex As Exception

                End Try
                Dim LL As LinkLabel = Controllo
                Try
                    LL.LinkColor = _TestoLinkLabel
                Catch ex As Exception

                End Try

                'Cambia il colore di tutte le label (INCLUSO frame)
            ElseIf (TypeOf Controllo Is TabPage Or TypeOf Controllo Is CheckBox Or
                   TypeOf Controllo Is Label Or TypeOf Controllo Is GroupBox Or
                   TypeOf Controllo Is RadioButton Or TypeOf Controllo Is ListBox Or TypeOf Controllo Is MenuStrip) And
                   InStr(Controllo.Tag, UiStrings.IgnoraControlli) = 0 Then

                Try
                    Controllo.BackColor = _SfondoFinestra
                Catch ex As Exception

                End Try

                Try
                    Controllo.ForeColor = _TestoFinestra
                Catch ex As Exception

                End Try

                'Cambia il colore di tutti i button
            ElseIf TypeOf Controllo Is Button And InStr(Controllo.Tag, UiStrings.IgnoraButton) = 0 Then
                Try
                    Controllo.BackColor = _SfondoButton
                Catch ex As Exception

                End Try

                Try
                    Controllo.ForeColor = _TestoButton
                Catch ex As Exception

                End Try
            End If
        Next Controllo
    End Sub

    '**************************************************************************************************************************************************************************************
    'Salvataggio della palettta colori
    '**************************************************************************************************************************************************************************************
    Public Sub ZALVIRIO_SalvaColori()
        Dim SQL As String

        ' FlagNuovo is read again from the table, so a save without a load first, or one after
        ' an INSERT, builds the statement that fits the stored row.
        OpenConn()
        Dim RS As DataTable = AppState.Database.SIE_LeggiTab(UiStrings.SqlLeggiColori & CStr(_UserId), "")
        CloseConn()
        FlagNuovo = IsNothing(RS) OrElse RS.Rows.Count = 0
        If FlagNuovo Then
            SQL = UiStrings.SqlInsertParte1
            SQL = SQL & UiStrings.SqlInsertParte2
            SQL = SQL & UiStrings.SqlInsertParte3
            SQL = SQL & UiStrings.SqlInsertParte4
            SQL = SQL & UiStrings.SqlInsertParte5
            SQL = SQL & UiStrings.SqlInsertParte6
            SQL = SQL & UiStrings.SqlInsertParte7
            SQL = SQL & UiStrings.SqlInsertParte8
            SQL = SQL & UiStrings.SqlInsertParte9
            ' Values are appended in a fixed order: user id, then the six colours in field
            ' order. The column list in SqlInsertParte1 to SqlInsertParte9 must follow the
            ' same order.
            SQL = SQL & CStr(_UserId) & UiStrings.SqlInsertSeparatore1
            SQL = SQL & CStr(ColoreToInt(_SfondoFinestra)) & UiStrings.SqlInsertSeparatore2
            SQL = SQL & CStr(ColoreToInt(_SfondoButton)) & UiStrings.SqlInsertSeparatore3
            SQL = SQL & CStr(ColoreToInt(_SfondoInputGriglia)) & UiStrings.SqlInsertSeparatore4
            SQL = SQL & CStr(ColoreToInt(_TestoFinestra)) & UiStrings.SqlInsertSeparatore5
            SQL = SQL & CStr(ColoreToInt(_TestoButton)) & UiStrings.SqlInsertSeparatore6
            SQL = SQL & CStr(ColoreToInt(_TestoLinkLabel)) & UiStrings.SqlInsertChiusura

        Else
            SQL = UiStrings.SqlUpdateTabella
            SQL = SQL & UiStrings.SqlUpdateSfondoFinestra & CStr(ColoreToInt(_SfondoFinestra))
            SQL = SQL & UiStrings.SqlUpdateSfondoButton & CStr(ColoreToInt(_SfondoButton))
            SQL = SQL & UiStrings.SqlUpdateSfondoInputGriglia & CStr(ColoreToInt(_SfondoInputGriglia))
            SQL = SQL & UiStrings.SqlUpdateTestoFinestra & CStr(ColoreToInt(_TestoFinestra))
            SQL = SQL & UiStrings.SqlUpdateTestoButton & CStr(ColoreToInt(_TestoButton))
            SQL = SQL & UiStrings.SqlUpdateTestoLinkLabel & CStr(ColoreToInt(_TestoLinkLabel))
            SQL = SQL & UiStrings.SqlUpdateWhereUserId & CStr(_UserId)
        End If

        OpenConn()
        AppState.Database.SIE_EseguiQuery(SQL, "", Nothing, False)
        CloseConn()

    End Sub

    '**************************************************************************************************************************************************************************************
    'Gestisce l'apertura e la chiusura della connessione al DB
    '**************************************************************************************************************************************************************************************
    Private Sub OpenConn()
        ' Every load and save opens from AppState._strConn, the text given through
        ' ZALVIRIO_ConnectionString or that of ZALVIRIO_Connessione, with the type given through
        ' ZALVIRIO_myConnType (SQL when none); a text that names its type overrides it at the next line.
        AppState.Database.SIE_myConnType = If(ConnectionType > SIE_myConnDBType.NonSpecificata, ConnectionType, SIE_myConnDBType.SQL)
        AppState.Database.SIE_ConnectionString = AppState._strConn
        AppState.Database.SIE_OpenConn("", False)
        AppState._mycon = AppState.Database.SIE_Connection
    End Sub
    ''' <summary>
    ''' Public so callers can close the shared connection.
    ''' </summary>
    Public Sub CloseConn()
        AppState.Database.SIE_closeConnection()
    End Sub

    '**************************************************************************************************************************************************************************************
    'Ritorna il corrispondente NUMERICO del COLORE
    '**************************************************************************************************************************************************************************************
    Private Function ColoreToInt(Colore As Color) As Integer
        ' Keeps the alpha channel, so opaque colours are negative. Standard window background
        ' 153,180,209 with alpha 255 is &HFF99B4D1, which is -6703919. ZALVIRIO_Carica
        ' rebuilds the colour from this value with Color.FromArgb.
        Return Colore.ToArgb()
    End Function

    '**************************************************************************************************************************************************************************************
    'Ripristino dei colori STANDARD sulla paletta corrente (non salva sul DB)
    '***********************************************************************
    Public Sub ZALVIRIO_RipristinaColori()
        ' Only the fields change. PallettePersonale and FlagNuovo stay as they were. Reading
        ' ZALVIRIO_PallettePersonale before ZALVIRIO_SalvaColori reloads the saved colours and
        ' drops this restore.
        Dim CoStan As New ConfigurazioneStandard
        _SfondoFinestra = CoStan.ZALVIRIO_SfondoFinestra
        _SfondoButton = CoStan.ZALVIRIO_SfondoButton
        _SfondoInputGriglia = CoStan.ZALVIRIO_SfondoInputGriglia
        _TestoFinestra = CoStan.ZALVIRIO_TestoFinestra
        _TestoButton = CoStan.ZALVIRIO_TestoButton
        _TestoLinkLabel = CoStan.ZALVIRIO_TestoLinkLabel
    End Sub

End Class

'///////////////////////////////////////////////////////////////////////////////////////////////////////////
'Richiamo della classe per convienzione colori STANDARD
'///////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class ConfigurazioneStandard

    ''' <summary>
    ''' FromArgb with three components gives alpha 255, so every standard colour is opaque.
    ''' </summary>
    Dim _SfondoFinestra As Color = Color.FromArgb(153, 180, 209)
    Dim _SfondoButton As Color = Color.FromArgb(153, 180, 209)
    Dim _SfondoInputGriglia As Color = Color.FromArgb(255, 255, 185)
    Dim _TestoFinestra As Color = Color.FromArgb(0, 0, 0)
    Dim _TestoButton As Color = Color.FromArgb(0, 0, 160)
    Dim _TestoLinkLabel As Color = Color.FromArgb(63, 72, 204)

    Public ReadOnly Property ZALVIRIO_SfondoFinestra() As Color
        Get
            Return _SfondoFinestra
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_SfondoButton() As Color
        Get
            Return _SfondoButton
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_SfondoInputGriglia() As Color
        Get
            Return _SfondoInputGriglia
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_TestoFinestra() As Color
        Get
            Return _TestoFinestra
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_TestoButton() As Color
        Get
            Return _TestoButton
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_TestoLinkLabel() As Color
        Get
            Return _TestoLinkLabel
        End Get
    End Property

End Class

'///////////////////////////////////////////////////////////////////////////////////////////////////////////
'Gestisce la clas per la configurazione PERSONALE della paletta colori
'///////////////////////////////////////////////////////////////////////////////////////////////////////////
Public Class ConfigurazionePersonale

    ''' <summary>
    ''' Every colour is Color.Empty until ZALVIRIO_Carica fills it.
    ''' </summary>
    Dim _SfondoFinestra As Color
    Dim _SfondoButton As Color
    Dim _SfondoInputGriglia As Color
    Dim _TestoFinestra As Color
    Dim _TestoButton As Color
    Dim _TestoLinkLabel As Color

    Public Property ZALVIRIO_SfondoFinestra() As Color
        Get
            Return _SfondoFinestra
        End Get
        Set(ByVal Value As Color)
            _SfondoFinestra = Value
        End Set
    End Property

    Public Property ZALVIRIO_SfondoButton() As Color
        Get
            Return _SfondoButton
        End Get
        Set(ByVal Value As Color)
            _SfondoButton = Value
        End Set
    End Property

    Public Property ZALVIRIO_SfondoInputGriglia() As Color
        Get
            Return _SfondoInputGriglia
        End Get
        Set(ByVal Value As Color)
            _SfondoInputGriglia = Value
        End Set
    End Property

    Public Property ZALVIRIO_TestoFinestra() As Color
        Get
            Return _TestoFinestra
        End Get
        Set(ByVal Value As Color)
            _TestoFinestra = Value
        End Set
    End Property

    Public Property ZALVIRIO_TestoButton() As Color
        Get
            Return _TestoButton
        End Get
        Set(ByVal Value As Color)
            _TestoButton = Value
        End Set
    End Property

    Public Property ZALVIRIO_TestoLinkLabel() As Color
        Get
            Return _TestoLinkLabel
        End Get
        Set(ByVal Value As Color)
            _TestoLinkLabel = Value
        End Set
    End Property

End Class
