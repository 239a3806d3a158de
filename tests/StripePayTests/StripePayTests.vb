' StripePay and StripeReport on the billing stand-in (stubs/StripePayment), which keeps its payments in a
' temporary file here.
Public Class StripePayTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own file name from a fresh GUID, and xUnit builds a new instance for
    ''' every test, so payments written by one test never show up in another's file.
    ''' </summary>
    Private ReadOnly Store As String = Path.Combine(Path.GetTempPath(), "StripePayTests-" & Guid.NewGuid().ToString("N") & ".tsv")

    Public Sub New()
        ' StoreFile is set through the type name, so the gateway reads it as a shared setting;
        ' setting it here points every call in the test body at this instance's file, including
        ' the File.ReadAllText checks on Store.
        StripePayment.StripeGateway.StoreFile = Store
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' File.Delete does not throw when the file is missing, so a test that never reached the
        ' gateway still cleans up without error.
        File.Delete(Store)
    End Sub

    ''' <summary>
    ''' Fills every parameter the link methods check (key, amount 12.5, currency, description,
    ''' email, name, language), so a test changes only what it exercises; the payment type is the
    ''' one varying input.
    ''' </summary>
    Private Shared Function NewPay(type As PaymentParameters.TypePayment) As StripePay.StripePay
        Dim sp As New StripePay.StripePay
        With sp.SIE_PaymentParameters
            .SIE_sk_live_Key = "sk_test_tests"
            .SIE_Amount = 12.5
            .SIE_Currency = "eur"
            .SIE_Description = "Fattura 1"
            .SIE_Customer_Email = "rossi@example.com"
            .SIE_CustomerName = "Rossi Srl"
            .SIE_Language = PaymentParameters.SIE_Languages.Italiano
            .SIE_TypePayment = type
        End With
        Return sp
    End Function

    <Theory>
    <InlineData(PaymentParameters.TypePayment.Normal)>
    <InlineData(PaymentParameters.TypePayment.Invoice)>
    <InlineData(PaymentParameters.TypePayment.Radar)>
    Public Sub GeneratePayNowLink_GivesUrlPaymentAndCustomer(type As PaymentParameters.TypePayment)
        Dim sp = NewPay(type)
        ' The gateway's error text is the assertion message, so a refused link shows its reason in
        ' the test output.
        Assert.True(sp.SIE_GeneratePayNowLink(), sp.SIE_Errors.SIE_Error)
        Dim o = sp.SIE_ParametersOutput
        ' For all three types the payment ID starts with "in_", the pay URL contains that ID and
        ' the customer ID starts with "cus_".
        Assert.StartsWith("in_", o.SIE_PaymentID)
        Assert.Contains(o.SIE_PaymentID, o.SIE_PayNowURL)
        Assert.StartsWith("cus_", o.SIE_CustomerID)
    End Sub

    <Theory>
    <InlineData(PaymentParameters.TypePayment.Normal)>
    <InlineData(PaymentParameters.TypePayment.Invoice)>
    <InlineData(PaymentParameters.TypePayment.Radar)>
    Public Sub GeneratePayNowEmailLink_GivesPaymentAndCustomer(type As PaymentParameters.TypePayment)
        Dim sp = NewPay(type)
        Assert.True(sp.SIE_GeneratePayNowEmailLink(), sp.SIE_Errors.SIE_Error)
        Assert.StartsWith("in_", sp.SIE_ParametersOutput.SIE_PaymentID)
        Assert.StartsWith("cus_", sp.SIE_ParametersOutput.SIE_CustomerID)
        ' Only an invoice carries the customer's data; the caller's type stays as it set it.
        Assert.Equal(type = PaymentParameters.TypePayment.Invoice, File.ReadAllText(Store).Contains("Rossi Srl"))
        Assert.Equal(type, sp.SIE_PaymentParameters.SIE_TypePayment)
    End Sub

    <Fact>
    Public Sub CheckPayment_UnpaidUntilMarkedPaid()
        Dim sp = NewPay(PaymentParameters.TypePayment.Normal)
        Assert.True(sp.SIE_GeneratePayNowLink())
        ' A new link reads as unpaid; after MarkPaid writes the payment as paid, the same object
        ' answers True, so CheckPayment depends on the stored state at the time of the call.
        Assert.False(sp.SIE_CheckPayment())
        StripePayment.StripeGateway.MarkPaid(sp.SIE_ParametersOutput.SIE_PaymentID)
        Assert.True(sp.SIE_CheckPayment())
    End Sub

    <Fact>
    Public Sub CardPay_AnswersUnpaid()
        Dim sp = NewPay(PaymentParameters.TypePayment.Normal)
        sp.SIE_PaymentParameters.SIE_CreditCardNumber = "4242424242424242"
        ' A card number alone is not enough here: CardPay answers False.
        Assert.False(sp.SIE_CardPay())
    End Sub

    <Fact>
    Public Sub ParameterErrors_StopTheLinkWithTheirTexts()
        Dim sp = NewPay(PaymentParameters.TypePayment.Normal)
        With sp.SIE_PaymentParameters
            .SIE_Customer_Email = ""
            .SIE_Amount = 0
            .SIE_sk_live_Key = ""
        End With
        ' Three faults are set at once and the single error text holds all three, so validation
        ' collects every fault instead of stopping at the first; the key's message is a literal,
        ' not an ExternalStrings entry.
        Assert.False(sp.SIE_GeneratePayNowLink())
        Dim err = sp.SIE_Errors.SIE_Error
        Assert.Contains(ExternalStrings.EmailError, err)
        Assert.Contains(ExternalStrings.AmountError, err)
        Assert.Contains("sk_live_Key field Is empty", err)
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(7)>
    <InlineData(0)>
    Public Sub GetReport_WritesTheCsvWithThePaymentsMade(period As Integer)
        Dim sp = NewPay(PaymentParameters.TypePayment.Normal)
        Assert.True(sp.SIE_GeneratePayNowLink())
        Dim rep As New StripeReport
        rep.SIE_PaymentParameters.SIE_sk_live_Key = "sk_test_tests"
        With rep.SIE_ReportParameters
            ' Period 1 sets only Today, 7 sets only Last7Days, and 0 sets neither, so the range
            ' from three days ago to today is used; every case must include the payment just made.
            .SIE_Today = period = 1
            .SIE_Last7Days = period = 7
            .SIE_FromDate = Date.Today.AddDays(-3)
            .SIE_toDate = Date.Today
        End With
        Assert.True(rep.SIE_GetReport(), rep.SIE_Errors.SIE_Error)
        Assert.Contains(sp.SIE_ParametersOutput.SIE_PaymentID, File.ReadAllText(rep.SIE_ParametersOutput.SIE_ReportFile))
    End Sub

    <Fact>
    Public Sub GetReport_Errors()
        Dim rep As New StripeReport
        rep.SIE_PaymentParameters.SIE_sk_live_Key = "sk_test_tests"
        ' With no Today, no Last7Days and no dates, GetReport fails and the range error goes into
        ' GenericError.
        Assert.False(rep.SIE_GetReport())
        Assert.Equal(ExternalStrings.NoRangeError, rep.SIE_Errors.SIE_GenericError)
        ' A key the service refuses stops today's report with the today error.
        rep = New StripeReport
        rep.SIE_ReportParameters.SIE_Today = True
        Assert.False(rep.SIE_GetReport())
        Assert.Equal(ExternalStrings.TodayError, rep.SIE_Errors.SIE_GenericError)
    End Sub
End Class
