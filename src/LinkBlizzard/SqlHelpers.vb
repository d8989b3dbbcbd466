Module SqlHelpers
    ''' <summary>
    ''' One field of an insert or update: its column, its value, and whether the value is a date.
    ''' </summary>
    Structure SqlParameter
        Public FieldName As String
        Public Value As Object
        Public IsDate As Boolean
    End Structure
End Module
