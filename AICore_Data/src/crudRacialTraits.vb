' Does the same job for the RacialTraits table, holding rows as two parallel dictionaries, RaceID
' and Trait, keyed by row index. ReadRacialTraits clears them and fills keys 0 to n-1. The create,
' update and delete methods work from key 0 only, so a caller reads or fills that entry first.
' Read and write errors are logged, while MaxRows lets exceptions propagate.
Imports AICore_General
Imports AICore_General.aiGlobals

Public Class crudRacialTraits

    Private _rowCount As Integer

    Public ReadOnly Property RowCount As Integer
        Get
            ' This instance's most recent successful read; Clear sets it to 0, so a failed read
            ' leaves 0.
            Return _rowCount
        End Get
    End Property
    ''' <summary>
    ''' Runs SELECT * over RacialTraits on every access and returns the number of rows in the
    ''' result.
    ''' </summary>
    Public ReadOnly Property MaxRows As Integer
        Get
            'Each facility type must have it's own read routine...use a temporary variable
            Dim myDB As New aiDBFunctions(sConnString)
            'need to populate this with the max rows when the 'SetUp' function is run
            Dim results As DataSet
            results = myDB.execSQL("SELECT * FROM RacialTraits", sqlType.ExecuteReader)
            myDB.Close()
            Return results.Tables(0).Rows.Count
        End Get
    End Property

    Public Property RaceID As New Dictionary(Of Integer, Integer)
    Public Property Trait As New Dictionary(Of Integer, String)

    Public Sub New()
        'Leave Blank
    End Sub

    ''' <summary>
    ''' Must run before a fill, because keys restart at 0 and Dictionary.Add rejects duplicate keys.
    ''' </summary>
    Public Sub Clear()
        'must be implemented
        RaceID.Clear()
        Trait.Clear()
        _rowCount = 0
    End Sub

    ''' <summary>
    ''' Builds the insert from RaceID(0) and Trait(0). Both keys must exist, because the lookups
    ''' happen before Try. An insert failure is only logged.
    ''' </summary>
    Public Sub CreateRacialTraits()
        'use this to take advantage of the reader
        Dim mydb As New aiDBFunctions(sConnString)
        Dim sSQL As New System.Text.StringBuilder

        sSQL.Append("INSERT INTO RacialTraits ")
        sSQL.Append("(RaceID, Trait) ")
        sSQL.Append("VALUES ")
        sSQL.AppendFormat("({0}, ", RaceID(0))
        sSQL.AppendFormat("'{0}') ", Replace(Trait(0), "'", "''"))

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
    ''' With WhereClause, the filter text is appended after WHERE as given; AllRecords reads the
    ''' whole table.
    ''' </summary>
    Public Sub ReadRacialTraits(queryType As queryType, Optional whereClause As String = "")
        'Each facility type must have it's own read routine...use a temporary variable
        Dim myDB As New aiDBFunctions(sConnString)
        'need to populate this with the max rows when the 'SetUp' function is run
        Dim results As DataSet
        Dim sSQL As New System.Text.StringBuilder
        Dim i As Integer

        Clear()

        sSQL.Append("SELECT ")
        sSQL.Append("RaceID, Trait ")
        sSQL.Append("FROM RacialTraits")
        Select Case queryType
            Case queryType.WhereClause
                sSQL.AppendFormat(" WHERE {0}", whereClause)
            Case queryType.AllRecords

        End Select

        Try
            results = myDB.execSQL(sSQL.ToString, sqlType.ExecuteReader)
            ' One race can have several traits, so a read may load many rows that share a RaceID
            ' under different keys. RowCount is set only if every row converts.
            Do Until i = results.Tables(0).Rows.Count
                With results.Tables(0).Rows(i)
                    RaceID.Add(i, CType(.Item("RaceID"), Integer))
                    Trait.Add(i, CType(.Item("Trait"), String))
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
    ''' Filters on RaceID, so the result is every trait of that race, not a single row.
    ''' </summary>
    Public Sub ReadRacialTraitsByID(id As Integer)
        ReadRacialTraits(queryType.WhereClause, "RaceID = " & id)
    End Sub

    ''' <summary>
    ''' Sets only the columns named among fieldList's values, using the key-0 values. The Trait
    ''' piece has no trailing comma, so choosing both fields gives RaceID=3,Trait='Agile', and
    ''' choosing only RaceID leaves a comma that is trimmed below.
    ''' </summary>
    Public Function UpdateRacialTraits(fieldList As Dictionary(Of Integer, String))
        'Each facility type must have it's own read routine...use a temporary variable
        Dim myDB As New aiDBFunctions(sConnString)
        Dim sSQL As New System.Text.StringBuilder
        Dim ch As Char

        sSQL.Append("UPDATE RacialTraits ")
        sSQL.Append("SET ")

        If fieldList.ContainsValue("RaceID") Then sSQL.AppendFormat("RaceID={0},", RaceID(0))
        If fieldList.ContainsValue("Trait") Then sSQL.AppendFormat("Trait='{0}'", Replace(Trait(0), "'", "''"))

        ch = sSQL(sSQL.Length - 1)
        If ch = "," Then sSQL.Length = sSQL.Length - 1
        ch = sSQL(sSQL.Length - 1)

        ' Trait is not part of the match, so the update reaches every row with RaceID(0): all
        ' traits of race 3 receive the same Trait text.
        sSQL.AppendFormat(" WHERE RaceID = {0}", RaceID(0))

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
    ''' Matches on RaceID alone, so it deletes every trait of that race, not only the Trait(0) row.
    ''' Returns True on success, or False after logging.
    ''' </summary>
    Public Function DeleteRacialTraits()
        'Each facility type must have it's own delete routine...use a temporary variable
        Dim myDB As New aiDBFunctions(sConnString)
        Dim sSQL As New System.Text.StringBuilder

        sSQL.Append("DELETE FROM RacialTraits ")
        sSQL.AppendFormat("WHERE RaceID = {0}", RaceID(0))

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
