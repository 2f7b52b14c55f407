' Maps rows of the Systems table to seven parallel dictionaries, one per column, that share
' integer keys. ReadSystems clears them and fills keys 0 to n-1 in result order. CreateSystems,
' UpdateSystems and DeleteSystems act only on the values under key 0, so callers set or read key 0
' before calling them. Each method opens its own aiDBFunctions connection and closes it when done.
' Database errors in the Try blocks are logged rather than rethrown.
Imports System.Text
Imports AICore_General

Public Class crudSystems
    'Private Variables
    Private _rowCount As Integer

    'Auto-Generated Properties
    Public Property SystemID As New Dictionary(Of Integer, Integer)
    Public Property XCoord As New Dictionary(Of Integer, Double)
    Public Property YCoord As New Dictionary(Of Integer, Double)
    Public Property ZCoord As New Dictionary(Of Integer, Double)
    Public Property SystemName As New Dictionary(Of Integer, String)
    Public Property GameID As New Dictionary(Of Integer, Integer)
    Public Property SystemNumber As New Dictionary(Of Integer, Integer)

    'Public Properties
    Public ReadOnly Property MaxRows As Integer
        Get
            ' Counts every row in Systems by fetching the whole table on each call, whatever this
            ' instance has loaded or filtered.
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            Dim ds As DataSet

            ds = db.ExecSQL("SELECT * FROM Systems", sqlType.ExecuteReader)

            db.Close()

            Return ds.Tables(0).Rows.Count
        End Get
    End Property

    ''' <summary>
    ''' The size of this instance's last successful read. A failed read leaves the 0 that Clear set.
    ''' </summary>
    Public ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property

    'Public Methods
    Public Sub Clear()
        SystemID.Clear()
        XCoord.Clear()
        YCoord.Clear()
        ZCoord.Clear()
        SystemName.Clear()
        GameID.Clear()
        SystemNumber.Clear()
        _rowCount = 0
    End Sub


    ''' <summary>
    ''' Every value dictionary needs key 0. A missing key throws while the SQL is built, before the
    ''' Try, so that error reaches the caller instead of the log. SystemID is left out of the insert
    ''' so the database assigns it.
    ''' </summary>
    Public Sub CreateSystems()
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sql As New StringBuilder

        'Build the SQL Statement
        sql.Append("INSERT INTO Systems (XCoord, YCoord, ZCoord, SystemName, GameID, SystemNumber)")
        sql.Append(" VALUES ")
        ' The invariant culture writes 1.5 as "1.5". A culture that uses a decimal comma would
        ' write "1,5", which the SQL would read as two separate values.
        sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "({0}, ", XCoord(0))
        sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", YCoord(0))
        sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", ZCoord(0))
        ' Doubling single quotes keeps a name such as O'Neil inside its literal as 'O''Neil'.
        sql.AppendFormat("'{0}', ", Replace(SystemName(0), "'", "''"))
        sql.AppendFormat("{0}, ", GameID(0))
        sql.AppendFormat("{0})", SystemNumber(0))

        Try
            'Execute the Statement 
            db.ExecSQL(sql.ToString, sqlType.NonQuery)

            'Retrieve the SystemID of the newly created system and add it to the dictionary
            Dim ds As DataSet = db.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)
            ' last_insert_rowid reports the latest insert on this connection, so it has to run
            ' before Close. The new id is stored under key 0.
            SystemID(0) = ds.Tables(0).Rows(0)(0)

        Catch ex As Exception
            'Log the error
            aiUtilities.WriteLog("SQL Executed: " & sql.ToString, logFiles.ErrorsLog, logLevel.Normal)
            aiUtilities.WriteLog("Error: " & ex.Message, logFiles.ErrorsLog, logLevel.Normal)
        Finally
            ' Runs on both success and logged failure, so the connection is released either way.
            db.Close()
        End Try
    End Sub

    Public Sub ReadSystemsByID(id As Integer)
        ' For id 5 this builds the clause "SystemID = 5".
        ReadSystems(queryType.WhereClause, "SystemID = " & id)
    End Sub
    ''' <summary>
    ''' The where clause is appended as raw SQL. AllRecords, or any other queryType value, adds no
    ''' filter. Clear runs first, so keys always restart at 0.
    ''' </summary>
    Public Sub ReadSystems(ByVal queryType As queryType, Optional ByVal whereClause As String = "")
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sql As New StringBuilder
        Dim ds As DataSet
        Dim dr As DataRow

        'Clear the Object Dictionaries
        Clear()

        ' Build the SQL Statement
        sql.Append("SELECT SystemID, XCoord, YCoord, ZCoord, SystemName, GameID, SystemNumber FROM Systems")

        Select Case queryType
            Case AICore_Data.queryType.WhereClause
                sql.AppendFormat(" WHERE {0}", whereClause)
            Case AICore_Data.queryType.AllRecords
        End Select

        Try
            Dim index As Integer
            ds = db.ExecSQL(sql.ToString, sqlType.ExecuteReader)
            ' Keys are row positions: three rows give keys 0, 1 and 2 and a RowCount of 3. If a
            ' conversion fails partway, the rows already added stay in the dictionaries.
            Do While (index <> ds.Tables.Item(0).Rows.Count)
                dr = ds.Tables(0).Rows(index)
                SystemID.Add(index, dr("SystemID"))
                XCoord.Add(index, dr("XCoord"))
                YCoord.Add(index, dr("YCoord"))
                ZCoord.Add(index, dr("ZCoord"))
                SystemName.Add(index, dr("SystemName"))
                GameID.Add(index, dr("GameID"))
                SystemNumber.Add(index, dr("SystemNumber"))
                dr = Nothing
                index += 1
            Loop
            _rowCount = index

        Catch ex As Exception
            'Log the error
            aiUtilities.WriteLog("SQL Executed: " & sql.ToString, logFiles.ErrorsLog, logLevel.Normal)
            aiUtilities.WriteLog("Error: " & ex.Message, logFiles.ErrorsLog, logLevel.Normal)
        Finally
            db.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the key-0 values to the row whose id is SystemID(0). GameID is never changed. The
    ''' method returns True whenever ExecSQL does not throw, even if no row matched.
    ''' </summary>
    Public Function UpdateSystems() As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sql As New StringBuilder
        Dim results As Boolean

        'Build the SQL Statement
        sql.Append("UPDATE Systems ")
        sql.Append("SET ")
        sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "XCoord = {0}, ", XCoord(0))
        sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "YCoord = {0}, ", YCoord(0))
        sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "ZCoord = {0}, ", ZCoord(0))
        sql.AppendFormat("SystemName = '{0}', ", Replace(SystemName(0), "'", "''"))
        sql.AppendFormat("SystemNumber = {0}", SystemNumber(0))
        sql.AppendFormat(" WHERE SystemID = {0}", SystemID(0))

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
    ''' <summary>
    ''' Deletes by SystemID(0) only. True means no exception was raised, not that a row existed.
    ''' </summary>
    Public Function DeleteSystems() As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sql As New StringBuilder
        Dim results As Boolean

        'Build the SQL Statement
        sql.Append("DELETE FROM Systems ")
        sql.AppendFormat("WHERE SystemID = {0}", SystemID(0))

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
