Imports System.ComponentModel
Imports System.Windows.Forms
Imports SolteVo.SolteVo
Imports SieDb

Partial Public Class PasswordChangeForm

    Private _OldPWD As String
    Private _NewPWD As String
    Private _IDUtente As Long
    Private _Access As Boolean = False

    Private ErrCampoOldPWD As Boolean = False
    Private ErrCampoPWD As Boolean = False

    Private FirstAccess As Boolean = False

    Public WriteOnly Property SIE_Access As Boolean
        Set(value As Boolean)
            _Access = value
        End Set
    End Property


    ''' <summary>
    ''' The current password; the first-run password means no old password is asked.
    ''' </summary>
    Public WriteOnly Property SIE_PasswEl As String
        Set(value As String)
            _OldPWD = value
        End Set
    End Property

    ''' <summary>
    ''' The new password, once confirmed.
    ''' </summary>
    Public ReadOnly Property SIE_NewPassw As String
        Get
            Return _NewPWD
        End Get
    End Property

    ''' <summary>
    ''' Load runs after the caller has set SIE_PasswEl and SIE_Access, so both must be assigned
    ''' before the form is shown; otherwise _OldPWD stays Nothing, FirstAccess stays False and the
    ''' old-password field is required.
    ''' </summary>
    Private Sub frmUtCambioPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AppGlobals.Translation.SIE_TraslationForm(Me)
        AppGlobals._Common.ZALVIRIO_ColoraForm(Me)
        ' When the current password equals GotoSwapLoop.oh, FirstAccess turns on: the old-password
        ' field, its reveal button and its marker are hidden, and every later check skips the old
        ' password. SIE_Access only chooses between the two first-access titles.
        If _OldPWD = GotoSwapLoop.oh Then
            FirstAccess = True
            If _Access = True Then
                Me.Text = AppGlobals.Translation.SIE_Lettura("D_000079")
            Else
                Me.Text = AppGlobals.Translation.SIE_Lettura("D_000080")
            End If
            btnAperto1.Visible = False
            CambioPWD_lbl_Old.Visible = False
            txtVecchiaPWD.Visible = False
            ErrOldPWD.Visible = False
        Else
            Me.Text = AppGlobals.Translation.SIE_Lettura("D_000070")
        End If

    End Sub

    Private Sub VecchiaPWD_LostFocus(sender As Object, e As EventArgs) Handles txtVecchiaPWD.LostFocus
        btnAbilitate()
    End Sub

    ''' <summary>
    ''' The checks run in this order: the typed old password against _OldPWD (when FirstAccess is
    ''' off), then the two new fields against each other once both are non-empty, then the blinking
    ''' stops if no flag is set. Last comes the OK rule. For example, old password right, "pass1234"
    ''' twice gives OK enabled, while "pass123" twice leaves it disabled because it is shorter than
    ''' 8.
    ''' </summary>
    Private Sub btnAbilitate()
        If FirstAccess = False Then
            If txtVecchiaPWD.Text <> _OldPWD Then
                ErrCampoOldPWD = True
                StartBlink()
            Else
                ErrCampoOldPWD = False
                ErrOldPWD.Visible = False
            End If
        End If

        ' The match flag is updated only when both new fields hold text, so a flag set earlier
        ' survives while one of them is empty.
        If txtRipetiNuovaPWD.Text <> "" And txtNuovaPWD.Text <> "" Then

            If txtRipetiNuovaPWD.Text <> txtNuovaPWD.Text Then
                ErrCampoPWD = True
                StartBlink()
            Else
                ErrCampoPWD = False
                ErrPwd1.Visible = False
                ErrPwd2.Visible = False
            
            End If
        End If
        ' Both flags clear, so the timer stops and any marker a tick left visible is hidden.
        If ErrCampoOldPWD = False And ErrCampoPWD = False Then
            Timer1.Stop()
            Timer1.Enabled = False
            ErrOldPWD.Visible = False
            ErrPwd1.Visible = False
            ErrPwd2.Visible = False
        End If

        If FirstAccess = False Then
            ' Disabilita pulsante ok
            If txtVecchiaPWD.Text <> "" And txtRipetiNuovaPWD.Text <> "" And txtNuovaPWD.Text <> "" _
            And ErrCampoOldPWD = False And ErrCampoPWD = False And txtNuovaPWD.Text.Length >= 8 Then btnConferma.Enabled = True Else btnConferma.Enabled = False
        Else
            ' Disabilita pulsante ok
            If txtRipetiNuovaPWD.Text <> "" And txtNuovaPWD.Text <> "" And ErrCampoPWD = False And txtNuovaPWD.Text.Length >= 8 Then btnConferma.Enabled = True Else btnConferma.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The timer is started only when it is off, so repeated errors do not restart it; at 500 ms
    ''' each marker toggles twice a second.
    ''' </summary>
    Private Sub StartBlink()
        With Timer1
            If .Enabled = False Then
                .Interval = 500
                .Enabled = True
                .Start()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each tick inverts only the markers whose flag is set, so the markers of a field that passed
    ''' stay hidden.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If FirstAccess = False Then
            If ErrCampoOldPWD = True Then ErrOldPWD.Visible = fnOpposto(ErrOldPWD.Visible)
        End If

        ' Both new-password markers toggle together, so they blink in step.
        If ErrCampoPWD = True Then ErrPwd1.Visible = fnOpposto(ErrPwd1.Visible) : ErrPwd2.Visible = fnOpposto(ErrPwd2.Visible)

        Application.DoEvents()

    End Sub

    Private Sub Rinuncia_Click(sender As Object, e As EventArgs) Handles btnRinuncia.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The stored value is the trimmed confirmation text, encrypted and passed through
    ''' ZALVIRIO_fnNormString, placed between the GotoSwapLoop pieces with SIE_UserID last. _NewPWD
    ''' keeps the plain trimmed text, so "  pass1234 " is stored and returned as "pass1234".
    ''' Cancelling through Rinuncia_Click leaves SIE_NewPassw as Nothing.
    ''' </summary>
    Private Sub Conferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        Dim SQL As String = GotoSwapLoop.oj
        SQL &= GotoSwapLoop.ol & SolteVo.SolteVo.ZALVIRIO_fnNormString(AppGlobals.definizioneCryptazione(txtRipetiNuovaPWD.Text.Trim, ""))
        SQL &= GotoSwapLoop.oo & SIE_UserID
        AppGlobals.SIE_OpenConnection(False)
        AppGlobals.Database.SIE_EseguiQuery(SQL, "", Nothing, False)
        AppGlobals.SIE_CloseConnection()

        _NewPWD = txtRipetiNuovaPWD.Text.Trim
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns the negation of B: True gives False, False gives True.
    ''' </summary>
    Private Function fnOpposto(B As Boolean) As Boolean
        If B = True Then
            B = False
        Else
            B = True
        End If
        Return B
    End Function

    Private Sub txtRipetiNuovaPWD_TextChanged(sender As Object, e As EventArgs) Handles txtRipetiNuovaPWD.TextChanged
        ' Texts of different lengths cannot match, so the full check runs only when the lengths
        ' agree; until then OK stays disabled.
        If txtRipetiNuovaPWD.Text.Length = txtNuovaPWD.Text.Length Then
            btnAbilitate()
        Else
            ' A confirmation of another length differs from the new password.
            btnConferma.Enabled = False
        End If
    End Sub

    Private Sub btnAperto1_Click(sender As Object, e As EventArgs) Handles btnAperto1.Click
        ' ChrW(0) removes the mask so the text shows in clear; the matching btnChiuso handler puts
        ' back ChrW(8226), a bullet.
        txtVecchiaPWD.PasswordChar = ChrW(0)
        btnAperto1.Visible = False
        btnChiuso1.Visible = True
        txtVecchiaPWD.Focus()
    End Sub
    Private Sub btnAperto2_Click(sender As Object, e As EventArgs) Handles btnAperto2.Click
        txtNuovaPWD.PasswordChar = ChrW(0)
        btnAperto2.Visible = False
        btnChiuso2.Visible = True
        txtNuovaPWD.Focus()
    End Sub
    Private Sub btnAperto3_Click(sender As Object, e As EventArgs) Handles btnAperto3.Click
        txtRipetiNuovaPWD.PasswordChar = ChrW(0)
        btnAperto3.Visible = False
        btnChiuso3.Visible = True
        txtRipetiNuovaPWD.Focus()
    End Sub

    Private Sub btnChiuso1_Click(sender As Object, e As EventArgs) Handles btnChiuso1.Click
        txtVecchiaPWD.PasswordChar = ChrW(8226)
        btnAperto1.Visible = True
        btnChiuso1.Visible = False
        txtVecchiaPWD.Focus()
    End Sub
    Private Sub btnChiuso2_Click(sender As Object, e As EventArgs) Handles btnChiuso2.Click
        txtNuovaPWD.PasswordChar = ChrW(8226)
        btnAperto2.Visible = True
        btnChiuso2.Visible = False
        txtNuovaPWD.Focus()
    End Sub
    Private Sub btnChiuso3_Click(sender As Object, e As EventArgs) Handles btnChiuso3.Click
        txtRipetiNuovaPWD.PasswordChar = ChrW(8226)
        btnAperto3.Visible = True
        btnChiuso3.Visible = False
        txtRipetiNuovaPWD.Focus()
    End Sub
    ''' <summary>
    ''' Cancelling Validating keeps the focus in the new-password field until the text is
    ''' acceptable. Empty text passes, so an empty field can still be left.
    ''' </summary>
    Private Sub txtNuovaPWD_Validating(sender As Object, e As CancelEventArgs) Handles txtNuovaPWD.Validating

        Dim Txt As TextBox = sender
        If Txt.Text.Length < 8 And Txt.Text.Length > 0 Then
            ' La password deve contenere almeno 8 caratteri.
            MessageBox.Show(AppGlobals.Translation.SIE_Lettura("M_000057"))
            e.Cancel = True
            Exit Sub
        End If
        ' Only this exact text is refused; with 8 characters it passes the length check above.
        If Txt.Text = "12345678" Then
            ' La password inserita non puo' essere utilizzata, sceglierne un'altra.
            MessageBox.Show(AppGlobals.Translation.SIE_Lettura("M_000052"))
            e.Cancel = True
            Exit Sub
        End If

    End Sub

End Class
