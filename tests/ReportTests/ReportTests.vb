' The main window's report jobs: transactions report as CSV and HTML, reconciliation, payment
' statistics. Two payment requests are made through StripePay on the billing stand-in (its file in a temp
' folder) with the key the main window holds; the menu items are clicked and the modal windows (ReportForm,
' ReconciliationForm, message boxes) are answered by Dialogs.Answering.
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own temp folder, made unique by a GUID, so the payment store and the
    ''' browser recording of one test never mix with another's; Dispose deletes it with all its
    ''' files.
    ''' </summary>
    Private ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "ReportTests-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The payment IDs in creation order: the 12.50 request first, then the 30 one.
    ''' Reconciliation_ShowsBothUnpaid_ExportsThem relies on this order for the first export row.
    ''' </summary>
    Private ReadOnly Pagamenti As New List(Of String)
    Private ReadOnly F As PaymentRequestForm
    Private ReadOnly Aperti As String

    Public Sub New()
        Directory.CreateDirectory(Cartella)
        ' The value returned here is kept and later handed to Browser.Opened, which lists the
        ' files opened since.
        Aperti = Browser.Recording(Cartella)
        ' The gateway's store file is set before any request is made, so both payments below land
        ' in this folder.
        StripePayment.StripeGateway.StoreFile = Path.Combine(Cartella, "payments.tsv")
        SolteVo.SolteVo.SIE_ConnectionString = TestDatabase.Create()
        Translation = New SIE_Translator.Traslation(ImageResources.ResourceManager.GetObject(_NomeFileLingua))
        StripeKey = "sk_test_reports"
        ' Two requests, 12.5 + 30 = 42.5, the total the HTML report and the reconciliation title
        ' show as "eur: 2, 42.50" and the statistics row as 42.5.
        For Each Importo As Double In {12.5, 30}
            Dim Sp As New StripePay.StripePay
            With Sp.SIE_PaymentParameters
                .SIE_sk_live_Key = StripeKey
                .SIE_Amount = Importo
                .SIE_Currency = "eur"
                .SIE_Description = "Consulenza"
                .SIE_Customer_Email = "mario@example.it"
                .SIE_TypePayment = StripePay.PaymentParameters.TypePayment.Normal
            End With
            ' The gateway's error text is the assertion message, so a refused request shows why it
            ' was refused.
            Assert.True(Sp.SIE_GeneratePayNowEmailLink(), Sp.SIE_Errors.SIE_Error)
            Pagamenti.Add(Sp.SIE_ParametersOutput.SIE_PaymentID)
        Next
        ' The window is built last, after the database, translation, key and payments are in
        ' place.
        F = New PaymentRequestForm
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.Dispose()
        Directory.Delete(Cartella, True)
    End Sub

    ''' <summary>The report dialog filled as the user fills it: a selection, then OK.</summary>
    Private Shared Sub Scegli(R As ReportForm, Selezione As RadioButton)
        ' This is the same order a user follows: the selection first, then OK, so the confirm
        ' handler reads the checked option.
        Selezione.Checked = True
        R.btnRPConfirm.PerformClick()
    End Sub

    ''' <summary>
    ''' The click runs inside Dialogs.Answering, which answers modal windows with OK and passes each
    ''' one to Handle. The list it returns is what the tests compare with message texts.
    ''' </summary>
    Private Shared Function Menu(Voce As ToolStripMenuItem, Handle As Action(Of Form)) As List(Of String)
        Return Dialogs.Answering(Sub() Voce.PerformClick(), DialogResult.OK, Handle)
    End Function

    Private Shared Function Pagina(Cartella As String, Dopo As Date) As String
        ' Single fails if zero or several reports match, so only a page written at or after Dopo
        ' counts; reports from earlier tests in the same folder are filtered out.
        Return File.ReadAllText(New DirectoryInfo(Cartella).GetFiles("Report_*.html").Where(Function(x) x.LastWriteTime >= Dopo).Single().FullName)
    End Function

    <Fact>
    Public Sub CsvReport_ListsBothPayments()
        Menu(F.OpenTransactionsReportMenuItem, Sub(R) Scegli(R, CType(R, ReportForm).rbRPstAll))
        Dim Csv As String = File.ReadAllText(Path.GetTempPath() & StripePay.ExternalStrings.CsvFileName)
        ' No character 254 may be left in the written CSV.
        Assert.DoesNotContain(CStr(ChrW(254)), Csv)
        For Each Id In Pagamenti
            ' The trailing comma makes each ID count only as a whole field.
            Assert.Contains(Id & ",", Csv)
        Next
        Assert.True(File.Exists(Path.GetTempPath() & GotoSwapLoop.ReportTitleFile))
    End Sub

    <Fact>
    Public Sub HtmlReport_ListsBothPaymentsAndTheBuyer()
        ' The time is taken a second early so that a report written in the same second still
        ' passes Pagina's filter.
        Dim Prima As Date = Now.AddSeconds(-1)
        Menu(F.HtmlTransactionsReportMenuItem, Sub(R) Scegli(R, CType(R, ReportForm).rbRPstUmpayed))
        Dim Html As String = Pagina(Path.GetTempPath(), Prima)
        For Each Id In Pagamenti
            Assert.Contains(Id, Html)
        Next
        Assert.Contains("mario@example.it eur: 2, 42.50", Html)
        Assert.Contains(Browser.Opened(Aperti), Function(A) A.EndsWith(".html"))
    End Sub

    <Fact>
    Public Sub Reconciliation_ShowsBothUnpaid_ExportsThem()
        ' These are captured inside the handler because the reconciliation window is modal and is
        ' gone when Menu returns.
        Dim Grid As DataGridView = Nothing, Titolo As String = "", Prima As Date = Now.AddSeconds(-1)
        Menu(F.ReconciliationMenuItem, Sub(W)
                                           ' The menu first shows the report dialog and then the
                                           ' reconciliation window. Both pass through this
                                           ' handler, and only the second one reaches the lines
                                           ' below.
                                           If TypeOf W Is ReportForm Then Scegli(W, CType(W, ReportForm).rbRPstUmpayed) : Exit Sub
                                           Dim Rc As ReconciliationForm = W
                                           Dim Fine As Date = Now.AddSeconds(5)
                                           ' Once the count is in the title, it contains "(".
                                           ' Messages are pumped until then, but for at most five
                                           ' seconds, so a title that never changes ends the wait
                                           ' instead of hanging.
                                           Do While Not Rc.Text.Contains("(") AndAlso Now < Fine : Application.DoEvents() : Loop
                                           Titolo = Rc.Text
                                           Grid = Rc.dgRCReconciliation
                                           Rc.btnRCHTML.PerformClick()
                                           Rc.btnRCExport.PerformClick()
                                       End Sub)
        ' Unpaid selection: both requests were only created, so there are two rows.
        Assert.Equal(2, Grid.Rows.Count)
        Assert.Contains("(2) unpaid eur: 2, 42.50", Titolo)
        Dim Export() As String = File.ReadAllLines(Path.GetTempPath() & "\data.csv")
        ' One title line plus one line per payment.
        Assert.Equal(3, Export.Length)
        ' The first data row belongs to the first request, with the ID quoted and followed by ';'.
        Assert.StartsWith("'" & Pagamenti(0) & "';", Export(1))
        ' Every row has as many fields as the titles, all parted by ';'.
        Assert.Equal(Export(0).Split(";"c).Length, Export(1).Split(";"c).Length)
        ' The reconciliation's HTML page goes into a subfolder of temp named by the translated
        ' "SIE_Estrazioni" text.
        Assert.Contains(Pagamenti(1), Pagina(Path.Combine(Path.GetTempPath(), Translation.SIE_Lettura("SIE_Estrazioni")), Prima))
        ' Both files are opened with the system, the export as the file just written.
        Dim Aperto = Browser.Opened(Aperti, 2)
        Assert.Contains(Aperto, Function(A) A.EndsWith(".html"))
        ' The opened path is compared as an exact string, with '/' before the file name.
        Assert.Contains(Path.GetTempPath() & "/data.csv", Aperto)
    End Sub

    <Fact>
    Public Sub Statistics_CountTheRequests()
        Dim Stat As New PaymentStatisticsForm
        Dialogs.Answering(Sub() Stat.Show())
        ' The table is taken from the grid before Close, found by control name.
        Dim Dati As DataTable = CType(Stat.Controls("dgPSStatistics"), DataGridView).DataSource
        Stat.Close()
        ' Assert.Equal compares the boxed items with Equals, so each expected value must have the
        ' same type as its column (Integer 2, Decimal 42.5). 42.5 = 12.5 + 30.
        Assert.Equal({"eur", 2, 0, 0D, 2, 42.5D}, Dati.Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub Statistics_RefusedWithoutTrialOrLicenceDate()
        SolteVo.SolteVo.SIE_IsAdmin = True
        ' A fresh LicenseInfo has neither a trial nor a licence date.
        License = New LicenseInfo
        ' No handler is needed: the only expected outcome is the single refusal message.
        Assert.Equal({Translation.SIE_Lettura("M_000070")}, Menu(F.StatisticsMenuItem, Nothing))
    End Sub

    <Fact>
    Public Sub DateRange_TextThatIsNoDateIsRefused()
        Using R As New ReportForm
            ' Show creates the controls, so their validation can run.
            R.Show()
            R.rbRPFromToDate.Checked = True
            R.txtRPToDate.Text = Date.Today.ToShortDateString
            ' The month 31 makes this text no date in either day/month order.
            R.txtRPFromDate.Text = "31/31/2024"
            R.txtRPFromDate.Focus()
            Assert.False(R.ValidateChildren())
            R.txtRPFromDate.Text = Date.Today.ToShortDateString
            Assert.True(R.ValidateChildren())
        End Using
    End Sub
End Class
