' Maps rows of the ResearchMaster table to and from ten parallel dictionaries keyed by a
' zero-based row index, so entry n of every dictionary describes the same record. A read clears
' the dictionaries and refills them from a SELECT, recording how many rows arrived. Create, update
' and delete build SQL text from the dictionaries' current contents, with update and delete using
' only index 0. Each operation opens its own aiDBFunctions connection from aiGlobals.sConnString
' and closes it in a Finally block, and the create, read, update and delete methods log SQL
' failures through aiUtilities.WriteLog instead of raising them.
Imports System.Text
Imports AICore_General
Public Class crudResearchMaster

    ' Private and public properties
    Private _rowCount As Integer
    ''' <summary>
    ''' The row count of this instance's last successful read; 0 after Clear.
    ''' </summary>
    Public ReadOnly Property RowCount As Integer
        Get
            Return (_rowCount)
        End Get
    End Property

    ''' <summary>
    ''' Counts the table's rows by fetching every row on each access, so it reflects the database
    ''' rather than what this instance has loaded, unlike RowCount.
    ''' </summary>
    Public ReadOnly Property MaxRows() As Integer
        Get
            ' Get the number of return values from the database
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            Dim ds As DataSet

            ds = db.ExecSQL("SELECT * FROM ResearchMaster", sqlType.ExecuteReader)
            db.Close()
            Return (ds.Tables(0).Rows.Count)
        End Get
    End Property

    ''' <summary>
    ''' All ten dictionaries are expected to share the keys 0 to n-1; create and read index them
    ''' with one shared counter, so a key missing from any dictionary throws KeyNotFoundException.
    ''' </summary>
    Public Property ProjectID As Dictionary(Of Integer, Integer)
    Public Property ProjectName As Dictionary(Of Integer, String)
    Public Property InitCost As Dictionary(Of Integer, Integer)
    Public Property ContinueCost As Dictionary(Of Integer, Double)
    Public Property ProjectType As Dictionary(Of Integer, String)
    Public Property ProjectTree As Dictionary(Of Integer, String)
    Public Property ReqRP As Dictionary(Of Integer, Integer)
    Public Property PreReq1 As Dictionary(Of Integer, Integer)
    Public Property PreReq2 As Dictionary(Of Integer, Integer)
    Public Property Description As Dictionary(Of Integer, String)

    ' Initialize the lists
    Public Sub New()
        ' Every dictionary starts empty, so Clear and the Add calls in the read can run without
        ' checking for Nothing.
        ProjectID = New Dictionary(Of Integer, Integer)
        ProjectName = New Dictionary(Of Integer, String)
        InitCost = New Dictionary(Of Integer, Integer)
        ContinueCost = New Dictionary(Of Integer, Double)
        ProjectType = New Dictionary(Of Integer, String)
        ProjectTree = New Dictionary(Of Integer, String)
        ReqRP = New Dictionary(Of Integer, Integer)
        PreReq1 = New Dictionary(Of Integer, Integer)
        PreReq2 = New Dictionary(Of Integer, Integer)
        Description = New Dictionary(Of Integer, String)
    End Sub

    ' Clear all the properties
    Public Sub Clear()
        ProjectID.Clear()
        ProjectName.Clear()
        InitCost.Clear()
        ContinueCost.Clear()
        ProjectType.Clear()
        ProjectTree.Clear()
        ReqRP.Clear()
        PreReq1.Clear()
        PreReq2.Clear()
        Description.Clear()
        ' Resetting the count here keeps RowCount at 0 whenever the dictionaries have just been
        ' emptied.
        _rowCount = 0
    End Sub

    ' Insert a new record
    Public Sub CreateResearchMaster()
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim intCounter As Integer
        Dim sb As New StringBuilder
        Dim lastChar As Char
        Dim ds As DataSet

        sb.Append("INSERT INTO ResearchMaster ")
        sb.Append("(ProjectID, ProjectName, InitCost, ContinueCost,  ")
        sb.Append("ProjectType, ProjectTree, ReqRP, PreReq1, PreReq2, Description) ")
        sb.Append("VALUES ")

        ' Emits one parenthesised tuple per index, so keys 0 and 1 give "VALUES (...), (...)," and
        ' a single INSERT writes every row. ProjectID.Count drives the loop, so each other
        ' dictionary needs at least the same keys.
        Do Until intCounter = ProjectID.Count
            sb.AppendFormat("({0}, ", ProjectID(intCounter))
            ' Text values double each single quote, so it's becomes 'it''s' inside the SQL
            ' literal.
            sb.AppendFormat("'{0}', ", Replace(ProjectName(intCounter), "'", "''"))
            sb.AppendFormat("{0}, ", InitCost(intCounter))
            ' ContinueCost is a Double, written unquoted with a decimal point whatever the culture.
            sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0}, ", ContinueCost(intCounter))
            sb.AppendFormat("'{0}', ", Replace(ProjectType(intCounter), "'", "''"))
            sb.AppendFormat("'{0}', ", Replace(ProjectTree(intCounter), "'", "''"))
            sb.AppendFormat("{0}, ", ReqRP(intCounter))
            sb.AppendFormat("{0}, ", PreReq1(intCounter))
            sb.AppendFormat("{0}, ", PreReq2(intCounter))
            sb.AppendFormat("'{0}'),", Replace(Description(intCounter), "'", "''"))

            intCounter = intCounter + 1
        Loop
        ' If ProjectID is empty, no tuple is added and the last character is the space after
        ' VALUES, so nothing is trimmed; the database then rejects the statement, and the error is
        ' caught and logged below.
        lastChar = sb.Chars(sb.Length - 1)

        ' remove trailing comma
        If lastChar = "," Then
            sb.Length = sb.Length - 1
        End If

        ' Execute sql
        Try

            ' The following last_insert_rowid() query is SQLite's rowid of the latest insert on
            ' this connection, so it must run on the same db before Close. Only the last index
            ' receives it: with three rows, key 2 is overwritten and keys 0 and 1 keep their
            ' values.
            db.ExecSQL(sb.ToString, sqlType.NonQuery)

            ' get the last id value inserted into the db
            ds = db.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)

            ' Load the ID of the last record inserted, under its own key
            ProjectID(ProjectID.Count - 1) = CType(ds.Tables(0).Rows(0).Item(0), Integer)

        Catch ex As Exception
            ' The error is logged and not rethrown, so the caller of this Sub gets no sign that
            ' the insert failed.
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Sub

    ' Reads one or more records based on the passed criteria
    Public Sub ReadResearchMaster(ByVal queryType As queryType, ByVal Optional whereClause As String = "")
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim intCounter As Integer
        Dim sb As New StringBuilder
        Dim ds As DataSet

        ' Clear the properties
        Clear()

        sb.Append("SELECT ")
        sb.Append("ProjectID, ProjectName, InitCost, ContinueCost, ")
        sb.Append("ProjectType, ProjectTree, ReqRP, PreReq1, PreReq2, ")
        sb.Append("Description ")
        sb.Append("FROM ResearchMaster")

        ' AllRecords adds nothing. WhereClause appends the caller's text verbatim after WHERE, so
        ' that text must be a valid SQL condition on this table's columns.
        Select Case queryType
            Case queryType.AllRecords
                ' No where clause required

            Case queryType.WhereClause
                sb.AppendFormat(" WHERE {0}", whereClause)
        End Select

        ' Execute sql
        Try
            ' Get the dataset back
            ds = db.ExecSQL(sb.ToString, sqlType.ExecuteReader)

            ' Load the properties
            Do Until intCounter = ds.Tables(0).Rows.Count
                ' Rows load under keys 0 to n-1 in dataset order, and the Clear call above
                ' guarantees Add never meets an existing key. A failed conversion, such as a
                ' DBNull value, jumps to the Catch and leaves the earlier rows loaded.
                Dim dr As DataRow = ds.Tables(0).Rows(intCounter)
                ProjectID.Add(intCounter, CType(dr("ProjectID"), Integer))
                ProjectName.Add(intCounter, CType(dr("ProjectName"), String))
                InitCost.Add(intCounter, CType(dr("InitCost"), Integer))
                ContinueCost.Add(intCounter, CType(dr("ContinueCost"), Double))
                ProjectType.Add(intCounter, CType(dr("ProjectType"), String))
                ProjectTree.Add(intCounter, CType(dr("ProjectTree"), String))
                ReqRP.Add(intCounter, CType(dr("ReqRP"), Integer))
                PreReq1.Add(intCounter, CType(dr("PreReq1"), Integer))
                PreReq2.Add(intCounter, CType(dr("PreReq2"), Integer))
                Description.Add(intCounter, CType(dr("Description"), String))

                dr = Nothing
                intCounter = intCounter + 1
            Loop

            ' Set only after every row has loaded, so if the third row fails, keys 0 and 1 stay
            ' filled while RowCount remains 0.
            _rowCount = intCounter
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Sub

    ' Sample shortcut sub for common queries
    Public Sub ReadResearchMasterByID(ByVal id As Integer)
        ' For id 5 this reads with the condition "ProjectID = 5", yielding at most the rows
        ' carrying that ID.
        ReadResearchMaster(queryType.WhereClause, "ProjectID = " & id)
    End Sub

    ' Update existing records
    Public Function UpdateResearchMaster(ByVal fieldList As Dictionary(Of Integer, String))
        ' This method updates on the first item in the collections, so ensure you use the
        ' ClassName.Property(0) = xx convention when populating the info
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder
        Dim lastChar As Char

        sb.Append("UPDATE ResearchMaster ")
        sb.Append("SET ")
        ' Only fieldList's values are checked; its keys are ignored. SET clauses follow this
        ' code's order, so values {"ReqRP", "ProjectName"} produce "SET
        ' ProjectName='x',ReqRP='12'" after trimming. ReqRP, PreReq1 and PreReq2 are written
        ' inside quotes, unlike InitCost.
        If fieldList.ContainsValue("ProjectID") Then
            sb.AppendFormat("ProjectID={0},", ProjectID(0))
        End If
        If fieldList.ContainsValue("ProjectName") Then
            sb.AppendFormat("ProjectName='{0}',", Replace(ProjectName(0), "'", "''"))
        End If
        If fieldList.ContainsValue("InitCost") Then
            sb.AppendFormat("InitCost={0},", InitCost(0))
        End If
        If fieldList.ContainsValue("ContinueCost") Then
            sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "ContinueCost={0},", ContinueCost(0))
        End If
        If fieldList.ContainsValue("ProjectType") Then
            sb.AppendFormat("ProjectType='{0}',", Replace(ProjectType(0), "'", "''"))
        End If
        If fieldList.ContainsValue("ProjectTree") Then
            sb.AppendFormat("ProjectTree='{0}',", Replace(ProjectTree(0), "'", "''"))
        End If
        If fieldList.ContainsValue("ReqRP") Then
            sb.AppendFormat("ReqRP='{0}',", ReqRP(0))
        End If
        If fieldList.ContainsValue("PreReq1") Then
            sb.AppendFormat("PreReq1='{0}',", PreReq1(0))
        End If
        If fieldList.ContainsValue("PreReq2") Then
            sb.AppendFormat("PreReq2='{0}',", PreReq2(0))
        End If
        If fieldList.ContainsValue("Description") Then
            sb.AppendFormat("Description='{0}',", Replace(Description(0), "'", "''"))
        End If

        ' If fieldList names no known column, the last character is the space after SET, nothing
        ' is trimmed, and the statement becomes "SET  WHERE ..."; when the database rejects it,
        ' the Catch returns False.
        lastChar = sb.Chars(sb.Length - 1)

        ' remove trailing comma
        If lastChar = "," Then
            sb.Length = sb.Length - 1
        End If

        ' Update on the primary keys
        lastChar = sb.Chars(sb.Length - 1)

        ' SET and WHERE both use ProjectID(0), so this method cannot move a row to a new ID.
        ' Because the index-0 reads happen before the Try, an empty ProjectID throws to the caller
        ' instead of returning False.
        sb.AppendFormat(" WHERE ProjectID = {0}", ProjectID(0))

        ' Execute sql
        Try
            ' Logs the full statement at verbose level before it runs, as well as on failure.
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Verbose)
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            ' True reports only that ExecSQL returned without throwing.
            Return (True)
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return (False)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Function

    ' Delete existing records
    Public Function DeleteResearchMaster()
        ' This method deletes on the first item in the collections, so ensure you use the
        ' ClassName.Property(0) = xx convention when populating the criteria
        ' Build sql
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("DELETE FROM ResearchMaster ")
        ' Removes every row whose ProjectID equals ProjectID(0) and ignores all other indexes. An
        ' empty ProjectID throws here, before the Try, rather than returning False.
        sb.AppendFormat(" WHERE ProjectID = {0}", ProjectID(0))

        ' Execute sql
        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Return (True)
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return (False)
        Finally
            ' close the database connection
            db.Close()
        End Try
    End Function

End Class
