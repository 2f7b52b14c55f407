Imports System.Text
Imports AICore_General

''' <summary>
''' Holds ResearchProject rows as seven parallel dictionaries keyed by row index from 0. The entries
''' under one index across all of them form one record, so every dictionary must carry the same
''' keys.
''' </summary>
Public Class crudResearchProject

    ' Private and public properties
    Private _rowCount As Integer
    ''' <summary>
    ''' The row count of this instance's last successful read; 0 after Clear.
    ''' </summary>
    Public ReadOnly Property RowCount As Integer
        Get
            Return (_rowCount)
        End Get
    End Property

    ''' <summary>
    ''' Runs a full-table query and counts the rows on every access; nothing is cached.
    ''' </summary>
    Public ReadOnly Property MaxRows() As Integer
        Get
            ' Get the number of return values from the database
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            Dim ds As DataSet

            ds = db.ExecSQL("SELECT * FROM ResearchProject", sqlType.ExecuteReader)
            db.Close()
            Return (ds.Tables(0).Rows.Count)
        End Get
    End Property

    Public Property GameID As Dictionary(Of Integer, Integer)
    Public Property RaceID As Dictionary(Of Integer, Integer)
    Public Property ProjectID As Dictionary(Of Integer, Integer)
    Public Property DateStarted As Dictionary(Of Integer, Date)
    Public Property CurrentRP As Dictionary(Of Integer, Double)
    Public Property RPNeeded As Dictionary(Of Integer, Integer)
    Public Property Completed As Dictionary(Of Integer, Integer)

    ' Initialize the lists
    Public Sub New()
        RaceID = New Dictionary(Of Integer, Integer)
        GameID = New Dictionary(Of Integer, Integer)
        ProjectID = New Dictionary(Of Integer, Integer)
        DateStarted = New Dictionary(Of Integer, Date)
        CurrentRP = New Dictionary(Of Integer, Double)
        RPNeeded = New Dictionary(Of Integer, Integer)
        Completed = New Dictionary(Of Integer, Integer)
    End Sub

    ' Clear all the properties
    Public Sub Clear()
        RaceID.Clear()
        GameID.Clear()
        ProjectID.Clear()
        DateStarted.Clear()
        CurrentRP.Clear()
        RPNeeded.Clear()
        Completed.Clear()
        _rowCount = 0
    End Sub

    ' Insert a new record
    Public Sub CreateResearchProject()
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim intCounter As Integer
        Dim sb As New StringBuilder
        Dim lastChar As Char

        sb.Append("INSERT INTO ResearchProject ")
        sb.Append("(GameID, RaceID, ProjectID, DateStarted,  ")
        sb.Append("CurrentRP, RPNeeded, Completed) ")
        sb.Append("VALUES ")

        ' Expects keys 0 to Count-1 in every dictionary. A missing key throws before the Try, so
        ' nothing is run or logged. Two entries give "(...),(...)," and the last comma is trimmed
        ' below.
        Do Until intCounter = GameID.Count
            sb.AppendFormat("({0}, ", GameID(intCounter))
            sb.AppendFormat("{0}, ", RaceID(intCounter))
            sb.AppendFormat("{0}, ", ProjectID(intCounter))
            ' The date is formatted with the current culture and written as quoted text.
            sb.AppendFormat("'{0}', ", DateStarted(intCounter))
            sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", CurrentRP(intCounter))
            sb.AppendFormat("{0}, ", RPNeeded(intCounter))
            sb.AppendFormat("{0}),", Completed(intCounter))

            intCounter = intCounter + 1
        Loop
        ' With no entries the text ends in "VALUES ", nothing is trimmed, and the statement fails
        ' inside the Try.
        lastChar = sb.Chars(sb.Length - 1)

        ' remove trailing comma
        If lastChar = "," Then
            sb.Length = sb.Length - 1
        End If

        ' Execute sql
        Try

            ' The table has no ID column of its own, so there is no new ID to load.
            db.ExecSQL(sb.ToString, sqlType.NonQuery)

        Catch ex As Exception
            ' Failures are logged with the statement and not rethrown, so callers get no signal
            ' that the insert failed.
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Sub

    ' Reads one or more records based on the passed criteria
    Public Sub ReadResearchProject(ByVal queryType As queryType, ByVal Optional whereClause As String = "")
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim intCounter As Integer
        Dim sb As New StringBuilder
        Dim ds As DataSet

        ' Clear the properties
        Clear()

        sb.Append("SELECT ")
        sb.Append("GameID, RaceID, ProjectID, DateStarted, ")
        sb.Append("CurrentRP, RPNeeded, Completed ")
        sb.Append("FROM ResearchProject")

        Select Case queryType
            ' whereClause is ignored for AllRecords.
            Case queryType.AllRecords
                ' No where clause required

            Case queryType.WhereClause
                ' whereClause is appended as raw SQL text, so any string literals in it must
                ' already be quoted.
                sb.AppendFormat(" WHERE {0}", whereClause)
        End Select

        ' Execute sql
        Try
            ' Get the dataset back
            ds = db.ExecSQL(sb.ToString, sqlType.ExecuteReader)

            ' Load the properties
            Do Until intCounter = ds.Tables(0).Rows.Count
                Dim dr As DataRow = ds.Tables(0).Rows(intCounter)
                GameID.Add(intCounter, CType(dr("GameID"), Integer))
                RaceID.Add(intCounter, CType(dr("RaceID"), Integer))
                ProjectID.Add(intCounter, CType(dr("ProjectID"), Integer))
                ' CType throws on a NULL column, and the exception ends the loop with the rows
                ' loaded so far kept.
                DateStarted.Add(intCounter, CType(dr("DateStarted"), Date))
                CurrentRP.Add(intCounter, CType(dr("CurrentRP"), Double))
                RPNeeded.Add(intCounter, CType(dr("RPNeeded"), Integer))
                Completed.Add(intCounter, CType(dr("Completed"), Integer))

                dr = Nothing
                intCounter = intCounter + 1
            Loop

            ' Set only after every row has loaded.
            _rowCount = intCounter
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Sub

    ' Sample shortcut subs for common queries
    Public Sub ReadResearchProjectByRaceID(ByVal id As Integer)
        ' The id is written as a plain integer, for example 7 gives "RaceID = 7".
        ReadResearchProject(queryType.WhereClause, "RaceID = " & id)
    End Sub

    Public Sub ReadResearchProjectByGameID(ByVal id As Integer)
        ReadResearchProject(queryType.WhereClause, "GameID = " & id)
    End Sub

    Public Sub ReadResearchProjectByProjectID(ByVal id As Integer)
        ReadResearchProject(queryType.WhereClause, "ProjectID = " & id)
    End Sub

    ' Update existing records
    Public Function UpdateResearchProject(ByVal fieldList As Dictionary(Of Integer, String))
        ' This method updates on the first item in the collections, so ensure you use the
        ' ClassName.Property(0) = xx convention when populating the info
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder
        Dim lastChar As Char

        sb.Append("UPDATE ResearchProject ")
        sb.Append("SET ")
        ' Only the values of fieldList are checked, as exact column names, and its keys are
        ' unused. Values "RPNeeded" and "Completed" with RPNeeded(0)=400 and Completed(0)=1 give
        ' "SET RPNeeded=400,Completed=1".
        If fieldList.ContainsValue("GameID") Then
            sb.AppendFormat("GameID={0},", GameID(0))
        End If
        If fieldList.ContainsValue("RaceID") Then
            sb.AppendFormat("RaceID={0},", RaceID(0))
        End If
        If fieldList.ContainsValue("ProjectID") Then
            sb.AppendFormat("ProjectID={0},", ProjectID(0))
        End If
        If fieldList.ContainsValue("DateStarted") Then
            sb.AppendFormat("DateStarted='{0}',", DateStarted(0))
        End If
        If fieldList.ContainsValue("CurrentRP") Then
            sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "CurrentRP={0},", CurrentRP(0))
        End If
        If fieldList.ContainsValue("RPNeeded") Then
            sb.AppendFormat("RPNeeded={0},", RPNeeded(0))
        End If
        If fieldList.ContainsValue("Completed") Then
            ' This is the last column, so it carries no comma. If no names match, "SET" is
            ' followed directly by WHERE, the statement fails and False is returned.
            sb.AppendFormat("Completed={0}", Completed(0))
        End If

        lastChar = sb.Chars(sb.Length - 1)

        ' remove trailing comma
        If lastChar = "," Then
            sb.Length = sb.Length - 1
        End If

        ' Update on the primary keys
        lastChar = sb.Chars(sb.Length - 1)

        ' SET and WHERE read the same index-0 values, so listing a key column only rewrites it
        ' with its current value. Keys cannot be changed through this method.
        sb.AppendFormat(" WHERE ProjectID = {0}", ProjectID(0))
        sb.AppendFormat(" AND RaceID = {0}", RaceID(0))
        sb.AppendFormat(" AND GameID = {0}", GameID(0))

        ' Execute sql
        Try
            ' Logged at Full level before running; a failure logs the statement again through the
            ' shorter overload.
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Verbose)
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            ' Declared without a type, so the Boolean comes back as Object. True means the
            ' statement ran, even if no row matched.
            Return (True)
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return (False)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Function

    ' Delete existing records
    Public Function DeleteResearchProject()
        ' This method deletes on the first item in the collections, so ensure you use the
        ' ClassName.Property(0) = xx convention when populating the criteria
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("DELETE FROM ResearchProject ")
        ' Every row matching all three index-0 keys is deleted. A missing index 0 throws before
        ' the Try and is not logged.
        sb.AppendFormat(" WHERE ProjectID = {0}", ProjectID(0))
        sb.AppendFormat(" AND RaceID = {0}", RaceID(0))
        sb.AppendFormat(" AND GameID = {0}", GameID(0))

        ' Execute sql
        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Return (True)
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return (False)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Function

End Class
