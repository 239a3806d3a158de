' Fills every pair of shared string fields once, in the shared constructor, which runs before any
' member of the class is first used. Each Raw field holds the string returned by a native entry
' point in Ext_D11.dll, and its partner holds that raw value after it has been passed through aj.
' ParametersError and StripeReport read only the processed fields: the four validation messages,
' the NoErrorValue sentinel, the today and no-range messages, and the CSV file name. Because the
' loading happens in the type initializer, a missing DLL or entry point shows up as a
' TypeInitializationException at first use of the class.
Imports System.Runtime.InteropServices

Partial Public Class ExternalStrings
    ''' <summary>
    ''' Raw and processed fields come in pairs. Each pair is set together in Shared Sub New, so they
    ''' stay consistent unless a caller overwrites one of these public fields.
    ''' </summary>
    Public Shared RawSettingA As String
    Public Shared SettingA As String
    Public Shared RawFormName As String
    Public Shared FormName As String
    Public Shared RawFormTitle As String
    Public Shared FormTitle As String
    Public Shared RawAmountError As String
    Public Shared AmountError As String
    Public Shared RawCurrencyError As String
    Public Shared CurrencyError As String
    Public Shared RawDescriptionError As String
    Public Shared DescriptionError As String
    Public Shared RawEmailError As String
    Public Shared EmailError As String
    Public Shared RawNoErrorValue As String
    Public Shared NoErrorValue As String
    Public Shared RawTodayError As String
    Public Shared TodayError As String
    Public Shared RawNoRangeError As String
    Public Shared NoRangeError As String
    Public Shared RawCsvFileName As String
    Public Shared CsvFileName As String
    Public Shared RawReportFileName As String
    Public Shared ReportFileName As String

    ''' <summary>
    ''' With DllImport, the empty Function body is ignored and the call goes to the native export
    ''' named exactly by EntryPoint. The marshaler copies the returned native string into a managed
    ''' String and frees the native buffer with CoTaskMemFree.
    ''' </summary>
    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxlOOxlOOxOOOOlx")>
    Private Shared Function ReadSettingA() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxOOOOlxlOOxOOOOlx")>
    Private Shared Function ReadFormName() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx")>
    Private Shared Function ReadFormTitle() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxlOlxlOOxOOOOlx")>
    Private Shared Function ReadAmountError() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxlllxlOOxOOOOlx")>
    Private Shared Function ReadCurrencyError() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxxOOlOxlOOxOOOOlx")>
    Private Shared Function ReadDescriptionError() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxllOxlOOxOOOOlx")>
    Private Shared Function ReadEmailError() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxOllxlOOxOOOOlx")>
    Private Shared Function ReadNoErrorValue() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxlOxOlOOxOOOOlx")>
    Private Shared Function ReadTodayError() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxOlOlxOlOOxOOOOlx")>
    Private Shared Function ReadNoRangeError() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxlOOxOOOOlxlOOxOOOOlx")>
    Private Shared Function ReadCsvFileName() As String
    End Function

    <DllImport("Ext_D11.dll", EntryPoint:="xOxOOOxOOOOlxOOOOlxOOOOlxlOOxOOOOlx")>
    Private Shared Function ReadReportFileName() As String
    End Function

    ''' <summary>
    ''' Each raw value is read before aj is applied to it, so every processed field depends only on
    ''' its own Raw partner. Any exception thrown here leaves the whole class unusable for the rest
    ''' of the process.
    ''' </summary>
    Shared Sub New()
        RawSettingA = ReadSettingA()
        SettingA = aj(RawSettingA)
        RawFormName = ReadFormName()
        FormName = aj(RawFormName)
        RawFormTitle = ReadFormTitle()
        FormTitle = aj(RawFormTitle)
        RawAmountError = ReadAmountError()
        AmountError = aj(RawAmountError)
        RawCurrencyError = ReadCurrencyError()
        CurrencyError = aj(RawCurrencyError)
        RawDescriptionError = ReadDescriptionError()
        DescriptionError = aj(RawDescriptionError)
        RawEmailError = ReadEmailError()
        EmailError = aj(RawEmailError)
        RawNoErrorValue = ReadNoErrorValue()
        NoErrorValue = aj(RawNoErrorValue)
        RawTodayError = ReadTodayError()
        TodayError = aj(RawTodayError)
        RawNoRangeError = ReadNoRangeError()
        NoRangeError = aj(RawNoRangeError)
        RawCsvFileName = ReadCsvFileName()
        CsvFileName = aj(RawCsvFileName)
        RawReportFileName = ReadReportFileName()
        ReportFileName = aj(RawReportFileName)
    End Sub
End Class
