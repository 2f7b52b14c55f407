' Loads, inserts, updates and deletes rows of the Personality table through a set of parallel
' dictionaries, one per column, all keyed by the same row index. ReadPersonalities clears every
' dictionary and then fills keys 0 to n-1 in result order, so a given key names one row across all
' columns. CreatePersonalities, UpdatePersonalities and DeletePersonalities act on key 0 alone. A
' caller sets or reads that key first and then calls the write method. Each method opens its own
' aiDBFunctions connection from aiGlobals.sConnString and closes it in a Finally block, so no
' connection outlives a call.
Imports System.Text
Imports AICore_General

''' <summary>
''' Each public dictionary is one column of the Personality table; the integer key is a row
''' position, not the PersonalityID, which is held as a value in PersonalityID.
''' </summary>
Public Class crudPersonalities
    ''' <summary>
    ''' The count from this instance's most recent successful read; Clear sets it to 0, so a
    ''' failed read leaves 0.
    ''' </summary>
    Private _rowCount As Integer

    ' Data Members.
    Public Property PersonalityID As Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Like the other dictionaries, this holds one entry per row read; writes use only the entry
    ''' under key 0.
    ''' </summary>
    Public Property PersonalityName As Dictionary(Of Integer, String)
    Public Property Age As Dictionary(Of Integer, Integer)
    Public Property Willpower As Dictionary(Of Integer, Integer)
    Public Property Arrogance As Dictionary(Of Integer, Integer)
    Public Property Aggressiveness As Dictionary(Of Integer, Integer)
    Public Property Xenophobia As Dictionary(Of Integer, Integer)
    Public Property Intelligence As Dictionary(Of Integer, Integer)
    Public Property Strength As Dictionary(Of Integer, Integer)
    Public Property PTrait1 As Dictionary(Of Integer, String)
    Public Property PTrait2 As Dictionary(Of Integer, String)
    Public Property NTrait As Dictionary(Of Integer, String)
    Public Property Alive As Dictionary(Of Integer, Boolean)
    Public Property InitMod As Dictionary(Of Integer, Integer)
    Public Property IncomeMod As Dictionary(Of Integer, Integer)
    Public Property RPBonus As Dictionary(Of Integer, Integer)
    Public Property EspionageMod As Dictionary(Of Integer, Integer)
    Public Property AttackMod As Dictionary(Of Integer, Integer)
    Public Property DefenseMod As Dictionary(Of Integer, Integer)
    Public Property JumpMod As Dictionary(Of Integer, Integer)
    Public Property CostMod As Dictionary(Of Integer, Integer)
    Public Property XPRate As Dictionary(Of Integer, Double)
    Public Property Experience As Dictionary(Of Integer, Integer)
    Public Property Loyalty As Dictionary(Of Integer, Integer)
    Public Property BirthDate As Dictionary(Of Integer, Date)
    Public Property GameID As Dictionary(Of Integer, Integer)

    ' Returns the highest number of records read in.
    Public ReadOnly Property MaxRows() As Integer
        Get
            ' Runs a full SELECT over the whole table on every access, so the count reflects the
            ' database now, not the last ReadPersonalities call or its filter.
            Dim DBFunctions As New aiDBFunctions(aiGlobals.sConnString)
            Dim readPers As DataSet
            readPers = DBFunctions.ExecSQL("SELECT * FROM Personality", sqlType.ExecuteReader)

            DBFunctions.Close()

            ' The ExecuteReader result is taken to hold the query's rows in its first table.
            Return readPers.Tables(0).Rows.Count()
        End Get
    End Property

    ' Returns how many rows were read in last.
    Public ReadOnly Property RowCount() As Integer
        Get
            ' Unlike MaxRows, this touches no database; it reports the count cached by the last
            ' read.
            RowCount = _rowCount
        End Get
    End Property

    ''' <summary>
    ''' All dictionaries must exist before Clear, ReadPersonalities or any write runs, since those
    ''' call members on every one of them.
    ''' </summary>
    Public Sub New()
        ' Initialize Data Attributes.
        PersonalityID = New Dictionary(Of Integer, Integer)
        PersonalityName = New Dictionary(Of Integer, String)
        Age = New Dictionary(Of Integer, Integer)
        Willpower = New Dictionary(Of Integer, Integer)
        Arrogance = New Dictionary(Of Integer, Integer)
        Aggressiveness = New Dictionary(Of Integer, Integer)
        Xenophobia = New Dictionary(Of Integer, Integer)
        Intelligence = New Dictionary(Of Integer, Integer)
        Strength = New Dictionary(Of Integer, Integer)
        PTrait1 = New Dictionary(Of Integer, String)
        PTrait2 = New Dictionary(Of Integer, String)
        NTrait = New Dictionary(Of Integer, String)
        Alive = New Dictionary(Of Integer, Boolean)
        InitMod = New Dictionary(Of Integer, Integer)
        IncomeMod = New Dictionary(Of Integer, Integer)
        RPBonus = New Dictionary(Of Integer, Integer)
        EspionageMod = New Dictionary(Of Integer, Integer)
        AttackMod = New Dictionary(Of Integer, Integer)
        DefenseMod = New Dictionary(Of Integer, Integer)
        JumpMod = New Dictionary(Of Integer, Integer)
        CostMod = New Dictionary(Of Integer, Integer)
        XPRate = New Dictionary(Of Integer, Double)
        Experience = New Dictionary(Of Integer, Integer)
        Loyalty = New Dictionary(Of Integer, Integer)
        BirthDate = New Dictionary(Of Integer, Date)
        GameID = New Dictionary(Of Integer, Integer)
    End Sub

    ''' <summary>
    ''' ReadPersonalities relies on this before each load: Dictionary.Add throws on a key already
    ''' present, so stale keys 0..n-1 would break a second read.
    ''' </summary>
    Public Sub Clear()
        PersonalityID.Clear()
        PersonalityName.Clear()
        Age.Clear()
        Willpower.Clear()
        Arrogance.Clear()
        Aggressiveness.Clear()
        Xenophobia.Clear()
        Intelligence.Clear()
        Strength.Clear()
        PTrait1.Clear()
        PTrait2.Clear()
        NTrait.Clear()
        Alive.Clear()
        InitMod.Clear()
        IncomeMod.Clear()
        RPBonus.Clear()
        EspionageMod.Clear()
        AttackMod.Clear()
        DefenseMod.Clear()
        JumpMod.Clear()
        CostMod.Clear()
        XPRate.Clear()
        Experience.Clear()
        Loyalty.Clear()
        BirthDate.Clear()
        GameID.Clear()
        ' Resetting the count here is what leaves RowCount at 0 when a later read fails part way.
        _rowCount = 0
    End Sub

    ' CREATE: Creates a new record in the DB.
    Public Sub CreatePersonalities()
        ' Every value comes from key 0, so each dictionary must hold key 0 before the call. A
        ' missing key throws while the SQL is built, outside the Try, and reaches the caller
        ' unlogged.
        Dim DBFunctions As New aiDBFunctions(aiGlobals.sConnString)
        Dim strSQL As New StringBuilder

        ' Build strSQL.
        strSQL.Append("INSERT INTO Personality (PersonalityName, Age, Willpower, Arrogance, Aggressiveness, Xenophobia, Intelligence, Strength, PTrait1, PTrait2, NTrait, Experience, Alive, InitMod, IncomeMod, RPBonus, EspionageMod, AttackMod, DefenseMod, JumpMod, Loyalty, CostMod, XPRate, Birthdate, GameID)")
        strSQL.Append(" VALUES ")
        ' Doubling each single quote keeps the text inside its SQL literal, e.g. O'Neil is written
        ' as 'O''Neil'.
        strSQL.AppendFormat("('{0}', ", Replace(PersonalityName(0), "'", "''"))
        strSQL.AppendFormat("{0}, ", Age(0))
        strSQL.AppendFormat("{0}, ", Willpower(0))
        strSQL.AppendFormat("{0}, ", Arrogance(0))
        strSQL.AppendFormat("{0}, ", Aggressiveness(0))
        strSQL.AppendFormat("{0}, ", Xenophobia(0))
        strSQL.AppendFormat("{0}, ", Intelligence(0))
        strSQL.AppendFormat("{0}, ", Strength(0))
        strSQL.AppendFormat("'{0}', ", Replace(PTrait1(0), "'", "''"))
        strSQL.AppendFormat("'{0}', ", Replace(PTrait2(0), "'", "''"))
        strSQL.AppendFormat("'{0}', ", Replace(NTrait(0), "'", "''"))
        strSQL.AppendFormat("{0}, ", Experience(0))
        ' A Boolean formats as True or False, so this column is written as the quoted text 'True'
        ' or 'False'.
        strSQL.AppendFormat("'{0}', ", Alive(0))
        strSQL.AppendFormat("{0}, ", InitMod(0))
        strSQL.AppendFormat("{0}, ", IncomeMod(0))
        strSQL.AppendFormat("{0}, ", RPBonus(0))
        strSQL.AppendFormat("{0}, ", EspionageMod(0))
        strSQL.AppendFormat("{0}, ", AttackMod(0))
        strSQL.AppendFormat("{0}, ", DefenseMod(0))
        strSQL.AppendFormat("{0}, ", JumpMod(0))
        strSQL.AppendFormat("{0}, ", Loyalty(0))
        strSQL.AppendFormat("{0}, ", CostMod(0))
        ' Invariant culture keeps a period as the decimal separator, e.g. 1.5 rather than 1,5
        ' under a comma-decimal culture. The other numeric fields are integers and need no
        ' culture.
        strSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", XPRate(0))
        ' The Date is written inside quotes using the current culture's default date and time
        ' pattern, so the stored text depends on the machine's regional settings.
        strSQL.AppendFormat("'{0}',", BirthDate(0))
        strSQL.AppendFormat("{0})", GameID(0))
        Try
            ' last_insert_rowid() is an SQLite function that reports the last row inserted on this
            ' same connection. The ID lookup must run on DBFunctions before Close, or it no longer
            ' refers to this insert.
            DBFunctions.ExecSQL(strSQL.ToString(), sqlType.NonQuery)
            ' Only a successful insert is recorded in the data log; failures go to the errors log
            ' below.
            aiUtilities.WriteLog("SQL Executed: " & strSQL.ToString, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Normal)

            ' Insert Successful - Get Personality ID of last record created.
            Dim dsReadPers As DataSet = DBFunctions.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)
            ' The new ID is stored under key 0, with the values it was made from.
            PersonalityID(0) = CInt(dsReadPers.Tables(0).Rows(0).Item(0))
        Catch ex As Exception
            ' No exception reaches the caller. After a failure PersonalityID(0) keeps whatever it
            ' held before, and that is the only sign left to the caller.
            aiUtilities.WriteLog("SQL Executed: " & strSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
        Finally
            ' Runs on both the success and failure paths, so the connection opened above is always
            ' released.
            DBFunctions.Close()
        End Try

    End Sub

    ' READ: Fetches individual record(s) from database.
    Public Sub ReadPersonalitiesByGameID(ByVal id As Integer)
        ' The integer is concatenated into the condition, e.g. id 7 gives "GameID = 7", which can
        ' match many rows.
        ReadPersonalities(queryType.WhereClause, "GameID = " & id)
    End Sub

    Public Sub ReadPersonalitiesByID(ByVal id As Integer)
        ' PersonalityID selects at most one row, so on success the result sits under key 0, the
        ' key the write methods use.
        ReadPersonalities(queryType.WhereClause, "PersonalityID = " & id)
    End Sub

    ''' <summary>
    ''' The column list is fixed, so each name read in the loop below exists in the result.
    ''' whereClause is ignored unless queryType is WhereClause.
    ''' </summary>
    Public Sub ReadPersonalities(ByVal queryType As queryType, Optional ByVal whereClause As String = "")
        Dim DBFunctions As New aiDBFunctions(aiGlobals.sConnString)
        Dim readPers As DataSet
        Dim i As Integer
        Dim strSQL As New StringBuilder

        ' Clear our data members in case we've called this Sub before. We don't want duplicate data.
        Me.Clear()

        ' Our base Query Statement.
        strSQL.Append("SELECT PersonalityID, PersonalityName, Age, Willpower, Arrogance, Aggressiveness, Xenophobia, Intelligence, Strength, PTrait1, PTrait2, NTrait, Experience, Alive, InitMod, IncomeMod, RPBonus, EspionageMod, AttackMod, DefenseMod, JumpMod, Loyalty, CostMod, XPRate, BirthDate, GameID FROM Personality")

        ' Modify strSQL based on Query Type.
        Select Case queryType
            ' We just want every record, don't modify the SQL.
            Case queryType.AllRecords
                ' We want only records with certain value(s), use a where clause.
            Case queryType.WhereClause
                ' The condition is inserted verbatim after WHERE, so the caller must pass a
                ' complete SQL condition.
                strSQL.AppendFormat(" WHERE {0}", whereClause)
        End Select

        ' A failure anywhere below is logged and swallowed; the caller sees it only through
        ' RowCount staying 0.
        Try
            readPers = DBFunctions.ExecSQL(strSQL.ToString(), sqlType.ExecuteReader)

            i = 0
            ' Rows are visited in result order. With 3 rows, keys 0, 1 and 2 are added to every
            ' dictionary, and i ends at 3.
            While i <> readPers.Tables(0).Rows.Count
                With readPers.Tables(0).Rows(i)
                    ' Read the data into our data members.
                    PersonalityID.Add(i, CInt(.Item("PersonalityID")))
                    ' CStr and the other conversions throw on a NULL column. The catch then leaves
                    ' earlier rows in the dictionaries while _rowCount stays 0 from Clear.
                    PersonalityName.Add(i, CStr(.Item("PersonalityName")))
                    Age.Add(i, CInt(.Item("Age")))
                    Willpower.Add(i, CInt(.Item("Willpower")))
                    Arrogance.Add(i, CInt(.Item("Arrogance")))
                    Aggressiveness.Add(i, CInt(.Item("Aggressiveness")))
                    Xenophobia.Add(i, CInt(.Item("Xenophobia")))
                    Intelligence.Add(i, CInt(.Item("Intelligence")))
                    Strength.Add(i, CInt(.Item("Strength")))
                    PTrait1.Add(i, CStr(.Item("PTrait1")))
                    PTrait2.Add(i, CStr(.Item("PTrait2")))
                    NTrait.Add(i, CStr(.Item("NTrait")))
                    Experience.Add(i, CInt(.Item("Experience")))
                    ' CBool accepts the stored value whether it comes back as a number, a Boolean
                    ' or text such as "True".
                    Alive.Add(i, CBool(.Item("Alive")))
                    InitMod.Add(i, CInt(.Item("InitMod")))
                    IncomeMod.Add(i, CInt(.Item("IncomeMod")))
                    RPBonus.Add(i, CInt(.Item("RPBonus")))
                    EspionageMod.Add(i, CInt(.Item("EspionageMod")))
                    AttackMod.Add(i, CInt(.Item("AttackMod")))
                    DefenseMod.Add(i, CInt(.Item("DefenseMod")))
                    JumpMod.Add(i, CInt(.Item("JumpMod")))
                    Loyalty.Add(i, CInt(.Item("Loyalty")))
                    CostMod.Add(i, CInt(.Item("CostMod")))
                    XPRate.Add(i, CDbl(.Item("XPRate")))
                    ' CDate parses the stored BirthDate using the current culture, matching how
                    ' the write methods format it.
                    BirthDate.Add(i, CDate(.Item("BirthDate")))
                    GameID.Add(i, CInt(.Item("GameID")))
                End With
                ' i is advanced only after all columns of a row are added. If a conversion throws
                ' mid-row, the dictionaries for that row may differ in length.
                i += 1
            End While

            ' Save off how many records we read in.
            _rowCount = i
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & strSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
        Finally
            DBFunctions.Close()
        End Try
    End Sub

    ' UPDATE: Update a record in the DB.
    Public Function UpdatePersonalities() As Boolean
        ' Same contract as CreatePersonalities: key 0 of every dictionary must be set, including
        ' PersonalityID(0), which picks the row to change.
        Dim DBFunctions As New aiDBFunctions(aiGlobals.sConnString)
        Dim strSQL As New StringBuilder

        strSQL.Append("UPDATE Personality ")
        strSQL.Append("SET ")
        strSQL.AppendFormat("PersonalityName = '{0}', ", Replace(PersonalityName(0), "'", "''"))
        strSQL.AppendFormat("Age = {0}, ", Age(0))
        strSQL.AppendFormat("Willpower = {0}, ", Willpower(0))
        strSQL.AppendFormat("Arrogance = {0}, ", Arrogance(0))
        strSQL.AppendFormat("Aggressiveness = {0}, ", Aggressiveness(0))
        strSQL.AppendFormat("Xenophobia = {0}, ", Xenophobia(0))
        strSQL.AppendFormat("Intelligence = {0}, ", Intelligence(0))
        strSQL.AppendFormat("Strength = {0}, ", Strength(0))
        strSQL.AppendFormat("PTrait1 = '{0}', ", Replace(PTrait1(0), "'", "''"))
        strSQL.AppendFormat("PTrait2 = '{0}', ", Replace(PTrait2(0), "'", "''"))
        strSQL.AppendFormat("NTrait = '{0}', ", Replace(NTrait(0), "'", "''"))
        strSQL.AppendFormat("Experience = {0}, ", Experience(0))
        ' Here the Boolean is written bare, as True or False, without quotes.
        strSQL.AppendFormat("Alive = {0}, ", Alive(0))
        strSQL.AppendFormat("InitMod = {0}, ", InitMod(0))
        strSQL.AppendFormat("IncomeMod = {0}, ", IncomeMod(0))
        strSQL.AppendFormat("RPBonus = {0}, ", RPBonus(0))
        strSQL.AppendFormat("EspionageMod = {0}, ", EspionageMod(0))
        strSQL.AppendFormat("AttackMod = {0}, ", AttackMod(0))
        strSQL.AppendFormat("DefenseMod = {0}, ", DefenseMod(0))
        strSQL.AppendFormat("JumpMod = {0}, ", JumpMod(0))
        strSQL.AppendFormat("Loyalty = {0}, ", Loyalty(0))
        strSQL.AppendFormat("CostMod = {0}, ", CostMod(0))
        ' Invariant culture again keeps XPRate's decimal separator a period.
        strSQL.AppendFormat(Globalization.CultureInfo.InvariantCulture, "XPRate = {0},", XPRate(0))
        strSQL.AppendFormat("BirthDate = '{0}',", BirthDate(0))
        strSQL.AppendFormat("GameID = {0}", GameID(0))
        ' Only the row whose ID equals PersonalityID(0) is changed; every other column of it is
        ' overwritten from key 0.
        strSQL.AppendFormat(" WHERE PersonalityID = {0}", PersonalityID(0))
        Try
            DBFunctions.ExecSQL(strSQL.ToString(), sqlType.NonQuery)
            ' True means only that the statement ran without an exception; the affected-row count
            ' is not checked, so an ID that matches no row still returns True.
            UpdatePersonalities = True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & strSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            ' False is returned after the SQL and error message are logged; the exception does not
            ' propagate.
            UpdatePersonalities = False
        Finally
            DBFunctions.Close()
        End Try
    End Function

    ' DELETE: Remove a record from the DB.
    Public Function DeletePersonalities() As Boolean
        ' Only PersonalityID(0) is used. The dictionaries are left as they are afterwards, so key
        ' 0 still describes the deleted row.
        Dim DBFunctions As New aiDBFunctions(aiGlobals.sConnString)
        Dim strSQL As New StringBuilder

        strSQL.Append("DELETE FROM Personality ")
        strSQL.AppendFormat("WHERE PersonalityID = {0}", PersonalityID(0))
        Try
            DBFunctions.ExecSQL(strSQL.ToString(), sqlType.NonQuery)
            ' As with the update, True does not confirm that a row existed with that ID.
            DeletePersonalities = True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & strSQL.ToString, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            aiUtilities.WriteLog("Error: " & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
            DeletePersonalities = False
        Finally
            ' Closes the connection whether the delete succeeded or failed.
            DBFunctions.Close()
        End Try
    End Function
End Class
