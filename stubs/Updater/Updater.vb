' Stand-in for the maker's updater, another program that asks the maker's server for a new version:
' it only records the arguments it was given (product, version and language, each after a "-") in
' MzUltimateToolsUpdater.log beside itself, and exits.
Module Updater
    Sub Main(ByVal args As String())
        IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MzUltimateToolsUpdater.log"), String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
