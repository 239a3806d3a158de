''' <summary>
''' Form helpers: loading a form's values into a DataTable row before a save, and reading and writing
''' a whole text file.
''' </summary>
Public Class FormLib
    ''' <summary>
    ''' Puts the value of every control of CntrlGen (walked by EvvaTor's EsplodoControlli) whose Tag,
    ''' or else Name, is a column of DT into a new row added to DT when FlagNuovo, else into DT's
    ''' current row, row 0. Check boxes give Checked, date pickers Value, other controls their Text,
    ''' an empty Text giving DBNull.
    ''' </summary>
    Public Sub CaricaValoriCampidInDataTable(ByRef DT As DataTable, CntrlGen As Control, FlagNuovo As Boolean)
        Dim rw As DataRow = If(FlagNuovo, DT.NewRow, DT.Rows(0))
        For Each Cntrl As Control In New EvvaTor.EsplodiControlli().EsplodoControlli(CntrlGen)
            Dim Campo As String = If(TypeOf Cntrl.Tag Is String AndAlso CStr(Cntrl.Tag) <> "", CStr(Cntrl.Tag), Cntrl.Name)
            If Not DT.Columns.Contains(Campo) Then Continue For
            If TypeOf Cntrl Is CheckBox Then
                rw(Campo) = CType(Cntrl, CheckBox).Checked
            ElseIf TypeOf Cntrl Is DateTimePicker Then
                rw(Campo) = CType(Cntrl, DateTimePicker).Value
            Else
                rw(Campo) = If(Cntrl.Text = "", DBNull.Value, CObj(Cntrl.Text))
            End If
        Next
        If FlagNuovo Then DT.Rows.Add(rw)
    End Sub

    Public Function SIE_LeggiFile(ByVal F As String) As String
        Return IO.File.ReadAllText(F)
    End Function

    ''' <summary>
    ''' Sovrascrivi True replaces the file's content with TestoFile (the counter file holds only the
    ''' latest value); False appends TestoFile to it.
    ''' </summary>
    Public Sub SIE_ScriviFile(ByVal F As String, ByVal TestoFile As String, ByVal Sovrascrivi As Boolean)
        If Sovrascrivi Then
            IO.File.WriteAllText(F, TestoFile)
        Else
            IO.File.AppendAllText(F, TestoFile)
        End If
    End Sub
End Class
