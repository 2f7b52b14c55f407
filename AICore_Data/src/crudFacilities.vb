' Holds rows of the Facilities table in memory as parallel dictionaries, one per column, all keyed
' by row index. ReadFacilities and its ID, colony and leader wrappers clear the dictionaries and
' fill keys 0 to n-1. CreateFacilities, UpdateFacilities and DeleteFacility use only the key-0
' entries, so a caller must read or fill key 0 before writing. Every method except MaxRows opens
' its own aiDBFunctions connection, closes it in Finally, and logs database errors instead of
' throwing them.
Imports AICore_General
Imports AICore_General.aiGlobals
''' <remarks>A facility can take one of 2 forms: a leadership role...i.e. Science, Diplomacy or it can be a building.</remarks>
Public Class crudFacilities
    'fields
    Private _rowCount As Integer
    'Properties
    Public ReadOnly Property RowCount As Integer
        Get
            ' The row count of this instance's last successful read; 0 after Clear.
            Return _rowCount
        End Get
    End Property
    ''' <summary>
    ''' Counts rows by loading the whole Facilities table into a DataSet, so each access runs a
    ''' full-table query. It has no Try block, so an exception from execSQL reaches the caller.
    ''' </summary>
    Public ReadOnly Property MaxRows As Integer
        Get
            'Each facility type must have it's own read routine...use a temporary variable
            Dim myDB As New aiDBFunctions(sConnString)
            'need to populate this with the max rows when the 'SetUp' function is run
            Dim results As DataSet
            results = myDB.execSQL("SELECT * FROM Facilities", sqlType.ExecuteReader)
            myDB.Close()
            Return results.Tables(0).Rows.Count
        End Get
    End Property

    ''' <summary>
    ''' The same key means the same row in every column: after a three-row read, FacilityName(1) and
    ''' LeaderID(1) describe the same facility.
    ''' </summary>
    Public Property FacilityID As New Dictionary(Of Integer, Integer)
    Public Property FacilityName As New Dictionary(Of Integer, String)
    Public Property ColonyID As New Dictionary(Of Integer, Integer)
    Public Property FacilityType As New Dictionary(Of Integer, Integer)
    Public Property LeaderID As New Dictionary(Of Integer, Integer)
    Public Property SlotsUsed As New Dictionary(Of Integer, Integer)
    Public Property SlotType As New Dictionary(Of Integer, String)

    Public Sub New()
        'Leave Blank
    End Sub

    ''' <summary>
    ''' ReadFacilities depends on this, because keys restart at 0 on each read and Dictionary.Add
    ''' throws on a key that already exists.
    ''' </summary>
    Public Sub Clear()
        'must be implemented
        FacilityID.Clear()
        FacilityName.Clear()
        ColonyID.Clear()
        FacilityType.Clear()
        LeaderID.Clear()
        SlotsUsed.Clear()
        SlotType.Clear()
        _rowCount = 0
    End Sub

    ''' <summary>
    ''' Inserts one row from the key-0 values. FacilityID is not in the column list, so
    ''' FacilityID(0) is ignored. The lookups run before Try, so a missing key 0 throws
    ''' KeyNotFoundException to the caller.
    ''' </summary>
    Public Sub CreateFacilities()
        'use this to take advantage of the reader
        Dim mydb As New aiDBFunctions(sConnString)
        Dim sSQL As New System.Text.StringBuilder

        sSQL.Append("INSERT INTO Facilities ")
        sSQL.Append("(FacilityName, ColonyID, FacilityType, LeaderID, SlotsUsed, SlotType) ")
        sSQL.Append("VALUES ")
        ' Doubling single quotes keeps the text inside its SQL literal: Scout's Post becomes
        ' 'Scout''s Post'.
        sSQL.AppendFormat("('{0}', ", Replace(FacilityName(0), "'", "''"))
        sSQL.AppendFormat("{0}, ", ColonyID(0))
        sSQL.AppendFormat("{0}, ", FacilityType(0))
        sSQL.AppendFormat("{0}, ", LeaderID(0))
        sSQL.AppendFormat("{0}, ", SlotsUsed(0))
        sSQL.AppendFormat("'{0}') ", Replace(SlotType(0), "'", "''"))

        ' A failed insert is only logged, and as a Sub this method gives the caller no sign of it.
        Try
            mydb.execSQL(sSQL.ToString, sqlType.NonQuery)
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sSQL.ToString, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
        Finally
            mydb.Close()
        End Try

    End Sub

    ''' <summary>
    ''' For WhereClause, whereClause is appended after WHERE exactly as given. For AllRecords,
    ''' nothing is appended and the argument is ignored.
    ''' </summary>
    Public Sub ReadFacilities(queryType As queryType, Optional whereClause As String = "")
        'Each facility type must have it's own read routine...use a temporary variable
        Dim myDB As New aiDBFunctions(sConnString)
        'need to populate this with the max rows when the 'SetUp' function is run
        Dim results As DataSet
        Dim sSQL As New System.Text.StringBuilder
        Dim i As Integer

        Clear()

        sSQL.Append("SELECT ")
        sSQL.Append("FacilityID, FacilityName, ColonyID, FacilityType, LeaderID, SlotsUsed, SlotType ")
        sSQL.Append("FROM Facilities")
        Select Case queryType
            Case queryType.WhereClause
                sSQL.AppendFormat(" WHERE {0}", whereClause)
            Case queryType.AllRecords

        End Select

        Try
            results = myDB.execSQL(sSQL.ToString, sqlType.ExecuteReader)
            ' i starts at 0, so an empty result skips the loop and RowCount stays 0. A NULL column
            ' makes CType throw InvalidCastException; the rows added so far stay in the
            ' dictionaries and _rowCount is not set.
            Do Until i = results.Tables(0).Rows.Count
                With results.Tables(0).Rows(i)
                    FacilityID.Add(i, CType(.Item("FacilityID"), Integer))
                    FacilityName.Add(i, CType(.Item("FacilityName"), String))
                    ColonyID.Add(i, CType(.Item("ColonyID"), Integer))
                    FacilityType.Add(i, CType(.Item("FacilityType"), Integer))
                    LeaderID.Add(i, CType(.Item("LeaderID"), Integer))
                    SlotsUsed.Add(i, CType(.Item("SlotsUsed"), Integer))
                    SlotType.Add(i, CType(.Item("SlotType"), String))
                End With
                i = i + 1
            Loop
            _rowCount = i
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sSQL.ToString, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
        Finally
            myDB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The id is concatenated into the filter, so id 7 reads WHERE FacilityID = 7. The colony and
    ''' leader versions can return several rows.
    ''' </summary>
    Public Sub ReadFacilitiesByID(id As Integer)
        ReadFacilities(queryType.WhereClause, "FacilityID = " & id)
    End Sub
    Public Sub ReadFacilitiesByColonyID(id As Integer)
        ReadFacilities(queryType.WhereClause, "ColonyID = " & id)
    End Sub
    Public Sub ReadFacilitiesByLeaderID(id As Integer)
        ReadFacilities(queryType.WhereClause, "LeaderID = " & id)
    End Sub

    ''' <summary>
    ''' Only columns named among fieldList's values are set; its keys are not read. The row is
    ''' chosen by FacilityID(0). Returns True when execSQL completes and False after logging an
    ''' exception.
    ''' </summary>
    Public Function UpdateFacilities(fieldList As Dictionary(Of Integer, String))
        'Each facility type must have it's own read routine...use a temporary variable
        Dim myDB As New aiDBFunctions(sConnString)
        Dim sSQL As New System.Text.StringBuilder
        Dim ch As Char

        sSQL.Append("UPDATE Facilities ")
        sSQL.Append("SET ")

        If fieldList.ContainsValue("FacilityName") Then sSQL.AppendFormat("FacilityName='{0}',", Replace(FacilityName(0), "'", "''"))
        If fieldList.ContainsValue("LeaderID") Then sSQL.AppendFormat("LeaderID={0},", LeaderID(0))

        ' Each SET piece ends in a comma, so the last one is cut: FacilityName='Depot',LeaderID=5,
        ' becomes FacilityName='Depot',LeaderID=5 before WHERE is added.
        ch = sSQL(sSQL.Length - 1)
        If ch = "," Then sSQL.Length = sSQL.Length - 1
        ch = sSQL(sSQL.Length - 1)

        sSQL.AppendFormat(" WHERE FacilityID={0}", FacilityID(0))

        Try
            aiUtilities.WriteLog("SQL Executed: " & sSQL.ToString, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
            myDB.execSQL(sSQL.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sSQL.ToString, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
            Return False
        Finally
            myDB.Close()
        End Try

    End Function

    ''' <summary>
    ''' Deletes the row matching FacilityID(0) and returns True, or returns False after logging. The
    ''' dictionaries are left unchanged.
    ''' </summary>
    Public Function DeleteFacility()
        'Each facility type must have it's own delete routine...use a temporary variable
        Dim myDB As New aiDBFunctions(sConnString)
        Dim sSQL As New System.Text.StringBuilder

        sSQL.Append("DELETE FROM Facilities ")
        sSQL.AppendFormat("WHERE FacilityID = {0}", FacilityID(0))

        Try
            myDB.execSQL(sSQL.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sSQL.ToString, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
            Return False
        Finally
            myDB.Close()
        End Try

    End Function

End Class
