<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Mouse
    Function NewFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "VallaTorTests" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
