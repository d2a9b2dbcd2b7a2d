''' <summary>
''' Holds a single shared string field that any code in the program can read or set.
''' </summary>
Module GlobalVariables
    Public myDictionary As String
End Module
