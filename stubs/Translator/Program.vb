' Stand-in for the NC translator that Form1's Test Launch Run starts: the real one is an outside
' Windows program these machines lack. It prints each argument on its own line, writes the same
' lines to arguments.txt beside its .exe, and exits with 0.

Module Program
    Function Main(args As String()) As Integer
        For Each argument In args
            Console.WriteLine(argument)
        Next
        IO.File.WriteAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "arguments.txt"), args)
        Return 0
    End Function
End Module
