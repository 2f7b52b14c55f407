' Loads rows of the Races table into parallel dictionaries keyed by row index, and writes single
' races back. ReadRaces clears everything, then fills every dictionary with keys 0 to n-1, one per
' row. CreateRaces, UpdateRaces and DeleteRaces act only on the entries at index 0, so a caller
' fills or reads index 0 before calling them. Each method opens its own aiDBFunctions connection
' from sConnString and closes it in Finally. SQL errors inside the Try blocks are written to the
' errors log rather than thrown.
Imports System.Text
Imports AICore_General
Imports AICore_General.aiGlobals
Imports AICore_General.aiUtilities

Public Class crudRaces
    ''' <summary>
    ''' Set only by ReadRaces after a full read, and reset to 0 by Clear.
    ''' </summary>
    Private _rowCount As Integer
    Public ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property
    ''' <summary>
    ''' Counts every row in the table on each get, whatever this instance has loaded. Unlike the
    ''' methods below it has no Try, so a database error reaches the caller.
    ''' </summary>
    Public ReadOnly Property MaxRows As Integer
        Get
            Dim qDB As New aiDBFunctions(sConnString)
            Dim ds As DataSet = qDB.ExecSQL("SELECT * FROM Races", sqlType.ExecuteReader)
            qDB.Close()
            Return ds.Tables(0).Rows.Count
        End Get
    End Property

    ''' <summary>
    ''' Every dictionary is created here so that Clear and the Add calls in ReadRaces never meet
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        RaceID = New Dictionary(Of Integer, Integer)
        RaceName = New Dictionary(Of Integer, String)
        RacePlural = New Dictionary(Of Integer, String)
        RaceAdjective = New Dictionary(Of Integer, String)
        Willpower = New Dictionary(Of Integer, Integer)
        Arrogance = New Dictionary(Of Integer, Integer)
        Aggressiveness = New Dictionary(Of Integer, Integer)
        Xenophobia = New Dictionary(Of Integer, Integer)
        Atmosphere = New Dictionary(Of Integer, Integer)
        ImageName = New Dictionary(Of Integer, String)
        ' GovtScope and GovtMod are keyed by the string form of the row index, such as "0", while
        ' every other dictionary uses Integer keys.
        GovtScope = New Dictionary(Of String, AICore_General.aiGlobals.govtScope)
        GovtMod = New Dictionary(Of String, AICore_General.aiGlobals.govtModifier)
        FlagName = New Dictionary(Of Integer, String)
        GroundMod = New Dictionary(Of Integer, Integer)
        IntelMod = New Dictionary(Of Integer, Integer)
        SpaceMod = New Dictionary(Of Integer, Integer)
        ResearchMod = New Dictionary(Of Integer, Integer)
        TaxRate = New Dictionary(Of Integer, Double)
        IsPlayer = New Dictionary(Of Integer, Integer)
        RaceColor = New Dictionary(Of Integer, String)
        NamePattern = New Dictionary(Of Integer, String)
    End Sub

    Public Property RaceID As Dictionary(Of Integer, Integer)
    Public Property RaceName As Dictionary(Of Integer, String)
    Public Property RacePlural As Dictionary(Of Integer, String)
    Public Property RaceAdjective As Dictionary(Of Integer, String)
    Public Property Willpower As Dictionary(Of Integer, Integer)
    Public Property Arrogance As Dictionary(Of Integer, Integer)
    Public Property Aggressiveness As Dictionary(Of Integer, Integer)
    Public Property Xenophobia As Dictionary(Of Integer, Integer)
    Public Property Atmosphere As Dictionary(Of Integer, Integer)
    Public Property ImageName As Dictionary(Of Integer, String)
    Public Property GovtScope As Dictionary(Of String, AICore_General.aiGlobals.govtScope)
    Public Property GovtMod As Dictionary(Of String, AICore_General.aiGlobals.govtModifier)
    Public Property FlagName As Dictionary(Of Integer, String)
    Public Property GroundMod As Dictionary(Of Integer, Integer)
    Public Property IntelMod As Dictionary(Of Integer, Integer)
    Public Property SpaceMod As Dictionary(Of Integer, Integer)
    Public Property ResearchMod As Dictionary(Of Integer, Integer)
    Public Property TaxRate As Dictionary(Of Integer, Double)
    Public Property IsPlayer As Dictionary(Of Integer, Integer)
    Public Property RaceColor As Dictionary(Of Integer, String)
    Public Property NamePattern As Dictionary(Of Integer, String)

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Rin becomes
    ''' O''Rin; Nothing becomes an empty literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' ReadRaces calls this first, so a read never mixes old and new rows.
    ''' </summary>
    Public Sub Clear()
        RaceID.Clear()
        RaceName.Clear()
        RacePlural.Clear()
        RaceAdjective.Clear()
        Willpower.Clear()
        Arrogance.Clear()
        Aggressiveness.Clear()
        Xenophobia.Clear()
        Atmosphere.Clear()
        ImageName.Clear()
        GovtScope.Clear()
        GovtMod.Clear()
        FlagName.Clear()
        GroundMod.Clear()
        IntelMod.Clear()
        SpaceMod.Clear()
        ResearchMod.Clear()
        TaxRate.Clear()
        IsPlayer.Clear()
        RaceColor.Clear()
        NamePattern.Clear()
        _rowCount = 0
    End Sub
    ''' <summary>
    ''' Inserts the race held at index 0 and leaves RaceID out, so the database assigns it. The SQL
    ''' is built before the Try, so a dictionary with no index 0 throws KeyNotFoundException to the
    ''' caller instead of being logged.
    ''' </summary>
    Public Sub CreateRaces()
        Dim DB As New aiDBFunctions(sConnString)
        Dim sql As New StringBuilder
        sql.Append("INSERT INTO Races ")
        sql.Append("(RaceName, RacePlural, RaceAdjective, ")
        sql.Append("Willpower, Arrogance, Aggressiveness, Xenophobia, ")
        sql.Append("Atmosphere, ImageName, GovtScope, GovtMod, ")
        sql.Append("FlagName, IntelMod, GroundCombatMod, SpaceCombatMod, ")
        sql.Append("ResearchMod, TaxRate, IsPlayer, RGB, NamePattern) ")
        sql.Append("VALUES ")

        sql.AppendFormat("('{0}', ", SqlText(RaceName(0)))
        sql.AppendFormat("'{0}', ", SqlText(RacePlural(0)))
        sql.AppendFormat("'{0}', ", SqlText(RaceAdjective(0)))
        sql.AppendFormat("{0}, ", Willpower(0))
        sql.AppendFormat("{0}, ", Arrogance(0))
        sql.AppendFormat("{0}, ", Aggressiveness(0))
        sql.AppendFormat("{0}, ", Xenophobia(0))
        sql.AppendFormat("{0}, ", Atmosphere(0))
        sql.AppendFormat("'{0}', ", SqlText(ImageName(0)))
        ' The enum is written as its integer value. Here the integer 0 is converted to the string
        ' key "0" that ReadRaces uses.
        sql.AppendFormat("'{0}', ", CInt(GovtScope(0)))
        sql.AppendFormat("'{0}', ", CInt(GovtMod(0)))
        sql.AppendFormat("'{0}', ", SqlText(FlagName(0)))
        sql.AppendFormat("{0}, ", IntelMod(0))
        sql.AppendFormat("{0}, ", GroundMod(0))
        sql.AppendFormat("{0}, ", SpaceMod(0))
        sql.AppendFormat("{0}, ", ResearchMod(0))
        ' InvariantCulture keeps the decimal point a period, so 0.15 is written as 0.15. Under a
        ' comma-decimal culture it would come out as 0,15 and split into two SQL values.
        sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", TaxRate(0))
        sql.AppendFormat("{0}, ", IsPlayer(0))
        sql.AppendFormat("'{0}', ", SqlText(RaceColor(0)))
        sql.AppendFormat("'{0}')", SqlText(NamePattern(0)))

        Try
            DB.ExecSQL(sql.ToString, sqlType.NonQuery)
            'load the auto incremented RaceID back into the class
            'so we know what it is.
            Dim ds As DataSet = DB.ExecSQL("SELECT last_insert_rowid();",
                sqlType.ExecuteReader)
            ' last_insert_rowid() is SQLite's rowid of the last insert on this same connection,
            ' which is why it runs on DB before Close.
            RaceID(0) = CInt(ds.Tables(0).Rows(0)(0))
        Catch ex As Exception
            ' On failure RaceID(0) keeps whatever value it held before the call.
            WriteLog("SQL Executed: " + sql.ToString,
                     logFiles.ErrorsLog)
            WriteLog("Error: " + ex.Message,
                     logFiles.ErrorsLog)
        Finally
            DB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' AllRecords adds nothing to the SELECT. WhereClause appends whereClause as is after WHERE, so
    ''' the caller supplies a complete SQL condition with its own quoting.
    ''' </summary>
    Public Sub ReadRaces(ByVal queryType As queryType,
                         Optional ByVal whereClause As String = "")
        Dim DB As New aiDBFunctions(sConnString)
        Dim sql As New StringBuilder
        Clear()
        sql.Append("SELECT ")
        sql.Append("RaceID, RaceName, RacePlural, RaceAdjective, ")
        sql.Append("Willpower, Arrogance, Aggressiveness, Xenophobia, ")
        sql.Append("Atmosphere, ImageName, GovtScope, GovtMod, ")
        sql.Append("FlagName, IntelMod, GroundCombatMod, ")
        sql.Append("SpaceCombatMod, ResearchMod, TaxRate, IsPlayer, RGB, NamePattern ")
        sql.Append("FROM Races")
        Select Case queryType
            Case queryType.AllRecords
            Case queryType.WhereClause
                sql.AppendFormat(" WHERE {0}", whereClause)
        End Select
        Try
            Dim ds As DataSet
            ds = DB.ExecSQL(sql.ToString, sqlType.ExecuteReader)
            Dim i As Integer
            Dim rowData As DataRow

            ' i starts at 0, so rows land at keys 0, 1, 2 and so on, in the order the query
            ' returns them. Three rows give keys 0 to 2 and RowCount 3; no rows leave every
            ' dictionary empty and RowCount 0.
            While i <> ds.Tables(0).Rows.Count
                rowData = ds.Tables(0).Rows(i)
                ' A NULL column makes CType throw. The Catch then logs the error, leaves the
                ' dictionaries partly filled and leaves RowCount at the 0 that Clear set.
                RaceID.Add(i, CType(rowData.Item("RaceID"), Integer))
                RaceName.Add(i, CType(rowData.Item("RaceName"), String))
                RacePlural.Add(i, CType(rowData.Item("RacePlural"), String))
                RaceAdjective.Add(i, CType(rowData.Item("RaceAdjective"), String))
                Willpower.Add(i, CType(rowData.Item("Willpower"), Integer))
                Arrogance.Add(i, CType(rowData.Item("Arrogance"), Integer))
                Aggressiveness.Add(i, CType(rowData.Item("Aggressiveness"), Integer))
                Xenophobia.Add(i, CType(rowData.Item("Xenophobia"), Integer))
                Atmosphere.Add(i, CType(rowData.Item("Atmosphere"), Integer))
                ImageName.Add(i, CType(rowData.Item("ImageName"), String))
                ' CStr(i) turns row 0 into the key "0", matching the string-keyed dictionaries.
                GovtScope.Add(CStr(i), CType(rowData.Item("GovtScope"), AICore_General.aiGlobals.govtScope))
                GovtMod.Add(CStr(i), CType(rowData.Item("GovtMod"), AICore_General.aiGlobals.govtModifier))
                FlagName.Add(i, CType(rowData.Item("FlagName"), String))
                IntelMod.Add(i, CType(rowData.Item("IntelMod"), Integer))
                ' The GroundCombatMod and SpaceCombatMod columns feed GroundMod and SpaceMod, and
                ' RGB below feeds RaceColor.
                GroundMod.Add(i, CType(rowData.Item("GroundCombatMod"), Integer))
                SpaceMod.Add(i, CType(rowData.Item("SpaceCombatMod"), Integer))
                ResearchMod.Add(i, CType(rowData.Item("ResearchMod"), Integer))
                TaxRate.Add(i, CType(rowData.Item("TaxRate"), Double))
                IsPlayer.Add(i, CType(rowData.Item("IsPlayer"), Integer))
                RaceColor.Add(i, CType(rowData.Item("RGB"), String))
                NamePattern.Add(i, CType(rowData.Item("NamePattern"), String))

                rowData = Nothing
                i += 1
            End While
            ' RowCount reflects this instance's last successful read.
            _rowCount = i
        Catch ex As Exception
            WriteLog("SQL Executed: " + sql.ToString,
                    logFiles.ErrorsLog)
            WriteLog("Error: " + ex.Message,
                     logFiles.ErrorsLog)

        Finally
            DB.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Builds a condition such as "RaceID = 7", so the matching row lands at index 0, the index the
    ''' write methods use. If no row matches, the dictionaries are empty and later reads of index 0
    ''' throw.
    ''' </summary>
    Public Sub ReadRacesByID(ByVal id As Integer)
        ReadRaces(queryType.WhereClause, "RaceID = " + CStr(id))
    End Sub
    ''' <summary>
    ''' Only the values of fieldList matter; its keys are ignored. Each value must be a database
    ''' column name, so GroundCombatMod, SpaceCombatMod and RGB are used rather than the property
    ''' names. Each listed column is set from the entry at index 0.
    ''' </summary>
    Public Function UpdateRaces(ByVal fieldList As Dictionary(Of Integer, String)) As Boolean
        Dim DB As New aiDBFunctions(sConnString)
        Dim sql As New StringBuilder
        sql.Append("UPDATE Races ")
        sql.Append("SET ")
        If fieldList.ContainsValue("RaceID") Then sql.AppendFormat("RaceID={0},", RaceID(0))
        If fieldList.ContainsValue("RaceName") Then sql.AppendFormat("RaceName='{0}',", SqlText(RaceName(0)))
        If fieldList.ContainsValue("RacePlural") Then sql.AppendFormat("RacePlural='{0}',", SqlText(RacePlural(0)))
        If fieldList.ContainsValue("RaceAdjective") Then sql.AppendFormat("RaceAdjective='{0}',", SqlText(RaceAdjective(0)))
        If fieldList.ContainsValue("Willpower") Then sql.AppendFormat("Willpower={0},", Willpower(0))
        If fieldList.ContainsValue("Arrogance") Then sql.AppendFormat("Arrogance={0},", Arrogance(0))
        If fieldList.ContainsValue("Xenophobia") Then sql.AppendFormat("Xenophobia={0},", Xenophobia(0))
        If fieldList.ContainsValue("Aggressiveness") Then sql.AppendFormat("Aggressiveness={0},", Aggressiveness(0))
        If fieldList.ContainsValue("Atmosphere") Then sql.AppendFormat("Atmosphere={0},", Atmosphere(0))
        If fieldList.ContainsValue("ImageName") Then sql.AppendFormat("ImageName='{0}',", SqlText(ImageName(0)))
        If fieldList.ContainsValue("GovtScope") Then sql.AppendFormat("GovtScope={0},", CInt(GovtScope(0)))
        If fieldList.ContainsValue("GovtMod") Then sql.AppendFormat("GovtMod={0},", CInt(GovtMod(0)))
        If fieldList.ContainsValue("FlagName") Then sql.AppendFormat("FlagName='{0}',", SqlText(FlagName(0)))
        If fieldList.ContainsValue("IntelMod") Then sql.AppendFormat("IntelMod={0},", IntelMod(0))
        If fieldList.ContainsValue("GroundCombatMod") Then sql.AppendFormat("GroundCombatMod={0},", GroundMod(0))
        If fieldList.ContainsValue("SpaceCombatMod") Then sql.AppendFormat("SpaceCombatMod={0},", SpaceMod(0))
        If fieldList.ContainsValue("ResearchMod") Then sql.AppendFormat("ResearchMod={0},", ResearchMod(0))
        If fieldList.ContainsValue("TaxRate") Then sql.AppendFormat(Globalization.CultureInfo.InvariantCulture, "TaxRate={0},", TaxRate(0))
        If fieldList.ContainsValue("IsPlayer") Then sql.AppendFormat("IsPlayer={0},", IsPlayer(0))
        If fieldList.ContainsValue("RGB") Then sql.AppendFormat("RGB='{0}',", SqlText(RaceColor(0)))
        ' NamePattern is the only assignment without a trailing comma, which is why the comma
        ' check below is needed. For fieldList values "Willpower" and "TaxRate", the text "SET
        ' Willpower=5,TaxRate=0.2," loses its last comma before WHERE is added.
        If fieldList.ContainsValue("NamePattern") Then sql.AppendFormat("NamePattern='{0}'", SqlText(NamePattern(0)))
        If sql(sql.Length - 1) = "," Then
            sql.Length = sql.Length - 1
        End If
        ' The row is found by RaceID(0). If "RaceID" is also in fieldList, the SET writes that
        ' same value, so the key does not change.
        sql.AppendFormat(" WHERE RaceID = {0}", RaceID(0))

        Try
            ' The statement is logged to the system log at currentLogLevel before it runs, so a
            ' successful update also leaves a record.
            WriteLog("SQL Executed: " + sql.ToString,
                     logFiles.SystemLog,
                     currentLogLevel)
            DB.ExecSQL(sql.ToString, sqlType.NonQuery)
            ' Assigning to the function name sets the return value, which Finally does not change.
            UpdateRaces = True
        Catch ex As Exception
            WriteLog("SQL Executed: " + sql.ToString,
                     logFiles.ErrorsLog)
            WriteLog("Error: " + ex.Message,
                     logFiles.ErrorsLog)
            UpdateRaces = False
        Finally
            DB.Close()
        End Try

    End Function
    ''' <summary>
    ''' No return type is declared, so the Boolean comes back as Object. Only the database row
    ''' matching RaceID(0) is deleted; the loaded dictionaries keep their entries. The SQL is built
    ''' before the Try, so a missing index 0 throws to the caller.
    ''' </summary>
    Public Function DeleteRaces()
        Dim DB As New aiDBFunctions(sConnString)
        Dim sql As New StringBuilder
        sql.Append("DELETE FROM Races ")
        sql.AppendFormat("WHERE RaceID = {0}", RaceID(0))

        Try
            DB.ExecSQL(sql.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            WriteLog("SQL Executed: " + sql.ToString,
                     logFiles.ErrorsLog)
            WriteLog("Error: " + ex.Message,
                     logFiles.ErrorsLog)
            Return False
        Finally
            DB.Close()
        End Try
    End Function
End Class
