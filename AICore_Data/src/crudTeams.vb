Imports System.Text
Imports AICore_General

''' <summary>
''' Holds Teams rows column by column, keyed by row position. PersonalityID maps to the LeaderID
''' column.
''' </summary>
Public Class crudTeams
    'Private Variables
    Private _rowCount As Integer

    'Public Properties
    Public ReadOnly Property MaxRows As Integer
        Get
            ' Each read loads the whole Teams table to count it, independent of the last read.
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            Dim ds As DataSet

            ds = db.ExecSQL("SELECT * FROM Teams", sqlType.ExecuteReader)

            db.Close()

            Return ds.Tables(0).Rows.Count
        End Get
    End Property
    ''' <summary>
    ''' The size of this instance's last successful read; 0 after Clear.
    ''' </summary>
    Public ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property

    'Auto-Generated Properties
    Public Property TeamID As New Dictionary(Of Integer, Integer)
    Public Property TeamName As New Dictionary(Of Integer, String)
    Public Property Rating As New Dictionary(Of Integer, Integer)
    Public Property TeamType As New Dictionary(Of Integer, String)
    Public Property PersonalityID As New Dictionary(Of Integer, Integer)
    Public Property GameID As New Dictionary(Of Integer, Integer)

    'Public Methods
    Public Sub Clear()
        TeamID.Clear()
        TeamName.Clear()
        Rating.Clear()
        TeamType.Clear()
        PersonalityID.Clear()
        GameID.Clear()
        _rowCount = 0
    End Sub

    ''' <summary>
    ''' Builds one multi-row INSERT for indexes 0 to Rating.Count-1, so every dictionary needs the
    ''' same keys or the loop throws before the Try.
    ''' </summary>
    Public Sub CreateTeam()
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sql As New StringBuilder
        Dim index As Integer

        'Build the SQL Statement
        sql.Append("INSERT INTO Teams ")
        sql.Append("(TeamName, Rating, TeamType, LeaderID, GameID) ")
        sql.Append("VALUES ")
        Do While (index <> Rating.Count)
            ' Doubled single quotes keep a name like Kell's Raiders from closing the literal:
            ' 'Kell''s Raiders'.
            sql.AppendFormat("('{0}', ", Replace(TeamName(index), "'", "''"))
            sql.AppendFormat("{0}, ", Rating(index))
            sql.AppendFormat("'{0}', ", Replace(TeamType(index), "'", "''"))
            sql.AppendFormat("{0},", PersonalityID.Item(index))
            sql.AppendFormat("{0}),", GameID(index))
            index += 1
        Loop

        'remove the trailing , at the end of the string
        Dim q As Char = sql.Chars(sql.Length - 1)
        ' Each tuple ends in "),", so only the last comma is dropped. With no entries the text
        ' ends in "VALUES ", nothing is trimmed, and the insert fails and is logged.
        If q = "," Then
            sql.Length = sql.Length - 1
        End If

        Try
            'Execute the Statement
            db.ExecSQL(sql.ToString, sqlType.NonQuery)

            'Retrieve the TeamID of the newly created system(s) and add it to the dictionary
            Dim ds As DataSet = db.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)
            ' After a multi-row insert, last_insert_rowid gives only the last new row's id. It is
            ' stored under that row's key and must be read before Close.
            TeamID(Rating.Count - 1) = ds.Tables(0).Rows(0)(0)
        Catch ex As Exception
            'Log the error
            aiUtilities.WriteLog("SQL Executed: " & sql.ToString, logFiles.ErrorsLog, logLevel.Normal)
            aiUtilities.WriteLog("Error: " & ex.Message, logFiles.ErrorsLog, logLevel.Normal)
        Finally
            db.Close()
        End Try
    End Sub

    Public Sub ReadTeamsByGameID(id As Integer)
        ReadTeams(queryType.WhereClause, "GameID = " & id)
    End Sub
    Public Sub ReadTeamsByPersonalityID(id As Integer)
        ReadTeams(queryType.WhereClause, "LeaderID = " & id)
    End Sub
    ''' <summary>
    ''' Fills the dictionaries and also returns the DataSet. whereClause must be a valid SQL
    ''' condition. On failure the empty DataSet created here is returned.
    ''' </summary>
    Public Function ReadTeams(ByVal queryType As queryType, Optional ByVal whereClause As String = "") As DataSet
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim index As Integer
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sql As New StringBuilder

        'Clear the Object Dictionaries
        Clear()

        ' Build the SQL Statement
        sql.Append("SELECT TeamID, TeamName, Rating, TeamType, LeaderID, GameID FROM Teams")

        Select Case queryType
            Case AICore_Data.queryType.WhereClause
                sql.AppendFormat(" WHERE {0}", whereClause)
            Case AICore_Data.queryType.AllRecords
        End Select


        Try
            'Execute SQL
            ds = db.ExecSQL(sql.ToString, sqlType.ExecuteReader)

            ' Keys follow result order from 0. An error mid-loop keeps the rows read so far and
            ' leaves RowCount at the 0 that Clear set.
            Do While (index <> ds.Tables(0).Rows.Count)
                dr = ds.Tables(0).Rows(index)
                TeamID.Add(index, dr("TeamID"))
                TeamName.Add(index, dr("TeamName"))
                Rating.Add(index, dr("Rating"))
                TeamType.Add(index, dr("TeamType"))
                PersonalityID.Add(index, dr("LeaderID"))
                GameID.Add(index, dr("GameID"))
                dr = Nothing
                index += 1
            Loop


            _rowCount = index
        Catch ex As Exception
            'log the error
            aiUtilities.WriteLog("SQL Executed: " & sql.ToString, logFiles.ErrorsLog, logLevel.Normal)
            aiUtilities.WriteLog("Error: " & ex.Message, logFiles.ErrorsLog, logLevel.Normal)
        Finally
            db.Close()
        End Try

        Return ds
    End Function
    ''' <summary>
    ''' Only the values of fieldList are checked; keys are ignored. TeamName, Rating and LeaderID
    ''' are the recognised names, each read from key 0. TeamType and GameID are never updated.
    ''' </summary>
    Public Function UpdateTeams(ByVal fieldList As Dictionary(Of Integer, String)) As Boolean
        Dim sql As New StringBuilder
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim results As Boolean

        'Build the SQL Statement
        sql.Append("UPDATE Teams ")
        sql.Append("SET ")

        If fieldList.ContainsValue("TeamName") Then sql.AppendFormat("TeamName = '{0}', ", Replace(TeamName(0), "'", "''"))
        If fieldList.ContainsValue("Rating") Then sql.AppendFormat("Rating = {0}, ", Rating(0))
        If fieldList.ContainsValue("LeaderID") Then sql.AppendFormat("LeaderID = {0}", PersonalityID(0))

        'remove the trailing , at the end of the string
        If sql.ToString.EndsWith(", ") Then
            ' LeaderID adds no separator, so only a list ending in TeamName or Rating leaves ", "
            ' to trim. Example: Rating and LeaderID give "SET Rating = 5, LeaderID = 2 WHERE
            ' TeamID = 3". If no name matches, SET is empty and the update fails and is logged.
            sql.Length = sql.Length - 2
        End If

        sql.AppendFormat(" WHERE TeamID = {0}", TeamID(0))

        Try
            db.ExecSQL(sql.ToString, sqlType.NonQuery)
            ' Successful team updates are also written to the SQL log at Debug level.
            aiUtilities.WriteLog("SQL Executed: " & sql.ToString, logFiles.DataLog, logLevel.Verbose)
            results = True
        Catch ex As Exception
            'Log the error
            aiUtilities.WriteLog("SQL Executed: " & sql.ToString, logFiles.ErrorsLog, logLevel.Normal)
            aiUtilities.WriteLog("Error: " & ex.Message, logFiles.ErrorsLog, logLevel.Normal)
            results = False
        Finally
            db.Close()
        End Try

        Return results
    End Function
    ''' <summary>
    ''' Deletes by TeamID(0) alone. Returns True even when no row matched.
    ''' </summary>
    Public Function DeleteTeams() As Boolean
        Dim sql As New StringBuilder
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim results As Boolean

        'Build the SQL Statement
        sql.Append("DELETE FROM Teams ")
        sql.AppendFormat("WHERE TeamID = {0}", TeamID(0))

        Try
            db.ExecSQL(sql.ToString, sqlType.NonQuery)
            results = True

        Catch ex As Exception
            'log the error
            aiUtilities.WriteLog("SQL Executed: " & sql.ToString, logFiles.ErrorsLog, logLevel.Normal)
            aiUtilities.WriteLog("Error: " & ex.Message, logFiles.ErrorsLog, logLevel.Normal)
            results = False

        Finally
            db.Close()
        End Try

        Return results
    End Function

End Class
