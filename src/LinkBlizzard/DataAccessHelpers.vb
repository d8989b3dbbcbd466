' Data access and text helpers. Each database function builds a MySQL connection string from
' AppInfo.ConnectionSettings, opens its own connection, runs one query and closes the connection
' in a Finally block; LookupOrInsertId, CheckAccountStatus and InsertRecord go through
' AppContext.Database instead or as well. Query results are copied into the shared
' AppContext.SessionState and AppContext.UserProfile. CheckAccountStatus, LoadSessionProfile and
' InsertRecord all write SessionState, and InsertRecord then builds its status row from it. The
' remaining functions are string utilities that scan text one character at a time with Mid and
' 1-based positions, for parsing free text and building labels.
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

''' <summary>
''' The module holds no fields. Each function keeps its working state in locals, so functions affect
''' each other only through the shared AppContext objects they read and write.
''' </summary>
Module DataAccessHelpers

    ''' <summary>
    ''' Looks a name up in the rows of one query, comparing case-insensitively, and returns its id.
    ''' It returns -1 when the name is empty or the first FillTable fails. It returns the matched id
    ''' when a row matches, 0 when nothing matches and insertion is off, and otherwise whatever
    ''' InsertRow returns after the name is added. If the second FillTable fails, the result stays
    ''' 0.
    ''' </summary>
    Function LookupOrInsertId(ByVal chname As String, ByVal InsertIfMissing As Boolean) As Long
        ' Len of Nothing is 0 in Visual Basic, so a Nothing name also returns -1 without touching
        ' the database.
        If Len(chname) = 0 Then Return -1

        Dim _Channels As New DataSet
        Dim ChannelId As Long = 0
        Dim IsChIn As Boolean = False
        If AppContext.Database.FillTable(_Channels, StringTable.ResolveString(519411898), StringTable.ResolveString(519406792)) Then
            ' The loop has no Exit For, so when several rows match, the id of the last matching
            ' row wins.
            For Each _row As DataRow In _Channels.Tables(0).Rows
                If LCase(_row(StringTable.ResolveString(519417164))) = LCase(chname) Then
                    ChannelId = _row(StringTable.ResolveString(519417215))
                    IsChIn = True
                End If
            Next

            ' When no row matches and InsertIfMissing is False, the result is 0, which is distinct
            ' from the -1 returned for an empty name or a failed query.
            If IsChIn = False Then
                If InsertIfMissing Then
                    ' fields(2) declares three elements, indices 0 to 2, one per column written
                    ' below.
                    Dim fields(2) As SqlHelpers.SqlParameter
                    ' The second query reloads the same DataSet, and it is that query's row count,
                    ' not the first one's, that drives the two numbers below.
                    If AppContext.Database.FillTable(_Channels, StringTable.ResolveString(519437793), StringTable.ResolveString(519406792)) Then
                        fields(0).FieldName = StringTable.ResolveString(519417164)
                        fields(0).Value = chname
                        fields(1).FieldName = StringTable.ResolveString(519437570)
                        ' Both numbered columns get the row count plus one: with 4 rows loaded,
                        ' each is set to 5. Two inserts that load the same count therefore get the
                        ' same numbers.
                        fields(1).Value = _Channels.Tables(0).Rows.Count + 1
                        fields(2).FieldName = StringTable.ResolveString(519411727)
                        fields(2).Value = _Channels.Tables(0).Rows.Count + 1
                        ' Whatever InsertRow returns becomes the result, so any value it uses for
                        ' failure passes straight to the caller.
                        ChannelId = AppContext.Database.InsertRow(StringTable.ResolveString(519406792), fields)
                    End If
                End If
            End If
            Return ChannelId
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Reads the first row of a status query into locals and decides a LoginResult from it. A
    ''' failed query gives QueryFailed. If the three text values equal the same resolved strings
    ''' used as their column keys, the result is NotFound or Offline depending on a fresh connection
    ''' test. Otherwise six values are copied into AppContext.SessionState, and the result is Ok
    ''' only when both the connection test and TouchRecordTimestamp for the id read succeed.
    ''' </summary>
    Function CheckAccountStatus() As AppContext.LoginResult
        Dim _UserStats As New DataSet
        Dim _Stats As New DataSet
        Dim _Table As New DataTable

        Dim StatusInfo As String = String.Empty
        Dim ServerStatus As String = String.Empty
        Dim StatusStartTime As String = String.Empty
        Dim CurrentUsers As String = String.Empty
        Dim UserId As Long = 0
        Dim StatusUpdateTime As DateTime = Nothing
        Dim IpAddress As String = String.Empty
        Dim LanAddress As String = String.Empty
        Dim SkypeName As String = String.Empty

        ' The loading window's status text is set before any database work so progress is visible
        ' while the query runs.
        AppContext.LoadingWindow.CurrentStatus = StringTable.ResolveString(519437622)

        ' FillTable fills _Stats from the first resolved query into the table named by the second.
        ' A False return ends the check at once.
        If AppContext.Database.FillTable(_Stats, StringTable.ResolveString(519437653), StringTable.ResolveString(519437685)) Then
            ' An empty result makes Rows(0) throw. Like any other read error, that is rethrown to
            ' the caller rather than turned into a LoginResult.
            Try
                'get values
                StatusInfo = _Stats.Tables(0).Rows(0)(StringTable.ResolveString(519437671))
                ServerStatus = _Stats.Tables(0).Rows(0)(StringTable.ResolveString(519436951))
                StatusStartTime = _Stats.Tables(0).Rows(0)(StringTable.ResolveString(519436934))
                ' Unlike the three lines above, which rely on implicit assignment, this value is
                ' made a string by concatenating it with String.Empty.
                CurrentUsers = String.Empty & _Stats.Tables(0).Rows(0)(StringTable.ResolveString(519436969))
                UserId = CLng(_Stats.Tables(0).Rows(0).Item(StringTable.ResolveString(519437019)))
                ' Only this column is checked for DBNull. When it is null, StatusUpdateTime keeps
                ' Nothing, which for DateTime is its default value, midnight on 1 January of year
                ' 1.
                If _Stats.Tables(0).Rows(0)(StringTable.ResolveString(519437003)) IsNot DBNull.Value Then
                    StatusUpdateTime = CDate(_Stats.Tables(0).Rows(0)(StringTable.ResolveString(519437003)))
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Return AppContext.LoginResult.QueryFailed
        End If

        ' The three values are compared with the very strings used as their column keys, so a row
        ' holding its own key names in these columns is treated as no account.
        If StatusInfo = StringTable.ResolveString(519437671) AndAlso
           ServerStatus = StringTable.ResolveString(519436951) AndAlso
           StatusStartTime = StringTable.ResolveString(519436934) Then
            If TestDatabaseConnection() Then
                Return AppContext.LoginResult.NotFound
            Else
                Return AppContext.LoginResult.Offline
            End If
        End If

        ' SessionState is written before the connection test, so it holds these values even when
        ' the function goes on to return Offline.
        AppContext.SessionState.FirstName = StatusInfo
        AppContext.SessionState.LastName = ServerStatus
        AppContext.SessionState.EmailAddress = StatusStartTime
        AppContext.SessionState.ProfileName = CurrentUsers
        AppContext.SessionState.UserId = UserId
        AppContext.SessionState.StatusDate = StatusUpdateTime

        ' TouchRecordTimestamp opens its own connection. A MySqlException from its update is
        ' rethrown and reaches the caller of this function.
        If TestDatabaseConnection() Then
            If TouchRecordTimestamp(UserId) Then
                Return AppContext.LoginResult.Ok
            End If
            ' A working connection whose timestamp update returns False ends here as Offline, the
            ' same result as a failed connection test.
            Return AppContext.LoginResult.Offline
        End If

        Return AppContext.LoginResult.Offline
    End Function

    ''' <summary>
    ''' Reports whether a new connection built from the shared settings can be opened, after first
    ''' updating the loading window's status. Only a MySqlException turns into False; other
    ''' exceptions from Open pass to the caller. The Finally block runs after Return True, so the
    ''' test connection is closed again before the caller sees the result.
    ''' </summary>
    Function TestDatabaseConnection() As Boolean

        Dim _GameServerCmd As New MySqlCommand
        Dim _GameServer As New MySqlDataAdapter

        AppContext.LoadingWindow.CurrentStatus = StringTable.ResolveString(519437040)

        'Establish connection
        Dim Connection As New MySqlConnection

        ' Five settings entries, in the order 1, 7, 8, 4, 5, are joined by one resolved separator
        ' and ended by another resolved string. Every database function here builds this same
        ' string separately, so a change to the connection format has to be made in each of them.
        Connection.ConnectionString = AppInfo.ConnectionSettings(1) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(7) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(8) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(4) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(5) & StringTable.ResolveString(519411942)

        Try
            Connection.Open()
            Return True
        Catch myerror As MySqlException
            Return False
        Finally
            'close db connection
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads one Boolean column from the first row of a name lookup. A failed open, a failed query
    ''' or an empty result gives False; otherwise the column value is converted to Boolean and
    ''' returned.
    ''' </summary>
    Function ReadBooleanFlag(ByVal ChannelName As String) As Boolean
        Dim _Command As New MySqlCommand
        Dim _Adapter As New MySqlDataAdapter
        Dim Sql As String = String.Empty
        Dim Connection As New MySqlConnection
        Dim result As Boolean = False

        Connection.ConnectionString = AppInfo.ConnectionSettings(1) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(7) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(8) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(4) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(5) & StringTable.ResolveString(519411942)

        Try
            Connection.Open()
        Catch myerror As MySqlException
            Return False
        End Try

        ' _DataSet is declared outside the inner Try so that the row check after it can read what
        ' Fill loaded.
        Dim _DataSet As New DataSet

        Try
            Try
                'Mount select command and select user data
                _Command.Connection = Connection
                _Adapter.SelectCommand = _Command

                ' The name is escaped with MySqlHelper.EscapeString and placed between the
                ' resolved query prefix and suffix; a Nothing name is sent as an empty string.
                ' LoadSessionProfile builds exactly the same query.
                Sql = StringTable.ResolveString(519436823) & MySqlHelper.EscapeString(If(ChannelName, String.Empty)) & StringTable.ResolveString(519407305)

                _Command.CommandText = Sql

                Dim ds As New MySqlCommandBuilder(_Adapter)

                _Adapter.Fill(_DataSet)
            Catch myerror As MySqlException
                Return False
            Finally

                'close db connection
                If Connection.State <> ConnectionState.Closed Then
                    ' The inner Finally closes the connection as soon as Fill ends, before the
                    ' rows are read. The outer Finally then finds it closed and does nothing.
                    Connection.Close()
                End If
            End Try

            'if nothing found then return false
            If _DataSet.Tables(0).Rows.Count = 0 Then
                Return False
            End If
            ' A DBNull in this column fails the implicit Boolean conversion with
            ' InvalidCastException. Neither Catch handles that, so it reaches the caller.
            result = _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436882))
            Return result
        Catch myerror As MySqlException
            Return False
        Finally

            'close db connection
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Stamps the current UTC time into one column of the row with the given id, then writes the
    ''' row back through the adapter. A failed open, a failed select or no matching row gives False,
    ''' and True follows a completed Update. A MySqlException from Update is rethrown.
    ''' CheckAccountStatus calls this with the user id read from the status row.
    ''' </summary>
    Function TouchRecordTimestamp(ByVal ChannelId As Long) As Boolean
        Dim _Command As New MySqlCommand
        Dim _Adapter As New MySqlDataAdapter
        Dim Sql As String = String.Empty
        Dim Connection As New MySqlConnection

        Connection.ConnectionString = AppInfo.ConnectionSettings(1) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(7) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(8) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(4) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(5) & StringTable.ResolveString(519411942)

        Try
            Connection.Open()
        Catch myerror As MySqlException
            Return False
        End Try

        Dim _DataSet As New DataSet

        Try
            Try
                'Mount select command and select user data
                _Command.Connection = Connection
                _Adapter.SelectCommand = _Command

                ' ChannelId is a Long, so CStr yields plain digits and the id needs no escaping.
                Sql = StringTable.ResolveString(519436920) & CStr(ChannelId)
                _Command.CommandText = Sql

                ' The command builder supplies the UpdateCommand that Update needs for the
                ' modified row. It can generate that command only when the select returns a
                ' primary key or unique column.
                Dim ds As New MySqlCommandBuilder(_Adapter)

                _Adapter.Fill(_DataSet)
            Catch myerror As MySqlException
                ' Unlike ReadBooleanFlag, this inner Try has no Finally, so the connection stays
                ' open for the Update below and is closed only in the outer Finally.
                Return False
            End Try

            'if nothing found then return false
            If _DataSet.Tables(0).Rows.Count = 0 Then
                Return False
            End If

            ' The stored time is UTC, whereas InsertRecord sets the session's StatusDate from
            ' local Now.
            _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519437199)) = Now.ToUniversalTime
            ' Update sends only rows whose state has changed, which here is the one edited row.
            _Adapter.Update(_DataSet)

            Return True   'Return result

        Catch myerror As MySqlException
            Throw myerror
        Finally

            'close db connection
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Loads the profile row for a name into AppContext.SessionState and maps each outcome to a
    ''' LoginResult. ServerError means the connection could not open or a MySqlException escaped
    ''' later. QueryFailed follows a message box when the select fails, NotFound means no rows, and
    ''' Ok comes once all seven fields are copied. The query is the same as ReadBooleanFlag's, and
    ''' SocialMediaMode comes from the column that function reads.
    ''' </summary>
    Function LoadSessionProfile(ByVal ChannelName As String) As AppContext.LoginResult
        Dim _Command As New MySqlCommand
        Dim _Adapter As New MySqlDataAdapter
        Dim Sql As String = String.Empty
        Dim Connection As New MySqlConnection

        Connection.ConnectionString = AppInfo.ConnectionSettings(1) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(7) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(8) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(4) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(5) & StringTable.ResolveString(519411942)

        Try
            Connection.Open()
        Catch myerror As MySqlException
            Return AppContext.LoginResult.ServerError
        End Try

        Dim _DataSet As New DataSet

        Try
            Try
                'Mount select command and select user data
                _Command.Connection = Connection
                _Adapter.SelectCommand = _Command

                Sql = StringTable.ResolveString(519436823) & MySqlHelper.EscapeString(If(ChannelName, String.Empty)) & StringTable.ResolveString(519407305)
                _Command.CommandText = Sql

                Dim ds As New MySqlCommandBuilder(_Adapter)

                ' A failed Fill shows a message and reports the failed query.
                _Adapter.Fill(_DataSet)
            Catch myerror As MySqlException
                MsgBox(StringTable.ResolveString(519437232) & myerror.Message)
                Return AppContext.LoginResult.QueryFailed
            End Try

            'if nothing found then return false
            If _DataSet.Tables(0).Rows.Count = 0 Then
                ' With no rows, SessionState is left untouched.
                Return AppContext.LoginResult.NotFound
            End If

            'get values
            AppContext.SessionState.FirstName = CStr(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519437671)))
            AppContext.SessionState.LastName = CStr(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436951)))
            AppContext.SessionState.EmailAddress = CStr(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436934)))
            AppContext.SessionState.ProfileName = CStr(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436969)))
            ' The id and date come from different column keys than the ones CheckAccountStatus and
            ' InsertRecord use for the status row.
            AppContext.SessionState.UserId = CLng(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519437253)))
            AppContext.SessionState.StatusDate = CDate(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519437301)))
            AppContext.SessionState.SocialMediaMode = CBool(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436882)))

            Return AppContext.LoginResult.Ok
        Catch myerror As MySqlException
            Return AppContext.LoginResult.ServerError
        Finally

            'close db connection
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reports whether a lookup for the name returns any row. A connection that cannot open gives
    ''' True, while a failed select or an empty result gives False. A caller therefore sees True
    ''' both when the row exists and when the server cannot be reached.
    ''' </summary>
    Function RecordExists(ByVal ChannelName As String) As Boolean
        Dim _Command As New MySqlCommand
        Dim _Adapter As New MySqlDataAdapter
        Dim Sql As String = String.Empty
        Dim Connection As New MySqlConnection

        Connection.ConnectionString = AppInfo.ConnectionSettings(1) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(7) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(8) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(4) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(5) & StringTable.ResolveString(519411942)

        Try
            Connection.Open()
        Catch myerror As MySqlException
            Return True
        End Try

        Dim _DataSet As New DataSet

        Try
            Try
                'Mount select command and select user data
                _Command.Connection = Connection
                _Adapter.SelectCommand = _Command

                ' Uses the same escaping and resolved suffix as the other lookups, with its own
                ' query prefix.
                Sql = StringTable.ResolveString(519437082) & MySqlHelper.EscapeString(If(ChannelName, String.Empty)) & StringTable.ResolveString(519407305)

                _Command.CommandText = Sql

                Dim ds As New MySqlCommandBuilder(_Adapter)

                _Adapter.Fill(_DataSet)
            Catch myerror As MySqlException
                Return False
            End Try

            ' Zero rows gives False, and the next check then covers every other count.
            If _DataSet.Tables(0).Rows.Count = 0 Then
                Return False
            End If
            ' One row or more gives True.
            If _DataSet.Tables(0).Rows.Count >= 1 Then
                Return True
            End If
        Catch myerror As MySqlException
            Return False
        Finally

            'close db connection
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Loads one row for a name into AppContext.UserProfile and AppContext.acg. It returns False on
    ''' a failed open, on a failed select (after a message box) or when there are no rows, and True
    ''' once every field is copied. A MySqlException raised after the select is rethrown.
    ''' </summary>
    Function LoadUserDetails(ByVal ChannelName As String) As Boolean
        Dim _Command As New MySqlCommand
        Dim _Adapter As New MySqlDataAdapter
        Dim Sql As String = String.Empty
        Dim Connection As New MySqlConnection

        ' The connection string is built inside this Try, but only a MySqlException is caught, so
        ' other errors from building it reach the caller.
        Try
            Connection.ConnectionString = AppInfo.ConnectionSettings(1) & StringTable.ResolveString(519411950) &
                AppInfo.ConnectionSettings(7) & StringTable.ResolveString(519411950) &
                AppInfo.ConnectionSettings(8) & StringTable.ResolveString(519411950) &
                AppInfo.ConnectionSettings(4) & StringTable.ResolveString(519411950) &
                AppInfo.ConnectionSettings(5) & StringTable.ResolveString(519411942)
            Connection.Open()
        Catch myerror As MySqlException
            Return False
        End Try

        Dim _DataSet As New DataSet

        Try
            Try
                'Mount select command and select user data
                _Command.Connection = Connection
                _Adapter.SelectCommand = _Command

                Sql = StringTable.ResolveString(519437092) & MySqlHelper.EscapeString(If(ChannelName, String.Empty)) & StringTable.ResolveString(519407305)

                _Command.CommandText = Sql

                Dim ds As New MySqlCommandBuilder(_Adapter)

                _Adapter.Fill(_DataSet)
            Catch myerror As MySqlException
                MsgBox(StringTable.ResolveString(519437232) & myerror.Message)
                Return False
            End Try

            'if nothing found then return false
            If _DataSet.Tables(0).Rows.Count = 0 Then
                Return False
            End If

            'get values
            AppContext.UserProfile.acs = CDate(_DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519437152)))
            AppContext.UserProfile.act = String.Empty & _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436434))
            AppContext.UserProfile.acu = String.Empty & _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436423))
            AppContext.UserProfile.acv = String.Empty & _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436460))
            AppContext.UserProfile.acw = String.Empty & _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436498))
            AppContext.UserProfile.acx = String.Empty & _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436539))
            AppContext.UserProfile.acy = String.Empty & _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436514))
            AppContext.acg = String.Empty & _DataSet.Tables(0).Rows(0)(StringTable.ResolveString(519436307))

            Return True
        Catch myerror As MySqlException
            Throw myerror
        Finally

            'close db connection
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the characters before the first position whose single character equals the resolved
    ''' separator, or the whole text when none matches. With the separator at position 4 the result
    ''' is characters 1 to 3; at position 1 it is empty. A Nothing text gives an empty string
    ''' because Len of Nothing is 0.
    ''' </summary>
    Function ReadUntilSeparator(ByVal text As String) As String
        Dim result As String = String.Empty

        For i As Integer = 1 To Len(text)
            If Mid(text, i, 1) = StringTable.ResolveString(519436347) Then
                Exit For
            End If
            result &= Mid(text, i, 1)
        Next

        Return result
    End Function

    ''' <summary>
    ''' Inserts a record through a parameterised command, then writes a status row built from the
    ''' session. MySQL errors 1045 and 1062 map to specific InsertResult values and any other MySQL
    ''' error to UnknownError, all returning before the status row is written. On success the inputs
    ''' are copied into AppContext.SessionState. StatusInsertFailed replaces Ok only if UpdateTable
    ''' throws.
    ''' </summary>
    Function InsertRecord(ByVal AccountName As String, ByVal FullName As String, ByVal Country As String, ByVal Region As String, ByVal AvatarUrl As String) As AppContext.InsertResult
        Dim Connection As New MySqlConnection
        Dim _Command As New MySqlCommand
        Dim _Adapter As New MySqlDataAdapter
        Dim _DataSet As New DataSet
        Dim _CreateStat As New DataSet
        Dim _Table As New DataTable
        Dim CID As Long = 0
        Dim AfterUserCreate As AppContext.InsertResult = AppContext.InsertResult.Ok

        ' Creates a fresh connection, replacing the one made at its declaration.
        Connection = New MySqlConnection

        Connection.ConnectionString = AppInfo.ConnectionSettings(1) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(7) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(8) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(4) & StringTable.ResolveString(519411950) &
            AppInfo.ConnectionSettings(5) & StringTable.ResolveString(519411942)

        Try
            Connection.Open()

            ' A fresh command is made likewise. Its values are bound as named parameters, so none
            ' of them is spliced into the SQL text.
            _Command = New MySqlCommand
            _Command.Connection = Connection

            _Command.CommandText = StringTable.ResolveString(519436339)
            ' The first two parameters are sent as DBNull and the last two as Nothing and 0; the
            ' statement and all parameter names come from resolved strings.
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519436561), System.DBNull.Value)
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519436546), System.DBNull.Value)

            _Command.Parameters.AddWithValue(StringTable.ResolveString(519436584), AccountName)
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519436633), FullName)
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519436617), Country)
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519436669), Region)
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519436640), AvatarUrl)
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519423633), Nothing)
            _Command.Parameters.AddWithValue(StringTable.ResolveString(519423619), 0)

            _Command.ExecuteNonQuery()
            ' LastInsertedId is the id generated by this insert on this connection, so it is read
            ' before the Finally closes the connection.
            CID = _Command.LastInsertedId
            AfterUserCreate = AppContext.InsertResult.Ok
        Catch myerror As MySqlException
            ' Only MySqlException is caught. Any other exception from the insert passes to the
            ' caller after the Finally has closed the connection.
            Select Case myerror.Number
                ' Every case returns at once, skipping the status row.
                Case 1045  'cant connect to server
                    Return AppContext.InsertResult.CantConnectToServer
                Case 1062  'duplicate record
                    ' MySQL error 1062 is a duplicate key. The last 12 or 13 characters of its
                    ' message identify which key collided; any other key is an unknown error.
                    If Right(myerror.Message, 12) = StringTable.ResolveString(519423658) Then
                        AfterUserCreate = AppContext.InsertResult.NameKeyExists
                    ElseIf Right(myerror.Message, 13) = StringTable.ResolveString(519423709) Then
                        AfterUserCreate = AppContext.InsertResult.FullNameExists
                    Else
                        AfterUserCreate = AppContext.InsertResult.UnknownError
                    End If
                    Return AfterUserCreate
                Case Else
                    Return AppContext.InsertResult.UnknownError
            End Select

        Finally
            'close db connection
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
            End If
        End Try

        ' CID stays 0 when the insert gave no id. The session fields then keep whatever they held
        ' before, and the status row below is built from them.
        If CID > 0 Then
            'if user successfully created
            AppContext.SessionState.FirstName = AccountName
            AppContext.SessionState.LastName = FullName
            AppContext.SessionState.EmailAddress = Country
            AppContext.SessionState.ProfileName = Region
            AppContext.SessionState.UserId = CID
            AppContext.SessionState.StatusDate = Now
        End If

        Dim affrows As Integer = -1
        ' data(5) declares six elements, indices 0 to 5, using the same six column keys that
        ' CheckAccountStatus reads, so a row written here is read back there.
        Dim data(5) As SqlHelpers.SqlParameter
        data(0).FieldName = StringTable.ResolveString(519437671)
        data(0).Value = AppContext.SessionState.FirstName
        data(1).FieldName = StringTable.ResolveString(519436951)
        data(1).Value = AppContext.SessionState.LastName
        data(2).FieldName = StringTable.ResolveString(519436934)
        data(2).Value = AppContext.SessionState.EmailAddress
        data(3).FieldName = StringTable.ResolveString(519436969)
        ' This field takes the Region argument directly rather than SessionState.ProfileName; the
        ' two hold the same value only when CID > 0.
        data(3).Value = Region
        data(4).FieldName = StringTable.ResolveString(519437019)
        data(4).Value = AppContext.SessionState.UserId
        data(5).FieldName = StringTable.ResolveString(519437003)
        data(5).Value = AppContext.SessionState.StatusDate
        ' Only the date field carries the IsDate flag.
        data(5).IsDate = True
        ' A failure here replaces the Ok result with StatusInsertFailed.
        Try
            ' UpdateTable receives the status table name, a resolved key string and the six
            ' fields, and its return value is converted with CInt.
            affrows = CInt(AppContext.Database.UpdateTable(StringTable.ResolveString(519437685), StringTable.ResolveString(519423681), data))
        Catch ex As Exception
            Return AppContext.InsertResult.StatusInsertFailed
        End Try

        Return AfterUserCreate

    End Function

    ''' <summary>
    ''' Pulls one value out of free text by searching for up to four keys in order, each tried only
    ''' while the result is still blank. For a found key it scans forward until a terminator string
    ''' appears and takes the text between the key's end and that terminator. It then applies two
    ''' replacements, trims the value and converts it to proper case. Only the first occurrence of
    ''' each key is used.
    ''' </summary>
    Function ParseNamedFieldValue(ByVal text As String) As String
        Dim result As String = String.Empty
        Dim firstKey As String = StringTable.ResolveString(519423722)
        Dim secondKey As String = StringTable.ResolveString(519423501)
        Dim thirdKey As String = StringTable.ResolveString(519423522)
        Dim fourthKey As String = StringTable.ResolveString(519423558)
        Dim startPos As Integer = 0
        Dim overflow As Boolean = False

        ' Lowercasing first makes the search case-insensitive. The three removals below strip
        ' resolved strings before any key is looked for, so keys and terminators are matched
        ' against the cleaned text.
        text = LCase(text)
        text = text.Replace(StringTable.ResolveString(519423604), String.Empty)
        text = text.Replace(StringTable.ResolveString(519423596), String.Empty)
        text = text.Replace(StringTable.ResolveString(519423588), String.Empty)

        For i As Integer = 1 To Len(text)
            ' Near the end of the text Mid returns fewer characters, so a key can match only where
            ' it fits entirely.
            If Mid(text, i, Len(firstKey)) = firstKey Then
                startPos = i
                ' The scan starts at the key's own first character, so a terminator inside the key
                ' itself ends it there. Past the end of the text Mid returns an empty string, so
                ' with no terminator the loop runs until i passes 1000000.
                Do Until Mid(text, i, 2) = StringTable.ResolveString(519423900) Or
                         Mid(text, i, 3) = StringTable.ResolveString(519423893) Or
                         Mid(text, i, 4) = StringTable.ResolveString(519423887)
                    i += 1
                    ' For this first key the cap sets overflow and abandons the key, which leaves
                    ' the result blank so the next key is tried.
                    If i > 1000000 Then
                        overflow = True
                        Exit Do
                    End If
                Loop
                If overflow Then
                    Exit For
                End If
                ' Worked example: a key at position 5 with length 6 and a terminator found at 20
                ' gives Mid(text, 11, 9), which is characters 11 to 19.
                result = Mid(text, startPos + Len(firstKey), i - (startPos + Len(firstKey)))
                result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                Exit For
            End If
        Next

        ' A value made only of spaces counts as not found, so the next key is still tried.
        If Len(Trim(result)) = 0 Then
            For i As Integer = 1 To Len(text)
                If Mid(text, i, Len(secondKey)) = secondKey Then
                    startPos = i
                    Do Until Mid(text, i, 2) = StringTable.ResolveString(519423900) Or
                             Mid(text, i, 3) = StringTable.ResolveString(519423893) Or
                             Mid(text, i, 4) = StringTable.ResolveString(519423887)
                        i += 1
                        ' overflow is never set here, so reaching the cap only ends the scan. i is
                        ' then past the end of the text, and the value runs from the key's end to
                        ' the end of the text.
                        If i > 1000000 Then
                            Exit Do
                        End If
                    Loop
                    If overflow Then
                        Exit For
                    End If
                    result = Mid(text, startPos + Len(secondKey), i - (startPos + Len(secondKey)))
                    result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                    result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                    Exit For
                End If
            Next
        End If

        If Len(Trim(result)) = 0 Then
            For i As Integer = 1 To Len(text)
                If Mid(text, i, Len(thirdKey)) = thirdKey Then
                    startPos = i
                    Do Until Mid(text, i, 2) = StringTable.ResolveString(519423900) Or
                             Mid(text, i, 3) = StringTable.ResolveString(519423893) Or
                             Mid(text, i, 4) = StringTable.ResolveString(519423887)
                        i += 1
                        If i > 1000000 Then
                            Exit Do
                        End If
                    Loop
                    If overflow Then
                        Exit For
                    End If
                    result = Mid(text, startPos + Len(thirdKey), i - (startPos + Len(thirdKey)))
                    result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                    result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                    Exit For
                End If
            Next
        End If

        If Len(Trim(result)) = 0 Then
            For i As Integer = 1 To Len(text)
                If Mid(text, i, Len(fourthKey)) = fourthKey Then
                    startPos = i
                    ' The fourth key uses a different set of terminators, checked at widths 9, 8,
                    ' 4 and 5.
                    Do Until Mid(text, i, 9) = StringTable.ResolveString(519423906) Or
                             Mid(text, i, 8) = StringTable.ResolveString(519423954) Or
                             Mid(text, i, 4) = StringTable.ResolveString(519423893) Or
                             Mid(text, i, 5) = StringTable.ResolveString(519423887)
                        i += 1
                        If i > 1000000 Then
                            Exit Do
                        End If
                    Loop
                    If overflow Then
                        Exit For
                    End If
                    result = Mid(text, startPos + Len(fourthKey), i - (startPos + Len(fourthKey)))
                    result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                    result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                    Exit For
                End If
            Next
        End If

        ' ProperCase capitalises the first letter of each word. An empty result skips the
        ' conversion and is returned as an empty string.
        result = Trim(result)
        If Len(result) > 0 Then
            result = StrConv(result, VbStrConv.ProperCase)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Runs the same algorithm as ParseNamedFieldValue with four other keys; text cleaning,
    ''' terminators, replacements and the cap all behave identically. The two functions share no
    ''' code, so an edit to one leaves the other as it was.
    ''' </summary>
    Function ParseNamedFieldValueAlt(ByVal text As String) As String
        Dim result As String = String.Empty
        Dim firstKey As String = StringTable.ResolveString(519423937)
        Dim secondKey As String = StringTable.ResolveString(519423770)
        Dim thirdKey As String = StringTable.ResolveString(519423797)
        Dim fourthKey As String = StringTable.ResolveString(519423823)
        Dim startPos As Integer = 0
        Dim overflow As Boolean = False

        text = LCase(text)
        text = text.Replace(StringTable.ResolveString(519423604), String.Empty)
        text = text.Replace(StringTable.ResolveString(519423596), String.Empty)
        text = text.Replace(StringTable.ResolveString(519423588), String.Empty)

        For i As Integer = 1 To Len(text)
            If Mid(text, i, Len(firstKey)) = firstKey Then
                startPos = i
                Do Until Mid(text, i, 2) = StringTable.ResolveString(519423900) Or
                         Mid(text, i, 3) = StringTable.ResolveString(519423893) Or
                         Mid(text, i, 4) = StringTable.ResolveString(519423887)
                    i += 1
                    If i > 1000000 Then
                        ' As in ParseNamedFieldValue, only the first key's scan sets overflow. The
                        ' later keys take the rest of the text when they hit the cap.
                        overflow = True
                        Exit Do
                    End If
                Loop
                If overflow Then
                    Exit For
                End If
                result = Mid(text, startPos + Len(firstKey), i - (startPos + Len(firstKey)))
                result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                Exit For
            End If
        Next

        If Len(Trim(result)) = 0 Then
            For i As Integer = 1 To Len(text)
                If Mid(text, i, Len(secondKey)) = secondKey Then
                    startPos = i
                    Do Until Mid(text, i, 2) = StringTable.ResolveString(519423900) Or
                             Mid(text, i, 3) = StringTable.ResolveString(519423893) Or
                             Mid(text, i, 4) = StringTable.ResolveString(519423887)
                        i += 1
                        If i > 1000000 Then
                            Exit Do
                        End If
                    Loop
                    If overflow Then
                        Exit For
                    End If
                    result = Mid(text, startPos + Len(secondKey), i - (startPos + Len(secondKey)))
                    result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                    result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                    Exit For
                End If
            Next
        End If

        If Len(Trim(result)) = 0 Then
            For i As Integer = 1 To Len(text)
                If Mid(text, i, Len(thirdKey)) = thirdKey Then
                    startPos = i
                    Do Until Mid(text, i, 2) = StringTable.ResolveString(519423900) Or
                             Mid(text, i, 3) = StringTable.ResolveString(519423893) Or
                             Mid(text, i, 4) = StringTable.ResolveString(519423887)
                        i += 1
                        If i > 1000000 Then
                            Exit Do
                        End If
                    Loop
                    If overflow Then
                        Exit For
                    End If
                    result = Mid(text, startPos + Len(thirdKey), i - (startPos + Len(thirdKey)))
                    result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                    result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                    Exit For
                End If
            Next
        End If

        ' The fourth key again uses the wider terminator set.
        If Len(Trim(result)) = 0 Then
            For i As Integer = 1 To Len(text)
                If Mid(text, i, Len(fourthKey)) = fourthKey Then
                    startPos = i
                    Do Until Mid(text, i, 9) = StringTable.ResolveString(519423906) Or
                             Mid(text, i, 8) = StringTable.ResolveString(519423954) Or
                             Mid(text, i, 4) = StringTable.ResolveString(519423893) Or
                             Mid(text, i, 5) = StringTable.ResolveString(519423887)
                        i += 1
                        If i > 1000000 Then
                            Exit Do
                        End If
                    Loop
                    If overflow Then
                        Exit For
                    End If
                    result = Mid(text, startPos + Len(fourthKey), i - (startPos + Len(fourthKey)))
                    result = result.Replace(StringTable.ResolveString(519423930), StringTable.ResolveString(519407305))
                    result = result.Replace(StringTable.ResolveString(519423926), StringTable.ResolveString(519414774))
                    Exit For
                End If
            Next
        End If

        result = Trim(result)
        If Len(result) > 0 Then
            result = StrConv(result, VbStrConv.ProperCase)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Lowercases the text, deletes every match of one resolved regular expression, replaces
    ''' matches of a second with a resolved string and trims. It then cuts the result to at most
    ''' maxLength characters and trims again. A 12-character cleaned string with maxLength 10 keeps
    ''' its first 10 characters, and the final Trim may shorten it further. A Nothing text throws at
    ''' ToLower, and a negative maxLength makes Substring throw.
    ''' </summary>
    Function TruncateText(ByVal text As String, ByVal maxLength As Integer) As String
        Dim result As String = text.ToLower()
        result = Regex.Replace(result, StringTable.ResolveString(519423859), String.Empty)
        result = Regex.Replace(result, StringTable.ResolveString(519423846), StringTable.ResolveString(519414774)).Trim()
        ' IIf evaluates both branches, which are plain lengths here. A result already within
        ' maxLength is kept whole.
        result = result.Substring(0, CInt(IIf(result.Length <= maxLength, result.Length, maxLength))).Trim()
        Return result
    End Function

    ''' <summary>
    ''' Fetches an image for the host of the given URL and returns it, or Nothing. Only the host is
    ''' used: the request address is a resolved prefix, the host and a resolved suffix, so the URL's
    ''' path and query are ignored. Hosts that are not DNS names, such as IP literals, skip the
    ''' request and return Nothing.
    ''' </summary>
    Function DownloadImage(ByVal url As String) As Image
        Dim targetUri As Uri
        Dim address As Object
        Dim request As WebRequest
        Dim response As HttpWebResponse
        Dim imageStream As Stream

        Try
            targetUri = New Uri(url)
            If targetUri.HostNameType = UriHostNameType.Dns Then
                address = StringTable.ResolveString(519417524) & targetUri.Host & StringTable.ResolveString(519423123)
                request = WebRequest.Create(address)
                response = CType(request.GetResponse(), HttpWebResponse)
                imageStream = response.GetResponseStream()
                ' Image.FromStream needs its stream to stay readable for the image's lifetime, and
                ' this stream is left open.
                Return Image.FromStream(imageStream)
            End If
        Catch ex As Exception
            ' Both paths out of the Catch return Nothing, so every exception gives Nothing
            ' whatever its message.
            If ex.Message = StringTable.ResolveString(519408882) Then
                Return Nothing
            End If
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Removes the digits 0 to 9, tested by character codes 48 to 57. It then drops one leading
    ''' resolved character and replaces another resolved string with a third. If that last step
    ''' throws, the original text is returned unchanged.
    ''' </summary>
    Function RemoveDigits(ByVal text As String) As String
        Dim result As String = String.Empty

        For i As Integer = 1 To Len(text)
            If i > Len(text) Then
                Exit For
            End If
            Try
                If Asc(Mid(text, i, 1)) >= 48 And Asc(Mid(text, i, 1)) <= 57 Then
                    ' Digit runs are skipped here, up to the end of text, and i is left on the
                    ' run's last digit for the For's own Next: "ab12cd" gives "abcd".
                    Do While i <= Len(text) AndAlso Asc(Mid(text, i, 1)) >= 48 AndAlso Asc(Mid(text, i, 1)) <= 57
                        i += 1
                    Loop
                    i -= 1
                Else
                    result &= Mid(text, i, 1)
                End If
            Catch ex As Exception
                ' Should a character fail to read, the result is reset to the whole original text,
                ' digits included.
                result = text
            End Try
        Next

        Try
            ' Left of an empty result is an empty string, so a text made only of digits arrives
            ' here empty and is returned as such.
            If Left(result, 1) = StringTable.ResolveString(519414664) Then
                result = Right(result, Len(result) - 1)
            End If
            result = result.Replace(StringTable.ResolveString(519417543), StringTable.ResolveString(519414774))
            ' text is overwritten only when both steps succeed; otherwise the Catch leaves the
            ' input as the return value.
            text = result
        Catch ex As Exception
        End Try

        Return text
    End Function

    ''' <summary>
    ''' Returns text with its first case-insensitive occurrence of part removed, copying every other
    ''' character. With text "abXYcd" and part "xy": "a" and "b" are copied, "XY" matches at 3 and i
    ''' jumps past it, and "c" is copied. At 6 the piece is shorter than part, so "d" is appended
    ''' and the loop ends, giving "abcd". An empty part leaves the text unchanged, and Nothing in
    ''' either argument throws.
    ''' </summary>
    Function RemoveFirstOccurrence(ByVal text As String, ByVal part As String) As String
        Dim result As String = String.Empty
        Dim piece As String = String.Empty
        Dim found As Integer = 0

        For i As Integer = 1 To text.Length
            piece = Mid(text, i, part.Length)
            ' found limits removal to the first occurrence; later matches take the Else branch and
            ' are copied.
            If LCase(piece) = LCase(part) And found = 0 Then
                ' Advancing i by part.Length - 1 lets the For loop's own step land on the first
                ' character after the match.
                i += part.Length - 1
                found += 1
            Else
                ' Once fewer than part.Length characters remain, the tail is added in one go and
                ' the loop stops, since no later match can fit.
                If Len(piece) < part.Length Then
                    result &= piece
                    Exit For
                End If
                If Len(piece) = part.Length Then
                    result &= Mid(text, i, 1)
                End If
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' With removeAll, deletes every digit and every character equal to one of six resolved
    ''' strings, then trims. Without it, skips the leading run of digits, then any following
    ''' characters from a set of four resolved strings, and returns the trimmed rest. For example,
    ''' if the first non-digit is at position 4 of a 10-character text, the tail is the last 7
    ''' characters before the second skip.
    ''' </summary>
    Function ExtractNumericPart(ByVal text As String, ByVal removeAll As Boolean) As String
        Dim result As String = String.Empty

        If removeAll Then
            For i As Integer = 1 To Len(text)
                ' In Visual Basic And binds tighter than Or, so the two character-code tests form
                ' one check for codes 48 to 57. And and Or evaluate every operand here.
                If Asc(Mid(text, i, 1)) > 47 And Asc(Mid(text, i, 1)) < 58 Or
                   Mid(text, i, 1) = StringTable.ResolveString(519414664) Or
                   Mid(text, i, 1) = StringTable.ResolveString(519417543) Or
                   Mid(text, i, 1) = StringTable.ResolveString(519414418) Or
                   Mid(text, i, 1) = StringTable.ResolveString(519423155) Or
                   Mid(text, i, 1) = StringTable.ResolveString(519423147) Or
                   Mid(text, i, 1) = StringTable.ResolveString(519414774) Then
                    Continue For
                End If
                result &= Mid(text, i, 1)
            Next
            Return Trim(result)
        End If

        For i As Integer = 1 To Len(text)
            If Asc(Mid(text, i, 1)) > 47 And Asc(Mid(text, i, 1)) < 58 Then
                Continue For
            End If
            ' Right with Len(text) - (i - 1) keeps the text from position i onward.
            result = Right(text, Len(text) - (i - 1))
            For j As Integer = 1 To Len(result)
                If Mid(result, j, 1) = StringTable.ResolveString(519414664) Or
                   Mid(result, j, 1) = StringTable.ResolveString(519417543) Or
                   Mid(result, j, 1) = StringTable.ResolveString(519414418) Or
                   Mid(result, j, 1) = StringTable.ResolveString(519414774) Then
                    ' Continue For moves to the next j. If every remaining character is in the
                    ' set, result keeps the untrimmed tail.
                    Continue For
                End If
                result = Trim(Right(result, Len(result) - (j - 1)))
                Exit For
            Next
            ' The outer loop is left after the first non-digit, so only the leading run of digits
            ' is stripped.
            Exit For
        Next

        ' An all-digit or empty text leaves result empty, and the original text is returned
        ' instead.
        If Len(result) = 0 Then
            Return text
        End If

        Return result
    End Function

    ''' <summary>
    ''' Performs the same leading-number strip as the second branch of ExtractNumericPart, but on
    ''' trimmed input and without the fallback, so an all-digit or empty text returns an empty
    ''' string.
    ''' </summary>
    Function StripLeadingNumber(ByVal text As String) As String
        text = Trim(text)
        Dim result As String = String.Empty

        For i As Integer = 1 To Len(text)
            If Asc(Mid(text, i, 1)) > 47 And Asc(Mid(text, i, 1)) < 58 Then
                Continue For
            End If
            result = Right(text, Len(text) - (i - 1))
            For j As Integer = 1 To Len(result)
                If Mid(result, j, 1) = StringTable.ResolveString(519414664) Or
                   Mid(result, j, 1) = StringTable.ResolveString(519417543) Or
                   Mid(result, j, 1) = StringTable.ResolveString(519414418) Or
                   Mid(result, j, 1) = StringTable.ResolveString(519414774) Then
                    Continue For
                End If
                result = Trim(Right(result, Len(result) - (j - 1)))
                Exit For
            Next
            Exit For
        Next

        Return result
    End Function

    ''' <summary>
    ''' Builds a label by formatting number with a pattern chosen from total, then appending a
    ''' resolved string and the trimmed text.
    ''' </summary>
    Function FormatNumberedLabel(ByVal text As String, ByVal number As Integer, ByVal total As Integer) As String
        Dim prefix As String = String.Empty
        Dim result As String = String.Empty
        Dim pattern As String = String.Empty

        ' The pattern is chosen by the size of total: under 100, 100 to 999, or 1000 and more.
        If total < 100 Then
            pattern = StringTable.ResolveString(519423139)
        ElseIf total > 99 AndAlso total < 1000 Then
            pattern = StringTable.ResolveString(519423184)
        ElseIf total > 999 Then
            pattern = StringTable.ResolveString(519423182)
        End If

        ' The three branches cover every Integer, with negatives falling in the first, so pattern
        ' is set before String.Format runs. The pattern receives number as its only argument.
        prefix = String.Format(pattern, number) & StringTable.ResolveString(519414664)
        result = prefix & Trim(text)
        Return result
    End Function

End Module
