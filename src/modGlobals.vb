''' <summary>
''' Keeps one public string, Datapath, that any code in the program can read or assign.
''' </summary>
Module modGlobals
    Public Datapath As String
End Module
