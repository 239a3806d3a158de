' Lets the user choose colours for window, buttons, grid input and link labels, and saves them.
' Callers set the write-only properties before showing the form. On Load it then builds
' ConfigurazioneColori with the connection type and user ID, loads the stored colours, paints the
' form and translates it through the language resource. All six colour buttons share one handler,
' and Conferma persists the choices.
Imports System.Data.Common
Imports System.IO
Imports System.Resources
Imports SIE_Translator
Public Class Configuratore

    Private ConfCol As ConfigurazioneColori
    ''' <summary>
    ''' Shadows the module-level _UserID; only SIE_UserID fills it, and Load passes it on.
    ''' </summary>
    Private _UserID As Long
    ''' <summary>
    ''' Shadows the module-level ConnectionType; it stays Nothing until SIE_myConnType is set.
    ''' </summary>
    Private ConnectionType As Object

    Public WriteOnly Property SIE_NomeFileLingua As String
        Set(value As String)
            _NomeFileLingua = value
        End Set
    End Property

    Public WriteOnly Property SIE_ConnectionString As String
        Set(value As String)
            _strConn = value
        End Set
    End Property

    Public WriteOnly Property SIE_myConnType As SieDb.DB.SIE_myConnDBType
        Set(value As SieDb.DB.SIE_myConnDBType)
            Me.ConnectionType = value
        End Set
    End Property

    Public WriteOnly Property SIE_Connessione As DbConnection
        Set(value As DbConnection)
            _mycon = value
            _strConn = value.ConnectionString
            ' Copies this form's ConnectionType, so SIE_myConnType must be set before
            ' SIE_Connessione or the database receives the unset value.
            Database.SIE_myConnType = Me.ConnectionType
            Database.SIE_Connection = _mycon
        End Set
    End Property

    Public WriteOnly Property SIE_UserID As Long
        Set(value As Long)
            _UserID = value
        End Set
    End Property

    Public Sub CloseConn()
        Database.SIE_closeConnection()
    End Sub

    Private Sub Configuratore_Load(sender As Object, e As EventArgs) Handles Me.Load
        ConfCol = New ConfigurazioneColori
        ConfCol.ZALVIRIO_myConnType = Me.ConnectionType
        ' Set before ZALVIRIO_Carica; if SIE_UserID was never assigned it is 0.
        ConfCol.ZALVIRIO_UserID = _UserID
        ConfCol.ZALVIRIO_Carica()

        ' colori form corrente
        ConfCol.ZALVIRIO_ColoraForm(Me)

        ' Istanzio oggetto Traslation con il file lingua indicato in SIE_NomeFileLingua
        Translation = New Traslation(CStr(AppResources.ResourceManager.GetObject(_NomeFileLingua)))

        ' Traduco il Modulo Corrente (il form stesso)
        ' in automatico traduce tutti i controlli contenuti (button, label, checkbox,...)
        Translation.SIE_TraslationForm(Me)
    End Sub

    Private Sub BtnColore_Click(sender As Object, e As EventArgs) Handles BtnSfondoMaschera.Click, BtnTestoMaschera.Click,
        BtnSfondoButton.Click, btnTestoButton.Click, btnInputGriglia.Click, BtnIpertesti.Click
        Dim COL = New ColorDialog

        ' Stays Empty when the dialog is cancelled, and is then never assigned.
        Dim TCol = Color.Empty
        If (COL.ShowDialog() = DialogResult.OK) Then
            TCol = COL.Color

            ' Dispatch is by control Name, so a renamed button matches no Case and its chosen
            ' colour is ignored.
            Select Case DirectCast(sender, Button).Name
                Case ("BtnSfondoMaschera")
                    ConfCol.ZALVIRIO_SfondoFinestra = TCol
                Case ("BtnTestoMaschera")
                    ConfCol.ZALVIRIO_TestoFinestra = TCol
                Case ("BtnSfondoButton")
                    ConfCol.ZALVIRIO_SfondoButton = TCol
                Case ("btnTestoButton")
                    ConfCol.ZALVIRIO_TestoButton = TCol
                Case "btnInputGriglia"
                    ConfCol.ZALVIRIO_SfondoInputGriglia = TCol
                Case "BtnIpertesti"
                    ConfCol.ZALVIRIO_TestoLinkLabel = TCol
            End Select
        End If

        ' Repaints even after a cancel, so the form always shows ConfCol's current values.
        ConfCol.ZALVIRIO_ColoraForm(Me)
    End Sub

    Private Sub Conferma_Click(sender As Object, e As EventArgs) Handles Conferma.Click
        ' The chosen colours are kept only in ConfCol until this call.
        ConfCol.ZALVIRIO_SalvaColori()
    End Sub

    Private Sub CfgColori_Btn_Standard_Click(sender As Object, e As EventArgs) Handles CfgColori_Btn_Standard.Click
        ' Repaints right after the reset so the form shows the restored colours.
        ConfCol.ZALVIRIO_RipristinaColori()
        ConfCol.ZALVIRIO_ColoraForm(Me)
    End Sub

End Class
