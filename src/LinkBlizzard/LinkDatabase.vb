Imports System.Data.SQLite
Imports System.IO

''' <summary>
''' The local database of categories and links: an SQLite file, created from Schema.sql (shipped
''' beside the program) when it does not exist yet. Each call opens Connection when it is closed and
''' closes it again afterwards, so a caller that opened Connection itself finds it still open.
''' </summary>
Friend Class LinkDatabase
    Public ReadOnly Connection As SQLiteConnection

    Public Sub New(ByVal strFileName As String)
        Dim booCreate As Boolean = Not File.Exists(strFileName)
        Directory.CreateDirectory(Path.GetDirectoryName(strFileName))
        Connection = New SQLiteConnection("Data Source=" & strFileName)
        If booCreate Then Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql")))
    End Sub

    Private Function Run(Of T)(ByVal oWork As Func(Of T)) As T
        Dim booOpened As Boolean = Connection.State = ConnectionState.Closed
        If booOpened Then Connection.Open()
        Try
            Return oWork()
        Finally
            If booOpened Then Connection.Close()
        End Try
    End Function

    Private Function NewCommand(ByVal strSQL As String, ByVal oFields() As SqlHelpers.SqlParameter) As SQLiteCommand
        Dim oCommand As New SQLiteCommand(strSQL, Connection)
        For i As Integer = 0 To If(oFields Is Nothing, -1, oFields.Length - 1)
            oCommand.Parameters.AddWithValue("@p" & i, If(oFields(i).IsDate, CDate(oFields(i).Value), oFields(i).Value))
        Next
        Return oCommand
    End Function

    Private Function Execute(ByVal strSQL As String, ByVal oFields() As SqlHelpers.SqlParameter) As Integer
        Return Run(Function()
                       Using oCommand As SQLiteCommand = NewCommand(strSQL, oFields)
                           Return oCommand.ExecuteNonQuery()
                       End Using
                   End Function)
    End Function

    ''' <summary>Fills the table strTableName of ds with the rows of strSQL; False when the query fails.</summary>
    Public Function FillTable(ByVal ds As DataSet, ByVal strTableName As String, ByVal strSQL As String) As Boolean
        Return Fill(ds, strTableName, strSQL, MissingSchemaAction.Add)
    End Function

    ''' <summary>Fills ds with the table's rows in strOrderBy order.</summary>
    Public Function GetDS(ByVal ds As DataSet, ByVal strTable As String, ByVal strOrderBy As String) As Boolean
        Return FillTable(ds, strTable, "SELECT * FROM " & strTable & " ORDER BY " & strOrderBy)
    End Function

    ''' <summary>Fills ds with the table's rows and its key, replacing the rows it held.</summary>
    Public Function RetrieveTable(ByVal ds As DataSet, ByVal strOrderBy As String, ByVal strTable As String) As Boolean
        If ds.Tables.Contains(strTable) Then ds.Tables(strTable).Clear()
        Return Fill(ds, strTable, "SELECT * FROM " & strTable & " ORDER BY " & strOrderBy, MissingSchemaAction.AddWithKey)
    End Function

    Private Function Fill(ByVal ds As DataSet, ByVal strTable As String, ByVal strSQL As String, ByVal oSchema As MissingSchemaAction) As Boolean
        Try
            Run(Function()
                    Using oAdapter As New SQLiteDataAdapter(strSQL, Connection)
                        oAdapter.MissingSchemaAction = oSchema
                        Return oAdapter.Fill(ds, strTable)
                    End Using
                End Function)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Executes strSQL and returns the rows it changed.</summary>
    Public Function Execute(ByVal strSQL As String) As Integer
        Return Execute(strSQL, Nothing)
    End Function

    ''' <summary>Inserts one row of fields into the table and returns its new id.</summary>
    Public Function InsertRow(ByVal strTable As String, ByVal oFields() As SqlHelpers.SqlParameter) As Long
        Dim strNames As String = String.Join(", ", oFields.Select(Function(f) f.FieldName))
        Dim strValues As String = String.Join(", ", oFields.Select(Function(f, i) "@p" & i))
        Return Run(Function()
                       Execute("INSERT INTO " & strTable & " (" & strNames & ") VALUES (" & strValues & ")", oFields)
                       Return Connection.LastInsertRowId
                   End Function)
    End Function

    ''' <summary>Sets the fields in the rows that strWhere selects and returns how many changed.</summary>
    Public Function UpdateTable(ByVal strTable As String, ByVal strWhere As String, ByVal oFields() As SqlHelpers.SqlParameter) As Integer
        Dim strSet As String = String.Join(", ", oFields.Select(Function(f, i) f.FieldName & " = @p" & i))
        Return Execute("UPDATE " & strTable & " SET " & strSet & " WHERE " & strWhere, oFields)
    End Function

    ''' <summary>Reads "COLUMN_id": that column of the link whose LINK_ID is id, 0 when it holds nothing.</summary>
    Public Function ReadValue(ByVal strName As String) As Integer
        Dim intSplit As Integer = strName.LastIndexOf("_"c)
        Dim oId() As SqlHelpers.SqlParameter = {New SqlHelpers.SqlParameter With {.Value = CLng(strName.Substring(intSplit + 1))}}
        Return Run(Function()
                       Using oCommand As SQLiteCommand = NewCommand("SELECT " & strName.Substring(0, intSplit) & " FROM tblSearchLinks WHERE LINK_ID = @p0", oId)
                           Dim oValue As Object = oCommand.ExecuteScalar()
                           Return If(oValue Is Nothing OrElse oValue Is DBNull.Value, 0, CInt(oValue))
                       End Using
                   End Function)
    End Function
End Class
