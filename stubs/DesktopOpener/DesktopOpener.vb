''' <summary>
''' Stand-in for the desktop's mail program and web browser, which this machine does not have.
''' Started through the xdg-open script beside it, it records each address it is asked to open:
''' it prints it and adds it as a line to the file named by XDG_OPEN_LOG (opened.txt if unset).
''' </summary>
Module DesktopOpener
    Sub Main(ByVal args As String())
        Dim log As String = Environment.GetEnvironmentVariable("XDG_OPEN_LOG")
        If String.IsNullOrEmpty(log) Then log = "opened.txt"
        For Each address As String In args
            Console.WriteLine("Opened: " & address)
            IO.File.AppendAllText(log, address & Environment.NewLine)
        Next
    End Sub
End Module
