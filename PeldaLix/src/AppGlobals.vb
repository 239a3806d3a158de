''' <summary>
''' Holds process-wide shared state (translation, database, license and configuration values set on
''' first access to the module), plus a blank-string test and a validation-kind enumeration.
''' </summary>
Friend Module AppGlobals
    Friend Translation As SIE_Translator.Traslation
    Friend FileLingua As String
    Public DefaultDatabasePath As String
    Friend mycon As Object
    Public LicenseCode As String
    Public MemoDescription As Integer
    Friend DisableDisclaimers As Boolean
    Friend _CompleteCustomerData As Boolean
    Friend _RadarSecurity As Boolean
    Friend WebServiceUrl As String
    Public License As LicenseInfo
    Friend _Common As New SolteVo.SolteVo
    Friend _Release As String = GotoSwapLoop.AppRelease
    Friend _NomeFileLingua As String = GotoSwapLoop.LanguageFileName
    Public Database As New SieDb.DB
    Friend PrevalentCurrency As String = ""
    Friend Pilota As Boolean = False
    ''' <summary>
    ''' Captured once when the module fields initialize; the code here never refreshes it.
    ''' </summary>
    Friend DataServer As Date = Now.Date
    Friend StripeKey As String = ""
    Friend CurrentStripeKeyID As Long = 0
    ''' <summary>
    ''' Parsed when the module initializes; text that is not a valid date makes Convert.ToDateTime
    ''' throw.
    ''' </summary>
    Public DefaultDate As Date = Convert.ToDateTime(GotoSwapLoop.DefaultDateText)
    Public DefaultValueOne As String = GotoSwapLoop.DefaultValueOneText
    Public DefaultValueTwo As String = GotoSwapLoop.DefaultValueTwoText
    Friend GGProva As Integer = 0

    Public Function fnIsemptyString(S As String) As Boolean
        If S Is DBNull.Value Then
            Return True
        ElseIf S Is Nothing Then
            Return True
        ElseIf S.Trim = "" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Members start at 1, so a variable left at its default of 0 matches none of them.
    ''' </summary>
    Public Enum ValidationType
        Only_Numbers = 1
        Only_Characters = 2
        Not_Null = 3
        Only_Email = 4
        Phone_Number = 5
    End Enum
End Module
