' Mirrors the Wormholes table in eight parallel dictionaries keyed by row position, one per
' column, so key i across them describes one wormhole. Reads clear the instance and fill every
' dictionary. CreateWormholes, UpdateWormholes and DeleteWormholes use only the values under key
' 0, and CreateWormholes writes the new database ID back to WormholeID(0), so a later update or
' delete targets the inserted row. Each method opens its own aiDBFunctions connection, closes it
' in Finally and logs database errors instead of throwing them.
Imports System.Data
Imports AICore_General
Imports AICore_General.aiUtilities

Public Class crudWormholes

#Region "Properties"
    ''' <summary>
    ''' RowCount reports this instance's last read; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer

    Public Property WormholeID As Dictionary(Of Integer, Integer)
    Public Property SystemID As Dictionary(Of Integer, Integer)
    Public Property Distance As Dictionary(Of Integer, Integer)
    Public Property Classification As Dictionary(Of Integer, String)
    Public Property Bearing As Dictionary(Of Integer, Integer)
    Public Property Capacity As Dictionary(Of Integer, Integer)
    Public Property Visibility As Dictionary(Of Integer, Integer)
    Public Property Approaches As Dictionary(Of Integer, Integer)

    Public ReadOnly Property MaxRows As Integer
        Get
            ' Counts all Wormholes rows on every access, not the rows loaded by the last read;
            ' errors from ExecSQL are not caught here.
            Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
            Dim rs As DataSet = dBAccess.ExecSQL("SELECT * FROM Wormholes", sqlType.ExecuteReader)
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
        WormholeID = New Dictionary(Of Integer, Integer)
        SystemID = New Dictionary(Of Integer, Integer)
        Distance = New Dictionary(Of Integer, Integer)
        Classification = New Dictionary(Of Integer, String)
        Bearing = New Dictionary(Of Integer, Integer)
        Capacity = New Dictionary(Of Integer, Integer)
        Visibility = New Dictionary(Of Integer, Integer)
        Approaches = New Dictionary(Of Integer, Integer)
    End Sub

    ''' <summary>
    ''' Runs at the start of every read so the row-position keys from 0 can be added again without
    ''' Dictionary.Add throwing on duplicates.
    ''' </summary>
    Public Sub Clear()
        WormholeID.Clear()
        SystemID.Clear()
        Distance.Clear()
        Classification.Clear()
        Bearing.Clear()
        Capacity.Clear()
        Visibility.Clear()
        Approaches.Clear()
        _rowCount = 0
    End Sub

#End Region

#Region "CRUD Functions"

    Public Sub CreateWormholes()

        'Insert New Row
        Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder
        ' WormholeID is left out of the column list so the database assigns it. Every other
        ' dictionary must hold key 0, and these lookups run before the Try, so a missing key
        ' throws to the caller.
        sqlStmt.Append("INSERT INTO Wormholes ")
        sqlStmt.Append("(SystemID, Distance, Classification, Bearing, ")
        sqlStmt.Append("Capacity, Visibility, Approaches)")
        sqlStmt.Append("VALUES ")
        sqlStmt.AppendFormat("({0}, ", SystemID(0))
        sqlStmt.AppendFormat("{0}, ", Distance(0))
        ' Classification is the only text column, so it is quoted and its single quotes are
        ' doubled: Rim's Edge is written as 'Rim''s Edge'.
        sqlStmt.AppendFormat("'{0}', ", Replace(Classification(0), "'", "''"))
        sqlStmt.AppendFormat("{0}, ", Bearing(0))
        sqlStmt.AppendFormat("{0}, ", Capacity(0))
        sqlStmt.AppendFormat("{0}, ", Visibility(0))
        sqlStmt.AppendFormat("{0})", Approaches(0))

        Try
            ' Insert new row in database
            dBAccess.ExecSQL(sqlStmt.ToString(), sqlType.NonQuery)
            ' get ID for newly inserted row
            Dim rs As DataSet = dBAccess.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)
            ' last_insert_rowid() reports the last insert on its own connection, so it has to run
            ' through this dBAccess before Close. The new ID goes under key 0.
            WormholeID(0) = CType(rs.Tables(0).Rows(0).Item(0), Integer)

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)


        Finally
            dBAccess.Close()

        End Try

    End Sub

    Public Sub ReadWormholesByID(id As Integer)
        ' For id 4 the statement ends FROM Wormholes WHERE WormholeID = 4, and the matching row is
        ' loaded under key 0.
        ReadWormholes(queryType.WhereClause, "WormholeID = " & id)
    End Sub

    Public Sub ReadWormholes(queryType As queryType, Optional ByVal whereClause As String = "")

        Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        Clear()
        sqlStmt.Append("SELECT ")
        sqlStmt.Append("WormholeID, SystemID, Distance, Classification, ")
        sqlStmt.Append("Bearing, Capacity, Visibility, Approaches ")
        sqlStmt.Append("FROM Wormholes")

        Select Case queryType
            Case queryType.AllRecords
            Case queryType.WhereClause
                ' whereClause is appended after WHERE exactly as given, so the caller writes it as
                ' SQL, quoting any text values.
                sqlStmt.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Try

            Dim rs As DataSet = dBAccess.ExecSQL(sqlStmt.ToString(), sqlType.ExecuteReader)
            Dim rowCtr As Integer
            Do Until rowCtr = rs.Tables(0).Rows.Count
                With rs.Tables(0).Rows(rowCtr)
                    ' Values convert implicitly from Object. A NULL column throws, which ends the
                    ' read in the Catch with the rows so far kept and _rowCount left at 0.
                    WormholeID.Add(rowCtr, .Item("WormholeID"))
                    SystemID.Add(rowCtr, .Item("SystemID"))
                    Distance.Add(rowCtr, .Item("Distance"))
                    Classification.Add(rowCtr, .Item("Classification"))
                    Bearing.Add(rowCtr, .Item("Bearing"))
                    Capacity.Add(rowCtr, .Item("Capacity"))
                    Visibility.Add(rowCtr, .Item("Visibility"))
                    Approaches.Add(rowCtr, .Item("Approaches"))
                End With
                rowCtr += 1
            Loop
            ' Reached only when every row loads, so RowCount equals the number of rows in the
            ' DataSet.
            _rowCount = rowCtr

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)

        Finally
            dBAccess.Close()

        End Try

    End Sub

    ''' <summary>
    ''' fieldList is searched by value for column names and its keys are ignored. Columns are
    ''' written in this fixed order, not in fieldList's order, and each takes its value from key 0.
    ''' </summary>
    Public Function UpdateWormholes(fieldList As Dictionary(Of Integer, String)) As Boolean

        Dim dbAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        'Update row
        sqlStmt.Append("UPDATE Wormholes ")
        sqlStmt.Append("SET ")
        If fieldList.ContainsValue("SystemID") Then
            sqlStmt.AppendFormat("SystemID={0},", SystemID(0))
        End If
        If fieldList.ContainsValue("Distance") Then
            sqlStmt.AppendFormat("Distance={0},", Distance(0))
        End If
        If fieldList.ContainsValue("Classification") Then
            ' Quoted, with single quotes doubled, as in CreateWormholes.
            sqlStmt.AppendFormat("Classification='{0}',", Replace(Classification(0), "'", "''"))
        End If
        If fieldList.ContainsValue("Bearing") Then
            sqlStmt.AppendFormat("Bearing={0},", Bearing(0))
        End If
        If fieldList.ContainsValue("Capacity") Then
            sqlStmt.AppendFormat("Capacity={0},", Capacity(0))
        End If
        If fieldList.ContainsValue("Visibility") Then
            sqlStmt.AppendFormat("Visibility={0},", Visibility(0))
        End If
        If fieldList.ContainsValue("Approaches") Then
            ' Approaches is the last column, so it is appended without a trailing comma.
            sqlStmt.AppendFormat("Approaches={0}", Approaches(0))
        End If

        ' Cuts the comma left by the last listed column. Example: values "Distance" and "Bearing"
        ' with Distance(0) = 12, Bearing(0) = 90 and WormholeID(0) = 4 give UPDATE Wormholes SET
        ' Distance=12,Bearing=90 WHERE WormholeID = 4.
        Dim x As Char = sqlStmt(sqlStmt.Length - 1)
        If x = "," Then
            sqlStmt.Length -= 1
        End If

        x = sqlStmt(sqlStmt.Length - 1)
        sqlStmt.AppendFormat(" WHERE WormholeID = {0}", WormholeID(0))

        Try
            ' The statement is written to the data log at verbose level before it runs; a failure
            ' logs it again with the error and returns False.
            WriteLog("SQL Executed: " & sqlStmt.ToString, logFiles.DataLog, logLevel.Verbose)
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

    ''' <summary>
    ''' Deletes the row whose ID is at key 0, as a read or CreateWormholes fills it.
    ''' </summary>
    Public Function DeleteWormholes() As Boolean

        Dim dbAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        'delete row
        sqlStmt.Append("DELETE FROM Wormholes ")
        ' The lookup runs before the Try, so a missing key 0 throws to the caller rather than
        ' being logged.
        sqlStmt.AppendFormat("WHERE WormholeID = {0}", WormholeID(0))

        Try
            dbAccess.ExecSQL(sqlStmt.ToString(), sqlType.NonQuery)
            ' True means only that ExecSQL raised no exception; whether any row matched is not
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

#End Region

End Class
