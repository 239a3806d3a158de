''' <summary>
''' Fills 34 Shared strings by calling the Ext_D05.dll exports through the private Get functions
''' below, one call per field. The calls run inside the class's type initializer, in declaration
''' order, before the first read of any member, so reading one field fetches all 34 values. The CLR
''' runs that initializer only once per application domain, even when threads race to touch the
''' class. If the library cannot be loaded, or any export is missing, the initializer fails, and
''' every later access to UiStrings throws TypeInitializationException, including fields whose calls
''' had already succeeded.
''' </summary>
Friend Class UiStrings

    ''' <summary>
    ''' Column names and SQL of the colour table, and the Tag markers that keep a control out of
    ''' ZALVIRIO_ColoraForm. Each value comes from the entry point of Ext_D05.dll named as the field.
    ''' </summary>
    Friend Shared SqlLeggiColori As String = GetSqlLeggiColori()
    ''' <summary>
    ''' None of these fields is ReadOnly, so an assignment anywhere in the assembly replaces the
    ''' value for every later reader. Otherwise a value stays as it was fetched at the first touch
    ''' of the class.
    ''' </summary>
    Friend Shared CampoSfondoFinestra As String = GetCampoSfondoFinestra()
    Friend Shared CampoSfondoButton As String = GetCampoSfondoButton()
    Friend Shared CampoSfondoInputGriglia As String = GetCampoSfondoInputGriglia()
    Friend Shared CampoTestoFinestra As String = GetCampoTestoFinestra()
    Friend Shared CampoTestoButton As String = GetCampoTestoButton()
    Friend Shared CampoTestoLinkLabel As String = GetCampoTestoLinkLabel()
    Friend Shared IgnoraLinkLabel As String = GetIgnoraLinkLabel()
    Friend Shared IgnoraControlli As String = GetIgnoraControlli()
    Friend Shared IgnoraButton As String = GetIgnoraButton()
    ''' <summary>
    ''' The nine insert parts are held as separate strings, and this class never joins them. The
    ''' order in which they are put together, with the separators and the closing part, is decided
    ''' only by the code that reads them.
    ''' </summary>
    Friend Shared SqlInsertParte1 As String = GetSqlInsertParte1()
    Friend Shared SqlInsertParte2 As String = GetSqlInsertParte2()
    Friend Shared SqlInsertParte3 As String = GetSqlInsertParte3()
    Friend Shared SqlInsertParte4 As String = GetSqlInsertParte4()
    Friend Shared SqlInsertParte5 As String = GetSqlInsertParte5()
    Friend Shared SqlInsertParte6 As String = GetSqlInsertParte6()
    Friend Shared SqlInsertParte7 As String = GetSqlInsertParte7()
    Friend Shared SqlInsertParte8 As String = GetSqlInsertParte8()
    Friend Shared SqlInsertParte9 As String = GetSqlInsertParte9()
    ''' <summary>
    ''' The six separators and SqlInsertChiusura come straight from their exports, unchanged.
    ''' </summary>
    Friend Shared SqlInsertSeparatore1 As String = GetSqlInsertSeparatore1()
    Friend Shared SqlInsertSeparatore2 As String = GetSqlInsertSeparatore2()
    Friend Shared SqlInsertSeparatore3 As String = GetSqlInsertSeparatore3()
    Friend Shared SqlInsertSeparatore4 As String = GetSqlInsertSeparatore4()
    Friend Shared SqlInsertSeparatore5 As String = GetSqlInsertSeparatore5()
    Friend Shared SqlInsertSeparatore6 As String = GetSqlInsertSeparatore6()
    Friend Shared SqlInsertChiusura As String = GetSqlInsertChiusura()
    ''' <summary>
    ''' The update table part, the six colour parts and the user id clause are also kept apart, and
    ''' nothing here combines them.
    ''' </summary>
    Friend Shared SqlUpdateTabella As String = GetSqlUpdateTabella()
    Friend Shared SqlUpdateSfondoFinestra As String = GetSqlUpdateSfondoFinestra()
    Friend Shared SqlUpdateSfondoButton As String = GetSqlUpdateSfondoButton()
    Friend Shared SqlUpdateSfondoInputGriglia As String = GetSqlUpdateSfondoInputGriglia()
    Friend Shared SqlUpdateTestoFinestra As String = GetSqlUpdateTestoFinestra()
    Friend Shared SqlUpdateTestoButton As String = GetSqlUpdateTestoButton()
    Friend Shared SqlUpdateTestoLinkLabel As String = GetSqlUpdateTestoLinkLabel()
    Friend Shared SqlUpdateWhereUserId As String = GetSqlUpdateWhereUserId()

    ''' <summary>
    ''' With no CharSet given, DllImport marshals the result as Ansi. The export returns a pointer
    ''' to a narrow zero-terminated string, which the marshaller copies into a .NET String and then
    ''' frees with CoTaskMemFree. The empty body never runs, and the method has to be Shared.
    ''' </summary>
    <DllImport("Ext_D05.dll", EntryPoint:="SqlLeggiColori")> Private Shared Function GetSqlLeggiColori() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="CampoSfondoFinestra")> Private Shared Function GetCampoSfondoFinestra() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="CampoSfondoButton")> Private Shared Function GetCampoSfondoButton() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="CampoSfondoInputGriglia")> Private Shared Function GetCampoSfondoInputGriglia() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="CampoTestoFinestra")> Private Shared Function GetCampoTestoFinestra() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="CampoTestoButton")> Private Shared Function GetCampoTestoButton() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="CampoTestoLinkLabel")> Private Shared Function GetCampoTestoLinkLabel() As String : End Function
    ''' <summary>
    ''' If an export returns a null pointer, the marshaller yields Nothing, so the matching field
    ''' holds Nothing rather than a string.
    ''' </summary>
    <DllImport("Ext_D05.dll", EntryPoint:="IgnoraLinkLabel")> Private Shared Function GetIgnoraLinkLabel() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="IgnoraControlli")> Private Shared Function GetIgnoraControlli() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="IgnoraButton")> Private Shared Function GetIgnoraButton() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte1")> Private Shared Function GetSqlInsertParte1() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte2")> Private Shared Function GetSqlInsertParte2() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte3")> Private Shared Function GetSqlInsertParte3() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte4")> Private Shared Function GetSqlInsertParte4() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte5")> Private Shared Function GetSqlInsertParte5() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte6")> Private Shared Function GetSqlInsertParte6() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte7")> Private Shared Function GetSqlInsertParte7() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte8")> Private Shared Function GetSqlInsertParte8() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertParte9")> Private Shared Function GetSqlInsertParte9() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertSeparatore1")> Private Shared Function GetSqlInsertSeparatore1() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertSeparatore2")> Private Shared Function GetSqlInsertSeparatore2() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertSeparatore3")> Private Shared Function GetSqlInsertSeparatore3() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertSeparatore4")> Private Shared Function GetSqlInsertSeparatore4() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertSeparatore5")> Private Shared Function GetSqlInsertSeparatore5() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertSeparatore6")> Private Shared Function GetSqlInsertSeparatore6() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlInsertChiusura")> Private Shared Function GetSqlInsertChiusura() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateTabella")> Private Shared Function GetSqlUpdateTabella() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateSfondoFinestra")> Private Shared Function GetSqlUpdateSfondoFinestra() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateSfondoButton")> Private Shared Function GetSqlUpdateSfondoButton() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateSfondoInputGriglia")> Private Shared Function GetSqlUpdateSfondoInputGriglia() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateTestoFinestra")> Private Shared Function GetSqlUpdateTestoFinestra() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateTestoButton")> Private Shared Function GetSqlUpdateTestoButton() As String : End Function
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateTestoLinkLabel")> Private Shared Function GetSqlUpdateTestoLinkLabel() As String : End Function
    ''' <summary>
    ''' The export is found by the exact EntryPoint text, and GetProcAddress matches it
    ''' case-sensitively. Renaming a Get function or its field does not change which export is
    ''' called.
    ''' </summary>
    <DllImport("Ext_D05.dll", EntryPoint:="SqlUpdateWhereUserId")> Private Shared Function GetSqlUpdateWhereUserId() As String : End Function

End Class
