' Keeps SystemBodies rows in memory as parallel dictionaries, one per column, each keyed by row
' position 0 to n-1, so one key read across all of them gives one body. ReadSystemBodies fills
' them from a query. CreateSystemBodies writes them all back in one multi-row INSERT and then
' fills BodyID with the IDs the database assigned. UpdateSystemBodies and DeleteSystemBodies act
' only on the row at key 0, found by BodyID(0), so a read or a create must come first. Each method
' opens its own aiDBFunctions connection and closes it in Finally, and most SQL errors are logged
' rather than thrown.
Imports System.Text
Imports AICore_General
Public Class crudSystemBodies
    ''' <summary>
    ''' RowCount returns the count from this instance's most recent successful read; Clear sets it
    ''' to 0.
    ''' </summary>
    Private _rowCount As Integer

    ''' <summary>
    ''' Never written by the INSERT, since the database assigns it; it is filled only by a read or
    ''' by the read-back after a create, and UpdateSystemBodies and DeleteSystemBodies use key 0 to
    ''' find their row.
    ''' </summary>
    Property BodyID As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' CreateSystemBodies takes its row count from this dictionary, so a row exists only if it has
    ''' a SystemID at that key.
    ''' </summary>
    Property SystemID As New Dictionary(Of Integer, Integer)
    Property PlanetaryType As New Dictionary(Of Integer, String)
    Property PlanetSize As New Dictionary(Of Integer, String)
    Property Diameter As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' The Double columns are written with the invariant culture, so 9.81 stays "9.81" even under a
    ''' culture whose decimal separator is a comma, where it would be split into two SQL values.
    ''' </summary>
    Property Gravity As New Dictionary(Of Integer, Double)
    Property OrganicIndex As New Dictionary(Of Integer, Double)
    Property MineralIndex As New Dictionary(Of Integer, Double)
    Property AtmosphericPressure As New Dictionary(Of Integer, String)
    Property NumericPressure As New Dictionary(Of Integer, Double)
    Property HMRating As New Dictionary(Of Integer, Double)
    Property HMCategory As New Dictionary(Of Integer, String)
    Property RadioRating As New Dictionary(Of Integer, Double)
    Property RadioCategory As New Dictionary(Of Integer, String)
    Property NMRating As New Dictionary(Of Integer, Double)
    Property NMCategory As New Dictionary(Of Integer, String)
    Property IMRating As New Dictionary(Of Integer, Double)
    Property IMCategory As New Dictionary(Of Integer, String)
    Property HMExploit As New Dictionary(Of Integer, Integer)
    Property RadioExploit As New Dictionary(Of Integer, Integer)
    Property NMExploit As New Dictionary(Of Integer, Integer)
    Property IMExploit As New Dictionary(Of Integer, Integer)
    Property EV As New Dictionary(Of Integer, Integer)
    Property Geology As New Dictionary(Of Integer, String)
    Property Hydrosphere As New Dictionary(Of Integer, String)
    Property HydroPercent As New Dictionary(Of Integer, Double)
    Property Biosphere As New Dictionary(Of Integer, String)
    Property Temperature As New Dictionary(Of Integer, String)
    Property OrbitalShell As New Dictionary(Of Integer, Integer)

    ''' <summary>
    ''' Counts by fetching every column of every row, on a fresh connection each time it is read. It
    ''' has no Try, so a database error reaches the caller, and it leaves the dictionaries and
    ''' RowCount untouched.
    ''' </summary>
    ReadOnly Property MaxRows() As Integer
        Get
            Dim _DB As New aiDBFunctions(sConnString)
            Dim dsRst As DataSet

            dsRst = _DB.ExecSQL("SELECT * FROM SystemBodies", sqlType.ExecuteReader)
            _DB.Close()
            Return dsRst.Tables(0).Rows.Count
        End Get
    End Property

    ReadOnly Property RowCount() As Integer
        Get
            Return _rowCount
        End Get
    End Property
#Region "Class Methods"

    ''' <summary>
    ''' Empties every column dictionary, so the next read or create starts again at key 0 and no
    ''' stale keys are left behind.
    ''' </summary>
    Public Sub Clear()
        BodyID.Clear()
        SystemID.Clear()
        PlanetaryType.Clear()
        PlanetSize.Clear()
        Diameter.Clear()
        Gravity.Clear()
        OrganicIndex.Clear()
        MineralIndex.Clear()
        AtmosphericPressure.Clear()
        NumericPressure.Clear()
        HMRating.Clear()
        HMCategory.Clear()
        RadioRating.Clear()
        RadioCategory.Clear()
        NMRating.Clear()
        NMCategory.Clear()
        IMRating.Clear()
        IMCategory.Clear()
        HMExploit.Clear()
        RadioExploit.Clear()
        NMExploit.Clear()
        IMExploit.Clear()
        EV.Clear()
        Geology.Clear()
        Hydrosphere.Clear()
        HydroPercent.Clear()
        Biosphere.Clear()
        Temperature.Clear()
        OrbitalShell.Clear()
        _rowCount = 0
    End Sub
    ''' <summary>
    ''' Builds one INSERT statement with a value tuple for each row. For example, two rows give
    ''' "VALUES (...),(...)," before the final comma is trimmed. The statement runs as one command,
    ''' and the assigned IDs are read back on the same connection.
    ''' </summary>
    Public Sub CreateSystemBodies()
        Dim _DB As New aiDBFunctions(sConnString)

        Dim iPos As Integer
        Dim sbSQL As New StringBuilder
        sbSQL.Append("INSERT INTO SystemBodies ")
        sbSQL.Append("(SystemID, PlanetaryType, PlanetSize, Diameter, Gravity, OrganicIndex, ")
        sbSQL.Append("MineralIndex, AtmosphericPressure, NumericPressure, HMRating, ")
        sbSQL.Append("HMCategory, RadioRating, RadioCategory, NMRating, NMCategory, ")
        sbSQL.Append("IMRating, IMCategory, HMExploit, RadioExploit, NMExploit, ")
        sbSQL.Append("IMExploit, EV, Geology, Hydrosphere, HydroPercent, Biosphere, Temperature, OrbitalShell) ")
        sbSQL.Append("VALUES ")
        ' Runs once per SystemID key. Every other dictionary must hold keys 0 to Count-1, or the
        ' lookup throws before the Try and nothing is logged. With no rows the insert fails and is
        ' logged.
        Do Until iPos = SystemID.Count
            ' Numbers go in unquoted. Text goes in single quotes through SqlText, so an apostrophe
            ' inside a value cannot end the literal early.
            sbSQL.AppendFormat("({0}, ", SystemID(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(PlanetaryType(iPos)))
            sbSQL.AppendFormat("'{0}', ", SqlText(PlanetSize(iPos)))
            sbSQL.AppendFormat("{0}, ", Diameter(iPos))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", Gravity(iPos))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", OrganicIndex(iPos))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", MineralIndex(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(AtmosphericPressure(iPos)))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", NumericPressure(iPos))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", HMRating(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(HMCategory(iPos)))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", RadioRating(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(RadioCategory(iPos)))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", NMRating(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(NMCategory(iPos)))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", IMRating(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(IMCategory(iPos)))
            sbSQL.AppendFormat("{0}, ", HMExploit(iPos))
            sbSQL.AppendFormat("{0}, ", RadioExploit(iPos))
            sbSQL.AppendFormat("{0}, ", NMExploit(iPos))
            sbSQL.AppendFormat("{0}, ", IMExploit(iPos))
            sbSQL.AppendFormat("{0}, ", EV(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(Geology(iPos)))
            sbSQL.AppendFormat("'{0}', ", SqlText(Hydrosphere(iPos)))
            sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", HydroPercent(iPos))
            sbSQL.AppendFormat("'{0}', ", SqlText(Biosphere(iPos)))
            sbSQL.AppendFormat("'{0}', ", SqlText(Temperature(iPos)))
            ' Every tuple ends in "),", so only the comma after the last tuple has to be removed
            ' below.
            sbSQL.AppendFormat("{0}),", OrbitalShell(iPos))
            iPos += 1
        Loop

        ' if the last character is a comma, then loose it.
        Dim cLast As Char = sbSQL(sbSQL.Length - 1)
        If cLast = "," Then sbSQL.Length = sbSQL.Length - 1

        ' If the insert throws, the read-back is skipped and BodyID stays as it was.
        Try
            _DB.ExecSQL(sbSQL.ToString, sqlType.NonQuery)
            'if everything has worked so far - insert the assigned BodyID
            Dim dsRst As DataSet
            Dim iLoop As Integer

            ' Reads back only the rows this insert added: their IDs are the last ones handed out,
            ' in the order of the rows, so key i gets the ID of row i.
            dsRst = _DB.ExecSQL("SELECT BodyID FROM SystemBodies WHERE BodyID > last_insert_rowid() - changes() ORDER BY BodyID", sqlType.ExecuteReader)
            For iLoop = 0 To dsRst.Tables(0).Rows.Count - 1
                ' If BodyID already holds these keys, for example from an earlier read with no
                ' Clear, Add throws on a duplicate key. The rows are already inserted at that
                ' point, and the error is only logged.
                BodyID.Add(iLoop, dsRst.Tables(0).Rows(iLoop).Item("BodyID"))
            Next
        Catch ex As Exception
            ' The whole generated statement is logged, so the failing values can be seen in the
            ' errors log.
            WriteLog("SQL Executed: " & sbSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
        Finally
            _DB.Close()
        End Try


    End Sub
    ''' <summary>
    ''' The DataSet is discarded. Callers read the result from the dictionaries: a match fills key
    ''' 0, and RowCount shows whether anything was found.
    ''' </summary>
    Public Sub ReadSystemBodiesByID(id As Integer)
        ReadSystemBodies(queryType.WhereClause, "BodyID = " & id)
    End Sub
    ''' <summary>
    ''' Returns the DataSet from the query, or the empty DataSet made here if the query itself
    ''' throws. Callers can also read the same rows through the dictionaries. Any filter text is
    ''' passed in as raw SQL.
    ''' </summary>
    Public Function ReadSystemBodies(queryType As queryType, Optional whereClause As String = "") As DataSet
        Dim dsReturn As New DataSet
        Dim _DB As New aiDBFunctions(sConnString)
        Dim sbSQL As New StringBuilder
        Dim iPos As Integer
        ' Clearing first makes the keys restart at 0, which UpdateSystemBodies and
        ' DeleteSystemBodies rely on when they use key 0.
        Clear()

        sbSQL.Append("SELECT ")
        sbSQL.Append("BodyID, ")
        sbSQL.Append("SystemID, ")
        sbSQL.Append("PlanetaryType, ")
        sbSQL.Append("PlanetSize, ")
        sbSQL.Append("Diameter, ")
        sbSQL.Append("Gravity, ")
        sbSQL.Append("OrganicIndex, ")
        sbSQL.Append("MineralIndex, ")
        sbSQL.Append("AtmosphericPressure, ")
        sbSQL.Append("NumericPressure, ")
        sbSQL.Append("HMRating, ")
        sbSQL.Append("HMCategory, ")
        sbSQL.Append("RadioRating, ")
        sbSQL.Append("RadioCategory, ")
        sbSQL.Append("NMRating, ")
        sbSQL.Append("NMCategory, ")
        sbSQL.Append("IMRating, ")
        sbSQL.Append("IMCategory, ")
        sbSQL.Append("HMExploit, ")
        sbSQL.Append("RadioExploit, ")
        sbSQL.Append("NMExploit, ")
        sbSQL.Append("IMExploit, ")
        sbSQL.Append("EV, ")
        sbSQL.Append("Geology, ")
        sbSQL.Append("Hydrosphere, ")
        sbSQL.Append("HydroPercent, ")
        sbSQL.Append("Biosphere, ")
        sbSQL.Append("Temperature, ")
        sbSQL.Append("OrbitalShell ")
        sbSQL.Append("FROM SystemBodies")

        ' Any queryType other than WhereClause adds no filter, so it behaves like AllRecords.
        Select Case queryType
            Case queryType.AllRecords

            Case queryType.WhereClause
                ' The clause is added as given, so the caller must quote text values. An empty
                ' clause gives " WHERE ", which fails and is logged.
                sbSQL.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Try
            dsReturn = _DB.ExecSQL(sbSQL.ToString, sqlType.ExecuteReader)

            ' A NULL or mistyped column fails the conversion into the typed dictionary. The error
            ' is logged, the dictionaries keep the rows read so far, and _rowCount stays at the 0
            ' that Clear set.
            Do Until iPos = dsReturn.Tables(0).Rows.Count
                Dim drResult As DataRow = dsReturn.Tables(0).Rows(iPos)
                ' Each Item is an Object that is converted to the dictionary's value type when it
                ' is added, which is where the conversion failure described above occurs.
                BodyID.Add(iPos, drResult.Item("BodyID"))
                SystemID.Add(iPos, drResult.Item("SystemID"))
                PlanetaryType.Add(iPos, drResult.Item("PlanetaryType"))
                PlanetSize.Add(iPos, drResult.Item("PlanetSize"))
                Diameter.Add(iPos, drResult.Item("Diameter"))
                Gravity.Add(iPos, drResult.Item("Gravity"))
                OrganicIndex.Add(iPos, drResult.Item("OrganicIndex"))
                MineralIndex.Add(iPos, drResult.Item("MineralIndex"))
                AtmosphericPressure.Add(iPos, drResult.Item("AtmosphericPressure"))
                NumericPressure.Add(iPos, drResult.Item("NumericPressure"))
                HMRating.Add(iPos, drResult.Item("HMRating"))
                HMCategory.Add(iPos, drResult.Item("HMCategory"))
                RadioRating.Add(iPos, drResult.Item("RadioRating"))
                RadioCategory.Add(iPos, drResult.Item("RadioCategory"))
                NMRating.Add(iPos, drResult.Item("NMRating"))
                NMCategory.Add(iPos, drResult.Item("NMCategory"))
                IMRating.Add(iPos, drResult.Item("IMRating"))
                IMCategory.Add(iPos, drResult.Item("IMCategory"))
                HMExploit.Add(iPos, drResult.Item("HMExploit"))
                RadioExploit.Add(iPos, drResult.Item("RadioExploit"))
                NMExploit.Add(iPos, drResult.Item("NMExploit"))
                IMExploit.Add(iPos, drResult.Item("IMExploit"))
                EV.Add(iPos, drResult.Item("EV"))
                Geology.Add(iPos, drResult.Item("Geology"))
                Hydrosphere.Add(iPos, drResult.Item("Hydrosphere"))
                HydroPercent.Add(iPos, drResult.Item("HydroPercent"))
                Biosphere.Add(iPos, drResult.Item("Biosphere"))
                Temperature.Add(iPos, drResult.Item("Temperature"))
                OrbitalShell.Add(iPos, drResult.Item("OrbitalShell"))

                drResult = Nothing
                iPos += 1
            Loop
            ' Set only after every row has loaded, so a non-zero RowCount means the dictionaries
            ' hold the complete result.
            _rowCount = iPos

        Catch ex As Exception
            WriteLog("SQL Executed: " & sbSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
        Finally
            _DB.Close()
        End Try


        Return dsReturn
    End Function
    ''' <summary>
    ''' Matches the values of fieldList, not its keys, against column names; the match is
    ''' case-sensitive and unknown names are ignored. Only the values at key 0 are written. For
    ''' example, {0:"Gravity", 1:"EV"} with Gravity(0)=1.5, EV(0)=3 and BodyID(0)=7 gives "UPDATE
    ''' SystemBodies SET Gravity = 1.5,EV = 3 WHERE BodyID = 7". SystemID and BodyID cannot be set
    ''' here.
    ''' </summary>
    Public Function UpdateSystemBodies(fieldList As Dictionary(Of Integer, String)) As Boolean
        Dim _DB As New aiDBFunctions(sConnString)
        Dim sbSQL As New StringBuilder

        sbSQL.Append("UPDATE SystemBodies ")
        sbSQL.Append("SET ")
        If fieldList.ContainsValue("PlanetaryType") Then sbSQL.AppendFormat("PlanetaryType = '{0}',", SqlText(PlanetaryType(0)))
        If fieldList.ContainsValue("PlanetSize") Then sbSQL.AppendFormat("PlanetSize = '{0}',", SqlText(PlanetSize(0)))
        If fieldList.ContainsValue("Diameter") Then sbSQL.AppendFormat("Diameter = {0},", Diameter(0))
        If fieldList.ContainsValue("Gravity") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "Gravity = {0},", Gravity(0))
        If fieldList.ContainsValue("OrganicIndex") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "OrganicIndex = {0},", OrganicIndex(0))
        If fieldList.ContainsValue("MineralIndex") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "MineralIndex = {0},", MineralIndex(0))
        If fieldList.ContainsValue("AtmosphericPressure") Then sbSQL.AppendFormat("AtmosphericPressure = '{0}',", SqlText(AtmosphericPressure(0)))
        If fieldList.ContainsValue("NumericPressure") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "NumericPressure = {0},", NumericPressure(0))
        If fieldList.ContainsValue("HMRating") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "HMRating = {0},", HMRating(0))
        If fieldList.ContainsValue("HMCategory") Then sbSQL.AppendFormat("HMCategory = '{0}',", SqlText(HMCategory(0)))
        If fieldList.ContainsValue("RadioRating") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "RadioRating = {0},", RadioRating(0))
        If fieldList.ContainsValue("RadioCategory") Then sbSQL.AppendFormat("RadioCategory = '{0}',", SqlText(RadioCategory(0)))
        If fieldList.ContainsValue("NMRating") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "NMRating = {0},", NMRating(0))
        If fieldList.ContainsValue("NMCategory") Then sbSQL.AppendFormat("NMCategory = '{0}',", SqlText(NMCategory(0)))
        If fieldList.ContainsValue("IMRating") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "IMRating = {0},", IMRating(0))
        If fieldList.ContainsValue("IMCategory") Then sbSQL.AppendFormat("IMCategory = '{0}',", SqlText(IMCategory(0)))
        If fieldList.ContainsValue("HMExploit") Then sbSQL.AppendFormat("HMExploit = {0},", HMExploit(0))
        If fieldList.ContainsValue("RadioExploit") Then sbSQL.AppendFormat("RadioExploit = {0},", RadioExploit(0))
        If fieldList.ContainsValue("NMExploit") Then sbSQL.AppendFormat("NMExploit = {0},", NMExploit(0))
        If fieldList.ContainsValue("IMExploit") Then sbSQL.AppendFormat("IMExploit = {0},", IMExploit(0))
        If fieldList.ContainsValue("EV") Then sbSQL.AppendFormat("EV = {0},", EV(0))
        If fieldList.ContainsValue("Geology") Then sbSQL.AppendFormat("Geology = '{0}',", SqlText(Geology(0)))
        If fieldList.ContainsValue("Hydrosphere") Then sbSQL.AppendFormat("Hydrosphere = '{0}',", SqlText(Hydrosphere(0)))
        If fieldList.ContainsValue("HydroPercent") Then sbSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "HydroPercent = {0},", HydroPercent(0))
        If fieldList.ContainsValue("Biosphere") Then sbSQL.AppendFormat("Biosphere = '{0}',", SqlText(Biosphere(0)))
        If fieldList.ContainsValue("Temperature") Then sbSQL.AppendFormat("Temperature = '{0}',", SqlText(Temperature(0)))
        ' As the last column, OrbitalShell carries no trailing comma. The trim below handles a
        ' comma left by any earlier column.
        If fieldList.ContainsValue("OrbitalShell") Then sbSQL.AppendFormat("OrbitalShell = {0}", OrbitalShell(0))

        'if the last character is a "," then remove before complete
        Dim cLast As Char = sbSQL(sbSQL.Length - 1)
        ' If no listed name matched, the text ends in "SET " with no comma, so the statement runs
        ' with an empty SET, fails, is logged, and False is returned.
        If cLast = "," Then sbSQL.Length = sbSQL.Length - 1

        ' This lookup and the value lookups above run outside the Try. If key 0 is missing,
        ' KeyNotFoundException reaches the caller without being logged.
        sbSQL.AppendFormat(" WHERE BodyID = {0}", BodyID(0))
        Try
            _DB.ExecSQL(sbSQL.ToString, sqlType.NonQuery)
            ' Only the update logs successful statements, at verbose level, to the system log.
            WriteLog("SQL Executed: " & sbSQL.ToString, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Verbose)
            Return True
        Catch ex As Exception
            WriteLog("SQL Executed: " & sbSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            Return False
        Finally
            _DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' Deletes only the database row for BodyID(0); other loaded rows stay in the table. The
    ''' dictionaries are not changed, so they still hold the deleted row. True means the statement
    ''' ran, not that a row matched. A missing key 0 throws before the Try.
    ''' </summary>
    Public Function DeleteSystemBodies() As Boolean
        Dim _DB As New aiDBFunctions(sConnString)
        Dim sbSQL As New StringBuilder

        sbSQL.Append("DELETE FROM SystemBodies ")
        sbSQL.AppendFormat("WHERE BodyID = {0}", BodyID(0))
        Try
            _DB.ExecSQL(sbSQL.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            WriteLog("SQL Executed: " & sbSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            Return False
        Finally
            _DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Doubles each apostrophe so the value stays inside a single-quoted SQL literal; for example,
    ''' "Earth's" becomes "Earth''s".
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function
#End Region

End Class
