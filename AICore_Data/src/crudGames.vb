' Keeps rows of the Games table in parallel dictionaries, one per column, and moves them to and
' from the database through aiDBFunctions. ReadGames and ReadGamesByID empty every dictionary and
' refill keys 0 upward. CreateGames, UpdateGames and DeleteGames act only on the record stored at
' key 0. Callers therefore either fill key 0 of the needed dictionaries or read a single game
' before writing. Each method opens its own aiDBFunctions and closes it in Finally, and errors
' raised while the SQL runs are logged rather than thrown.
Imports System.Data
Imports System.Text
Imports AICore_General


Public Class crudGames

#Region " Property Declarations "

    ''' <summary>
    ''' RowCount gives the count from this instance's last ReadGames; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer
    ''' <summary>
    ''' The same key across all these dictionaries marks one row; for example, key 2 in GameName and
    ''' key 2 in RaceID belong to one game.
    ''' </summary>
    Public Property GameID As Dictionary(Of Integer, Integer)
    Public Property GameName As Dictionary(Of Integer, String)
    Public Property EmpireName As Dictionary(Of Integer, String)
    Public Property RaceID As Dictionary(Of Integer, Integer)
    Public Property StartDate As Dictionary(Of Integer, String)
    Public Property SystemMax As Dictionary(Of Integer, Integer)
    Public Property CoordMax As Dictionary(Of Integer, Integer)
    Public Property SMPassword As Dictionary(Of Integer, String)
    Public Property CurrentDate As Dictionary(Of Integer, String)
    Public Property CurrentTime As Dictionary(Of Integer, String)

#End Region

#Region " Public Read-Only Properties "

    ''' <summary>
    ''' Property that will return the number of rows in Games.
    ''' </summary>
    Public ReadOnly Property MaxRows() As Integer
        Get
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            Dim ds As DataSet

            ' Counts by fetching every row on a fresh connection, so it is unrelated to RowCount
            ' and leaves the dictionaries alone.
            ds = db.ExecSQL("SELECT * FROM Games", sqlType.ExecuteReader)

            db.Close()

            Return ds.Tables(0).Rows.Count
        End Get
    End Property

    ''' <summary>
    ''' Property that returns the current row count in the class.
    ''' </summary>
    Public ReadOnly Property RowCount() As Integer
        Get
            Return _rowCount
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Default constructor.
    ''' </summary>
    Public Sub New()
        GameID = New Dictionary(Of Integer, Integer)
        GameName = New Dictionary(Of Integer, String)
        EmpireName = New Dictionary(Of Integer, String)
        RaceID = New Dictionary(Of Integer, Integer)
        StartDate = New Dictionary(Of Integer, String)
        SystemMax = New Dictionary(Of Integer, Integer)
        CoordMax = New Dictionary(Of Integer, Integer)
        SMPassword = New Dictionary(Of Integer, String)
        CurrentDate = New Dictionary(Of Integer, String)
        CurrentTime = New Dictionary(Of Integer, String)
    End Sub

    ''' <summary>
    ''' Overloaded constructor that takes an GameID and then immediately pre-populates all of the
    ''' properties for that GameID.
    ''' </summary>
    ''' <param name="id"></param>
    Public Sub New(id As Integer)
        ' The default constructor must run first so the dictionaries exist before ReadGamesByID
        ' calls Clear on them.
        MyClass.New()

        ReadGamesByID(id)
    End Sub

    Public Sub Clear()
        GameID.Clear()
        GameName.Clear()
        EmpireName.Clear()
        RaceID.Clear()
        StartDate.Clear()
        SystemMax.Clear()
        CoordMax.Clear()
        SMPassword.Clear()
        CurrentDate.Clear()
        CurrentTime.Clear()
        _rowCount = 0
    End Sub

    ''' <summary>
    ''' Returns the SQL text with the quoted password masked, for logging.
    ''' </summary>
    Private Shared Function HidePassword(sql As String, password As String) As String
        ' Empty input leaves the text as it is; otherwise each quoted occurrence, such as 'abc',
        ' becomes '********'.
        If String.IsNullOrEmpty(password) Then Return sql
        Return sql.Replace("'" & password & "'", "'********'")
    End Function

    ''' <summary>
    ''' Inserts the game held at key 0 of every dictionary except GameID, then stores the new row's
    ''' id in GameID(0). Every other column needs key 0 set, and a missing key throws while the text
    ''' is built, before the Try, so it reaches the caller.
    ''' </summary>
    Public Sub CreateGames()
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder
        Dim ds As DataSet
        Dim pw As String

        sb.Append("INSERT INTO Games ")
        sb.Append("(GameName, EmpireName, RaceID, StartDate, SystemMax, CoordMax, SMPassword, CurrentDate, CurrentTime) ")
        sb.Append("VALUES ")
        sb.AppendFormat("('{0}', ", Replace(GameName(0), "'", "''"))
        sb.AppendFormat("'{0}', ", Replace(EmpireName(0), "'", "''"))
        sb.AppendFormat("{0}, ", RaceID(0))
        sb.AppendFormat("'{0}', ", Replace(StartDate(0), "'", "''"))
        sb.AppendFormat("{0}, ", SystemMax(0))
        sb.AppendFormat("{0}, ", CoordMax(0))
        ' Kept in escaped form so HidePassword matches the exact text between the quotes in the
        ' statement.
        pw = Replace(SMPassword(0), "'", "''")
        sb.AppendFormat("'{0}', ", pw)
        sb.AppendFormat("'{0}', ", Replace(CurrentDate(0), "'", "''"))
        sb.AppendFormat("'{0}') ", Replace(CurrentTime(0), "'", "''"))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)

            ds = db.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)

            ' The single value returned by SQLite's last_insert_rowid() becomes GameID(0), which
            ' points the instance at the new row.
            Me.GameID(0) = ds.Tables(0).Rows(0).Item(0)

        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & HidePassword(sb.ToString, pw))
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            db.Close()
        End Try
    End Sub

    Public Sub ReadGamesByID(id As Integer)
        ReadGames(queryType.WhereClause, "GameID = " & id)
    End Sub

    Public Sub ReadGames(queryType As queryType,
                                   Optional whereClause As String = "")
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder
        Dim ds As DataSet
        Dim x As Integer
        Dim dr As DataRow


        ' Clearing first drops the rows of any earlier read, so keys restart at 0 for this result
        ' set.
        Clear()

        sb.Append("SELECT ")
        sb.Append("GameID, GameName, EmpireName, RaceID, StartDate, ")
        sb.Append("SystemMax, CoordMax, SMPassword, CurrentDate, ")
        sb.Append("CurrentTime ")
        sb.Append("FROM Games")

        Select Case queryType
            Case queryType.AllRecords
                ' Nop. No clause so enumerates all records.
            Case queryType.WhereClause
                ' The caller's text follows WHERE unchanged, and AllRecords ignores it. Any other
                ' queryType value adds nothing, so it also reads every row.
                sb.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Try
            ds = db.ExecSQL(sb.ToString, sqlType.ExecuteReader)

            x = 0
            ' Row x of the table goes under key x in each dictionary, and an empty result skips
            ' the loop. If a row fails to convert, the rows already added stay in the
            ' dictionaries.
            Do Until x = ds.Tables(0).Rows.Count

                dr = ds.Tables(0).Rows(x)

                GameID.Add(x, dr("GameID"))
                GameName.Add(x, dr("GameName"))
                ' ToString on these four columns turns a database null into an empty string; the
                ' other columns are stored as converted directly.
                EmpireName.Add(x, dr("EmpireName").ToString)
                RaceID.Add(x, dr("RaceID"))
                StartDate.Add(x, dr("StartDate"))
                SystemMax.Add(x, dr("SystemMax"))
                CoordMax.Add(x, dr("CoordMax"))
                SMPassword.Add(x, dr("SMPassword").ToString)
                CurrentDate.Add(x, dr("CurrentDate").ToString)
                CurrentTime.Add(x, dr("CurrentTime").ToString)

                dr = Nothing
                x += 1
            Loop

            ' Only set when the loop finishes. After an exception, _rowCount stays at the 0 that
            ' Clear set.
            _rowCount = x

        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes only the columns whose names appear among fieldList's values, ignoring its keys,
    ''' taking each value from key 0. It targets the row whose id is GameID(0). Returns True when
    ''' the statement runs and False when running it raises an error.
    ''' </summary>
    Public Function UpdateGames(fieldList As Dictionary(Of Integer, String)) As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder
        Dim pw As String = ""

        sb.Append("UPDATE Games ")
        sb.Append("SET ")
        If fieldList.ContainsValue("GameName") Then sb.AppendFormat("GameName = '{0}',", Replace(GameName(0), "'", "''"))
        If fieldList.ContainsValue("EmpireName") Then sb.AppendFormat("EmpireName = '{0}',", Replace(EmpireName(0), "'", "''"))
        If fieldList.ContainsValue("RaceID") Then sb.AppendFormat("RaceID = {0},", RaceID(0))
        If fieldList.ContainsValue("StartDate") Then sb.AppendFormat("StartDate = '{0}',", Replace(StartDate(0), "'", "''"))
        If fieldList.ContainsValue("SystemMax") Then sb.AppendFormat("SystemMax = {0},", SystemMax(0))
        If fieldList.ContainsValue("CoordMax") Then sb.AppendFormat("CoordMax = {0},", CoordMax(0))
        If fieldList.ContainsValue("SMPassword") Then
            pw = Replace(SMPassword(0), "'", "''")
            sb.AppendFormat("SMPassword = '{0}',", pw)
        End If
        If fieldList.ContainsValue("CurrentDate") Then sb.AppendFormat("CurrentDate = '{0}',", Replace(CurrentDate(0), "'", "''"))
        If fieldList.ContainsValue("CurrentTime") Then sb.AppendFormat("CurrentTime = '{0}'", Replace(CurrentTime(0), "'", "''"))


        ' Removes the comma left by the last chosen column. For example, values RaceID and
        ' CoordMax with RaceID(0)=3, CoordMax(0)=50 and GameID(0)=7 give SET RaceID = 3,CoordMax =
        ' 50 WHERE GameID = 7. With no recognised names, the text ends in a space and nothing is
        ' trimmed.
        Dim ch As String = sb.Chars(sb.Length - 1)
        If ch = "," Then sb.Length = sb.Length - 1

        sb.AppendFormat(" WHERE GameID = {0}", GameID(0))

        Try
            ' Successful statements go to the debug log. pw stays empty unless SMPassword was
            ' chosen; when it was, the password is masked.
            aiUtilities.WriteLog("SQL Executed: " & HidePassword(sb.ToString, pw), aiUtilities.logFiles.DebugLog, aiUtilities.logLevel.Normal)

            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Return True

        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & HidePassword(sb.ToString, pw))
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return False
        Finally
            db.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the row whose id is GameID(0) and leaves the dictionaries untouched, so the instance
    ''' still holds the deleted values.
    ''' </summary>
    Public Function DeleteGames() As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("DELETE FROM Games ")
        sb.AppendFormat("WHERE GameID = {0}", GameID(0))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return False
        Finally
            db.Close()
        End Try
    End Function

End Class
