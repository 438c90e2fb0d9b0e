<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Module TestFiles

    ''' <summary>
    ''' Writes the lines to a new temporary file, for a loader or ParseAPI to read.
    ''' </summary>
    Function WriteLines(ByVal ParamArray sLines() As String) As String
        Dim sFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(sFile, sLines)
        Return sFile
    End Function

End Module
