''' <summary>
''' Holds the version text that the version dialog shows.
''' </summary>
Module VersionModule
    Public sVersion As String = "1.07 R64 build 116 2008/07/12(Sat)"
End Module
