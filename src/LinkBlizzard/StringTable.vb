''' <summary>
''' Stand-in for the program's hidden string table. It decodes nothing: every id gives
''' String.Empty, so the SQL, column names, separators and keys that the code hides stay hidden.
''' </summary>
Module StringTable
    Function ResolveString(ByVal id As Integer) As String
        Return String.Empty
    End Function
End Module
