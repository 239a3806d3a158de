' Stand-in for the billing service's gateway (StripeGateway, InvoiceInfo, Payment): only the members that
' StripePay calls. No network: it makes invoice, payment and customer ids and a pay-now URL on a local
' host from its input and keeps every payment/link it made in a local tab-separated file (StoreFile), so
' that the report exports list them by date. Nothing is ever paid: CheckInvoicePayment answers False and
' Pay declines, unless a test's own call to MarkPaid marked the payment paid.

''' <summary>Result of a pay-now link: the invoice id and the URL of its payment page.</summary>
Public Class InvoiceInfo
    Public Id As String
    Public Url As String
End Class

''' <summary>One payment (invoice) row of a report.</summary>
Public Class Payment
    Friend Id, Account, CustomerID, Email, Name, Currency, Description, Url, Status As String
    Friend Created As Date
    Friend Amount As Decimal
End Class

Public Class StripeGateway
    Private Const RefusedKey As String = "No valid API key provided"
    Private Const Unpaid As String = "unpaid"
    Private Const Paid As String = "paid"

    ''' <summary>The local file of every payment made (tab-separated). Tests may point it elsewhere.</summary>
    Public Shared StoreFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "StripePaymentStandIn", "payments.tsv")

    Private ReadOnly _Key As String
    Public Language As Integer
    Public CustomerID As String
    Public [Error] As String = ""

    Public Sub New(secretKey As String)
        _Key = If(secretKey, "").Trim()
    End Sub

    ''' <summary>FOR TESTS ONLY: marks a payment paid, as the customer's payment would.</summary>
    Public Shared Sub MarkPaid(id As String)
        Dim rows = Load()
        For Each p In rows
            If p.Id = id Then p.Status = Paid
        Next
        Save(rows)
    End Sub

    Public Function GeneratePayNowLink(email As String, amount As Decimal, currency As String, description As String) As InvoiceInfo
        Return MakeInvoice("", email, amount, currency, description)
    End Function

    Public Function GeneratePayNowLink(name As String, addr1 As String, addr2 As String, city As String, country As String, state As String, postalCode As String, pec As String, feCode As String, fiscalId As String, email As String, taxIdType As String, taxIdValue As String, amount As Double, currency As String, description As String) As InvoiceInfo
        Return MakeInvoice(name, email, CDec(amount), currency, description)
    End Function

    Public Function GeneratePayNowLinkRadar(name As String, email As String, postalCode As String, amount As Double, currency As String, description As String) As InvoiceInfo
        Return MakeInvoice(name, email, CDec(amount), currency, description)
    End Function

    ''' <summary>Makes the invoice and (sendEmail) sends its link to the customer; returns the invoice id.</summary>
    Public Function SendInvoice(email As String, amount As Decimal, currency As String, description As String, sendEmail As Boolean) As String
        Dim inv = MakeInvoice("", email, amount, currency, description)
        Return If(inv Is Nothing, Nothing, inv.Id)
    End Function

    Public Function SendInvoice(name As String, addr1 As String, addr2 As String, city As String, country As String, state As String, postalCode As String, pec As String, feCode As String, fiscalId As String, email As String, taxIdType As String, taxIdValue As String, amount As Double, currency As String, description As String, sendEmail As Boolean) As String
        Dim inv = MakeInvoice(name, email, CDec(amount), currency, description)
        Return If(inv Is Nothing, Nothing, inv.Id)
    End Function

    Public Function CheckInvoicePayment(invoiceId As String) As Boolean
        If Not KeyOk() Then Return False
        Return Load().Any(Function(p) p.Id = invoiceId AndAlso p.Account = Account() AndAlso p.Status = Paid)
    End Function

    ''' <summary>Card charge: the stand-in charges nothing, so every card is declined.</summary>
    Public Function Pay(cardNumber As String, expYear As Integer, expMonth As Integer, cvc As String, amount As Double, currency As String, email As String, description As String) As Boolean
        If KeyOk() Then [Error] = "Your card was declined."
        Return False
    End Function

    Public Function ExportPaymentToday() As List(Of Payment)
        Return Export(Date.Today, Date.Today)
    End Function

    Public Function ExportPaymentLast7days() As List(Of Payment)
        Return Export(Date.Today.AddDays(-6), Date.Today)
    End Function

    Public Function ExportPaymentCurrentMonth() As List(Of Payment)
        Return Export(New Date(Date.Today.Year, Date.Today.Month, 1), Date.Today)
    End Function

    Public Function ExportPaymentLast30days() As List(Of Payment)
        Return Export(Date.Today.AddDays(-29), Date.Today)
    End Function

    Public Function ExportPaymentCustomRange(fromDate As Date, toDate As Date) As List(Of Payment)
        Return Export(fromDate, toDate)
    End Function

    ''' <summary>Writes the payments with Chr(254) between the fields, a header line first.</summary>
    Public Function WritePaymentToCSV(payments As List(Of Payment), path As String) As Boolean
        If payments Is Nothing Then Return False
        Dim sep As String = ChrW(254)
        Dim lines As New List(Of String) From {String.Join(sep, "Id", "Created", "CustomerID", "Email", "Name", "Amount", "Currency", "Description", "Status", "Url")}
        For Each p In payments
            lines.Add(String.Join(sep, p.Id, p.Created.ToString("yyyy-MM-dd HH:mm:ss"), p.CustomerID, p.Email, p.Name, p.Amount.ToString("0.00", Globalization.CultureInfo.InvariantCulture), p.Currency, p.Description, p.Status, p.Url))
        Next
        Try
            File.WriteAllLines(path, lines)
            Return True
        Catch ex As Exception
            [Error] = ex.Message
            Return False
        End Try
    End Function

    Private Function KeyOk() As Boolean
        [Error] = If(_Key = "", RefusedKey, "")
        Return _Key <> ""
    End Function

    ''' <summary>The account the key belongs to: the same key always opens the same account.</summary>
    Private Function Account() As String
        Return "acct_" & Hash(_Key)
    End Function

    Private Function MakeInvoice(name As String, email As String, amount As Decimal, currency As String, description As String) As InvoiceInfo
        If Not KeyOk() Then Return Nothing
        If CustomerID Is Nothing OrElse CustomerID = "" Then CustomerID = "cus_" & Hash(Account() & (If(email, "")).Trim().ToLowerInvariant())
        Dim p As New Payment With {.Id = "in_" & Guid.NewGuid().ToString("N").Substring(0, 24), .Account = Account(), .Created = Date.Now,
            .CustomerID = CustomerID, .Email = email, .Name = name, .Amount = amount, .Currency = currency, .Description = description, .Status = Unpaid}
        p.Url = "http://localhost/stripe-stand-in/pay/" & p.Id & "?locale=" & If(Language = 1, "it", "en")
        Dim rows = Load()
        rows.Add(p)
        Save(rows)
        Return New InvoiceInfo With {.Id = p.Id, .Url = p.Url}
    End Function

    Private Function Export(fromDate As Date, toDate As Date) As List(Of Payment)
        If Not KeyOk() Then Return Nothing
        Return Load().Where(Function(p) p.Account = Account() AndAlso p.Created.Date >= fromDate.Date AndAlso p.Created.Date <= toDate.Date).ToList()
    End Function

    Private Shared Function Hash(s As String) As String
        Using sha As New Security.Cryptography.SHA1Managed()
            Return BitConverter.ToString(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(s))).Replace("-", "").Substring(0, 14).ToLowerInvariant()
        End Using
    End Function

    Private Shared Function Load() As List(Of Payment)
        Dim rows As New List(Of Payment)
        If Not File.Exists(StoreFile) Then Return rows
        For Each line In File.ReadAllLines(StoreFile)
            Dim f = line.Split(ControlChars.Tab)
            If f.Length < 11 Then Continue For
            rows.Add(New Payment With {.Id = f(0), .Account = f(1), .Created = Date.Parse(f(2), Globalization.CultureInfo.InvariantCulture), .CustomerID = f(3), .Email = f(4), .Name = f(5),
                .Amount = Decimal.Parse(f(6), Globalization.CultureInfo.InvariantCulture), .Currency = f(7), .Description = f(8), .Url = f(9), .Status = f(10)})
        Next
        Return rows
    End Function

    Private Shared Sub Save(rows As List(Of Payment))
        Directory.CreateDirectory(Path.GetDirectoryName(StoreFile))
        File.WriteAllLines(StoreFile, rows.Select(Function(p) String.Join(ControlChars.Tab, p.Id, p.Account, p.Created.ToString("s"), Clean(p.CustomerID), Clean(p.Email), Clean(p.Name),
            p.Amount.ToString(Globalization.CultureInfo.InvariantCulture), Clean(p.Currency), Clean(p.Description), p.Url, p.Status)))
    End Sub

    Private Shared Function Clean(s As String) As String
        Return If(s, "").Replace(ControlChars.Tab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function
End Class
