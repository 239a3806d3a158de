' Stand-in for the licence server that SellaTra.SieWS (SellaTra/src/LicenseWebClient.vb) calls. It listens on
' 127.0.0.1 at the port it is given and ALWAYS refuses: each request (base64 text encrypted with ValvaDor.Crypto key
' set 1, the command number in its first tag) gets, as the client reads it (quoted, encrypted with the same key set),
' an error number and a message naming the command. At /webservice.txt it serves the file the program's start
' (PaymentRequestForm.UrlCharger) downloads: its first line is the service URL, encrypted by ValvaDor.Crypto with key "".
Public Class ServerLicenze
    Implements IDisposable

    Public Const PercorsoServizio As String = "/api/licenze/processa"
    Public Const PercorsoIndirizzo As String = "/webservice.txt"

    Private ReadOnly Ascolto As New System.Net.HttpListener
    Public ReadOnly Indirizzo As String

    Sub New(ByVal Porta As Integer)
        Indirizzo = "http://127.0.0.1:" & Porta
        Ascolto.Prefixes.Add(Indirizzo & "/")
        Ascolto.Start()
        Ascolto.BeginGetContext(AddressOf Rispondi, Nothing)
    End Sub

    Private Sub Rispondi(ByVal R As IAsyncResult)
        Dim Ctx As System.Net.HttpListenerContext
        Try
            Ctx = Ascolto.EndGetContext(R)
        Catch ex As Exception
            Exit Sub ' stopped
        End Try
        Ascolto.BeginGetContext(AddressOf Rispondi, Nothing)

        Dim Testo As String
        If Ctx.Request.Url.AbsolutePath = PercorsoIndirizzo Then
            Testo = New ValvaDor.Crypto().SIE_EncryptText(Indirizzo & PercorsoServizio, "") & vbCrLf
        Else
            Using L As New System.IO.StreamReader(Ctx.Request.InputStream)
                Testo = (New ValvaDor.Crypto With {.Tipo = 1}).SIE_DecryptText(L.ReadToEnd())
            End Using
            Dim Comando = System.Text.RegularExpressions.Regex.Match(Testo, "^<[^>]+>([^<]*)<").Groups(1).Value
            Testo = """" & (New ValvaDor.Crypto With {.Tipo = 1}).SIE_EncryptText(Rifiuto(Comando)) & """"
        End If
        Dim B = System.Text.Encoding.UTF8.GetBytes(Testo)
        Ctx.Response.OutputStream.Write(B, 0, B.Length)
        Ctx.Response.Close()
    End Sub

    ''' <summary>
    ''' The refusal in the tags SellaTra's ErroreRisposta reads (stand-in values of Ext_D06: zy/aaa, aac, aae).
    ''' </summary>
    Private Shared Function Rifiuto(ByVal Comando As String) As String
        Return "<Esito>1</Esito><NumeroErrore>403</NumeroErrore><MessaggioErrore>Comando " & Comando &
            " rifiutato: questo server delle licenze non concede licenze.</MessaggioErrore>"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ascolto.Close()
    End Sub
End Class

Module Program
    Sub Main(ByVal args As String())
        Using S As New ServerLicenze(CInt(args(0)))
            Console.WriteLine(S.Indirizzo & ServerLicenze.PercorsoServizio)
            Console.WriteLine(S.Indirizzo & ServerLicenze.PercorsoIndirizzo)
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Module
