Option Strict On
Option Explicit On
Option Infer Off

Imports AICore_General
Imports System.Text

''' <summary>
''' Class provides Create, Read, Update, & Delete capabilities
''' for interstellar colony objects.
''' </summary>
Public Class crudColonies

#Region "Parameters, Properties, & Variables"
    ''' <summary>
    ''' The count from this instance's last read; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer
#End Region

#Region "Public Parameters"
    Property ColonyID As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Property ColonyName As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
    Property Population As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Property BodyID As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Property GameID As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Property RaceID As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Returns the number of records in the Colonies table.
    ''' </summary>
    ''' <returns></returns>
    ReadOnly Property MaxRow As Integer
        Get
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            ' Loads every row to count them; each access runs a new query.
            Dim dsReturnVal As DataSet = db.ExecSQL("SELECT * FROM Colonies", sqlType.ExecuteReader)
            db.Close()
            Return dsReturnVal.Tables(0).Rows.Count
        End Get
    End Property
    ''' <summary>
    ''' Returns the number of Colony records returned on the last query.
    ''' </summary>
    ''' <returns></returns>
    ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Implicit constructor creating dictionary objects for processing.
    ''' </summary>
    Public Sub New()
        ColonyID = New Dictionary(Of Integer, Integer)
        ColonyName = New Dictionary(Of Integer, String)
        Population = New Dictionary(Of Integer, Integer)
        BodyID = New Dictionary(Of Integer, Integer)
        GameID = New Dictionary(Of Integer, Integer)
        RaceID = New Dictionary(Of Integer, Integer)
    End Sub

#Region "Utility Functions"
    ''' <summary>
    ''' Clears all data in crud object before repopulating.
    ''' </summary>
    Public Sub Clear()
        ColonyID.Clear()
        ColonyName.Clear()
        Population.Clear()
        BodyID.Clear()
        GameID.Clear()
        RaceID.Clear()
        _rowCount = 0
    End Sub
#End Region

#Region "Create Functions"
    ''' <summary>
    ''' Creates a new record in the Colony Table and assigns
    ''' the unique primary key to the ColonyID property.
    ''' </summary>
    Public Sub CreateColonies()
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("INSERT INTO Colonies ")
        sb.Append("(ColonyName, Population, BodyID, GameID, RaceID) ")
        sb.Append("VALUES ")
        ' Every value comes from index 0, so index 0 must be filled in all five properties. A
        ' missing key throws before the Try and reaches the caller.
        sb.AppendFormat("('{0}',", Replace(ColonyName(0), "'", "''"))
        sb.AppendFormat("{0},", Population(0))
        sb.AppendFormat("{0},", BodyID(0))
        sb.AppendFormat("{0},", GameID(0))
        sb.AppendFormat("{0})", RaceID(0))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Dim dsReturnVal As New DataSet
            ' SQLite's last_insert_rowid() reports the last insert made on its own connection. It
            ' is read through the same db, after the INSERT and before db.Close() in Finally.
            dsReturnVal = db.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)
            ' The new key is stored under index 0, where Update and Delete read it.
            ColonyID(0) = CInt(dsReturnVal.Tables(0).Rows(0)(0))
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
    ''' Returns a record from the Colonies table, based on the primary
    ''' key value.
    ''' </summary>
    ''' <param name="id">Integer. Primary key value to query.</param>
    Public Sub ReadColoniesByID(id As Integer)
        ReadColonies(queryType.WhereClause, "ColonyID = " & id)
    End Sub
    ''' <summary>
    ''' Returns a set of records from the Colonies table based on the
    ''' parameters passed into the function.
    ''' </summary>
    ''' <param name="queryType">
    ''' Parameter expects a queryType enum value
    ''' </param>
    ''' <param name="whereClause">
    ''' String. Optional parameter allowing for user to define the where 
    ''' clause of the SQL statement.
    ''' </param>
    Public Sub ReadColonies(queryType As queryType, Optional whereClause As String = "")
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim dsReturnVal As DataSet
        Dim sb As New StringBuilder

        ' Clearing first keeps every dictionary indexed 0 to n-1 for this result; Add would throw
        ' on a key left from an earlier read.
        Clear()
        sb.Append("SELECT ColonyID, ColonyName, Population, BodyID, GameID, RaceID FROM Colonies")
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
                    ' All six dictionaries share key i, so index i in each one describes the same
                    ' row.
                    ColonyID.Add(i, CInt(.Item("ColonyID")))
                    ColonyName.Add(i, CStr(.Item("ColonyName")))
                    Population.Add(i, CInt(.Item("Population")))
                    BodyID.Add(i, CInt(.Item("BodyID")))
                    GameID.Add(i, CInt(.Item("GameID")))
                    RaceID.Add(i, CInt(.Item("RaceID")))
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
    ''' Function to update the Colony table. The function expects a 
    ''' dictionary object to dictate what fields should be updated.
    ''' </summary>
    ''' <param name="fieldList">
    ''' Dictionary(Of Integer, String). Provides a list of fields
    ''' to update. Integer refers to the index location to align
    ''' with the related record in the dictionary array. The String
    ''' refers to the field name. Suggest using a lookup function
    ''' through aiDBClasses to match the field name to the proper
    ''' DB field name.
    ''' </param>
    ''' <returns></returns>
    Public Function UpdateColonies(fieldList As Dictionary(Of Integer, String)) As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("UPDATE Colonies ")
        sb.Append("SET ")
        ' Only the dictionary values are checked, and they must equal these names exactly. Values
        ' come from index 0 of each property.
        If fieldList.ContainsValue("ColonyName") Then sb.AppendFormat("ColonyName = '{0}',", Replace(ColonyName(0), "'", "''"))
        If fieldList.ContainsValue("Population") Then sb.AppendFormat("Population = {0}, ", Population(0))
        ' BodyID and GameID cannot be changed through this function.
        If fieldList.ContainsValue("RaceID") Then sb.AppendFormat("RaceID = {0} ", RaceID(0))
        ' Trims the trailing space, then any trailing comma. E.g. with Population only, "SET
        ' Population = 1200, " becomes "SET Population = 1200". If no field name matched, the SET
        ' list is empty.
        Dim setClause As String = sb.ToString.TrimEnd().TrimEnd(","c)
        sb.Clear()
        sb.Append(setClause & " ")
        ' ColonyID(0) is read outside the Try, so an empty ColonyID throws to the caller.
        sb.AppendFormat("WHERE ColonyID = {0}", ColonyID(0))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            ' True means the statement ran without an exception, not that a row matched
            ' ColonyID(0).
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
    ''' Deletes a record from the Colonys table based on the 
    ''' primary key.
    ''' </summary>
    ''' <returns></returns>
    Public Function DeleteColonies() As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("DELETE FROM Colonies ")
        ' Only the row whose key is at index 0 of ColonyID is targeted.
        sb.AppendFormat("WHERE ColonyID = {0}", ColonyID(0))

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
