Module AppState
    ''' <summary>
    ''' Structure field: changes made to a copied local do not update this shared session.
    ''' </summary>
    Public Session As SessionInfo
    Public Login As Credentials
#Region "Structs"
    Structure Credentials
        Public UserName As String
        Public Password As String
    End Structure
    Structure SessionInfo
        Public Name As String
        Public Url As String
        Public Path As String
        Public CreatedAt As Date
        Public Note As String
        Public ExpiresAt As Date
        Public IsActive As Boolean
    End Structure
#End Region
End Module
