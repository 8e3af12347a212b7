''' <summary>
''' The tests' entry point: runs xunit's console runner (the first argument) in this process, so
''' that the program's code, which opens its images from the entry assembly, finds them here.
''' </summary>
Module TestMain
    Function Main(ByVal args() As String) As Integer
        Return AppDomain.CurrentDomain.ExecuteAssembly(args(0), args.Skip(1).ToArray())
    End Function
End Module
