''' <summary>
''' SieDb's hidden strings: stored-procedure parameter names, the Access identity, delete and true
''' texts, the provider invariant names and the connection-string markers DB reads. Each value comes
''' from Ext_D04.dll and goes through Decodifica.
''' </summary>
Public Class NativeStrings
    ''' <summary>
    ''' These Shared fields are set in declaration order the first time the class is used, each by a
    ''' call into Ext_D04.dll. If the library or any entry point cannot be loaded, the type
    ''' initializer fails, and every later access to any field of the class throws
    ''' TypeInitializationException, not only the one that failed.
    ''' </summary>
    Public Shared SettingText02 As String = Decodifica(ReadSettingText02())
    Public Shared SettingText03 As String = Decodifica(ReadSettingText03())
    Public Shared SettingText04 As String = Decodifica(ReadSettingText04())
    Public Shared SettingText05 As String = Decodifica(ReadSettingText05())
    Public Shared SettingText06 As String = Decodifica(ReadSettingText06())
    Public Shared SettingText08 As String = Decodifica(ReadSettingText08())
    Public Shared SettingText09 As String = Decodifica(ReadSettingText09())
    Public Shared SettingText10 As String = Decodifica(ReadSettingText10())
    Public Shared SettingText11 As String = Decodifica(ReadSettingText11())
    Public Shared SettingText12 As String = Decodifica(ReadSettingText12())
    Public Shared SettingText13 As String = Decodifica(ReadSettingText13())
    Public Shared SettingText14 As String = Decodifica(ReadSettingText14())
    Public Shared SettingText15 As String = Decodifica(ReadSettingText15())
    Public Shared SettingText16 As String = Decodifica(ReadSettingText16())
    Public Shared SettingText17 As String = Decodifica(ReadSettingText17())
    Public Shared SettingText18 As String = Decodifica(ReadSettingText18())
    Public Shared SettingText19 As String = Decodifica(ReadSettingText19())
    Public Shared SettingText20 As String = Decodifica(ReadSettingText20())

    ''' <summary>
    ''' A DllImport method's body must stay empty, and the call goes to the named entry point. With
    ''' no CharSet given, the returned pointer is read as an ANSI string and copied into a managed
    ''' String. The marshaller then frees the native buffer with CoTaskMemFree, so the library must
    ''' allocate it that way.
    ''' </summary>
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText02")>
    Private Shared Function ReadSettingText02() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText03")>
    Private Shared Function ReadSettingText03() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText04")>
    Private Shared Function ReadSettingText04() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText05")>
    Private Shared Function ReadSettingText05() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText06")>
    Private Shared Function ReadSettingText06() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText08")>
    Private Shared Function ReadSettingText08() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText09")>
    Private Shared Function ReadSettingText09() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText10")>
    Private Shared Function ReadSettingText10() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText11")>
    Private Shared Function ReadSettingText11() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText12")>
    Private Shared Function ReadSettingText12() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText13")>
    Private Shared Function ReadSettingText13() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText14")>
    Private Shared Function ReadSettingText14() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText15")>
    Private Shared Function ReadSettingText15() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText16")>
    Private Shared Function ReadSettingText16() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText17")>
    Private Shared Function ReadSettingText17() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText18")>
    Private Shared Function ReadSettingText18() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText19")>
    Private Shared Function ReadSettingText19() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D04.dll", EntryPoint:="SettingText20")>
    Private Shared Function ReadSettingText20() As String : End Function

    ''' <summary>
    ''' The strings of Ext_D04.dll are used as they come: nothing is decoded here.
    ''' </summary>
    Private Shared Function Decodifica(ByVal Testo As String) As String
        ' A null pointer from the library arrives as Nothing and is passed through unchanged, so
        ' callers of these fields must allow for Nothing as well as for text.
        Return Testo
    End Function
End Class
