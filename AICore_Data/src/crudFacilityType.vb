Imports AICore_General.aiUtilities

Public Class crudFacilityType
    ''' <summary>
    ''' Set only by ReadFacilityType to the number of rows it loaded, and reset to 0 by Clear.
    ''' </summary>
    Private _rowCount As Integer

    Public ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property

    Public ReadOnly Property MaxRows As Integer
        Get
            ' Each access runs a full SELECT on the table and counts the rows in the first result
            ' table. This count is independent of the loaded dictionaries and of RowCount.
            Dim tDB As New aiDBFunctions(AICore_General.aiGlobals.sConnString)
            Dim dSet As DataSet = tDB.ExecSQL("SELECT * FROM FacilityType", sqlType.ExecuteReader)
            tDB.Close()
            Return dSet.Tables(0).Rows.Count
        End Get
    End Property


    ''' <summary>
    ''' These ten dictionaries run in parallel, keyed by a zero-based row index. The same key across
    ''' all of them describes one row. Update and delete use only key 0.
    ''' </summary>
    Property TypeID As Dictionary(Of Integer, Integer)

    Property Name As Dictionary(Of Integer, String)

    Property ImprovementPts As Dictionary(Of Integer, Integer)

    Property Requirement As Dictionary(Of Integer, String)

    Property StructurePts As Dictionary(Of Integer, Integer)

    Property CargoSpace As Dictionary(Of Integer, Integer)

    Property GroundSlots As Dictionary(Of Integer, Integer)

    Property OrbitalSlots As Dictionary(Of Integer, Integer)

    Property Cost As Dictionary(Of Integer, Integer)

    Property Description As Dictionary(Of Integer, String)

    ''' <summary>
    ''' Clear and ReadFacilityType call members on these dictionaries directly, so every one must
    ''' exist from construction.
    ''' </summary>
    Public Sub New()
        TypeID = New Dictionary(Of Integer, Integer)
        Name = New Dictionary(Of Integer, String)
        ImprovementPts = New Dictionary(Of Integer, Integer)
        Requirement = New Dictionary(Of Integer, String)
        StructurePts = New Dictionary(Of Integer, Integer)
        CargoSpace = New Dictionary(Of Integer, Integer)
        GroundSlots = New Dictionary(Of Integer, Integer)
        OrbitalSlots = New Dictionary(Of Integer, Integer)
        Cost = New Dictionary(Of Integer, Integer)
        Description = New Dictionary(Of Integer, String)
    End Sub

    ''' <summary>
    ''' Resets every dictionary and the row count. This lets a later read start its keys at 0 again.
    ''' </summary>
    Public Sub Clear()

        TypeID.Clear()
        Name.Clear()
        ImprovementPts.Clear()
        Requirement.Clear()
        StructurePts.Clear()
        CargoSpace.Clear()
        GroundSlots.Clear()
        OrbitalSlots.Clear()
        Cost.Clear()
        Description.Clear()

        _rowCount = 0

    End Sub

    ''' <summary>
    ''' Builds one multi-row INSERT from keys 0 to Name.Count - 1, leaving TypeID out of the column
    ''' list. Every dictionary must hold each of those keys. The loop runs outside the Try, so a
    ''' missing key raises KeyNotFoundException to the caller.
    ''' </summary>
    Public Sub CreateFacilityType()

        Dim db As aiDBFunctions = New aiDBFunctions(AICore_General.aiGlobals.sConnString)
        Dim sbSQL As New Text.StringBuilder

        sbSQL.Append("INSERT INTO FacilityType ")
        sbSQL.Append("(Name, ImprovementPts, Requirement, StructurePts,  ")
        sbSQL.Append("CargoSpace, GroundSlots, OrbitalSlots, Cost, Description) ")
        sbSQL.Append("VALUES ")

        For i As Integer = 0 To Name.Count - 1
            ' Doubling single quotes keeps text inside its quoted literal, so O'Neil is written as
            ' 'O''Neil'.
            sbSQL.AppendFormat("('{0}', ", Name(i).Replace("'", "''"))
            sbSQL.AppendFormat("{0}, ", ImprovementPts(i))
            sbSQL.AppendFormat("'{0}', ", Requirement(i).Replace("'", "''"))
            sbSQL.AppendFormat("'{0}', ", StructurePts(i))
            sbSQL.AppendFormat("'{0}', ", CargoSpace(i))
            sbSQL.AppendFormat("{0}, ", GroundSlots(i))
            sbSQL.AppendFormat("{0}, ", OrbitalSlots(i))
            sbSQL.AppendFormat("{0}, ", Cost(i))
            ' Each tuple ends in "),". Two rows therefore give VALUES (...),(...), before the
            ' trailing comma is trimmed.
            sbSQL.AppendFormat("'{0}'),", Description(i).Replace("'", "''"))
        Next

        ' With no rows the text ends in "VALUES " and nothing is trimmed. Any exception ExecSQL
        ' then throws is only logged below.
        Dim lastChar As Char = sbSQL(sbSQL.Length - 1)
        If lastChar = "," Then
            sbSQL.Length -= 1
        End If
        ' Failures are logged with the full SQL text and not rethrown, so this Sub gives the
        ' caller no failure signal. Finally closes the connection on every path.
        Try
            db.ExecSQL(sbSQL.ToString, sqlType.NonQuery)
        Catch ex As Exception
            WriteLog("SQL Executed: " & sbSQL.ToString)
            WriteLog("Error: " & ex.Message)
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads matching rows into the dictionaries under keys 0 to n-1, in result order. For
    ''' WhereClause, the given text is appended after WHERE as it stands. AllRecords adds no filter.
    ''' </summary>
    Public Sub ReadFacilityType(ByVal queryType As queryType, Optional ByVal whereClause As String = "")

        Dim dataSet As DataSet
        Dim db As aiDBFunctions = New aiDBFunctions(AICore_General.aiGlobals.sConnString)
        Dim rowNum As Integer
        Dim sbSQL As New Text.StringBuilder

        ' Without this, a second read would reuse keys from 0 and Dictionary.Add would throw on
        ' duplicate keys.
        Clear()

        sbSQL.Append("SELECT ")
        sbSQL.Append("TypeID, Name, ImprovementPts, Requirement, StructurePts, ")
        sbSQL.Append("CargoSpace, GroundSlots, OrbitalSlots, Cost, ")
        sbSQL.Append("Description ")
        sbSQL.Append("FROM FacilityType")

        Select Case queryType
            Case queryType.AllRecords
            Case queryType.WhereClause
                sbSQL.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Try

            dataSet = db.ExecSQL(sbSQL.ToString, sqlType.ExecuteReader)

            For Each dRow As DataRow In dataSet.Tables(0).Rows

                ' Each column value is converted implicitly to the dictionary's type. If a
                ' conversion fails, the rows already added stay loaded, but RowCount stays 0
                ' because it is set only after the loop.
                TypeID.Add(rowNum, dRow.Item("TypeID"))
                Name.Add(rowNum, dRow.Item("Name"))
                ImprovementPts.Add(rowNum, dRow.Item("ImprovementPts"))
                Requirement.Add(rowNum, dRow.Item("Requirement"))
                StructurePts.Add(rowNum, dRow.Item("StructurePts"))
                CargoSpace.Add(rowNum, dRow.Item("CargoSpace"))
                GroundSlots.Add(rowNum, dRow.Item("GroundSlots"))
                OrbitalSlots.Add(rowNum, dRow.Item("OrbitalSlots"))
                Cost.Add(rowNum, dRow.Item("Cost"))
                Description.Add(rowNum, dRow.Item("Description"))

                dRow = Nothing
                rowNum += 1

            Next

            ' Reached only when every row was added, so RowCount then equals the number of entries
            ' in each dictionary.
            _rowCount = rowNum

        Catch ex As Exception
            WriteLog("SQL Executed: " & sbSQL.ToString)
            WriteLog("Error: " & ex.Message)
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the key-0 values back to the row whose TypeID equals TypeID(0). Only the values of
    ''' fieldList are checked, so its keys and any repeated names have no effect. Returns True when
    ''' ExecSQL does not throw and False when it does.
    ''' </summary>
    Public Function UpdateFacilityType(ByVal fieldList As Dictionary(Of Integer, String))

        Dim db As aiDBFunctions = New aiDBFunctions(AICore_General.aiGlobals.sConnString)
        Dim sbSQL As New Text.StringBuilder

        sbSQL.Append("UPDATE FacilityType ")
        sbSQL.Append("SET ")

        If fieldList.ContainsValue("TypeID") Then
            sbSQL.AppendFormat("TypeID={0},", TypeID(0))
        End If
        If fieldList.ContainsValue("Name") Then
            sbSQL.AppendFormat("Name='{0}',", Name(0).Replace("'", "''"))
        End If
        If fieldList.ContainsValue("ImprovementPts") Then
            sbSQL.AppendFormat("ImprovementPts='{0}',", ImprovementPts(0))
        End If
        If fieldList.ContainsValue("Requirement") Then
            sbSQL.AppendFormat("Requirement='{0}',", Requirement(0).Replace("'", "''"))
        End If
        If fieldList.ContainsValue("StructurePts") Then
            sbSQL.AppendFormat("StructurePts={0},", StructurePts(0))
        End If
        If fieldList.ContainsValue("CargoSpace") Then
            sbSQL.AppendFormat("CargoSpace='{0}',", CargoSpace(0))
        End If
        If fieldList.ContainsValue("GroundSlots") Then
            sbSQL.AppendFormat("GroundSlots='{0}',", GroundSlots(0))
        End If
        If fieldList.ContainsValue("OrbitalSlots") Then
            sbSQL.AppendFormat("OrbitalSlots='{0}',", OrbitalSlots(0))
        End If
        If fieldList.ContainsValue("Cost") Then
            sbSQL.AppendFormat("Cost='{0}',", Cost(0))
        End If
        If fieldList.ContainsValue("Description") Then
            sbSQL.AppendFormat("Description='{0}',", Description(0).Replace("'", "''"))
        End If

        ' If fieldList names no known column, the statement becomes SET followed directly by
        ' WHERE. It is still executed, and the exception it raises returns False.
        Dim lastChar As Char = sbSQL(sbSQL.Length - 1)
        If lastChar = "," Then
            sbSQL.Length -= 1
        End If

        lastChar = sbSQL(sbSQL.Length - 1)
        ' TypeID(0) is read outside the Try, so a missing key 0 raises to the caller instead of
        ' returning False. If TypeID is also in fieldList, SET and WHERE use the same value.
        sbSQL.AppendFormat(" WHERE TypeID = {0}", TypeID(0))

        Try
            ' The statement is logged to the data log at verbose level before it runs. Errors use
            ' the default WriteLog overload.
            WriteLog("SQL Executed: " & sbSQL.ToString, logFiles.DataLog, logLevel.Verbose)
            db.ExecSQL(sbSQL.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            WriteLog("SQL Executed: " & sbSQL.ToString)
            WriteLog("Error: " & ex.Message)
            Return False
        Finally
            db.Close()
        End Try

    End Function

    ''' <summary>
    ''' Removes the row matching TypeID(0) and returns True unless ExecSQL throws. A missing key 0
    ''' raises outside the Try instead of returning False.
    ''' </summary>
    Public Function DeleteFacilityType()

        Dim db As aiDBFunctions = New aiDBFunctions(AICore_General.aiGlobals.sConnString)
        Dim sbSQL As New Text.StringBuilder

        sbSQL.Append("DELETE FROM FacilityType ")
        sbSQL.AppendFormat(" WHERE TypeID = {0}", TypeID(0))

        Try
            db.ExecSQL(sbSQL.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            WriteLog("SQL Executed: " & sbSQL.ToString)
            WriteLog("Error: " & ex.Message)
            Return False
        Finally
            db.Close()
        End Try

    End Function

End Class
