''' <summary>
''' The licence row: New (LicenseInfo.Designer.vb) reads it, Salva writes it back, every value
''' encrypted as text. A database without the row is unlicensed: no code, no dates, no
''' transactions.
''' </summary>
Partial Public Class LicenseInfo

    Public Property IdHw As String
        Get
            Return _IDHW
        End Get
        Set(value As String)
            _IDHW = value
        End Set
    End Property

    Public Property CodiceLicenza As String
        Get
            Return _CodiceLicenza
        End Get
        Set(value As String)
            _CodiceLicenza = value
        End Set
    End Property

    ''' <summary>
    ''' When the disclaimer was accepted.
    ''' </summary>
    Public Property DataDisclaimer As Date
        Get
            Return _DataAccettazioneIniziale
        End Get
        Set(value As Date)
            _DataAccettazioneIniziale = value
        End Set
    End Property

    ''' <summary>
    ''' Start of the trial.
    ''' </summary>
    Public Property DataAttivazione As Date
        Get
            Return _DataInizioPeriodoDiProva
        End Get
        Set(value As Date)
            _DataInizioPeriodoDiProva = value
        End Set
    End Property

    ''' <summary>
    ''' Last payment: the licence runs for a year from it.
    ''' </summary>
    Public Property DataAcquisto As Date
        Get
            Return _DataUltimoPagamento
        End Get
        Set(value As Date)
            _DataUltimoPagamento = value
        End Set
    End Property

    ''' <summary>
    ''' Transactions bought with the licence (-1 = no limit), 0 when none was bought.
    ''' </summary>
    Public Property Taglio As Integer
        Get
            Return _NumeroSessioniAcquistate
        End Get
        Set(value As Integer)
            _NumeroSessioniAcquistate = value
        End Set
    End Property

    ''' <summary>
    ''' Transactions (payment links) left.
    ''' </summary>
    Public Property NumeroTransazioni As Integer
        Get
            Return _NumeroSessioniResidue
        End Get
        Set(value As Integer)
            _NumeroSessioniResidue = value
        End Set
    End Property

    Public Property Pilota As Boolean
        Get
            Return _UtentePilota
        End Get
        Set(value As Boolean)
            _UtentePilota = value
        End Set
    End Property

    ''' <summary>
    ''' 1 when the licence covers more than one company (Stripe key).
    ''' </summary>
    Public Property MultiAzienda As Integer
        Get
            Return _MultiKey
        End Get
        Set(value As Integer)
            _MultiKey = value
        End Set
    End Property

    ''' <summary>
    ''' 1 when the licence includes the connection with invoicing (complete customer data).
    ''' </summary>
    Public Property ConnInvoices As Integer
        Get
            Return _ConnInvoices
        End Get
        Set(value As Integer)
            _ConnInvoices = value
        End Set
    End Property

    ''' <summary>
    ''' Starts since the last licence check.
    ''' </summary>
    Public Property NumeroGiorniCheck As Integer
        Get
            Return _NumeroSessioniSenzaControllo
        End Get
        Set(value As Integer)
            _NumeroSessioniSenzaControllo = value
        End Set
    End Property

    ''' <summary>
    ''' Changes of a Stripe key still allowed; SIE_ModificaSkeyTrials stores it.
    ''' </summary>
    Public Property SIE_SkeyEntryTrials As Integer
        Get
            Return _ChangedSkKey
        End Get
        Set(value As Integer)
            _ChangedSkKey = value
        End Set
    End Property

    ''' <summary>
    ''' The last save's error, "" after a good one.
    ''' </summary>
    Public ReadOnly Property Errore As String
        Get
            Return _Mex
        End Get
    End Property

    ''' <summary>
    ''' The disclaimer has not been accepted yet.
    ''' </summary>
    Public ReadOnly Property SistemaDemo As Boolean
        Get
            Return _DataAccettazioneIniziale = DefaultDate
        End Get
    End Property

    ''' <summary>
    ''' No licence code yet: the licence window must be shown.
    ''' </summary>
    Public ReadOnly Property AcquistaLicenza As Boolean
        Get
            Return fnIsemptyString(_CodiceLicenza)
        End Get
    End Property

    ''' <summary>
    ''' A licence code was given but neither the trial nor a purchase has started.
    ''' </summary>
    Public ReadOnly Property PrimaAttivazione As Boolean
        Get
            Return Not AcquistaLicenza AndAlso _DataInizioPeriodoDiProva = DefaultDate AndAlso _DataUltimoPagamento = DefaultDate
        End Get
    End Property

    ''' <summary>
    ''' -1 while nothing has been paid (trial version), 1 after a payment.
    ''' </summary>
    Public ReadOnly Property LicenseState As Integer
        Get
            Return IIf(_DataUltimoPagamento = DefaultDate, -1, 1)
        End Get
    End Property

    ''' <summary>
    ''' The licence holder's e-mail as the licence web service has it, "" when it answers no.
    ''' </summary>
    Public ReadOnly Property AdminEmail As String
        Get
            Dim WS As New SellaTra.SieWS
            WS.SIE_WebServiceUrl = WebServiceUrl
            WS.SIE_P_L_CodiceLicenza = _CodiceLicenza
            If WS.SIE_M_GetCaricaTuttoStripe() Then Return WS.SIE_P_C_Email
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' The plain Stripe key of an SKEYS ID.
    ''' </summary>
    Default Public ReadOnly Property Item(ID As Long) As String
        Get
            Return _Keys(ID)
        End Get
    End Property

    Public ReadOnly Property NumeroChiavi As Integer
        Get
            Return _Keys.Count
        End Get
    End Property

    ''' <summary>
    ''' No Stripe key stored yet: the configurator must open.
    ''' </summary>
    Public ReadOnly Property GoToConfig As Boolean
        Get
            Return _Keys.Count = 0
        End Get
    End Property

    ''' <summary>
    ''' Reads the Stripe keys of SKEYS, undoing the two encryptions ConfiguratorForm puts on them.
    ''' </summary>
    Public Sub UpdateKeyColl()
        SIE_OpenConnection(False)
        Dim Chiavi As DataTable = Database.SIE_LeggiTab("SELECT ID, STRIPECODE FROM SKEYS", _Mex)
        SIE_CloseConnection()
        _Keys.Clear()
        For Each R As DataRow In Chiavi.Rows
            If R("STRIPECODE") IsNot DBNull.Value Then _Keys(R("ID")) = SIE_DeCrypter(definizionedoppiaDescryptazione(R("STRIPECODE")), "")
        Next
    End Sub

    ''' <summary>
    ''' Takes the start counter from the row New read.
    ''' </summary>
    Public Sub CaricaConfig()
        If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then _NumeroSessioniSenzaControllo = Val(ReadValue("Field13"))
    End Sub

    Public Sub Salva()
        Scrivi(False)
    End Sub

    ''' <summary>
    ''' Stores only the Stripe key changes left; until the first one the field stays empty, which
    ''' New reads as 4.
    ''' </summary>
    Public Sub SIE_ModificaSkeyTrials()
        Scrivi(True)
    End Sub

    Private Sub Scrivi(SoloSkKey As Boolean)
        _Mex = ""
        SIE_OpenConnection(False)
        DT = Database.SIE_LeggiTab(QuerySelezione, _Mex)
        If DT IsNot Nothing Then
            If DT.Rows.Count = 0 Then DT.Rows.Add(DT.NewRow())
            If SoloSkKey Then
                Cifra(GotoSwapLoop.KeyChangedSkKey, _ChangedSkKey)
            Else
                Cifra(GotoSwapLoop.KeyHardwareId, _IDHW)
                Cifra(GotoSwapLoop.KeyInitialAcceptanceDate, _DataAccettazioneIniziale)
                Cifra(GotoSwapLoop.KeyCurrentCode, _CodiceLicenza)
                Cifra(GotoSwapLoop.KeyTrialStartDate, _DataInizioPeriodoDiProva)
                Cifra(GotoSwapLoop.KeyLastPaymentDate, _DataUltimoPagamento)
                Cifra(GotoSwapLoop.KeyPurchasedSessions, _NumeroSessioniAcquistate)
                Cifra(GotoSwapLoop.KeyRemainingSessions, _NumeroSessioniResidue)
                Cifra(GotoSwapLoop.KeyPilotUser, _UtentePilota)
                Cifra(GotoSwapLoop.KeyMultiKey, _MultiKey)
                Cifra(GotoSwapLoop.KeyConnInvoices, _ConnInvoices)
                Cifra("Field11", _InibSplashSounds)
                Cifra("Field12", _AutomaticCredential)
                Cifra("Field13", _NumeroSessioniSenzaControllo)
            End If
            Database.SIE_ScriviTab(QuerySelezione, DT, _Mex)
        End If
        SIE_CloseConnection()
    End Sub

    Private Sub Cifra(Campo As String, Valore As Object)
        If Valore Is Nothing Then
            DT.Rows(0)(Campo) = DBNull.Value
        Else
            DT.Rows(0)(Campo) = definizioneCryptazione(CStr(Valore), "")
        End If
    End Sub

End Class
