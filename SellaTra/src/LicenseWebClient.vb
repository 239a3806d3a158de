Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' SieWS keeps the customer, license, payment, price-list and update data that it exchanges with a
''' license web service. Each public request method follows the same pattern. It concatenates
''' CreaRiga lines built from the current field values and sends them through CallWS. ErroreRisposta
''' then decides whether the call failed and records the error number and message. On success, the
''' method copies the decoded reply fields back into the private fields that the properties expose.
''' A failed call returns False and leaves the data fields as they were, apart from the error state
''' and, in one error branch, _IDHW.
''' </summary>
Public Class SieWS
    ''' <summary>
    ''' Most license-level requests send this value. AbilitazioneProvvisoria and its Stripe variant
    ''' overwrite it with the code the server returns, so later calls on the same instance use the
    ''' new code.
    ''' </summary>
    Private _CodiceLicenza As String
    Private _Cliente As String
    Private _Indirizzo As String
    Private _Cap As String
    Private _Localita As String
    Private _Provincia As String
    Private _CodFisc As String
    Private _PIVA As String
    Private _IDHW As String
    Private _Tel As String
    Private _Cell As String
    Private _Email As String
    ''' <summary>
    ''' Both SIE_P_A_IDProgramma and ZALVIRIO_P_L_IDProgramma use this one field, so setting either
    ''' changes what the other returns. SIE_M_Aggiornamento and ZALVIRIO_M_ScriviAggiornamento also
    ''' overwrite it from the reply.
    ''' </summary>
    Private _IDProgramma As String
    Private _Cmd As String
    Private _RispostaWS As String
    ''' <summary>
    ''' Kept as text rather than a number. ZALVIRIO_M_GetFlagInibizione and ZALVIRIO_M_Abilitazione
    ''' fill it, and SalvaDAti, SalvaPrezzoRinnovo and CamboFlagInibizione send it back unchanged.
    ''' </summary>
    Private _FlagInibizione As String
    Private _PrimoAcquisto As Integer
    ''' <summary>
    ''' Only ZALVIRIO_M_CamboFlagInibizione fills this field, from the server's reply, so it reads
    ''' Nothing until that call succeeds.
    ''' </summary>
    Private _OldFlagInibizione As String
    Private _MessaggioErrore As String
    ''' <summary>
    ''' ZALVIRIO_M_CaricoPrezzi fills this under fixed string keys. It is created empty here, so the
    ''' read-only property never returns Nothing.
    ''' </summary>
    Private _Prezzi As New Collection
    ''' <summary>
    ''' EsecuzioneQueries and Select10 send each element as its own command line. Their For Each
    ''' casts every element to String, so the collection must hold strings only. It starts empty,
    ''' and an empty collection sends just the two header lines.
    ''' </summary>
    Private _Queries As New Collection
    ''' <summary>
    ''' EsecuzioneQueries, CambioFlag4To2 and PulisciProve all write this counter, so it reflects
    ''' only the most recent of those three calls.
    ''' </summary>
    Private _NumeroQueriesEseguite As Integer
    Private _Licenze4 As String
    ''' <summary>
    ''' Holds "1" or "0" once the write-only Boolean property is assigned. Until then it is Nothing,
    ''' and String.Format in CreaRiga renders Nothing as an empty value.
    ''' </summary>
    Private _MessaggioFlag4To2 As String
    Private _Note As String
    ''' <summary>
    ''' Starts as an empty string, so ZALVIRIO_P_Avviso returns an empty string until
    ''' ZALVIRIO_M_Abilitazione decodes a warning.
    ''' </summary>
    Private _Avviso As String = ""
    ''' <summary>
    ''' ZALVIRIO_M_CambioFlag4To2 sends these license codes one per line. As with _Queries, every
    ''' element must be a string, because the loop casts each one.
    ''' </summary>
    Private _CollLicenze As New Collection

    Private _Multiaziendale As Integer

    Private _Multiutenza As Integer

    Private _Palmare As Integer

    Private _Vivaio As Integer

    Private _SoloQdC As Integer
    Private _Anni As Integer
    ''' <summary>
    ''' Only ZALVIRIO_M_GetFlagInibizione fills this field, and no request sends it.
    ''' </summary>
    Private _IDRivenditore As Long

    Private _Select As String
    ''' <summary>
    ''' Written by GetDate, the Stripe activation, load and validation calls, and
    ''' GetCaricaTuttoStripe. It holds whatever the last of them decoded.
    ''' </summary>
    Private _DataServer As Date
    Private _DataRegistrazione As Date
    ''' <summary>
    ''' Two methods fill this through Val: SIE_M_Aggiornamento and SIE_M_GetCaricaDatiLicenzaStripe.
    ''' A missing field therefore becomes 0 rather than raising an error.
    ''' </summary>
    Private _IDRecAggiornamento As Long
    ''' <summary>
    ''' Written by SIE_M_Aggiornamento through implicit conversion and by
    ''' ZALVIRIO_ChiusuraLicenzeDemo through Val. Only the second of these turns a missing field
    ''' into 0.
    ''' </summary>
    Private _NLicenzeDisattivate As Integer
    Private _SettimaneAggiuntiveProva As Integer
    ''' <summary>
    ''' ZALVIRIO_M_GetFlagInibizione assigns this from decoded text. SalvaDAti sends it through
    ''' CreaRiga's implicit string conversion, while SalvaPrezzoRinnovo passes it through
    ''' LanguageSettings.afg first.
    ''' </summary>
    Private _PrezzoRinnovo As Double
    '----
    '---- Campi aggiuntivi per stripe
    '----
    Private _SIndirizzo1 As String
    Private _SIndirizzo2 As String
    Private _SPostalCode As String
    Private _SProvinciaStato As String
    Private _SNazione As String
    Private _SPilota As Integer
    ''' <summary>
    ''' Starts at 0. SIE_P_SPrezzo, SIE_P_SVendita and the Stripe activation send it as it stands,
    ''' and the two Stripe load methods overwrite it.
    ''' </summary>
    Private _STaglio As Integer = 0
    Private _SNuovo As Integer
    Private _DataCreazione As Date
    Private _DataModifica As Date
    Private _DataUltimoPagamento As Date
    Private _SInizioProcPag As Date
    Private _SRegistrato As Integer
    ''' <summary>
    ''' SIE_M_AbilitazioneProvvisoriaStripe sends this through CreaRiga, where a Boolean becomes the
    ''' text "True" or "False". By contrast, the code maps _SMultiKey and _SFatturazione to "1" or
    ''' "0" with IIf.
    ''' </summary>
    Private _SValido As Boolean
    Private _SprezzoTaglio1 As Double
    Private _SprezzoTaglio2 As Double
    Private _SprezzoTaglio3 As Double
    Private _SMAXTaglio1 As Integer
    Private _SMAXTaglio2 As Integer
    Private _SMAXTaglio3 As Integer
    Private _SIVA As Double
    Private _SBollo As Double
    ''' <summary>
    ''' Sent only by SIE_M_ConvalidaOperazioni, together with the license code.
    ''' </summary>
    Private _SParametroConvalida As String
    Private _SGGProva As Integer
    Private _SPEC As String
    Private _SSID As String
    ''' <summary>
    ''' Only SIE_P_KEY fills this from a reply, and no request sends it.
    ''' </summary>
    Private _SSTKey As String
    Private _SMultiaziendale As Integer
    Private _STestoEmail As String
    Private _SDataDiscalimer As String
    Private _SMultiKey As Boolean
    Private _SFatturazione As Boolean
    Private _SPrezzo As Double
    Private _SDateLicenseView As String
    Private _SDateLicenseApproval As String
    Private _SDateUnfairClausesView As String
    Private _SDateUnfairClausesApproval As String
    ''' <summary>
    ''' Sent only by SIE_P_SVendita, together with the price and the four date strings.
    ''' </summary>
    Private _SIDPagamento As String
    Private _SCustomerID As String
    Private _TipoOperazione As String

    Private _PrivacyTrattamento As Integer

    Private _PrivacyNewsletter As Integer

    Private _PrivacyCommerciale As Integer
    '----
    '---- Campi per le mail generiche
    '----
    Private _Oggetto As String
    Private _Testo As String
    '----
    '----
    Private _Release As String
    Private _Percorso As String
    Private _Occupazione As Long
    Private _NomeFileDownload As String
    Private _NoteAggiornamento As String
    '----
    '---- Campi per leggere le prodie
    '----
    Private _Val_Base As Double
    Private _Val_Multiutente As Double
    Private _Val_Multiaziendale As Double
    Private _Val_MultiMulti As Double
    Private _Val_Palmare As Double
    Private _Val_QdC As Double
    Private _Val_Vivaio As Double
    Private _Val_IVA As Double
    Private _Val_Bollo As Double

    Private _ISTAT As Double
    Private _IBAN As String
    '----
    '----
    Private _NumeroErrore As String
    Private _QueryErrore As String
    '----
    Private _WebServiceUrl As String = "http://licenses.example/api/licenze/processa"
    Private TipoOperazione As String
    Private PrivacyTrattamento As Integer
    Private PrivacyNewsletter As Integer

    ''' <summary>
    ''' Write-only: the current endpoint cannot be read back through this property.
    ''' </summary>
    Public WriteOnly Property SIE_WebServiceUrl As String
        Set(value As String)
            _WebServiceUrl = value
        End Set
    End Property

    Public Property SIE_P_A_Percorso As String
        Get
            Return _Percorso
        End Get
        Set(value As String)
            _Percorso = value
        End Set
    End Property
    Public Property SIE_P_A_Release As String
        Get
            Return _Release
        End Get
        Set(value As String)
            _Release = value
        End Set
    End Property
    Public Property SIE_P_A_NomeFileDownload As String
        Get
            Return _NomeFileDownload
        End Get
        Set(value As String)
            _NomeFileDownload = value
        End Set
    End Property

    Public Property ZALVIRIO_P_A_NoteAggiornamento As String
        Get
            Return _NoteAggiornamento
        End Get
        Set(value As String)
            _NoteAggiornamento = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the same _IDProgramma field as ZALVIRIO_P_L_IDProgramma.
    ''' </summary>
    Public Property SIE_P_A_IDProgramma As String
        Get
            Return _IDProgramma
        End Get
        Set(value As String)
            _IDProgramma = value
        End Set
    End Property

    Public Property SIE_P_A_Occupazione As Long
        Get
            Return _Occupazione
        End Get
        Set(value As Long)
            _Occupazione = value
        End Set
    End Property

    Public Property SIE_P_A_IDRecAggiornamento As Long
        Get
            Return _IDRecAggiornamento
        End Get
        Set(value As Long)
            _IDRecAggiornamento = value
        End Set
    End Property


    Public Property SIE_P_L_CodiceLicenza As String
        Get
            Return _CodiceLicenza
        End Get
        Set(value As String)
            _CodiceLicenza = value
        End Set
    End Property

    Public Property SIE_P_C_Cliente As String
        Get
            Return _Cliente
        End Get
        Set(value As String)
            _Cliente = value
        End Set
    End Property

    Public Property ZALVIRIO_P_C_Indirizzo As String
        Get
            Return _Indirizzo
        End Get
        Set(value As String)
            _Indirizzo = value
        End Set
    End Property
    Public Property SIE_P_C_SIndirizzo1 As String
        Get
            Return _SIndirizzo1
        End Get
        Set(value As String)
            _SIndirizzo1 = value
        End Set
    End Property
    Public Property SIE_P_C_SIndirizzo2 As String
        Get
            Return _SIndirizzo2
        End Get
        Set(value As String)
            _SIndirizzo2 = value
        End Set
    End Property

    Public Property ZALVIRIO_P_C_Cap As String
        Get
            Return _Cap
        End Get
        Set(value As String)
            _Cap = value
        End Set
    End Property
    Public Property SIE_P_C_SPostalCode As String
        Get
            Return _SPostalCode
        End Get
        Set(value As String)
            _SPostalCode = value
        End Set
    End Property

    Public Property SIE_P_C_Localita As String
        Get
            Return _Localita
        End Get
        Set(value As String)
            _Localita = value
        End Set
    End Property
    Public Property ZALVIRIO_P_C_Provincia As String
        Get
            Return _Provincia
        End Get
        Set(value As String)
            _Provincia = value
        End Set
    End Property
    Public Property SIE_P_C_SProvinciaStato As String
        Get
            Return _SProvinciaStato
        End Get
        Set(value As String)
            _SProvinciaStato = value
        End Set
    End Property
    Public Property SIE_P_C_SNazione As String
        Get
            Return _SNazione
        End Get
        Set(value As String)
            _SNazione = value
        End Set
    End Property

    Public Property SIE_P_C_SPEC As String
        Get
            Return _SPEC
        End Get
        Set(value As String)
            _SPEC = value
        End Set
    End Property
    Public Property SIE_P_C_SSID As String
        Get
            Return _SSID
        End Get
        Set(value As String)
            _SSID = value
        End Set
    End Property
    Public Property SIE_P_SSTKey As String
        Get
            Return _SSTKey
        End Get
        Set(value As String)
            _SSTKey = value
        End Set
    End Property
    Public Property SIE_P_STestoEmail As String
        Get
            Return _STestoEmail
        End Get
        Set(value As String)
            _STestoEmail = value
        End Set
    End Property
    ''' <summary>
    ''' Stores into _SDataDiscalimer. Only SIE_M_AbilitazioneProvvisoriaStripe sends this string,
    ''' and neither Stripe load method reads it back.
    ''' </summary>
    Public Property SIE_P_SDataDisclaimer As String
        Get
            Return _SDataDiscalimer
        End Get
        Set(value As String)
            _SDataDiscalimer = value
        End Set
    End Property

    Public Property SIE_P_SDateLicenseView As String
        Get
            Return _SDateLicenseView
        End Get
        Set(value As String)
            _SDateLicenseView = value
        End Set
    End Property
    Public Property SIE_P_SDateLicenseApproval As String
        Get
            Return _SDateLicenseApproval
        End Get
        Set(value As String)
            _SDateLicenseApproval = value
        End Set
    End Property
    Public Property SIE_P_SDateUnfairClausesView As String
        Get
            Return _SDateUnfairClausesView
        End Get
        Set(value As String)
            _SDateUnfairClausesView = value
        End Set
    End Property
    Public Property SIE_P_SDateUnfairClausesApproval As String
        Get
            Return _SDateUnfairClausesApproval
        End Get
        Set(value As String)
            _SDateUnfairClausesApproval = value
        End Set
    End Property
    Public Property SIE_P_SIDPagamento As String
        Get
            Return _SIDPagamento
        End Get
        Set(value As String)
            _SIDPagamento = value
        End Set
    End Property
    Public Property SIE_P_C_SCustomerID As String
        Get
            Return _SCustomerID
        End Get
        Set(value As String)
            _SCustomerID = value
        End Set
    End Property
    Public Property ZALVIRIO_P_L_SMultiaziendale As Integer
        Get
            Return _SMultiaziendale
        End Get
        Set(value As Integer)
            _SMultiaziendale = value
        End Set
    End Property
    Public Property SIE_P_L_SPilota As Integer
        Get
            Return _SPilota
        End Get
        Set(value As Integer)
            _SPilota = value
        End Set
    End Property
    Public Property SIE_P_L_STaglio As Integer
        Get
            Return _STaglio
        End Get
        Set(value As Integer)
            _STaglio = value
        End Set
    End Property
    ''' <summary>
    ''' Backs _SFatturazione. SIE_P_SPrezzo sends it as "1" or "0" under the literal field name
    ''' Invoices.
    ''' </summary>
    Public Property SIE_P_L_SConnInvoices As Boolean
        Get
            Return _SFatturazione
        End Get
        Set(value As Boolean)
            _SFatturazione = value
        End Set
    End Property

    Public Property SIE_P_L_SMultiKey As Boolean
        Get
            Return _SMultiKey
        End Get
        Set(value As Boolean)
            _SMultiKey = value
        End Set
    End Property

    Public Property SIE_P_L_SPrezzo As Double
        Get
            Return _SPrezzo
        End Get
        Set(value As Double)
            _SPrezzo = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_SDataCreazione As Date
        Get
            Return _DataCreazione
        End Get
        Set(value As Date)
            _DataCreazione = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_SDataModifica As Date
        Get
            Return _DataModifica
        End Get
        Set(value As Date)
            _DataModifica = value
        End Set
    End Property

    Public Property SIE_P_L_SDataUltimoPagamento As Date
        Get
            Return _DataUltimoPagamento
        End Get
        Set(value As Date)
            _DataUltimoPagamento = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_SInizioProcPag As Date
        Get
            Return _SInizioProcPag
        End Get
        Set(value As Date)
            _SInizioProcPag = value
        End Set
    End Property

    Public Property SIE_P_L_SRegistrato As Integer
        Get
            Return _SRegistrato
        End Get
        Set(value As Integer)
            _SRegistrato = value
        End Set
    End Property

    Public Property SIE_P_L_SValido As Boolean
        Get
            Return _SValido
        End Get
        Set(value As Boolean)
            _SValido = value
        End Set
    End Property

    Public Property SIE_LST_SprezzoTaglio1 As Double
        Get
            Return _SprezzoTaglio1
        End Get
        Set(value As Double)
            _SprezzoTaglio1 = value
        End Set
    End Property

    Public Property SIE_LST_SprezzoTaglio2 As Double
        Get
            Return _SprezzoTaglio2
        End Get
        Set(value As Double)
            _SprezzoTaglio2 = value
        End Set
    End Property

    Public Property SIE_LST_SprezzoTaglio3 As Double
        Get
            Return _SprezzoTaglio3
        End Get
        Set(value As Double)
            _SprezzoTaglio3 = value
        End Set
    End Property

    Public Property SIE_LST_SIVA As Double
        Get
            Return _SIVA
        End Get
        Set(value As Double)
            _SIVA = value
        End Set
    End Property


    Public Property SIE_LST_SBollo As Double
        Get
            Return _SBollo
        End Get
        Set(value As Double)
            _SBollo = value
        End Set
    End Property

    Public Property SIE_P_L_SParametroConvalida As String
        Get
            Return _SParametroConvalida
        End Get
        Set(value As String)
            _SParametroConvalida = value
        End Set
    End Property

    Public Property SIE_P_L_SGGProva As Integer
        Get
            Return _SGGProva
        End Get
        Set(value As Integer)
            _SGGProva = value
        End Set
    End Property

    Public Property SIE_P_L_SNuovo As Integer
        Get
            Return _SNuovo
        End Get
        Set(value As Integer)
            _SNuovo = value
        End Set
    End Property
    Public Property SIE_LST_SMAXTaglio1 As Integer
        Get
            Return _SMAXTaglio1
        End Get
        Set(value As Integer)
            _SMAXTaglio1 = value
        End Set
    End Property
    Public Property SIE_LST_SMAXTaglio2 As Integer
        Get
            Return _SMAXTaglio2
        End Get
        Set(value As Integer)
            _SMAXTaglio2 = value
        End Set
    End Property
    Public Property SIE_LST_SMAXTaglio3 As Integer
        Get
            Return _SMAXTaglio3
        End Get
        Set(value As Integer)
            _SMAXTaglio3 = value
        End Set
    End Property


    Public Property SIE_P_C_CodFisc As String
        Get
            Return _CodFisc
        End Get
        Set(value As String)
            _CodFisc = value
        End Set
    End Property

    Public Property SIE_P_C_PIVA As String
        Get
            Return _PIVA
        End Get
        Set(value As String)
            _PIVA = value
        End Set
    End Property

    Public Property ZALVIRIO_P_C_Tel As String
        Get
            Return _Tel
        End Get
        Set(value As String)
            _Tel = value
        End Set
    End Property

    Public Property ZALVIRIO_P_C_Cell As String
        Get
            Return _Cell
        End Get
        Set(value As String)
            _Cell = value
        End Set
    End Property

    Public Property SIE_P_C_Email As String
        Get
            Return _Email
        End Get
        Set(value As String)
            _Email = value
        End Set
    End Property

    ''' <summary>
    ''' A second accessor for the same _IDProgramma field that SIE_P_A_IDProgramma uses.
    ''' </summary>
    Public Property ZALVIRIO_P_L_IDProgramma As String
        Get
            Return _IDProgramma
        End Get
        Set(value As String)
            _IDProgramma = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the Collection object itself rather than copying its items. Because Collection is a
    ''' reference type, items the caller adds afterwards are still sent by the next query call.
    ''' </summary>
    Public WriteOnly Property ZALVIRIO_P_L_Queries As Collection
        Set(value As Collection)
            _Queries = value
        End Set
    End Property

    ''' <summary>
    ''' Converts the Boolean into the "1" or "0" text that ZALVIRIO_M_CambioFlag4To2 sends as its
    ''' first data line.
    ''' </summary>
    Public WriteOnly Property ZALVIRIO_P_L_MessaggioFlag4To2 As Boolean
        Set(value As Boolean)
            If value Then
                _MessaggioFlag4To2 = "1"
            Else
                _MessaggioFlag4To2 = "0"
            End If
        End Set
    End Property

    Public Property ZALVIRIO_P_L_Note As String
        Get
            Return _Note
        End Get
        Set(value As String)
            _Note = value
        End Set
    End Property
    ''' <summary>
    ''' Like ZALVIRIO_P_L_Queries, stores the caller's Collection reference. The codes are read only
    ''' when ZALVIRIO_M_CambioFlag4To2 runs.
    ''' </summary>
    Public WriteOnly Property ZALVIRIO_P_L_CodiciLicenze As Collection
        Set(value As Collection)
            _CollLicenze = value
        End Set
    End Property

    Public Property SIE_P_L_IDHW As String
        Get
            Return _IDHW
        End Get
        Set(value As String)
            _IDHW = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_FlagInibizione As String
        Get
            Return _FlagInibizione
        End Get
        Set(value As String)
            _FlagInibizione = value
        End Set
    End Property

    Public Property ZALVIRIO_P_P_TipoOperazione As String
        Get
            Return _TipoOperazione
        End Get
        Set(value As String)
            _TipoOperazione = value
        End Set
    End Property
    Public Property SIE_P_P_PrivacyTrattamento As Integer
        Get
            Return _PrivacyTrattamento
        End Get
        Set(value As Integer)
            _PrivacyTrattamento = value
        End Set
    End Property
    Public Property SIE_P_P_PrivacyNewsletter As Integer
        Get
            Return _PrivacyNewsletter
        End Get
        Set(value As Integer)
            _PrivacyNewsletter = value
        End Set
    End Property
    Public Property SIE_P_P_PrivacyCommerciale As Integer
        Get
            Return _PrivacyCommerciale
        End Get
        Set(value As Integer)
            _PrivacyCommerciale = value
        End Set
    End Property
    Public Property ZALVIRIO_P_L_PrimoAcquisto As Integer
        Get
            Return _PrimoAcquisto
        End Get
        Set(value As Integer)
            _PrimoAcquisto = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_SettimaneAggiuntiveProva As Integer
        Get
            Return _SettimaneAggiuntiveProva
        End Get
        Set(value As Integer)
            _SettimaneAggiuntiveProva = value
        End Set
    End Property
    Public Property ZALVIRIO_P_L_PrezzoRinnovo As Double
        Get
            Return _PrezzoRinnovo
        End Get
        Set(value As Double)
            _PrezzoRinnovo = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the live collection, so a caller holding it sees the entries that
    ''' ZALVIRIO_M_CaricoPrezzi adds and can change them.
    ''' </summary>
    Public ReadOnly Property ZALVIRIO_P_L_Prezzi As Collection
        Get
            Return _Prezzi
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_P_L_Licenze4 As String
        Get
            Return _Licenze4
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_P_NumeroQueriesEseguite As Integer
        Get
            Return _NumeroQueriesEseguite
        End Get
    End Property
    Public ReadOnly Property ZALVIRIO_P_NumeroErrore As String
        Get
            Return _NumeroErrore
        End Get
    End Property
    ''' <summary>
    ''' Built from the outcome of the last ErroreRisposta call: ResourceStrings.u, then the error
    ''' number, then ResourceStrings.w, then the message. After a success the number is "0" and the
    ''' message is empty. Before any request both fields are Nothing, which the concatenation treats
    ''' as empty text.
    ''' </summary>
    Public ReadOnly Property SIE_P_MessaggioErrore As String
        Get
            Return ResourceStrings.u & _NumeroErrore & ResourceStrings.w & _MessaggioErrore
        End Get
    End Property

    ''' <summary>
    ''' IIf evaluates both branches, but both are plain strings here. A non-empty warning comes back
    ''' prefixed with "Avviso: ".
    ''' </summary>
    Public ReadOnly Property ZALVIRIO_P_Avviso As String
        Get
            Return IIf(_Avviso <> "", "Avviso: " & _Avviso, "")
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_P_L_OldFlagInibizione As String
        Get
            Return _OldFlagInibizione
        End Get
    End Property

    Public Property SIE_P_L_Multiaziendale As Integer
        Get
            Return _Multiaziendale
        End Get
        Set(value As Integer)
            _Multiaziendale = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_Multiutenza As Integer
        Get
            Return _Multiutenza
        End Get
        Set(value As Integer)
            _Multiutenza = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_Palmare As Integer
        Get
            Return _Palmare
        End Get
        Set(value As Integer)
            _Palmare = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_Vivaio As Integer
        Get
            Return _Vivaio
        End Get
        Set(value As Integer)
            _Vivaio = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_SoloQdC As Integer
        Get
            Return _SoloQdC
        End Get
        Set(value As Integer)
            _SoloQdC = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_Anni As Integer
        Get
            Return _Anni
        End Get
        Set(value As Integer)
            _Anni = value
        End Set
    End Property

    Public Property ZALVIRIO_P_C_IDRivenditore As Long
        Get
            Return _IDRivenditore
        End Get
        Set(value As Long)
            _IDRivenditore = value
        End Set
    End Property


    Public Property ZALVIRIO_P_E_Oggetto As String
        Get
            Return _Oggetto
        End Get
        Set(value As String)
            _Oggetto = value
        End Set
    End Property

    Public Property ZALVIRIO_P_E_Testo As String
        Get
            Return _Testo
        End Get
        Set(value As String)
            _Testo = value
        End Set
    End Property

    ''' <summary>
    ''' Raw text of the reply field that ZALVIRIO_M_Select10 stores. Nothing here parses it.
    ''' </summary>
    Public ReadOnly Property ZALVIRIO_P_Select As String
        Get
            Return _Select
        End Get
    End Property

    '
    '---- i parmetri di out su lista prezzi
    '
    Public ReadOnly Property ZALVIRIO_Lst_Base As Double
        Get
            Return _Val_Base
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_Multiutente As Double
        Get
            Return _Val_Multiutente
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_Multiaziendale As Double
        Get
            Return _Val_Multiaziendale
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_MultiMulti As Double
        Get
            Return _Val_MultiMulti
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_Palmare As Double
        Get
            Return _Val_Palmare
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_QdC As Double
        Get
            Return _Val_QdC
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_Vivaio As Double
        Get
            Return _Val_Vivaio
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_IVA As Double
        Get
            Return _Val_IVA
        End Get
    End Property

    Public ReadOnly Property ZALVIRIO_Lst_Bollo As Double
        Get
            Return _Val_Bollo
        End Get
    End Property
    '
    Public ReadOnly Property SIE_P_DataServe As Date
        Get
            Return _DataServer
        End Get
    End Property

    Public Property ZALVIRIO_P_L_DataRegistrazione As Date
        Get
            Return _DataRegistrazione
        End Get
        Set(value As Date)
            _DataRegistrazione = value
        End Set
    End Property

    Public Property ZALVIRIO_P_L_NLicenzeDisattivate As Integer
        Get
            Return _NLicenzeDisattivate
        End Get
        Set(value As Integer)
            _NLicenzeDisattivate = value
        End Set
    End Property


    ''' <summary>
    ''' Sends the full customer record with _Anni, _IDProgramma, a fixed "0" and _PrimoAcquisto. On
    ''' success it reads back only the license code. Integer arguments reach CreaRiga's String
    ''' parameter by implicit conversion, so an _Anni of 3 is sent as "3".
    ''' </summary>
    Public Function ZALVIRIO_M_AbilitazioneProvvisoria() As Boolean
        ' Every request in this class opens with two lines. The first carries a number that no
        ' other method here uses: 1 to 19 for these methods and 101 to 109 for the Stripe ones.
        ' The second is the constant 1.
        Dim Cmd As String = CreaRiga(1, ResourceStrings.y)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.aa)
        Cmd = Cmd + CreaRiga(_Cliente, ResourceStrings.ac)
        Cmd = Cmd + CreaRiga(_Indirizzo, ResourceStrings.ae)
        Cmd = Cmd + CreaRiga(_Cap, ResourceStrings.ag)
        Cmd = Cmd + CreaRiga(_Localita, ResourceStrings.ai)
        Cmd = Cmd + CreaRiga(_Provincia, ResourceStrings.ak)
        Cmd = Cmd + CreaRiga(_CodFisc, ResourceStrings.am)
        Cmd = Cmd + CreaRiga(_PIVA, ResourceStrings.ao)
        Cmd = Cmd + CreaRiga(_Tel, ResourceStrings.aq)
        Cmd = Cmd + CreaRiga(_Cell, ResourceStrings.at)
        Cmd = Cmd + CreaRiga(_Email, ResourceStrings.av)
        Cmd = Cmd + CreaRiga(_Note, ResourceStrings.ax)
        Cmd = Cmd + CreaRiga(_IDHW, ResourceStrings.az)
        Cmd = Cmd + CreaRiga(_Anni, ResourceStrings.bb)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.bd)
        Cmd = Cmd + CreaRiga("0", ResourceStrings.bf)
        Cmd = Cmd + CreaRiga(_PrimoAcquisto, ResourceStrings.bh)

        ' CallWS does not throw. A transport or decryption failure comes back as a fallback
        ' response string, which goes through the same ErroreRisposta check as a real reply.
        Dim RispostaWS As String = CallWS(Cmd)

        ' ErroreRisposta returns False only when the success field reads exactly "0". Any other
        ' reply, including an empty one, counts as a failure and leaves _CodiceLicenza untouched.
        If ErroreRisposta(RispostaWS) Then
            Return False
        End If


        ' If the reply lacks this tag, DecodCampo returns an empty string, so _CodiceLicenza
        ' becomes empty instead of keeping its previous value.
        _CodiceLicenza = DecodCampo(RispostaWS, ResourceStrings.bj)


        Return True

    End Function
    ''' <summary>
    ''' Stripe counterpart of the provisional activation. It sends the address lines, country,
    ''' option and state flags, the three privacy choices, the current license code, _SPEC, _SSID,
    ''' the disclaimer string and _SCustomerID. Success stores the returned code and the server
    ''' date.
    ''' </summary>
    Public Function SIE_M_AbilitazioneProvvisoriaStripe() As Boolean
        Dim Cmd As String = CreaRiga(101, ResourceStrings.bl)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.bn)
        Cmd = Cmd + CreaRiga(_Cliente, ResourceStrings.bp)
        Cmd = Cmd + CreaRiga(_SIndirizzo1, ResourceStrings.br)
        Cmd = Cmd + CreaRiga(_SIndirizzo2, ResourceStrings.bt)
        Cmd = Cmd + CreaRiga(_SPostalCode, ResourceStrings.bv)
        Cmd = Cmd + CreaRiga(_Localita, ResourceStrings.bx)
        Cmd = Cmd + CreaRiga(_SProvinciaStato, ResourceStrings.ca)
        Cmd = Cmd + CreaRiga(_SNazione, ResourceStrings.cc)
        Cmd = Cmd + CreaRiga(_PIVA, ResourceStrings.ce)
        Cmd = Cmd + CreaRiga(_CodFisc, ResourceStrings.cg)
        Cmd = Cmd + CreaRiga(_Email, ResourceStrings.ci)
        Cmd = Cmd + CreaRiga(_SPilota, ResourceStrings.ck)
        Cmd = Cmd + CreaRiga(_IDHW, ResourceStrings.cm)
        Cmd = Cmd + CreaRiga(_STaglio, ResourceStrings.co)
        Cmd = Cmd + CreaRiga(_SRegistrato, ResourceStrings.cq)
        ' This Boolean travels as "True" or "False" text through the implicit conversion in
        ' CreaRiga.
        Cmd = Cmd + CreaRiga(_SValido, ResourceStrings.cs)
        Cmd = Cmd + CreaRiga(_PrivacyTrattamento, ResourceStrings.cu)
        Cmd = Cmd + CreaRiga(_PrivacyNewsletter, ResourceStrings.cw)
        Cmd = Cmd + CreaRiga(_PrivacyCommerciale, ResourceStrings.cy)
        ' The current code is sent even when empty, before the server's answer replaces it below.
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.da)
        Cmd = Cmd + CreaRiga(_Note, ResourceStrings.dc)
        Cmd = Cmd + CreaRiga(_SNuovo, ResourceStrings.de)
        Cmd = Cmd + CreaRiga(_SPEC, ResourceStrings.dg)
        Cmd = Cmd + CreaRiga(_SSID, ResourceStrings.di)
        Cmd = Cmd + CreaRiga(_SMultiaziendale, ResourceStrings.dk)
        Cmd = Cmd + CreaRiga(_SDataDiscalimer, ResourceStrings.dm)
        Cmd = Cmd + CreaRiga(_SCustomerID, ResourceStrings.dp)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _CodiceLicenza = DecodCampo(RispostaWS, ResourceStrings.dr)
        ' Assigning decoded text to a Date field relies on implicit conversion. That conversion
        ' uses the current culture and raises InvalidCastException for text it cannot parse,
        ' including an empty string.
        _DataServer = DecodCampo(RispostaWS, ResourceStrings.dt)

        Return True

    End Function
    ''' <summary>
    ''' Reloads payment and update state for _CodiceLicenza. The two fields read through Val fall
    ''' back to 0 when missing. The other numeric, Date and Boolean fields use implicit conversion
    ''' and need parsable text in the reply.
    ''' </summary>
    Public Function SIE_M_GetCaricaDatiLicenzaStripe() As Boolean
        Dim Cmd As String = CreaRiga(102, ResourceStrings.dv)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.dx)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.dz)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If


        _DataServer = DecodCampo(RispostaWS, ResourceStrings.eb)
        _IDHW = DecodCampo(RispostaWS, ResourceStrings.ed)
        _DataUltimoPagamento = DecodCampo(RispostaWS, ResourceStrings.ef)
        _SInizioProcPag = DecodCampo(RispostaWS, ResourceStrings.eh)
        _STaglio = DecodCampo(RispostaWS, ResourceStrings.ej)
        _SRegistrato = DecodCampo(RispostaWS, ResourceStrings.el)
        _SPilota = DecodCampo(RispostaWS, ResourceStrings.en)
        ' Implicit conversion to Boolean accepts "True" or "False" and also numeric text, so "0"
        ' gives False and "1" gives True.
        _SValido = DecodCampo(RispostaWS, ResourceStrings.ep)
        ' Val reads leading numeric characters only, so "42" gives 42 and an absent field gives 0.
        ' The Long field then takes that Double.
        _IDRecAggiornamento = Val(DecodCampo(RispostaWS, ResourceStrings.er))
        _Release = DecodCampo(RispostaWS, ResourceStrings.et)
        _NomeFileDownload = DecodCampo(RispostaWS, ResourceStrings.ev)
        _Occupazione = Val(DecodCampo(RispostaWS, ResourceStrings.ex))
        _Percorso = DecodCampo(RispostaWS, ResourceStrings.ez)
        _NoteAggiornamento = DecodCampo(RispostaWS, ResourceStrings.fb)
        _SGGProva = DecodCampo(RispostaWS, ResourceStrings.fd)

        Return True

    End Function


    ''' <summary>
    ''' Broader reload than GetCaricaDatiLicenzaStripe. It also reads the customer, privacy and
    ''' price-list fields, covering most of what AbilitazioneProvvisoriaStripe sends, but not
    ''' _SNuovo or the disclaimer string.
    ''' </summary>
    Public Function SIE_M_GetCaricaTuttoStripe() As Boolean
        Dim Cmd As String = CreaRiga(103, ResourceStrings.ff)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.fh)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.fj)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _Cliente = DecodCampo(RispostaWS, ResourceStrings.fl)
        _SIndirizzo1 = DecodCampo(RispostaWS, ResourceStrings.fn)
        _SIndirizzo2 = DecodCampo(RispostaWS, ResourceStrings.fp)
        _SPostalCode = DecodCampo(RispostaWS, ResourceStrings.fr)
        _Localita = DecodCampo(RispostaWS, ResourceStrings.ft)
        _SProvinciaStato = DecodCampo(RispostaWS, ResourceStrings.fv)
        _SNazione = DecodCampo(RispostaWS, ResourceStrings.fx)
        _PIVA = DecodCampo(RispostaWS, ResourceStrings.fz)
        _CodFisc = DecodCampo(RispostaWS, ResourceStrings.gb)
        _Email = DecodCampo(RispostaWS, ResourceStrings.gd)
        _IDHW = DecodCampo(RispostaWS, ResourceStrings.gf)
        _DataCreazione = DecodCampo(RispostaWS, ResourceStrings.gh)
        _DataModifica = DecodCampo(RispostaWS, ResourceStrings.gj)
        _DataUltimoPagamento = DecodCampo(RispostaWS, ResourceStrings.gl)
        _SInizioProcPag = DecodCampo(RispostaWS, ResourceStrings.gn)
        _DataServer = DecodCampo(RispostaWS, ResourceStrings.gp)
        _SPilota = DecodCampo(RispostaWS, ResourceStrings.gr)
        _STaglio = DecodCampo(RispostaWS, ResourceStrings.gt)
        _SRegistrato = DecodCampo(RispostaWS, ResourceStrings.gv)
        _SValido = DecodCampo(RispostaWS, ResourceStrings.gx)
        _SGGProva = DecodCampo(RispostaWS, ResourceStrings.gz)
        _Note = DecodCampo(RispostaWS, ResourceStrings.hb)
        ' The three privacy flags arrive as text and are converted implicitly into Integer fields.
        ' They are the same fields ZALVIRIO_M_Privacy writes.
        _PrivacyTrattamento = DecodCampo(RispostaWS, ResourceStrings.hd)
        _PrivacyNewsletter = DecodCampo(RispostaWS, ResourceStrings.hf)
        _PrivacyCommerciale = DecodCampo(RispostaWS, ResourceStrings.hh)
        _SprezzoTaglio1 = DecodCampo(RispostaWS, ResourceStrings.hj)
        _SprezzoTaglio2 = DecodCampo(RispostaWS, ResourceStrings.hl)
        _SprezzoTaglio3 = DecodCampo(RispostaWS, ResourceStrings.hn)
        _SMAXTaglio1 = DecodCampo(RispostaWS, ResourceStrings.hp)
        _SMAXTaglio2 = DecodCampo(RispostaWS, ResourceStrings.hr)
        _SMAXTaglio3 = DecodCampo(RispostaWS, ResourceStrings.ht)
        _SIVA = DecodCampo(RispostaWS, ResourceStrings.hv)
        _SBollo = DecodCampo(RispostaWS, ResourceStrings.hx)
        _SPEC = DecodCampo(RispostaWS, ResourceStrings.hz)
        _SSID = DecodCampo(RispostaWS, ResourceStrings.ib)
        _SMultiaziendale = DecodCampo(RispostaWS, ResourceStrings.id)
        _SCustomerID = DecodCampo(RispostaWS, ResourceStrings.ig)
        Return True

    End Function
    ''' <summary>
    ''' Sends _SParametroConvalida with the license code. Success refreshes only the server date and
    ''' _SRegistrato.
    ''' </summary>
    Public Function SIE_M_ConvalidaOperazioni() As Boolean
        Dim Cmd As String = CreaRiga(104, ResourceStrings.ii)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.ik)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.im)
        Cmd = Cmd + CreaRiga(_SParametroConvalida, ResourceStrings.ip)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If


        '----
        '---- decode

        _DataServer = DecodCampo(RispostaWS, ResourceStrings.ir)
        _SRegistrato = DecodCampo(RispostaWS, ResourceStrings.iu)

        Return True

    End Function

    ''' <summary>
    ''' Loads the Stripe price list into the same fields that GetCaricaTuttoStripe fills, plus
    ''' _SGGProva. The request carries no license code or customer data.
    ''' </summary>
    Public Function SIE_M_CaricaListini() As Boolean
        Dim Cmd As String = CreaRiga(105, ResourceStrings.iw)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.iy)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If
        _SprezzoTaglio1 = DecodCampo(RispostaWS, ResourceStrings.ja)
        _SprezzoTaglio2 = DecodCampo(RispostaWS, ResourceStrings.jc)
        _SprezzoTaglio3 = DecodCampo(RispostaWS, ResourceStrings.je)
        _SMAXTaglio1 = DecodCampo(RispostaWS, ResourceStrings.jg)
        _SMAXTaglio2 = DecodCampo(RispostaWS, ResourceStrings.ji)
        _SMAXTaglio3 = DecodCampo(RispostaWS, ResourceStrings.jk)
        _SIVA = DecodCampo(RispostaWS, ResourceStrings.jm)
        _SBollo = DecodCampo(RispostaWS, ResourceStrings.jo)
        _SGGProva = DecodCampo(RispostaWS, ResourceStrings.jq)
        Return True

    End Function
    ''' <summary>
    ''' Sends _STestoEmail and _Email. Only success or failure comes back; no field is decoded.
    ''' </summary>
    Public Function SIE_M_EmailIDHW() As Boolean
        Dim Cmd As String = CreaRiga(106, ResourceStrings.js)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.ju)
        Cmd = Cmd + CreaRiga(_STestoEmail, ResourceStrings.jw)
        Cmd = Cmd + CreaRiga(_Email, ResourceStrings.jy)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Sends only the two header lines and stores the single returned field in _SSTKey.
    ''' </summary>
    Public Function SIE_P_KEY() As Boolean
        Dim Cmd As String = CreaRiga(107, ResourceStrings.ka)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.kc)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If
        _SSTKey = DecodCampo(RispostaWS, ResourceStrings.ke)
        Return True
    End Function
    ''' <summary>
    ''' Price query built from _STaglio and two Booleans encoded as "1" or "0". For example,
    ''' _SMultiKey True with invoicing False sends "1" then "0". The last line uses the literal
    ''' field name Invoices, and the reply is read from the literal Prezzo tag.
    ''' </summary>
    Public Function SIE_P_SPrezzo() As Boolean
        Dim Cmd As String = CreaRiga(108, ResourceStrings.kg)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.ki)
        Cmd = Cmd + CreaRiga(_STaglio, ResourceStrings.kk)
        Cmd = Cmd + CreaRiga(IIf(_SMultiKey, "1", "0"), ResourceStrings.km)
        Cmd = Cmd + CreaRiga(IIf(_SFatturazione, "1", "0"), "Invoices")

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If
        ' Val accepts only a dot as the decimal separator and stops at the first character it
        ' cannot use. So "49.90" gives 49.9, and a missing field gives 0.
        _SPrezzo = Val(DecodCampo(RispostaWS, "Prezzo"))
        Return True
    End Function

    ''' <summary>
    ''' Records a sale. It sends the license code, the four view and approval date strings,
    ''' _STaglio, the multi-key flag, the price and the payment id. The value sent is whatever
    ''' _SPrezzo holds, for example one loaded by SIE_P_SPrezzo or set through SIE_P_L_SPrezzo.
    ''' </summary>
    Public Function SIE_P_SVendita() As Boolean
        Dim Cmd As String = CreaRiga(109, ResourceStrings.ko)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.kq)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.ks)
        Cmd = Cmd + CreaRiga(_SDateLicenseView, ResourceStrings.ku)
        Cmd = Cmd + CreaRiga(_SDateLicenseApproval, ResourceStrings.kw)
        Cmd = Cmd + CreaRiga(_SDateUnfairClausesView, ResourceStrings.ky)
        Cmd = Cmd + CreaRiga(_SDateUnfairClausesApproval, ResourceStrings.la)
        Cmd = Cmd + CreaRiga(_STaglio, ResourceStrings.lc)
        Cmd = Cmd + CreaRiga(IIf(_SMultiKey, "1", "0"), ResourceStrings.le)
        ' A Double converted implicitly to String uses the current culture, so 49.9 is sent as
        ' "49,9" under an Italian culture setting.
        Cmd = Cmd + CreaRiga(_SPrezzo, ResourceStrings.lg)
        Cmd = Cmd + CreaRiga(_SIDPagamento, ResourceStrings.li)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If
        ' The price in the reply replaces the value that was just sent.
        _SPrezzo = Val(DecodCampo(RispostaWS, ResourceStrings.lk))
        Return True
    End Function
    ''' <summary>
    ''' Declared without As, so it returns an Object holding a Boolean. Saves the whole license
    ''' record: state flag, options, customer data and renewal values. No reply field is read.
    ''' </summary>
    Public Function ZALVIRIO_M_SalvaDAti()
        Dim Cmd As String = CreaRiga(9, ResourceStrings.lm)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.lo)

        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.lq)
        Cmd = Cmd + CreaRiga(_FlagInibizione, ResourceStrings.ls)
        Cmd = Cmd + CreaRiga(_PrimoAcquisto, ResourceStrings.lu)
        Cmd = Cmd + CreaRiga(_Multiaziendale, ResourceStrings.lw)
        Cmd = Cmd + CreaRiga(_Multiutenza, ResourceStrings.ly)
        Cmd = Cmd + CreaRiga(_Palmare, ResourceStrings.ma)
        Cmd = Cmd + CreaRiga(_Vivaio, ResourceStrings.mc)
        Cmd = Cmd + CreaRiga(_SoloQdC, ResourceStrings.[me])
        Cmd = Cmd + CreaRiga(_Anni, ResourceStrings.mg)
        Cmd = Cmd + CreaRiga(_IDHW, ResourceStrings.mi)
        Cmd = Cmd + CreaRiga(_Note, ResourceStrings.mk)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.mm)
        Dim strData As String
        ' The registration date is formatted with the ResourceStrings.mo pattern before sending.
        ' The Stripe methods, by contrast, send their date strings exactly as stored.
        strData = Format(_DataRegistrazione, ResourceStrings.mo)
        Cmd = Cmd + CreaRiga(strData, ResourceStrings.mq)
        Cmd = Cmd + CreaRiga(_Cliente, ResourceStrings.ms)
        Cmd = Cmd + CreaRiga(_Indirizzo, ResourceStrings.mu)
        Cmd = Cmd + CreaRiga(_Cap, ResourceStrings.mw)
        Cmd = Cmd + CreaRiga(_Localita, ResourceStrings.my)
        Cmd = Cmd + CreaRiga(_Provincia, ResourceStrings.na)
        Cmd = Cmd + CreaRiga(_CodFisc, ResourceStrings.nc)
        Cmd = Cmd + CreaRiga(_PIVA, ResourceStrings.ne)
        Cmd = Cmd + CreaRiga(_Tel, ResourceStrings.ng)
        Cmd = Cmd + CreaRiga(_Cell, ResourceStrings.ni)
        Cmd = Cmd + CreaRiga(_Email, ResourceStrings.nk)
        Cmd = Cmd + CreaRiga("0", ResourceStrings.nm)
        Cmd = Cmd + CreaRiga(_SettimaneAggiuntiveProva, ResourceStrings.no)
        Cmd = Cmd + CreaRiga(_PrezzoRinnovo, ResourceStrings.nq)


        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns an Object holding a Boolean. Sends the renewal price together with the option flags
    ''' and state flag for the current code.
    ''' </summary>
    Public Function ZALVIRIO_M_SalvaPrezzoRinnovo()
        Dim Cmd As String = CreaRiga(19, ResourceStrings.ns)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.nu)

        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.nw)
        ' The price goes through LanguageSettings.afg rather than CreaRiga's implicit conversion,
        ' so its text form is whatever afg returns.
        Cmd = Cmd + CreaRiga(LanguageSettings.afg(_PrezzoRinnovo), ResourceStrings.ny)

        Cmd = Cmd + CreaRiga(_Multiaziendale, ResourceStrings.oa)
        Cmd = Cmd + CreaRiga(_Multiutenza, ResourceStrings.oc)
        Cmd = Cmd + CreaRiga(_Vivaio, ResourceStrings.oe)
        Cmd = Cmd + CreaRiga(_FlagInibizione, ResourceStrings.og)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads back every field that ZALVIRIO_M_SalvaDAti sends apart from the license code. Loading
    ''' here, changing some properties and saving there therefore resends the loaded values for the
    ''' fields left untouched.
    ''' </summary>
    Public Function ZALVIRIO_M_GetFlagInibizione() As Boolean
        Dim Cmd As String = CreaRiga(2, ResourceStrings.oi)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.ok)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.om)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _FlagInibizione = DecodCampo(RispostaWS, ResourceStrings.op)
        ' These Integer fields are converted implicitly from text, so an empty or non-numeric
        ' value raises InvalidCastException here and ends the method with an exception instead of
        ' False.
        _PrimoAcquisto = DecodCampo(RispostaWS, ResourceStrings.os)
        _Multiaziendale = DecodCampo(RispostaWS, ResourceStrings.ou)
        _Multiutenza = DecodCampo(RispostaWS, ResourceStrings.ow)
        _Palmare = DecodCampo(RispostaWS, ResourceStrings.oy)
        _Vivaio = DecodCampo(RispostaWS, ResourceStrings.pa)
        _SoloQdC = DecodCampo(RispostaWS, ResourceStrings.pc)
        _Anni = DecodCampo(RispostaWS, ResourceStrings.pe)

        _IDHW = DecodCampo(RispostaWS, ResourceStrings.pg)
        _Note = DecodCampo(RispostaWS, ResourceStrings.pi)
        _DataRegistrazione = DecodCampo(RispostaWS, ResourceStrings.pk)
        _IDProgramma = DecodCampo(RispostaWS, ResourceStrings.pm)

        _Cliente = DecodCampo(RispostaWS, ResourceStrings.po)
        ' This is the only place _IDRivenditore is filled.
        _IDRivenditore = DecodCampo(RispostaWS, ResourceStrings.pq)
        _Indirizzo = DecodCampo(RispostaWS, ResourceStrings.ps)
        _Cap = DecodCampo(RispostaWS, ResourceStrings.pu)
        _Localita = DecodCampo(RispostaWS, ResourceStrings.pw)
        _Provincia = DecodCampo(RispostaWS, ResourceStrings.py)
        _PIVA = DecodCampo(RispostaWS, ResourceStrings.qa)
        _CodFisc = DecodCampo(RispostaWS, ResourceStrings.qc)
        _Tel = DecodCampo(RispostaWS, ResourceStrings.qe)
        _Cell = DecodCampo(RispostaWS, ResourceStrings.qg)
        _Email = DecodCampo(RispostaWS, ResourceStrings.qi)

        _SettimaneAggiuntiveProva = DecodCampo(RispostaWS, ResourceStrings.qk)
        _PrezzoRinnovo = DecodCampo(RispostaWS, ResourceStrings.qm)

        Return True

    End Function

    ''' <summary>
    ''' Loads the price list for _IDProgramma into two forms. One is the numeric fields read by the
    ''' ZALVIRIO_Lst properties. The other is _Prezzi, where each entry is a resource label followed
    ''' by the raw reply text.
    ''' </summary>
    Public Function ZALVIRIO_M_CaricoPrezzi() As Boolean
        Dim Cmd As String = CreaRiga(3, ResourceStrings.qo)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.qq)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.qs)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If
        ' ZALVIRIOFunViaPunti turns each dot in the text into a comma before applying Val.
        _Val_Base = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.qu))
        _Val_Multiutente = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.qw))
        _Val_Multiaziendale = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.qy))
        _Val_MultiMulti = DecodCampo(RispostaWS, ResourceStrings.ra)
        _Val_Palmare = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.rc))
        _Val_QdC = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.re))
        _Val_Vivaio = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.rg))
        _Val_IVA = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.ri))
        _Val_Bollo = ZALVIRIOFunViaPunti(DecodCampo(RispostaWS, ResourceStrings.rk))

        ' Collection.Add raises ArgumentException for a key that is already present, and these
        ' keys are fixed. A second successful call on the same instance therefore stops at this
        ' line, after the numeric fields have already been overwritten.
        _Prezzi.Add(ResourceStrings.rm & DecodCampo(RispostaWS, ResourceStrings.ro), "Base")
        _Prezzi.Add(ResourceStrings.rq & DecodCampo(RispostaWS, ResourceStrings.rs), "Multiutente")
        _Prezzi.Add(ResourceStrings.ru & DecodCampo(RispostaWS, ResourceStrings.rw), "Multiaziendale")
        _Prezzi.Add(ResourceStrings.ry & DecodCampo(RispostaWS, ResourceStrings.sa), "MultiMulti")
        _Prezzi.Add(ResourceStrings.sc & DecodCampo(RispostaWS, ResourceStrings.se), "Palmare")

        _Prezzi.Add(ResourceStrings.sg & DecodCampo(RispostaWS, ResourceStrings.si), "QdC")
        _Prezzi.Add(ResourceStrings.sk & DecodCampo(RispostaWS, ResourceStrings.sm), "Vivaio")
        _Prezzi.Add(ResourceStrings.so & DecodCampo(RispostaWS, ResourceStrings.sq), "IVA")
        _Prezzi.Add(ResourceStrings.ss & DecodCampo(RispostaWS, ResourceStrings.su), "Bollo")
        ' ISTAT and IBAN go only into _Prezzi as text; no numeric field receives them.
        _Prezzi.Add(ResourceStrings.sw & DecodCampo(RispostaWS, ResourceStrings.sy), "ISTAT")
        _Prezzi.Add(ResourceStrings.ta & DecodCampo(RispostaWS, ResourceStrings.tc), "IBAN")

        Return True

    End Function

    ''' <summary>
    ''' Sends the new _FlagInibizione for the current code and keeps the value the server returns in
    ''' _OldFlagInibizione.
    ''' </summary>
    Public Function ZALVIRIO_M_CamboFlagInibizione() As Boolean
        Dim Cmd As String = CreaRiga(4, ResourceStrings.te)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.tg)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.ti)
        Cmd = Cmd + CreaRiga(_FlagInibizione, ResourceStrings.tk)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _OldFlagInibizione = DecodCampo(RispostaWS, ResourceStrings.tm)

        Return True

    End Function

    ''' <summary>
    ''' Sends the license code and _IDHW. Success replaces the state flag, the warning and the
    ''' registration date with the reply's values.
    ''' </summary>
    Public Function ZALVIRIO_M_Abilitazione() As Boolean
        Dim Cmd As String = CreaRiga(5, ResourceStrings.[to])
        Cmd = Cmd + CreaRiga(1, ResourceStrings.tq)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.ts)
        Cmd = Cmd + CreaRiga(_IDHW, ResourceStrings.tu)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _FlagInibizione = DecodCampo(RispostaWS, ResourceStrings.tw)
        ' If the warning tag is absent, DecodCampo returns an empty string, so a warning left from
        ' an earlier call is cleared and ZALVIRIO_P_Avviso returns empty.
        _Avviso = DecodCampo(RispostaWS, ResourceStrings.ty)
        _DataRegistrazione = DecodCampo(RispostaWS, ResourceStrings.ua)

        Return True

    End Function

    ''' <summary>
    ''' Sends each item of _Queries as its own line, in collection order and under the same field
    ''' name. The count in the reply is stored in _NumeroQueriesEseguite.
    ''' </summary>
    Public Function ZALVIRIO_M_EsecuzioneQueries() As Boolean
        Dim Cmd As String = CreaRiga(6, ResourceStrings.uc)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.ue)
        For Each s As String In _Queries
            Cmd = Cmd + CreaRiga(s, ResourceStrings.ug)
        Next

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _NumeroQueriesEseguite = DecodCampo(RispostaWS, ResourceStrings.ui)

        Return True

    End Function

    ''' <summary>
    ''' Stores the whole reply field for _IDProgramma as one raw string. Nothing here splits it.
    ''' </summary>
    Public Function ZALVIRIO_M_CaricaLicenze4() As Boolean
        Dim Cmd As String = CreaRiga(7, ResourceStrings.uk)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.um)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.uo)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _Licenze4 = DecodCampo(RispostaWS, ResourceStrings.uq)
        Return True
    End Function

    ''' <summary>
    ''' Sends _MessaggioFlag4To2 first, then one line per code in _CollLicenze. The count in the
    ''' reply overwrites _NumeroQueriesEseguite.
    ''' </summary>
    Public Function ZALVIRIO_M_CambioFlag4To2() As Boolean
        Dim Cmd As String = CreaRiga(8, ResourceStrings.us)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.uu)
        Cmd = Cmd + CreaRiga(_MessaggioFlag4To2, ResourceStrings.uw)

        For Each s As String In _CollLicenze
            Cmd = Cmd + CreaRiga(s, ResourceStrings.uy)
        Next
        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _NumeroQueriesEseguite = DecodCampo(RispostaWS, ResourceStrings.va)

        Return True

    End Function

    ''' <summary>
    ''' Same line layout as ZALVIRIO_M_EsecuzioneQueries but with its own opening number and field
    ''' name. The reply is kept as raw text in _Select.
    ''' </summary>
    Public Function ZALVIRIO_M_Select10() As Boolean
        Dim Cmd As String = CreaRiga(10, ResourceStrings.vc)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.ve)

        For Each s As String In _Queries
            Cmd = Cmd + CreaRiga(s, ResourceStrings.vg)
        Next

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _Select = DecodCampo(RispostaWS, ResourceStrings.vi)

        Return True


    End Function

    ''' <summary>
    ''' Sends _Email, _IDHW and _IDProgramma. Only success or failure comes back.
    ''' </summary>
    Public Function ZALVIRIO_M_EmailCodiceDiSblocco() As Boolean
        Dim Cmd As String = CreaRiga(11, ResourceStrings.vk)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.vm)
        Cmd = Cmd + CreaRiga(_Email, ResourceStrings.vo)
        Cmd = Cmd + CreaRiga(_IDHW, ResourceStrings.vq)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.vs)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If


        Return True

    End Function

    ''' <summary>
    ''' Refreshes only _DataServer.
    ''' </summary>
    Public Function ZALVIRIO_M_GetDate() As Boolean
        Dim Cmd As String = CreaRiga(12, ResourceStrings.vu)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.vw)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _DataServer = DecodCampo(RispostaWS, ResourceStrings.vy)

        Return True

    End Function

    ''' <summary>
    ''' Returns an Object holding a Boolean. Reads the update data for _IDProgramma and then
    ''' overwrites _IDProgramma itself with the reply's value, which is empty if that tag is absent.
    ''' </summary>
    Public Function SIE_M_Aggiornamento()
        Dim Cmd As String = CreaRiga(13, ResourceStrings.wa)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.wc)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.we)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If


        '----
        '---- decode
        _IDRecAggiornamento = Val(DecodCampo(RispostaWS, ResourceStrings.wg))
        _Release = DecodCampo(RispostaWS, ResourceStrings.wi)
        _Percorso = DecodCampo(RispostaWS, ResourceStrings.wk)
        _Occupazione = Val(DecodCampo(RispostaWS, ResourceStrings.wm))
        _NomeFileDownload = DecodCampo(RispostaWS, ResourceStrings.wo)
        _NoteAggiornamento = DecodCampo(RispostaWS, ResourceStrings.wq)
        _IDProgramma = DecodCampo(RispostaWS, ResourceStrings.ws)
        _NLicenzeDisattivate = DecodCampo(RispostaWS, ResourceStrings.wu)

        Return True

    End Function
    ''' <summary>
    ''' Returns an Object holding a Boolean. Sends _Oggetto and _Testo together with the license
    ''' code and program id; nothing is decoded.
    ''' </summary>
    Public Function ZALVIRIO_M_EmailGenerica()
        Dim Cmd As String = CreaRiga(17, ResourceStrings.ww)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.wy)
        Cmd = Cmd + CreaRiga(_Oggetto, ResourceStrings.xa)
        Cmd = Cmd + CreaRiga(_Testo, ResourceStrings.xc)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.xe)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.xg)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' The count is read through Val, so a missing field gives 0 rather than an exception.
    ''' </summary>
    Public Function ZALVIRIO_ChiusuraLicenzeDemo()
        Dim Cmd As String = CreaRiga(16, ResourceStrings.xi)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.xk)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.xm)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If
        _NLicenzeDisattivate = Val(DecodCampo(RispostaWS, ResourceStrings.xo))
        Return True
    End Function
    ''' <summary>
    ''' Sends the update fields, then replaces them with the values the reply returns. Afterwards
    ''' the properties show the server's answer, not what was sent.
    ''' </summary>
    Public Function ZALVIRIO_M_ScriviAggiornamento()
        Dim Cmd As String = CreaRiga(15, ResourceStrings.xq)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.xs)
        Cmd = Cmd + CreaRiga(_Release, ResourceStrings.xu)
        Cmd = Cmd + CreaRiga(_NomeFileDownload, ResourceStrings.xw)
        Cmd = Cmd + CreaRiga(_Occupazione, ResourceStrings.xy)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.ya)
        Cmd = Cmd + CreaRiga(_Percorso, ResourceStrings.yc)
        Cmd = Cmd + CreaRiga(_NoteAggiornamento, ResourceStrings.ye)


        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If


        '----
        '---- decode
        _Release = DecodCampo(RispostaWS, ResourceStrings.yg)
        _Percorso = DecodCampo(RispostaWS, ResourceStrings.yi)
        _Occupazione = Val(DecodCampo(RispostaWS, ResourceStrings.yk))
        _NomeFileDownload = DecodCampo(RispostaWS, ResourceStrings.ym)
        _NoteAggiornamento = DecodCampo(RispostaWS, ResourceStrings.yo)
        _IDProgramma = DecodCampo(RispostaWS, ResourceStrings.yq)

        Return True

    End Function

    ''' <summary>
    ''' Sends only _Email. The count in the reply overwrites _NumeroQueriesEseguite.
    ''' </summary>
    Public Function ZALVIRIO_M_PulisciProve()
        Dim Cmd As String = CreaRiga(14, ResourceStrings.ys)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.yu)
        Cmd = Cmd + CreaRiga(_Email, ResourceStrings.yw)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If

        _NumeroQueriesEseguite = DecodCampo(RispostaWS, ResourceStrings.yy)
        Return True

    End Function

    ''' <summary>
    ''' Sends _TipoOperazione and the three privacy flags, then replaces the flags with the values
    ''' in the reply.
    ''' </summary>
    Public Function ZALVIRIO_M_Privacy()
        Dim Cmd As String = CreaRiga(18, ResourceStrings.za)
        Cmd = Cmd + CreaRiga(1, ResourceStrings.zc)
        Cmd = Cmd + CreaRiga(_CodiceLicenza, ResourceStrings.ze)
        Cmd = Cmd + CreaRiga(_IDProgramma, ResourceStrings.zg)
        Cmd = Cmd + CreaRiga(_TipoOperazione, ResourceStrings.zi)
        Cmd = Cmd + CreaRiga(_PrivacyTrattamento, ResourceStrings.zk)
        Cmd = Cmd + CreaRiga(_PrivacyNewsletter, ResourceStrings.zm)
        Cmd = Cmd + CreaRiga(_PrivacyCommerciale, ResourceStrings.zo)

        Dim RispostaWS As String = CallWS(Cmd)

        If ErroreRisposta(RispostaWS) Then
            Return False
        End If
        _PrivacyTrattamento = DecodCampo(RispostaWS, ResourceStrings.zq)
        _PrivacyNewsletter = DecodCampo(RispostaWS, ResourceStrings.zs)
        _PrivacyCommerciale = DecodCampo(RispostaWS, ResourceStrings.zu)

        Return True

    End Function


    ''' <summary>
    ''' Makes no request. InStr looks for its second argument inside its first, so this returns True
    ''' when email occurs as a substring of ResourceStrings.zw. Declared without a return type, so
    ''' callers get an Object holding a Boolean.
    ''' </summary>
    Public Function ZALVIRIO_ChkTempEmail(email As String)
        If InStr(ResourceStrings.zw, email) > 0 Then
            Return True
        End If
        Return False
    End Function

    '----
    '---- Funzioni Private
    '----


    Private Function ErroreRisposta(ByVal Risposta As String) As Boolean
    ' --------------------------------------------------- legge risposta e controlla se ritorna un errore

        If DecodCampo(Risposta, ResourceStrings.zy) = "0" Then
            '---- non c'e errore
            _NumeroErrore = "0"
            ' On success the message and query text are cleared along with the number, so
            ' SIE_P_MessaggioErrore no longer carries the message of an earlier failure.
            _MessaggioErrore = ""
            _QueryErrore = ""
            Return False
        End If

        ' The checks run in this order and the first match wins. Any reply whose success field is
        ' not exactly "0" falls through to one of the error branches, so every path below returns
        ' True.
        If DecodCampo(Risposta, ResourceStrings.aaa) = "1" Then
            _NumeroErrore = DecodCampo(Risposta, ResourceStrings.aac)
            _MessaggioErrore = DecodCampo(Risposta, ResourceStrings.aae)
            If InStr(Risposta, ResourceStrings.aag) > 0 Then
                _QueryErrore = DecodCampo(ResourceStrings.aai, Risposta)
            Else
                _QueryErrore = ""
            End If
            Return True
        End If

        ' This branch also overwrites _IDHW from the reply. It is the only way a failed request
        ' changes a data field.
        If DecodCampo(Risposta, ResourceStrings.aak) = ResourceStrings.aam Then
            _NumeroErrore = DecodCampo(Risposta, ResourceStrings.aao)
            _MessaggioErrore = DecodCampo(Risposta, ResourceStrings.aaq)
            _IDHW = DecodCampo(Risposta, ResourceStrings.aas)
            Return True
        End If

        ' Fallback for replies that match none of the checks above. Tags missing from the reply
        ' leave the number and message as empty strings.
        _NumeroErrore = DecodCampo(Risposta, ResourceStrings.aau)
        _MessaggioErrore = DecodCampo(Risposta, ResourceStrings.aaw)
        Return True

    End Function

    '----
    '---- Funzioni varie
    '----

    Private Function CallWS(ByVal cmd As String) As String
    ' -------------------------------------------------------------- invocava sul WS la stringa

        Dim ris As String = ""

        ' Posts the command through SI_HttpPOST, trims the reply body and passes it to
        ' SIE_DecryptText of a ValvaDor.Crypto with Tipo 1, the same Tipo SI_HttpPOST uses for
        ' SIE_EncryptText. Any exception along the way is caught and replaced by a fallback
        ' response, so callers always get a string.
        Try
            Dim Risposta = SI_HttpPOST(_WebServiceUrl, cmd)

            ' Drops the first and last character of the body. For example, a 10-character body
            ' keeps characters 2 to 9, eight in all. A body shorter than two characters makes
            ' Substring throw, which lands in the Catch below.
            Risposta = Risposta.Substring(1, Risposta.Length - 2)

            Return (New ValvaDor.Crypto With {.Tipo = 1}).SIE_DecryptText(Risposta)

        Catch ex As Exception
            ris = ResourceStrings.aay
            ris = ris + "<MessaggioErrore>Errore rilevato durante la connessione al server delle licenze.</MessaggioErrore>"
        End Try


        Return ris
    End Function

    ''' <summary>
    ''' Public, so it can be called directly, but then exceptions reach the caller; CallWS catches
    ''' them. The content type, method and credentials come from ResourceStrings. The payload is
    ''' encrypted before sending, and the raw response body is returned unchanged.
    ''' </summary>
    Public Function SI_HttpPOST(ByVal url As String, ByVal daInviare As String) As String
        'Create an HTTP request for the URL.
        Dim request As HttpWebRequest = HttpWebRequest.Create(url)
        request.ContentType = ResourceStrings.aba
        request.Method = ResourceStrings.abc
        Dim Username = ResourceStrings.abe
        Dim Password = ResourceStrings.abg
        Dim BAString = Username & ":" & Password
        ' The Authorization value is a ResourceStrings.abi prefix followed by the Base64 of user,
        ' colon and password. Encoding.Default depends on the platform, so non-ASCII characters in
        ' the credentials may encode differently between systems.
        Dim strBAString As String = Convert.ToBase64String(Encoding.Default.GetBytes(BAString))
        request.Headers.Add(HttpRequestHeader.Authorization, ResourceStrings.abi & strBAString)

        Dim requestStreamWriter As StreamWriter = New StreamWriter(request.GetRequestStream())

        daInviare = (New ValvaDor.Crypto With {.Tipo = 1}).SIE_EncryptText(daInviare)

        Try
            ' A StreamWriter built on a stream writes UTF-8 without a byte-order mark by default,
            ' so the encrypted text goes out as UTF-8 bytes.
            requestStreamWriter.Write(daInviare)
        Catch
            Throw
        Finally
            ' Closing the writer also closes the request stream, and that has to happen before
            ' GetResponse is called for the request to complete.
            requestStreamWriter.Close()
            requestStreamWriter = Nothing
        End Try

        ' GetResponse throws a WebException when the server answers with an error status, and that
        ' exception leaves this method.
        Dim response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

        ' StreamReader defaults to UTF-8 and honours a byte-order mark if the body has one.
        Using responseReader As StreamReader = New StreamReader(response.GetResponseStream())
            Return responseReader.ReadToEnd()

        End Using

    End Function

    ''' <summary>
    ''' Builds one command line by filling the ResourceStrings.abk format with the field name as {0}
    ''' and the content as {1}. Because Contenuto is a String, callers' Integer, Double, Boolean and
    ''' Date arguments are converted implicitly. So 3 becomes "3", True becomes "True", a Double
    ''' uses the current culture's decimal separator, and Nothing fills an empty slot.
    ''' </summary>
    Private Function CreaRiga(ByVal Contenuto As String, ByVal Nomecampo As String) As String
    ' ----------------------------------------------------- concatena la riga
        Return String.Format(ResourceStrings.abk, Nomecampo, Contenuto)
    End Function

    ''' <summary>
    ''' Returns the text between the first "&lt;Name&gt;" opening tag and the next closing marker,
    ''' which is ResourceStrings.abm plus the name and "&gt;". Because "&gt;" is part of the search,
    ''' asking for Prezzo does not match a tag such as PrezzoRinnovo. Only the first occurrence is
    ''' read.
    ''' </summary>
    Private Function DecodCampo(ByVal Stringa As String, ByVal NomeCampo As String) As String
        ' ----------------------------------------------------- decodifica i campi

        Dim Pos As Integer
        Dim Lunghezza As Integer
        Pos = InStr(Stringa, "<" & NomeCampo & ">")
        ' A missing tag returns an empty string rather than Nothing. This is what lets the
        ' callers' Val calls fall back to 0.
        If Pos = 0 Then
            DecodCampo = ""
            Exit Function
        ElseIf Pos > 1 Then
            '---- elimina tutto prima del tag
            Stringa = Mid(Stringa, Pos)
        End If

        '---- elimina tutto il restante
        Lunghezza = InStr(Stringa, ResourceStrings.abm & NomeCampo & ">") - 1
        ' Worked example: for "ab<X>12" followed by the closing marker, Pos is 3, so Mid keeps the
        ' text from "<X>12" on. The marker then starts at position 6, giving Lunghezza 5, and Left
        ' keeps "<X>12". A closing marker is required: without it Lunghezza is -1 and Left raises
        ' ArgumentException.
        Stringa = Left(Stringa, Lunghezza)

        ' Removes the opening tag wherever it occurs in the kept text, leaving just the value; in
        ' the example above that is "12".
        Stringa = Stringa.Replace("<" & NomeCampo & ">", "")

        DecodCampo = Stringa

    End Function


    '----
    '---- Funzioni sui prezzi
    '----
    Private Function ZALVIRIOFunViaPunti(ByVal V) As Double
        ' V is untyped. Text has its dots replaced by commas and is then passed to Val, while any
        ' non-string value is returned as it is, converted to Double. Every caller in this class
        ' passes a DecodCampo result, so the string branch is the one taken.
        If TypeOf V Is String Then
            If InStr(V, ".") > 0 Then
                V = V.Replace(".", ",")
            End If
            Return Val(V)
        End If
        Return V
    End Function


End Class
