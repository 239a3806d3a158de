' Builds identifiers that tie a license to one PC. SerialNumber reads the volume serial of the
' drive holding the current directory through WMI. long_SerialNumber appends a random number to
' that serial. StringaChkLicenza passes the license code plus hardware ID through
' LanguageSettings.CifraRazionale. Inizializza seeds the generator that NumeroRandom uses.
Imports System.Management
Imports InternetConnection
Imports System.Runtime.InteropServices.Marshal
Imports System.Threading.Thread
Public Class SerialNum
  Private sConn As System.Data.OleDb.OleDbConnection
  Private sTipoUtente As Integer

  Public Sub Inizializza()
    ' Without Randomize, Rnd repeats the same sequence on every run.
    Randomize()
  End Sub
  ReadOnly Property NumeroRandom() As String
    Get
      ' Rnd lies in [0,1), so the result runs from 1 up to about 10^10.
      NumeroRandom = CStr(CLng(Int(10000000000.0F * Rnd() + 1.0F)))
    End Get
  End Property


  WriteOnly Property Conn() As System.Data.OleDb.OleDbConnection
    Set(ByVal value As System.Data.OleDb.OleDbConnection)
      sConn = value
    End Set
  End Property
  WriteOnly Property LivelloAutorizzazione() As Integer
    Set(ByVal value As Integer)
      sTipoUtente = value
    End Set
  End Property
  Public Function SerialNumber() As String
    ' questo è il Serial Number del disco fisso rigido in modo che il serial sia legato al singolo PC.

    Dim serial

    ' Any WMI failure is swallowed, which leaves serial as Nothing so the fallback below applies.
    Try
      Dim serialdrive As String
      ' The first character of the current path is taken as the drive letter.
      serialdrive = CurDir.Substring(0, 1)
      With New ManagementObjectSearcher(ResourceStrings.DriveHW1 + serialdrive + ResourceStrings.DriveHW2)
        For Each t As ManagementObject In .Get
          serial = t.Item("VolumeSerialNumber")
          If Not (serial = Nothing OrElse serial = "") Then
            Exit For
          End If
        Next
      End With

    Catch ex As Exception
    End Try

    ' A missing or empty serial both yield the same fixed value, so callers always get a non-empty
    ' string.
    If serial = Nothing Then
      SerialNumber = "AB12CD34"
    Else
      If serial = "" Then
        SerialNumber = "AB12CD34"
      Else
        SerialNumber = serial
      End If
    End If

  End Function


  Public Function long_SerialNumber() As String

    Dim serial1 As String

    serial1 = SerialNumber()

    Dim serial2 As String

    serial2 = NumeroRandom
    ' The random part changes on each call, so two results from the same PC differ after the dot.
    long_SerialNumber = serial1 + "." + serial2

  End Function

  Public Function StringaChkLicenza(ByVal CodiceLicenza As String, ByVal IDHW As String) As String
    ' The code and hardware ID are joined with no separator before encoding.
    Dim d As String = CodiceLicenza + IDHW

    d = LanguageSettings.CifraRazionale(1, d, "C")
    Return d
  End Function
End Class
