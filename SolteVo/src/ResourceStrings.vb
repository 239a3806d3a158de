' Supplies nine shared strings. Each one is fetched from a native entry point of Ext_D03.dll and
' paired with the result of passing it through ad. Shared field initializers run in textual order
' when the type is first touched, so each Raw field is filled before the field that reads it.
' SolteVo uses the results as the quote replacement, number-format patterns, late-bound method
' names and the totals pattern.
Imports System.Runtime.InteropServices

Partial Public Class ResourceStrings

#Region "Proprietà"

    ''' <summary>
    ''' Touching any member runs all nine native calls at once. A missing DLL or entry point
    ''' surfaces as a TypeInitializationException and leaves the whole class unusable for the
    ''' process.
    ''' </summary>
    Public Shared RawKeyA As String = GetRawKeyA()
    Public Shared DecodedKeyA As String = ad(RawKeyA)
    Public Shared RawKeyB As String = GetRawKeyB()
    Public Shared QuoteEscape As String = ad(RawKeyB)
    Public Shared RawKeyC As String = GetRawKeyC()
    Public Shared DecodedKeyC As String = ad(RawKeyC)
    Public Shared RawKeyD As String = GetRawKeyD()
    Public Shared DecodedKeyD As String = ad(RawKeyD)
    Public Shared RawKeyE As String = GetRawKeyE()
    Public Shared DecimalFormatDigits As String = ad(RawKeyE)
    Public Shared RawKeyF As String = GetRawKeyF()
    Public Shared PaddingDigits As String = ad(RawKeyF)
    Public Shared RawKeyG As String = GetRawKeyG()
    Public Shared DotSeparator As String = ad(RawKeyG)
    Public Shared RawKeyH As String = GetRawKeyH()
    Public Shared CommaSeparator As String = ad(RawKeyH)
    Public Shared RawKeyI As String = GetRawKeyI()
    Public Shared TotalsFormat As String = ad(RawKeyI)

    ''' <summary>
    ''' With a String return and default settings, the marshaler reads an ANSI native string and
    ''' frees the returned buffer with CoTaskMemFree.
    ''' </summary>
    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxlOOxlOOxOOOOlx")>
    Private Shared Function GetRawKeyA() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxOOOOlxlOOxOOOOlx")>
    Private Shared Function GetRawKeyB() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxxOxOOOxlOOxOOOOlx")>
    Private Shared Function GetRawKeyC() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxlOlxlOOxOOOOlx")>
    Private Shared Function GetRawKeyD() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxlllxlOOxOOOOlx")>
    Private Shared Function GetRawKeyE() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxxOOlOxlOOxOOOOlx")>
    Private Shared Function GetRawKeyF() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxllOxlOOxOOOOlx")>
    Private Shared Function GetRawKeyG() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxOllxlOOxOOOOlx")>
    Private Shared Function GetRawKeyH() As String : End Function

    <DllImport("Ext_D03.dll", EntryPoint:="xOxOOOxOOOOlxlOxOlOOxOOOOlx")>
    Private Shared Function GetRawKeyI() As String : End Function

#End Region


    Sub New()

    End Sub
End Class
