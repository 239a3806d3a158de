' Holds the data for one software license: customer identity and contacts, hardware and program
' IDs, a command with its web-service reply, current and previous inhibition flags, option levels,
' price components and error details. All members are private fields with no logic, so any reading
' or writing of them must come from code inside this class.
Imports System.Data.OleDb
Class LicenseRecord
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
  Private _IDProgramma As String
  Private _Cmd As String
  Private _RispostaWS As String
  Private _FlagInibizione As String
  ''' <summary>
  ''' The previous inhibition flag is kept beside _FlagInibizione, so the two values can be held
  ''' side by side.
  ''' </summary>
  Private _OldFlagInibizione As String
  Private _MessaggioErrore As String


  ''' <summary>
  ''' These collections are created at declaration, so they are never Nothing on a new instance.
  ''' </summary>
  Private _Prezzi As New Collection
  Private _Queries As New Collection
  Private _NumeroQueriesEseguite As Integer
  Private _Licenze4 As String
  Private _MessaggioFlag4To2 As String
  Private _Note As String
  ''' <summary>
  ''' This is the only string field given an initial value, so it starts as "" and not Nothing.
  ''' </summary>
  Private _Avviso As String = ""
  Private _CollLicenze As New Collection

  ''' <summary>
  ''' These options are stored as Integers, not Booleans.
  ''' </summary>
  Private _Multiaziendale As Integer
  Private _Multiutenza As Integer
  Private _Palmare As Integer

  Private _Vivaio As Integer
  Private _SoloQdC As Integer

  Private _Anni As Integer
  Private _IDRivenditore As Long


  Private _Select As String
  Private _DataServer As Date
  Private _DataRegistrazione As Date

  Private _NLicenzeDisattivate As Integer
  Private _PrimoAcquisto As Integer
  Private _SettimaneAggiuntiveProva As Integer
  Private _Oggetto As String
  Private _Testo As String

  Private _PrivacyTrattamento As Integer
  Private _PrivacyNewsletter As Integer
  Private _PrivacyCommerciale As Integer

  Private _Release As String
  Private _Percorso As String
  Private _Occupazione As Long

  Private _NomeFileDownload As String
  Private _NoteAggiornamento As String

  ''' <summary>
  ''' Price components are held as Double values.
  ''' </summary>
  Private _Val_Base As Double
  Private _Val_Multiutente As Double
  Private _Val_Multiaziendale As Double
  Private _Val_MultiMulti As Double
  Private _Val_Palmare As Double
  Private _Val_QdC As Double
  Private _Val_Vivaio As Double
  Private _Val_IVA As Double
  Private _Val_Bollo As Double


  Private _NumeroErrore As String
  Private _QueryErrore As String

End Class
