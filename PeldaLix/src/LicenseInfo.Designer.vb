Partial Public Class LicenseInfo
    Private DT As DataTable
    Private QuerySelezione As String = GotoSwapLoop.LicenseQuery
    Private _IDHW As String
    Private _DataAccettazioneIniziale As Date
    Private _CodiceLicenza As String
    Private _DataInizioPeriodoDiProva As Date
    Private _DataUltimoPagamento As Date
    Private _NumeroSessioniAcquistate As Integer
    Private _NumeroSessioniResidue As Integer
    Private _UtentePilota As Boolean
    Private _Mex As String = ""
    Private _NumeroSessioniSenzaControllo As Integer
    Private _ChangedSkKey As Integer = 0
    Private _Keys As New Dictionary(Of Long, String)
    Private _MultiKey As Integer = 0
    Private _ConnInvoices As Integer = 0
    Private _InibSplashSounds As Integer = 0
    Private _AutomaticCredential As Integer
    Public Property SIE_InibSplashSounds() As Integer
        Get
            Return _InibSplashSounds
        End Get
        Set
            _InibSplashSounds = Value
        End Set
    End Property
    Public Property SIE_AutomaticCredential() As Integer
        Get
            Return _AutomaticCredential
        End Get
        Set
            _AutomaticCredential = Value
        End Set
    End Property

    Public Sub New()
        SIE_OpenConnection(False)
        DT = Database.SIE_LeggiTab(QuerySelezione, "")
        SIE_CloseConnection()

        If Not DT Is Nothing Then
            If DT.Rows.Count = 0 Then
                _DataAccettazioneIniziale = DefaultDate
                _DataInizioPeriodoDiProva = DefaultDate
                _DataUltimoPagamento = DefaultDate
            Else
                _IDHW = ReadValue(GotoSwapLoop.KeyHardwareId)
                _DataAccettazioneIniziale = ReadValueD(GotoSwapLoop.KeyInitialAcceptanceDate)
                _CodiceLicenza = ReadValue(GotoSwapLoop.KeyCurrentCode)
                _DataInizioPeriodoDiProva = ReadValueD(GotoSwapLoop.KeyTrialStartDate)
                _DataUltimoPagamento = ReadValueD(GotoSwapLoop.KeyLastPaymentDate)
                _NumeroSessioniAcquistate = ReadValue(GotoSwapLoop.KeyPurchasedSessions)
                _NumeroSessioniResidue = ReadValue(GotoSwapLoop.KeyRemainingSessions)
                _UtentePilota = ReadValue(GotoSwapLoop.KeyPilotUser)
                If ReadValue(GotoSwapLoop.KeyChangedSkKeyCheck) Is Nothing Then
                    _ChangedSkKey = 4
                Else
                    _ChangedSkKey = Val(ReadValue(GotoSwapLoop.KeyChangedSkKey))
                End If
                _MultiKey = ReadValue(GotoSwapLoop.KeyMultiKey)
                _ConnInvoices = ReadValue(GotoSwapLoop.KeyConnInvoices)
                If Not ReadValue("Field11") Is Nothing Then
                    _InibSplashSounds = ReadValue("Field11")
                End If
                If Not ReadValue("Field12") Is Nothing Then
                    _AutomaticCredential = ReadValue("Field12")
                End If
            End If
            UpdateKeyColl()
        End If

    End Sub

    Private Function ReadValue(Fld As String) As Object

        If DT.Rows.Count > 0 Then
            If DT.Rows(0).Item(Fld) IsNot DBNull.Value Then
                Return SIE_DeCrypter(CStr(DT.Rows(0).Item(Fld)), "")
            Else
                Return Nothing
            End If
        Else
            Return DBNull.Value
        End If
    End Function
    Private Function ReadValueD(Fld As String) As Object

        If DT.Rows.Count > 0 Then
            If DT.Rows(0).Item(Fld) IsNot DBNull.Value Then
                Return SIE_DeCrypter(CStr(DT.Rows(0).Item(Fld)), "")
            Else
                Return DefaultDate
            End If
        Else
            Return DefaultDate
        End If
    End Function

End Class
