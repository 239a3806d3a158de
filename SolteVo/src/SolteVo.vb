' Holds process-wide session state in shared fields: the database connection, connection string,
' user identity and roles, company id, language file and usage flags. It also provides formatting,
' number-parsing and whole-file helpers. ZALVIRIO_ColoraForm builds a colour configuration from
' the current user id, connection type and connection string, so those three values must be set
' first. It then applies that configuration to a control and keeps its button background. The
' number helpers rely on patterns and method names held in ResourceStrings, and the two file
' helpers share one fixed file number.
Imports System.Data.Common

Partial Public Class SolteVo
    Inherits Form
#Region "Definizione Proprietà"


    Public Enum ZALVIRIO_TipoUso
        Nessuno = 0
        Demo = 1
        Pieno = 2
        InScadenza = 3
    End Enum

    ''' <summary>
    ''' The backing field is an Integer, so the value is stored as its number and converted back to
    ''' the enum when read.
    ''' </summary>
    Public Shared Property ZALVIRIO_TipoUsoConsentito() As ZALVIRIO_TipoUso
        Get
            Return _TipoUsoConsentito
        End Get
        Set(value As ZALVIRIO_TipoUso)
            _TipoUsoConsentito = value
        End Set
    End Property

    Public Shared Property ZALVIRIO_FlagInibizione() As Integer
        Get
            Return _FlagInibizione
        End Get
        Set(value As Integer)
            _FlagInibizione = value
        End Set
    End Property
    ''' <summary>
    ''' Wraps the text in single quotes after replacing each quote inside it with
    ''' ResourceStrings.QuoteEscape, so abc becomes 'abc'; a Nothing argument throws on Replace.
    ''' </summary>
    Public Shared Function ZALVIRIO_fnNormString(ByVal Stringa As String) As String
        Return "'" & Stringa.Replace("'", ResourceStrings.QuoteEscape) & "'"
    End Function

#Region "Gestione Connessioni"

    ''' <summary>
    ''' Assigning Nothing is ignored, so a stored connection can be swapped but never cleared; the
    ''' connection string and application path below follow the same rule.
    ''' </summary>
    Public Shared Property ZALVIRIO_DBConnection1 As DbConnection
        Get
            ZALVIRIO_DBConnection1 = _myconn1
        End Get
        Set(ByVal value As DbConnection)
            If value IsNot Nothing Then
                _myconn1 = value
            End If
        End Set
    End Property
    Public Shared Property SIE_ConnectionString As String
        Get
            SIE_ConnectionString = _ConnectionString
        End Get
        Set(ByVal Conn As String)
            If Conn IsNot Nothing Then
                _ConnectionString = Conn
            End If
        End Set

    End Property
    Public Shared Property SIE_AppPath As String
        Get
            Return _AppPAth
        End Get
        Set(ByVal value As String)
            If value IsNot Nothing Then
                _AppPAth = value
            End If
        End Set
    End Property

    Public Shared Property ZALVIRIO_Smamma As Boolean
        Get
            Return _Smamma
        End Get
        Set(value As Boolean)
            _Smamma = value
        End Set
    End Property

    Public Shared Property SIE_UserID As Int64
        Get
            Return _UserID
        End Get
        Set(value As Int64)
            _UserID = value
        End Set
    End Property


    Public Shared Property ZALVIRIO_UserName As String
        Get
            Return _UserName
        End Get
        Set(ByVal UsN As String)
            _UserName = UsN
        End Set
    End Property

    Public Shared Property ZALVIRIO_NomeUtente As String
        Get
            Return _Nome
        End Get
        Set(ByVal value As String)
            _Nome = value
        End Set
    End Property

    Public Shared Property ZALVIRIO_CognomeUtente As String
        Get
            Return _Cognome
        End Get
        Set(ByVal value As String)
            _Cognome = value
        End Set
    End Property
    Public Shared Property SIE_IsAdmin As Boolean
        Get
            Return _IsAdmin
        End Get
        Set(value As Boolean)
            _IsAdmin = value
        End Set
    End Property

    Public Shared Property ZALVIRIO_IsSuperAdmin As Boolean
        Get
            Return _IsSuperAdmin
        End Get
        Set(value As Boolean)
            _IsSuperAdmin = value
        End Set
    End Property

    Public Shared Property ZALVIRIO_IdAzienda As Int64
        Get
            Return _IdAzienda
        End Get
        Set(value As Int64)
            _IdAzienda = value
        End Set
    End Property

    Public Shared Property SIE_NomeFileLingua As String
        Get
            Return _NomeFileLingua
        End Get
        Set(ByVal Nome As String)
            _NomeFileLingua = Nome
        End Set
    End Property

    ''' <summary>
    ''' CFC exists only after CaricaCfc, so reading this before the first ZALVIRIO_ColoraForm throws
    ''' a NullReferenceException.
    ''' </summary>
    Public Shared ReadOnly Property ZALVIRIO_PallettePersonale() As RenveZa.ConfigurazionePersonale
        Get
            ZALVIRIO_PallettePersonale = CFC.ZALVIRIO_PallettePersonale
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh configuration on every call, so changes to the connection string, user id or
    ''' connection type take effect on the next call. The configuration and button colour live in
    ''' shared fields, so a call on one form changes what every form reads.
    ''' </summary>
    Public Sub ZALVIRIO_ColoraForm(ByRef Frm As Control)
        CaricaCfc()
        CFC.ZALVIRIO_ColoraForm(Frm)
        _SfondoButton = CFC.ZALVIRIO_SfondoButton
    End Sub

    ''' <summary>
    ''' Holds the default Color until ZALVIRIO_ColoraForm has run at least once.
    ''' </summary>
    Public ReadOnly Property SIE_SfondoButton() As Color
        Get
            SIE_SfondoButton = _SfondoButton
        End Get
    End Property

#End Region

#End Region
#Region "CField"
    Private Shared _myconn1 As DbConnection
    Private Shared _UserID As Int64
    Private Shared _UserName As String
    Private Shared _Nome As String
    Private Shared _Cognome As String
    Private Shared _ConnectionString As String
    Private Shared _AppPAth As String
    Private Shared _IsAdmin As Boolean
    Private Shared _IsSuperAdmin As Boolean
    Private Shared _IdAzienda As Int64
    Private Shared _NomeFileLingua As String
    Private Shared CFC As RenveZa.ConfigurazioneColori
    Private Shared T As SIE_Translator.Traslation
    Private Shared _ColoreInputGriglia As Color
    Private Shared _ColoreSfondoFinestra As Color
    Private Shared _TipoUsoConsentito As Integer
    Private Shared _FlagInibizione As Integer
    ''' <summary>
    ''' This field is shared but is set through the instance property ZALVIRIO_myConnType, so
    ''' assigning it on any form changes the type used by every later CaricaCfc.
    ''' </summary>
    Private Shared ConnectionType As SieDb.DB.SIE_myConnDBType
    Private Shared _SfondoButton As Color
    Private Shared _Smamma As Boolean = False
    Private Shared _Release As String
    Public Shared Property SIE_Release() As String
        Set
            _Release = Value
        End Set
        Get
            Return _Release
        End Get
    End Property
#End Region


#Region "Implementazione Metodi"
    ' #########################################################################
    ' ############### IMPLEMENTAZIONE METODI     ##############################
    ' #########################################################################

    Public WriteOnly Property ZALVIRIO_myConnType As SieDb.DB.SIE_myConnDBType
        Set(ByVal value As SieDb.DB.SIE_myConnDBType)
            ConnectionType = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the user id, connection type and connection string into the new object first, and
    ''' calls ZALVIRIO_Carica last so that it runs with those values in place.
    ''' </summary>
    Private Shared Sub CaricaCfc()
        CFC = New RenveZa.ConfigurazioneColori
        CFC.ZALVIRIO_UserID = _UserID
        CFC.ZALVIRIO_myConnType = ConnectionType
        CFC.ZALVIRIO_ConnectionString = SIE_ConnectionString
        CFC.ZALVIRIO_Carica()
    End Sub

    Public Shared Function ZALVIRIO_ColoreInputGriglia() As Color

    End Function

    Public Shared Function ZALVIRIOFunraz(ByVal V As Object, Lun As Integer, Optional NumeroDecimali As Integer = 0) As String
        ' Same layout as ZALVIRIOFunra with the padding spaces turned into zeros, e.g. "   12.50"
        ' becomes "00012.50". Any space inside the formatted text is replaced too.
        Return ZALVIRIOFunra(V, Lun, NumeroDecimali).Replace(" ", "0")
    End Function

    ''' <summary>
    ''' Builds a format pattern from ResourceStrings. With no decimals it is the first Lun
    ''' characters of DecodedKeyD; otherwise it is a dot plus NumeroDecimali characters of
    ''' DecimalFormatDigits, preceded by enough PaddingDigits characters to total Lun. For Lun 8 and
    ''' 2 decimals the suffix is 3 characters and the prefix 5. Substring throws if Lun exceeds a
    ''' pattern string or is shorter than the suffix.
    ''' </summary>
    Public Shared Function ZALVIRIOFunra(ByVal V As Object, Lun As Integer, Optional NumeroDecimali As Integer = 0) As String
        Dim Ss As String
        If NumeroDecimali = 0 Then
            Ss = ResourceStrings.DecodedKeyD.Substring(0, Lun)
        Else
            Dim St As String = "." & ResourceStrings.DecimalFormatDigits.Substring(0, NumeroDecimali)
            Ss = ResourceStrings.PaddingDigits.Substring(0, Lun - Len(St)) & St
        End If
        ZALVIRIOFunra = Microsoft.VisualBasic.Format(V, Ss)
        ' Left-pads with Lun spaces and keeps the rightmost Lun characters, so the result is
        ' always Lun long. For example, "12.50" with Lun 8 gives "   12.50", while a formatted
        ' value longer than Lun loses its leading characters.
        ZALVIRIOFunra = Space(Lun) & ZALVIRIOFunra.Trim
        ZALVIRIOFunra = Strings.Right(ZALVIRIOFunra, Lun)
    End Function


    ''' <summary>
    ''' V is late-bound. Strings without a comma go straight to Val, and any other value is
    ''' converted to Double on return.
    ''' </summary>
    Public Shared Function ZALVIRIOFunViaPunti(ByVal V) As Double
        If TypeOf V Is String Then
            If InStr(V, ",") > 0 Then
                ' Calls on the string the method named by DotSeparator with "." and "", then the
                ' one named by CommaSeparator with "," and "."; each result replaces V.
                V = CallByName(V, ResourceStrings.DotSeparator, CallType.Method, ".", "")
                V = CallByName(V, ResourceStrings.CommaSeparator, CallType.Method, ",", ".")
            End If
            ' Val reads only a leading number, treats a dot as the decimal point and stops at the
            ' first character it cannot use, returning 0 when no number is found.
            ZALVIRIOFunViaPunti = Val(V)
        Else
            ZALVIRIOFunViaPunti = V
        End If
    End Function

    Public Shared Function ZALVIRIOFunFormattaTotali(ByVal D As Double) As String
        ' Int floors, so adding 0.5 rounds halves upward for either sign: 7.125 gives 713
        ' hundredths (7.13), and -7.125 gives -712 (-7.12).
        ZALVIRIOFunFormattaTotali = Microsoft.VisualBasic.Format(Int(D * 100 + 0.5) / 100, ResourceStrings.TotalsFormat)
        ' Overwrites the third character from the end with a comma, which lands on the decimal
        ' separator when the text ends in two digits, e.g. 7.13 becomes 7,13. Text shorter than
        ' three characters makes Mid throw.
        Mid(ZALVIRIOFunFormattaTotali, Len(ZALVIRIOFunFormattaTotali) - 2, 1) = ","
    End Function

    Public Shared Function ZALVIRIO_LeggiFile(ByVal F As String) As String
        ' File number 175 is fixed and shared with ZALVIRIO_ScriviFile, so the two cannot overlap;
        ' opening it while already open throws.
        FileOpen(175, F, OpenMode.Binary, OpenAccess.Read)
        ' FileGet into a String in Binary mode reads as many characters as the string already
        ' holds, so sizing it to the file length with Space reads the whole file.
        ZALVIRIO_LeggiFile = Space(LOF(175))
        FileGet(175, ZALVIRIO_LeggiFile)
        FileClose(175)
    End Function

    Public Shared Sub ZALVIRIO_ScriviFile(ByVal F As String, ByVal TestoFile As String)
        ' Any existing file is deleted first, because a Binary write does not truncate and a
        ' shorter text would otherwise leave old bytes after it.
        If Dir(F) <> "" Then Kill(F)
        FileOpen(175, F, OpenMode.Binary, OpenAccess.Write)
        ' A String put in Binary mode is written without a length prefix, so ZALVIRIO_LeggiFile
        ' reads back exactly these characters.
        FilePut(175, TestoFile)
        FileClose(175)
    End Sub
#End Region
End Class
