''' <summary>
''' Test helper shared by the test projects (linked as ../Common/Dialogs.vb): runs a job while a timer answers
''' every modal window it opens (MessageBox, ShowDialog), so that no test waits for a user. Each window's
''' text (a message box's message, else its title) is kept in order, for the test to check.
''' </summary>
Public Module Dialogs
    ''' <summary>
    ''' Runs Job; each modal window is closed with Answer, or first handed to Handle (which may fill it in
    ''' and close it itself). Returns the texts of the windows, in the order they opened.
    ''' </summary>
    Public Function Answering(Job As Action, Optional Answer As DialogResult = DialogResult.OK,
                              Optional Handle As Action(Of Form) = Nothing) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Handled As New HashSet(Of Form)
        Dim T As New Timer With {.Interval = 150}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not F.Modal OrElse Handled.Contains(F) Then Continue For
                                   Handled.Add(F)
                                   Dim Message = F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   Seen.Add(If(Message Is Nothing, F.Text, CStr(Message.GetValue(F))))
                                   If Message Is Nothing AndAlso Handle IsNot Nothing Then Handle(F)
                                   If F.Visible Then F.DialogResult = Answer : F.Close()
                               Next
                           End Sub
        T.Start()
        Try
            Job()
        Finally
            T.Stop()
            T.Dispose()
        End Try
        Return Seen
    End Function
End Module
