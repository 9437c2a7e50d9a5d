' Stand-in for the outside HDR tool SNS-HDR.exe, which cannot be had here. It reads and writes no
' image: each run appends one line to SNS-HDR.log beside its own exe, listing the arguments exactly
' as received, each one in square brackets, so that a path with a space shows as one argument.
Module Program

    Sub Main(ByVal args As String())
        Dim log As String = IO.Path.ChangeExtension(Reflection.Assembly.GetEntryAssembly().Location, "log")
        IO.File.AppendAllText(log, String.Join(" ", Array.ConvertAll(args, Function(a) "[" & a & "]")) & Environment.NewLine)
    End Sub

End Module
