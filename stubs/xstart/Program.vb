' Stand-in for the CROSS client's launcher c:\cross2\xstart.exe, which this machine lacks. It does
' none of the client's work and connects to nothing: it appends one line with the arguments it was
' started with to xstart.log in its working folder, and ends.
Module Program
    Sub Main(args As String())
        IO.File.AppendAllText("xstart.log", String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
