' Walks the user through an ordered set of acceptance steps and then records the purchase in the
' SHOPPING table. Opening the text link enables Step1; each step button stamps a time into
' ClickTimes and enables the next control. The Confirm button is enabled only while both check
' boxes are ticked. Confirm then writes the stamps, together with the options set through the
' write-only properties, into the open purchase row and keeps its ID. Gp_Leggi and Gp_Modifica
' later read and update the payment fields on that same row.
Imports SolteVo.SolteVo
Imports SIE_Translator

Public Class LicenseForm2

    ''' <summary>
    ''' The upper bound 3 gives four slots. Step1 fills 0, Step2 fills 1, Step4 fills 2 and Step3
    ''' fills 3, so slot order follows the handlers, not the button numbers.
    ''' </summary>
    Public ClickTimes(3) As Date
    Private _MultiKey As Boolean
    Private _ConnInvoices As Boolean
    Private _LicenseType As Integer
    Private _LicenseCost As Double


    ''' <summary>
    ''' Taken from the existing row on Confirm, or read back through the blj query after a new row
    ''' is inserted; stays 0 until Confirm runs.
    ''' </summary>
    Private _ShoppingID As Long
    Private _PaymentID As String = ""
    Private _PaymentUrl As String = ""

    Public WriteOnly Property MultiAzienda As Boolean
        Set(value As Boolean)
            _MultiKey = value
        End Set
    End Property
    Public WriteOnly Property BConnInvoices As Boolean
        Set(value As Boolean)
            _ConnInvoices = value
        End Set
    End Property
    Public WriteOnly Property Taglio As Integer
        Set(value As Integer)
            _LicenseType = value
        End Set
    End Property
    Public WriteOnly Property Prezzo As Double
        Set(value As Double)
            _LicenseCost = value
        End Set
    End Property
    ''' <summary>
    ''' ID of the SHOPPING row written by the confirmation.
    ''' </summary>
    Public ReadOnly Property ID As Long
        Get
            Return _ShoppingID
        End Get
    End Property
    Public Property G_PaymentID As String
        Get
            Return _PaymentID
        End Get
        Set(value As String)
            _PaymentID = value
        End Set
    End Property
    Public Property G_PaymentUrl As String
        Get
            Return _PaymentUrl
        End Get
        Set(value As String)
            _PaymentUrl = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the payment of the open purchase (the SHOPPING row not yet processed) into
    ''' G_PaymentID and G_PaymentUrl; False when there is no open purchase.
    ''' </summary>
    Public Function Gp_Leggi() As Boolean
        AppGlobals.SIE_OpenConnection(False)
        Dim DT As DataTable = AppGlobals.Database.SIE_LeggiTab(GotoSwapLoop.bkl, "")
        AppGlobals.SIE_CloseConnection()
        If DT.Rows.Count = 0 Then Return False
        ' Appending "" turns a DBNull field into an empty string instead of failing on the
        ' conversion.
        _PaymentID = DT.Rows(0)("PaymentID") & ""
        _PaymentUrl = DT.Rows(0)("PaymentUrl") & ""
        Return True
    End Function

    ''' <summary>
    ''' Stores G_PaymentID and G_PaymentUrl on the open purchase; Processed True closes it once the
    ''' payment is registered.
    ''' </summary>
    Public Sub Gp_Modifica(ByVal Processed As Boolean)
        Dim sError As String = ""
        AppGlobals.SIE_OpenConnection(False)
        Dim DT As DataTable = AppGlobals.Database.SIE_LeggiTab(GotoSwapLoop.bkl, sError)
        ' With no open purchase nothing is written, and the caller gets no signal.
        If DT.Rows.Count > 0 Then
            DT.Rows(0)("PaymentID") = _PaymentID
            DT.Rows(0)("PaymentUrl") = _PaymentUrl
            ' Passing True closes the purchase, so the bkl query no longer returns this row.
            DT.Rows(0)(GotoSwapLoop.blh) = Processed
            AppGlobals.Database.SIE_ScriviTab(GotoSwapLoop.bkl, DT, sError)
        End If
        AppGlobals.SIE_CloseConnection()
    End Sub

    Private Sub btnLCDid0_Click(sender As Object, e As EventArgs) Handles Step1Button.Click
        ClickTimes(0) = Now
        Check1CheckBox.Enabled = True
        EnableButts()
    End Sub

    ''' <summary>
    ''' Unticking the first box also clears and locks the second box and Step3, so the steps must be
    ''' repeated in order before Confirm can be enabled again.
    ''' </summary>
    Private Sub cbLCOK1_CheckedChanged(sender As Object, e As EventArgs) Handles Check1CheckBox.CheckedChanged

        If Check1CheckBox.Checked Then
            Step2Button.Enabled = True
        Else
            Step2Button.Enabled = False
            Check2CheckBox.Checked = False
            Check2CheckBox.Enabled = False
            Step3Button.Enabled = False
        End If
        EnableButts()
    End Sub

    Private Sub btnLCDid1_Click(sender As Object, e As EventArgs) Handles Step2Button.Click
        ClickTimes(1) = Now
        VexLinkLabel.Enabled = True
        Step4Button.Enabled = True
        EnableButts()
    End Sub

    Private Sub cbLCOK2_CheckedChanged(sender As Object, e As EventArgs) Handles Check2CheckBox.CheckedChanged
        ' Only the unticked branch refreshes Confirm here. Ticking the box relies on a later
        ' button click, or on the bypass sequence, to call EnableButts.
        If Check2CheckBox.Checked Then
            Step3Button.Enabled = True
        Else
            Step3Button.Enabled = False
            EnableButts()
        End If

    End Sub

    Private Sub btnLCDid2_Click(sender As Object, e As EventArgs) Handles Step3Button.Click
        ClickTimes(3) = Now
        EnableButts()
    End Sub

    Private Sub EnableButts()
        ' Both boxes must stay ticked. Either box being cleared disables Confirm immediately.
        If Check1CheckBox.Checked And Check2CheckBox.Checked Then
            ConfirmButton.Enabled = True
        Else
            ConfirmButton.Enabled = False
        End If
    End Sub

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles Me.Load

        '
        ' TRADUZIONE
        '
        SIE_NomeFileLingua = AppGlobals._NomeFileLingua
        ' The language file name is used as a resource key, and the text stored under that key is
        ' passed to Traslation.
        AppGlobals.Translation = New Traslation(CStr(ImageResources.ResourceManager.GetObject(SIE_NomeFileLingua)))
        AppGlobals.Translation.SIE_TraslationForm(Me)
        Me.Text = CStr(AppGlobals.Translation.SIE_Lettura(GotoSwapLoop.bkb))

        Call AppGlobals._Common.ZALVIRIO_ColoraForm(Me)
        Dim SN As New SellaTra.SerialNum

        ' The bypass button is shown only when both the machine name and the serial number match.
        ' On every other machine it stays hidden.
        If My.Computer.Name = "DEVWORKSTATION" And SN.SerialNumber = "YOUR_SERIAL_NUMBER" Then
            '
            ' CONSENTE DI IMMETTERE I DATI DEL CLIENTE
            '
            HiddenBypassButton.Visible = True

        Else
            HiddenBypassButton.Visible = False
        End If

    End Sub

    Private Sub btnLCDid2_Click_1(sender As Object, e As EventArgs) Handles Step4Button.Click
        ClickTimes(2) = Now
        Check2CheckBox.Enabled = True
        EnableButts()
    End Sub

    Private Sub lnkLCText_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles TextLinkLabel.LinkClicked
        SIE_OpenWithSystem(GotoSwapLoop.bkh)
        Step1Button.Enabled = True
    End Sub


    Private Sub lnkLCVex_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles VexLinkLabel.LinkClicked
        SIE_OpenWithSystem(GotoSwapLoop.bkj)
        Step4Button.Enabled = True
    End Sub

    ''' <summary>
    ''' Replays the whole sequence on one click, which fills all four ClickTimes slots and leaves
    ''' Confirm enabled.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles HiddenBypassButton.Click
        ' Step1 is enabled first because PerformClick raises Click only on an enabled button.
        Me.Step1Button.Enabled = True
        Me.Step1Button.PerformClick()
        ' Setting Checked fires the CheckedChanged handler, which enables Step2 before Step2 is
        ' clicked.
        Me.Check1CheckBox.Checked = True
        Me.Step2Button.PerformClick()
        Me.Check2CheckBox.Checked = True

        ' Step4 was enabled by the Step2 click just before. Step3 was enabled when Check2 became
        ' checked.
        Me.Step4Button.PerformClick()
        Me.Step3Button.PerformClick()

    End Sub

    Private Sub btnLCConfirm_Click(sender As Object, e As EventArgs) Handles ConfirmButton.Click
        '
        ' REGISTRA I DATI DEL CLIENTE SU SIE_LICENZE NEL DB CENTRALE
        '
        Dim sQuery As String = GotoSwapLoop.bkl
        Dim DT As DataTable
        Dim sError As String = ""
        Dim DR As DataRow
        Dim bNew As Boolean = False

        AppGlobals.SIE_OpenConnection(False)

        DT = AppGlobals.Database.SIE_LeggiTab(sQuery, sError)
        ' An empty result means there is no open purchase, so a new row is created. Otherwise the
        ' first open row is reused and overwritten.
        If DT.Rows.Count = 0 Then
            DR = DT.NewRow
            bNew = True
        Else
            DR = DT.Rows(0)
            bNew = False
            _ShoppingID = CLng(DR(GotoSwapLoop.bkn))

        End If

        DR(GotoSwapLoop.bkp) = Now.Date
        DR(GotoSwapLoop.bkr) = ClickTimes(0)
        DR(GotoSwapLoop.bkt) = ClickTimes(1)
        DR(GotoSwapLoop.bkv) = ClickTimes(2)
        DR(GotoSwapLoop.bkx) = ClickTimes(3)

        DR(GotoSwapLoop.bkz) = _MultiKey
        DR(GotoSwapLoop.blb) = _ConnInvoices
        DR(GotoSwapLoop.bld) = _LicenseType
        DR(GotoSwapLoop.blf) = _LicenseCost
        ' Every confirmation leaves the row open. Gp_Modifica(True) is what later closes it.
        DR(GotoSwapLoop.blh) = False

        ' Only a new row is added to the table. An existing row is already part of DT and is
        ' updated in place.
        If bNew Then DT.Rows.Add(DR)

        AppGlobals.Database.SIE_ScriviTab(sQuery, DT, sError)
        ' The new row's ID is unknown until it is written, so it is fetched with a separate query
        ' while the connection is still open.
        If bNew Then
            sQuery = GotoSwapLoop.blj
            _ShoppingID = CLng(AppGlobals.Database.SIE_LeggiCampo(sQuery, sError))
        End If
        AppGlobals.SIE_CloseConnection()
    End Sub
End Class
