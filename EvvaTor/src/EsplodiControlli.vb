' Walks a Windows Forms control tree breadth-first from one root control and returns either the
' containers it passed through or the controls that match a requested kind. A single VB Collection
' acts as the worklist: GroupBoxes, Panels and TabPages are appended to it as they are met, and
' the outer loop later visits their children in turn. Matches go into a second Collection keyed by
' control name. The TipoControllo argument chooses both the filter and which of the two
' collections comes back.
Imports System.Windows.Forms
Public Class EsplodiControlli
    ''' <summary>
    ''' Kinds the search can filter on; only values handled in EsplodoControlli's branches and
    ''' Select Case change what is collected, and TipoContenitore and TipoPercorsoContenitori make
    ''' it return the container worklist instead.
    ''' </summary>
    Public Enum TipoControllo
        TipoTabControl = 1
        TipoTextBox = 2
        TipoCheckBox = 3
        TipoLinkLabel = 4
        TipoDataGrid = 5
        TipoButton = 6
        TipoCREListaDettaglio = 7
        TipoCREControsDataGrid = 8
        TipoGroupBox = 9
        TipoContenitore = 10
        TipoTutti = 11
        TipoPercorsoContenitori = 12
        TipoRadioButton = 13
        TipoCreBarra = 14
        TipoTuttiNonContenitori = 15
        TipoCRECombo = 16
        TipoListBox = 17
        TipoSuperficie = 18
        TipoCREComboLista = 19
        TipoGroupControl = 20
        TipoForm = 21
        TipoMenuStrip = 22
        TipoToolStripMenuItem = 23
        Bit = 24
        DateControl = 25
    End Enum
    ''' <summary>
    ''' With Tipo left at -1 the Else branch at the bottom runs and returns every non-container
    ''' control except Buttons; any value from 0 up goes through the typed branch and the Salta
    ''' filter. Example: a form holding Panel P with TextBox T1 and Button B1 gives only T1 by
    ''' default and also with TipoTextBox.
    ''' </summary>
    Public Function EsplodoControlli(ByRef CntrlGen As Control, Optional Tipo As TipoControllo = -1) As Collection
        Dim CollCntrl As New Collection
        ' Match flag: set to 1 by a type test, then consumed and reset to 0 once the control is
        ' added to the result.
        Dim IntSN As Integer

        ' Result collection keyed by control Name, so two controls sharing a name make Add raise.
        Dim CollCntrlBox As New Collection

        ' The root is the first worklist item, so container modes return it first.
        CollCntrl.Add(CntrlGen)
        ' Any exception not caught by an inner Try, such as a duplicate name, ends the whole walk
        ' and the function returns what was gathered so far.
        Try
            ' Containers appended during the walk are reached later by this loop, which is how
            ' nested levels get visited.
            For Each CntrlBase As Control In CollCntrl
                For Each Cntrl As Control In CntrlBase.Controls
                    If Tipo > -1 Then
                        ' TabPage derives from Panel, so it is excluded here and handled by its
                        ' own branch further down.
                        If TypeOf (Cntrl) Is GroupBox Or (TypeOf (Cntrl) Is Panel And Not TypeOf (Cntrl) Is TabPage) Then
                            CollCntrl.Add(Cntrl)
                            If Tipo = TipoControllo.TipoTutti Then
                                CollCntrlBox.Add(Cntrl, Cntrl.Name)
                            Else
                                ' For kinds other than TipoTutti the container still goes through
                                ' the filter, so TipoGroupBox can pick up the GroupBox itself.
                                GoTo Salta
                            End If
                        ElseIf TypeOf (Cntrl) Is TabControl Then
                            ' This mode puts the TabControl itself in the worklist so the returned
                            ' path includes it; the outer loop then revisits its pages, where the
                            ' Contains check stops a second add.
                            If Tipo = TipoControllo.TipoPercorsoContenitori Then
                                CollCntrl.Add(Cntrl)
                                For Each CntrPage As Control In Cntrl.Controls
                                    If TypeOf (CntrPage) Is TabPage Then
                                        CollCntrl.Add(CntrPage)
                                        If Tipo = TipoControllo.TipoTutti Then
                                            Try
                                                CollCntrlBox.Add(CntrPage, CntrPage.Name)
                                            Catch ex As Exception

                                            End Try

                                        End If
                                    Else
                                        ' A child that is not a TabPage ends the page loop and
                                        ' sends the TabControl straight to the filter.
                                        GoTo Salta
                                    End If

                                Next
                            Else
                                ' Here only the pages enter the worklist and the TabControl does
                                ' not, so TipoContenitore lists the pages but not their
                                ' TabControl.
                                For Each CntrPage As Control In Cntrl.Controls
                                    If TypeOf (CntrPage) Is TabPage Then
                                        CollCntrl.Add(CntrPage)
                                        If Tipo = TipoControllo.TipoTutti Then
                                            ' The inner Try absorbs a duplicate page name so the
                                            ' remaining pages are still queued.
                                            Try
                                                CollCntrlBox.Add(CntrPage, CntrPage.Name)
                                            Catch ex As Exception
                                            End Try
                                        End If
                                    Else
                                        GoTo Salta
                                    End If
                                Next
                            End If
                            ' The TabControl is then filtered, which is how TipoTabControl adds it
                            ' to the result.
                            GoTo Salta
                        ElseIf TypeOf (Cntrl) Is TabPage Then
                            ' Contains compares references, so a page already queued from its
                            ' TabControl is not queued twice.
                            If Not CollCntrl.Cast(Of Control).Contains(Cntrl) Then CollCntrl.Add(Cntrl)
                            If Tipo = TipoControllo.TipoTutti Then
                                CollCntrlBox.Add(Cntrl, Cntrl.Name)
                            Else
                                GoTo Salta
                            End If
                        Else
                            ' Under TipoTutti the listed leaf types set the flag; any other type
                            ' reaches Salta with the flag at 0 and, with no TipoTutti case below,
                            ' is not added.
                            If Tipo = TipoControllo.TipoTutti Then
                                If TypeOf (Cntrl) Is TextBox Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is CheckBox Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is ComboBox Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is LinkLabel Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is DataGrid Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is Button Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is RadioButton Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is ListBox Then
                                    IntSN = 1
                                    GoTo Salta
                                ElseIf TypeOf (Cntrl) Is Label Then
                                    IntSN = 1
                                    GoTo Salta
                                Else
                                    GoTo Salta
                                End If
                            End If
' Shared filter reached by falling through from the leaf branch or by jumps from the container
' branches.
Salta:

                            Select Case Tipo
                                Case TipoControllo.TipoGroupBox
                                    If TypeOf (Cntrl) Is GroupBox Then
                                        IntSN = 1
                                    End If
                                ' Uses the same GroupBox test as TipoGroupBox.
                                Case TipoControllo.TipoGroupControl
                                    If TypeOf (Cntrl) Is GroupBox Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoTabControl
                                    If TypeOf (Cntrl) Is TabControl Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoTextBox
                                    If TypeOf (Cntrl) Is TextBox Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoCheckBox
                                    If TypeOf (Cntrl) Is CheckBox Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoLinkLabel
                                    If TypeOf (Cntrl) Is LinkLabel Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoDataGrid
                                    If TypeOf (Cntrl) Is DataGrid Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoButton
                                    If TypeOf (Cntrl) Is Button Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoCREListaDettaglio
                                    ' Matched by runtime type name text rather than by type, and
                                    ' added directly instead of through the flag.
                                    If Cntrl.GetType.Name = "CREListaDettaglio" Then
                                        CollCntrlBox.Add(Cntrl, Cntrl.Name)
                                    End If
                                Case TipoControllo.TipoCREControsDataGrid
                                    If Cntrl.GetType.Name = "CREControlsDataGrid" Then
                                        CollCntrlBox.Add(Cntrl, Cntrl.Name)
                                    End If
                                Case TipoControllo.TipoRadioButton
                                    If TypeOf (Cntrl) Is RadioButton Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoCRECombo
                                    If Cntrl.GetType.Name = "CRECombo" Then
                                        IntSN = 1
                                    End If
                                Case TipoControllo.TipoListBox
                                    If TypeOf (Cntrl) Is ListBox Then
                                        IntSN = 1
                                    End If
                            End Select

                            ' One add per matching control, keyed by its Name.
                            If IntSN = 1 Then
                                CollCntrlBox.Add(Cntrl, Cntrl.Name)
                                IntSN = 0
                            End If
                        End If
                    Else
                        ' Default path: containers are still descended into, but only the leaf
                        ' tests further down put controls in the result.
                        If TypeOf (Cntrl) Is GroupBox Or (TypeOf (Cntrl) Is Panel And Not TypeOf (Cntrl) Is TabPage) Then
                            CollCntrl.Add(Cntrl)
                            If Tipo = TipoControllo.TipoTutti Then
                                CollCntrlBox.Add(Cntrl, Cntrl.Name)
                            End If
                        ElseIf TypeOf (Cntrl) Is TabControl Then
                            For Each CntrPage As Control In Cntrl.Controls
                                If TypeOf (CntrPage) Is TabPage Then
                                    CollCntrl.Add(CntrPage)
                                    If Tipo = TipoControllo.TipoTutti Then
                                        CollCntrlBox.Add(CntrPage, CntrPage.Name)
                                    End If
                                End If

                            Next
                        ElseIf TypeOf (Cntrl) Is TabPage Then
                            ' Pages are compared by Name here, not by reference.
                            Dim IntIs As Integer = 0
                            For Each Contenitore As Control In CollCntrl
                                If Contenitore.Name = Cntrl.Name Then
                                    IntIs = 1
                                    Exit For
                                End If
                            Next
                            If IntIs = 0 Then
                                CollCntrl.Add(Cntrl)
                                If Tipo = TipoControllo.TipoTutti Then
                                    CollCntrlBox.Add(Cntrl, Cntrl.Name)
                                End If
                            End If
                        Else
                            ' Labels and every other non-container type are added, while Buttons
                            ' are skipped; in the earlier example T1 is kept and B1 left out.
                            If TypeOf (Cntrl) Is Label Then
                                CollCntrlBox.Add(Cntrl, Cntrl.Name)
                            Else
                                If TypeOf (Cntrl) Is Button Then
                                Else
                                    CollCntrlBox.Add(Cntrl, Cntrl.Name)
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try

        ' Container modes return the worklist (root plus containers in visiting order); every
        ' other value returns the keyed matches.
        If Tipo = TipoControllo.TipoContenitore Or Tipo = TipoControllo.TipoPercorsoContenitori Then
            EsplodoControlli = CollCntrl
        Else
            EsplodoControlli = CollCntrlBox
        End If
    End Function

End Class
