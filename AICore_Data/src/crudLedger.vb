Option Strict On
Option Explicit On
Option Infer Off

Imports AICore_General
Imports System.Text

Public Class crudLedger

#Region "Parameters, Properties, & Variables"
    ''' <summary>
    ''' The count from this instance's last read; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer
#End Region

#Region "Public Parameters"
    Property LedgerID As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Property GameID As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Property RaceID As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Property LineItem As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
    Property LineCost As Dictionary(Of Integer, Double) = New Dictionary(Of Integer, Double)
    Property LineDate As Dictionary(Of Integer, DateTime) = New Dictionary(Of Integer, DateTime)
    Property LineTime As Dictionary(Of Integer, DateTime) = New Dictionary(Of Integer, DateTime)
    ''' <summary>
    ''' Returns the number of records in the Ledger table.
    ''' </summary>
    ''' <returns></returns>
    ReadOnly Property MaxRow As Integer
        Get
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            ' Loads every row just to count them; each access runs a new query.
            Dim dsReturnVal As DataSet = db.ExecSQL("SELECT * FROM Ledger", sqlType.ExecuteReader)
            db.Close()
            Return dsReturnVal.Tables(0).Rows.Count
        End Get
    End Property
    ''' <summary>
    ''' Returns the number of Ledger records returned on the last query.
    ''' </summary>
    ''' <returns></returns>
    ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Implicit constructor initializing necessary dictionary types
    ''' for function.
    ''' </summary>
    Sub New()
        LedgerID = New Dictionary(Of Integer, Integer)
        GameID = New Dictionary(Of Integer, Integer)
        RaceID = New Dictionary(Of Integer, Integer)
        LineItem = New Dictionary(Of Integer, String)
        LineCost = New Dictionary(Of Integer, Double)
        LineDate = New Dictionary(Of Integer, DateTime)
        LineTime = New Dictionary(Of Integer, DateTime)
    End Sub

#Region "Utility Functions"
    ''' <summary>
    ''' Clears all data for crud object before repopulating.
    ''' </summary>
    Public Sub Clear()
        LedgerID.Clear()
        GameID.Clear()
        RaceID.Clear()
        LineItem.Clear()
        LineCost.Clear()
        LineDate.Clear()
        LineTime.Clear()
        _rowCount = 0
    End Sub
#End Region

#Region "Create Functions"
    ''' <summary>
    ''' Creates a new record in the Ledger Table and assigns
    ''' the unique primary key to the LedgerID property.
    ''' </summary>
    Public Sub CreateLedger()
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("INSERT INTO Ledger ")
        sb.Append("(GameID, RaceID, LineItem, LineCost, LineDate, LineTime) ")
        sb.Append("VALUES ")
        ' Every value comes from index 0, so index 0 must be filled in all six properties first. A
        ' missing key throws here, before the Try, and reaches the caller.
        sb.AppendFormat("({0}, ", GameID(0))
        sb.AppendFormat("{0}, ", RaceID(0))
        ' Doubling each single quote keeps the text inside the SQL string literal, e.g. O'Neil is
        ' written as 'O''Neil'.
        sb.AppendFormat("'{0}', ", Replace(LineItem(0), "'", "''"))
        sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", LineCost(0))
        sb.AppendFormat("'{0}', ", LineDate(0))
        sb.AppendFormat("'{0}')", LineTime(0))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Dim dsReturnVal As New DataSet
            ' SQLite's last_insert_rowid() reports the last insert made on its own connection. It
            ' is therefore read through the same db, right after the INSERT and before db.Close()
            ' runs in Finally.
            dsReturnVal = db.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)
            ' The new key is stored under index 0, where Update and Delete read it.
            LedgerID(0) = CInt(dsReturnVal.Tables(0).Rows(0)(0))
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
        Finally
            db.Close()
        End Try
    End Sub
#End Region

#Region "Read Functions"
    ''' <summary>
    ''' Returns a specific record from the Ledger table.
    ''' </summary>
    ''' <param name="id">A unique primary key for the Ledger table.</param>
    Public Sub ReadLedgerByID(id As Integer)
        ReadLedger(queryType.WhereClause, "LedgerID = " & id)
    End Sub
    ''' <summary>
    ''' Returns a set of ledger records based on race number selected.
    ''' </summary>
    ''' <param name="id">Integer. Unique identifier for the race.</param>
    Public Sub ReadLedgerByRaceID(id As Integer)
        ReadLedger(queryType.WhereClause, "RaceID = " & id)
    End Sub
    ''' <summary>
    ''' Returns a recordset based on race and game ID.
    ''' </summary>
    ''' <param name="rID">Integer. Unique identifier for the race.</param>
    ''' <param name="gID">Integer. Unique identifier for the game.</param>
    ''' 
    Public Sub ReadLedgerByRaceGameID(rID As Integer, gID As Integer)
        ReadLedger(queryType.WhereClause, "RaceID = " & rID & " AND GameID = " & gID)
    End Sub
    ''' <summary>
    ''' Returns a set of records from the Ledger table based on the 
    ''' parameters passed into the function.
    ''' </summary>
    ''' <param name="queryType">
    ''' Parameter expects a queryType enum value
    ''' </param>
    ''' <param name="whereClause">
    ''' String. Optional parameter allowing for user to define the where 
    ''' clause of the SQL statement.
    ''' </param>
    Public Sub ReadLedger(queryType As queryType, Optional whereClause As String = "")
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim dsReturnVal As DataSet
        Dim sb As New StringBuilder

        ' Clearing first keeps every dictionary indexed 0 to n-1 for this result; Add would throw
        ' on a key left from an earlier read.
        Clear()
        sb.Append("SELECT LedgerID, GameID, RaceID, LineItem, LineCost, LineDate, LineTime FROM Ledger")
        Select Case queryType
            Case AICore_Data.queryType.AllRecords
            Case AICore_Data.queryType.WhereClause
                ' The clause is appended verbatim and must be a valid SQL condition. AllRecords
                ' ignores it.
                sb.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Dim i As Integer
        Try
            dsReturnVal = db.ExecSQL(sb.ToString, sqlType.ExecuteReader)

            i = 0
            Do Until i = dsReturnVal.Tables(0).Rows.Count
                With dsReturnVal.Tables(0).Rows(i)
                    ' All seven dictionaries share key i, so index i in each one describes the
                    ' same row.
                    LedgerID.Add(i, CInt(.Item("LedgerID")))
                    GameID.Add(i, CInt(.Item("GameID")))
                    RaceID.Add(i, CInt(.Item("RaceID")))
                    LineItem.Add(i, CStr(.Item("LineItem")))
                    LineCost.Add(i, CDbl(.Item("LineCost")))
                    LineDate.Add(i, CDate(.Item("LineDate")))
                    LineTime.Add(i, CDate(.Item("LineTime")))
                End With
                i += 1
            Loop

            _rowCount = i
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
        Finally
            db.Close()
        End Try
    End Sub
#End Region

#Region "Update Function"
    ''' <summary>
    ''' Function to update the ledger table. Accepts a dictionary
    ''' list of fields to update, based on what properties are 
    ''' enumerated in the field list.
    ''' </summary>
    ''' <param name="fieldList">
    ''' Dictionary(Of Integer, String). Provides a list of fields
    ''' to update. Integer refers to the index location to align
    ''' with the related record in the dictionary array. The String
    ''' refers to the field name. Suggest using a lookup function
    ''' through aiDBClasses to match the field name to the proper
    ''' DB field name.
    ''' </param>
    ''' <returns>
    ''' Boolean. True if SQL processed successfully, false if it
    ''' failed.
    ''' </returns>
    Public Function UpdateLedger(fieldList As Dictionary(Of Integer, String)) As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("UPDATE Ledger ")
        sb.Append("SET ")
        ' Only the dictionary values are checked, and they must equal these column names exactly;
        ' the keys are ignored. Every new value is taken from index 0 of its property.
        If fieldList.ContainsValue("LineItem") Then sb.AppendFormat("LineItem = '{0}',", Replace(LineItem(0), "'", "''"))
        If fieldList.ContainsValue("LineCost") Then sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "LineCost = {0},", LineCost(0))
        If fieldList.ContainsValue("LineDate") Then sb.AppendFormat("LineDate = '{0}', ", LineDate(0))
        If fieldList.ContainsValue("LineTime") Then sb.AppendFormat("LineTime = '{0}' ", LineTime(0))
        ' TrimEnd() drops the trailing space, then TrimEnd(","c) drops the trailing comma,
        ' whichever field came last. E.g. with LineItem and LineCost only, "SET LineItem =
        ' 'Fuel',LineCost = 250," becomes "SET LineItem = 'Fuel',LineCost = 250". If no field name
        ' matched, the SET list is empty.
        Dim setClause As String = sb.ToString.TrimEnd().TrimEnd(","c)
        sb.Clear()
        sb.Append(setClause & " ")
        ' LedgerID(0) is read outside the Try, so an empty LedgerID throws to the caller.
        sb.AppendFormat("WHERE LedgerID = {0}", LedgerID(0))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            ' True means the statement ran without an exception, not that a row matched
            ' LedgerID(0).
            Return True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
            Return False
        Finally
            db.Close()
        End Try
    End Function
#End Region

#Region "Delete Function"
    ''' <summary>
    ''' Deletes a record from the Ledger table based on the 
    ''' primary key.
    ''' </summary>
    ''' <returns>
    ''' Boolean. True if SQL processed successfully, false if it
    ''' failed.
    ''' </returns>
    Public Function DeleteLedger() As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("DELETE FROM Ledger ")
        ' Only the row whose key is at index 0 of LedgerID is targeted.
        sb.AppendFormat("WHERE LedgerID = {0}", LedgerID(0))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Critical)
            Return False
        Finally
            db.Close()
        End Try
    End Function
#End Region

End Class
