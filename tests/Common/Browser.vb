''' <summary>
''' Test helper shared by the test projects (linked as ../Common/Browser.vb): points BROWSER, the program xdg-open hands a
''' page or a document to when the desktop has no other, at a script that only writes down what it is given, so that a job
''' that opens something with the system starts no browser, editor or terminal.
''' </summary>
Public Module Browser
    ''' <summary>Writes the script into Folder and sets BROWSER to it; returns the file it writes each target to.</summary>
    Public Function Recording(Folder As String) As String
        Dim Script As String = IO.Path.Combine(Folder, "browser.sh")
        Recording = IO.Path.Combine(Folder, "opened.txt")
        IO.File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & Recording & "'" & vbLf)
        Process.Start("chmod", "+x """ & Script & """").WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", Script)
    End Function

    ''' <summary>The targets written down, once Count of them are there or 10 seconds have passed.</summary>
    Public Function Opened(Record As String, Optional Count As Integer = 1) As String()
        Dim Fine As Date = Now.AddSeconds(10)
        Do While (Not IO.File.Exists(Record) OrElse IO.File.ReadAllLines(Record).Length < Count) AndAlso Now < Fine
            Threading.Thread.Sleep(100)
        Loop
        Return If(IO.File.Exists(Record), IO.File.ReadAllLines(Record), New String() {})
    End Function
End Module
