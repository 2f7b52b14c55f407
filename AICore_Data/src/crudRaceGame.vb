' Mirrors the RaceGame link table, which pairs a race with a game, in two parallel dictionaries
' keyed by row position. Reads clear the instance and fill both dictionaries from a SELECT.
' Create, update and delete take their values only from key 0, so a caller sets RaceID(0) and
' GameID(0), or reads a row, before calling them. Each method opens its own aiDBFunctions
' connection and closes it in Finally, and database errors are logged with the SQL text rather
' than thrown.
Imports System.Data
Imports AICore_General
Imports AICore_General.aiUtilities

Public Class crudRaceGame

#Region "Properties"
    ''' <summary>
    ''' RowCount reports this instance's most recent read; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer

    Public Property RaceID As Dictionary(Of Integer, Integer)
    Public Property GameID As Dictionary(Of Integer, Integer)

    Public ReadOnly Property MaxRows As Integer
        Get

            Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
            Dim rs As DataSet = dBAccess.ExecSQL("SELECT * FROM RaceGame", sqlType.ExecuteReader)
            dBAccess.Close()
            Return rs.Tables(0).Rows.Count

        End Get
    End Property
    Public ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property


#End Region

#Region " Class Functions"

    Public Sub New()
        RaceID = New Dictionary(Of Integer, Integer)
        GameID = New Dictionary(Of Integer, Integer)
    End Sub

    Public Sub Clear()
        RaceID.Clear()
        GameID.Clear()
        _rowCount = 0
    End Sub

#End Region

#Region "CRUD Functions"

    Public Sub CreateRaceGame()

        'Insert New Row
        Dim dbAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        sqlStmt.Append("INSERT INTO RaceGame ")
        sqlStmt.Append("(RaceID, GameID) ")
        sqlStmt.Append("VALUES ")
        ' Both dictionaries must hold key 0, and these lookups run before the Try, so a missing
        ' key throws to the caller instead of being logged.
        sqlStmt.AppendFormat("({0}, ", RaceID(0))
        sqlStmt.AppendFormat("{0}) ", GameID(0))

        Try
            ' An insert error is only logged, and the Sub returns nothing that signals failure.
            dbAccess.ExecSQL(sqlStmt.ToString(), sqlType.NonQuery)

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)

        Finally
            dbAccess.Close()

        End Try

    End Sub

    Public Sub ReadRaceGame(queryType As queryType, Optional ByVal whereClause As String = "")

        Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        ' Clearing first keeps the row-position keys from colliding with an earlier read, because
        ' Dictionary.Add throws on a duplicate key.
        Clear()
        sqlStmt.Append("SELECT ")
        sqlStmt.Append("RaceID, GameID ")
        sqlStmt.Append("FROM RaceGame")

        Select Case queryType
            Case queryType.AllRecords
            Case queryType.WhereClause
                sqlStmt.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Try

            Dim rs As DataSet = dBAccess.ExecSQL(sqlStmt.ToString(), sqlType.ExecuteReader)
            Dim rowCtr As Integer
            Do Until rowCtr = rs.Tables(0).Rows.Count
                With rs.Tables(0).Rows(rowCtr)
                    RaceID.Add(rowCtr, .Item("RaceID"))
                    GameID.Add(rowCtr, .Item("GameID"))
                End With
                rowCtr += 1
            Loop
            ' Reached only when every row has loaded, so a failed read leaves RowCount at 0 from
            ' Clear.
            _rowCount = rowCtr

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)

        Finally
            dBAccess.Close()

        End Try

    End Sub

    Public Sub ReadRaceGameByRaceID(id As Integer)
        ' Returns every game linked to the race; with two links, the rows land under keys 0 and 1
        ' and RowCount becomes 2.
        ReadRaceGame(queryType.WhereClause, "RaceID = " & id)
    End Sub

    Public Sub ReadRaceGameByGameID(id As Integer)
        ReadRaceGame(queryType.WhereClause, "GameID = " & id)
    End Sub

    ''' <summary>
    ''' With no As clause the result is an Object holding True or False. fieldList is searched by
    ''' value for column names and its keys are ignored, and the new values come only from key 0.
    ''' </summary>
    Public Function UpdateRaceGame(fieldList As Dictionary(Of Integer, String))

        Dim dbAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        'Update row
        sqlStmt.Append("UPDATE RaceGame ")
        sqlStmt.Append("SET ")
        ' Example: a fieldList value of "RaceID" with RaceID(0) = 3 and GameID(0) = 5 gives UPDATE
        ' RaceGame SET RaceID=3 WHERE GameID = 5.
        If fieldList.ContainsValue("RaceID") Then
            sqlStmt.AppendFormat("RaceID={0},", RaceID(0))
        End If
        If fieldList.ContainsValue("GameID") Then
            sqlStmt.AppendFormat("GameID={0},", GameID(0))
        End If

        ' Each assignment ends in a comma, so one trailing comma is cut before WHERE. When
        ' fieldList names neither column, the last character is the space after SET and nothing is
        ' cut.
        Dim x As Char = sqlStmt(sqlStmt.Length - 1)
        If x = "," Then
            sqlStmt.Length -= 1
        End If

        sqlStmt.AppendFormat(" WHERE GameID = {0}", GameID(0))

        Try
            ' Written to the data log at verbose level before it runs; a failure logs the
            ' statement again together with the error.
            WriteLog("SQL Executed: " & sqlStmt.ToString, logFiles.DataLog, logLevel.Verbose)
            dbAccess.ExecSQL(sqlStmt.ToString(), sqlType.NonQuery)
            ' True means only that ExecSQL raised no exception; the number of affected rows is not
            ' checked.
            Return True

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)
            Return False

        Finally
            dbAccess.Close()

        End Try

    End Function

    Public Function DeleteRaceGame()

        Dim dbAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        sqlStmt.Append("DELETE FROM RaceGame ")
        ' Matches on RaceID alone, so every RaceGame row for RaceID(0) is removed, whatever its
        ' GameID.
        sqlStmt.AppendFormat("WHERE RaceID = {0}", RaceID(0))

        Try
            dbAccess.ExecSQL(sqlStmt.ToString(), sqlType.NonQuery)
            Return True

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)
            Return False

        Finally
            dbAccess.Close()

        End Try

    End Function

#End Region

End Class
