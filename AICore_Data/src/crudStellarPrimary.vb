' Holds StellarPrimary rows as one dictionary per column, all sharing a row-index key, and moves
' them to and from the database through aiDBFunctions. ReadStellarPrimary clears the dictionaries
' and refills keys 0 upward. The create, update and delete methods act only on the record at key
' 0. The table's key column is PrimaryID, which this class stores in StellarPrimaryID. Only a
' default constructor exists, so a record is loaded by calling ReadStellarPrimaryByID after
' construction.
Imports System.Data
Imports System.Text
Imports AICore_General

Public Class crudStellarPrimary

#Region " Property Declarations "

    ''' <summary>
    ''' RowCount gives the count from this instance's last ReadStellarPrimary; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer
    Public Property StellarPrimaryID As Dictionary(Of Integer, Integer)
    Public Property SystemID As Dictionary(Of Integer, Integer)
    Public Property Distance As Dictionary(Of Integer, Integer)
    Public Property Age As Dictionary(Of Integer, String)
    Public Property Spectrum As Dictionary(Of Integer, String)
    Public Property Hierarchy As Dictionary(Of Integer, String)

#End Region

#Region " Public Read-Only Properties "

    ''' <summary>
    ''' Property that will return the number of rows in StellarPrimary.
    ''' </summary>
    Public ReadOnly Property MaxRows() As Integer
        Get
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            Dim ds As DataSet

            ' Fetches every row on its own connection just to count them, independent of RowCount
            ' and the dictionaries.
            ds = db.ExecSQL("SELECT * FROM StellarPrimary", sqlType.ExecuteReader)

            db.Close()

            Return ds.Tables(0).Rows.Count
        End Get
    End Property

    ''' <summary>
    ''' Property that returns the current row count in the class.
    ''' </summary>
    Public ReadOnly Property RowCount() As Integer
        Get
            Return _rowCount
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Default constructor.
    ''' </summary>
    Public Sub New()
        StellarPrimaryID = New Dictionary(Of Integer, Integer)
        SystemID = New Dictionary(Of Integer, Integer)
        Distance = New Dictionary(Of Integer, Integer)
        Age = New Dictionary(Of Integer, String)
        Spectrum = New Dictionary(Of Integer, String)
        Hierarchy = New Dictionary(Of Integer, String)
    End Sub

    ''' <summary>
    ''' Needed before each read so that Add can reuse keys from 0 without duplicate-key errors.
    ''' </summary>
    Public Sub Clear()
        StellarPrimaryID.Clear()
        SystemID.Clear()
        Distance.Clear()
        Age.Clear()
        Spectrum.Clear()
        Hierarchy.Clear()
        _rowCount = 0
    End Sub

    ''' <summary>
    ''' Inserts the record at key 0 of SystemID, Distance, Age, Spectrum and Hierarchy, then stores
    ''' SQLite's last_insert_rowid() in StellarPrimaryID(0). A missing key 0 throws while the text
    ''' is built, outside the Try, so it reaches the caller.
    ''' </summary>
    Public Sub CreateStellarPrimary()
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder
        Dim ds As DataSet

        sb.Append("INSERT INTO StellarPrimary ")
        sb.Append("(SystemID, Distance, Age, Spectrum, Hierarchy) ")
        sb.Append("VALUES ")
        sb.AppendFormat("({0}, ", SystemID(0))
        sb.AppendFormat("{0}, ", Distance(0))
        sb.AppendFormat("'{0}', ", Replace(Age(0), "'", "''"))
        sb.AppendFormat("'{0}', ", Replace(Spectrum(0), "'", "''"))
        sb.AppendFormat("'{0}')", Replace(Hierarchy(0), "'", "''"))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)

            ds = db.ExecSQL("SELECT last_insert_rowid();", sqlType.ExecuteReader)

            Me.StellarPrimaryID(0) = ds.Tables(0).Rows(0).Item(0)

        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            db.Close()
        End Try

    End Sub

    Public Sub ReadStellarPrimaryByID(id As Integer)
        ' Filters on PrimaryID, the table's column name, not on the property name.
        ReadStellarPrimary(queryType.WhereClause, "PrimaryID = " & id)
    End Sub

    Public Sub ReadStellarPrimary(queryType As queryType,
                      Optional whereClause As String = "")
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder
        Dim ds As DataSet
        Dim x As Integer
        Dim dr As DataRow

        Clear()

        sb.Append("SELECT ")
        sb.Append("PrimaryID, SystemID, Distance, Age, Spectrum, Hierarchy ")
        sb.Append("FROM StellarPrimary")

        Select Case queryType
            Case queryType.AllRecords
                ' Nop. No clause so enumerates all records.
            Case queryType.WhereClause
                ' Whatever text the caller passes follows WHERE unchanged; AllRecords, or any
                ' other value, adds no filter.
                sb.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Try
            ds = db.ExecSQL(sb.ToString, sqlType.ExecuteReader)

            x = 0
            ' Row x lands under key x in every dictionary, and a failed conversion leaves earlier
            ' rows in place.
            Do Until x = ds.Tables(0).Rows.Count

                dr = ds.Tables(0).Rows(x)

                StellarPrimaryID.Add(x, dr("PrimaryID"))
                SystemID.Add(x, dr("SystemID"))
                Distance.Add(x, dr("Distance"))
                Age.Add(x, dr("Age"))
                Spectrum.Add(x, dr("Spectrum"))
                Hierarchy.Add(x, dr("Hierarchy"))


                dr = Nothing
                x += 1
            Loop

            ' Only set when the loop finishes. After an exception, _rowCount stays at the 0 that
            ' Clear set.
            _rowCount = x

        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a SET list from the column names found among fieldList's values, taking each value
    ''' from key 0. It targets the row whose PrimaryID equals StellarPrimaryID(0). For example,
    ''' values Distance and Age with Distance(0)=12 and Age(0)=old give SET Distance=12,Age='old',
    ''' and the trailing comma is trimmed below. Returns False if running the statement raises an
    ''' error.
    ''' </summary>
    Public Function UpdateStellarPrimary(fieldList As Dictionary(Of Integer, String)) As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("UPDATE StellarPrimary ")
        sb.Append("SET ")
        If fieldList.ContainsValue("SystemID") Then sb.AppendFormat("SystemID={0},", SystemID(0))
        If fieldList.ContainsValue("Distance") Then sb.AppendFormat("Distance={0},", Distance(0))
        If fieldList.ContainsValue("Age") Then sb.AppendFormat("Age='{0}',", Replace(Age(0), "'", "''"))
        If fieldList.ContainsValue("Spectrum") Then sb.AppendFormat("Spectrum='{0}',", Replace(Spectrum(0), "'", "''"))
        If fieldList.ContainsValue("Hierarchy") Then sb.AppendFormat("Hierarchy='{0}'", Replace(Hierarchy(0), "'", "''"))

        ' Only Hierarchy is written without a comma, so a trailing one is removed. An empty
        ' fieldList leaves "SET " with nothing to trim.
        Dim ch As String = sb.Chars(sb.Length - 1)
        If ch = "," Then sb.Length = sb.Length - 1

        sb.AppendFormat(" WHERE PrimaryID = {0}", StellarPrimaryID(0))

        Try
            ' Each statement is written to the debug log before it runs.
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString, aiUtilities.logFiles.DebugLog, aiUtilities.logLevel.Normal)

            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Return True

        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return False
        Finally
            db.Close()
        End Try
    End Function

    ''' <summary>
    ''' Removes the row whose PrimaryID equals StellarPrimaryID(0) and leaves the dictionaries as
    ''' they were.
    ''' </summary>
    Public Function DeleteStellarPrimary() As Boolean
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim sb As New StringBuilder

        sb.Append("DELETE FROM StellarPrimary ")
        sb.AppendFormat("WHERE PrimaryID = {0}", StellarPrimaryID(0))

        Try
            db.ExecSQL(sb.ToString, sqlType.NonQuery)
            Return True
        Catch ex As Exception
            aiUtilities.WriteLog("SQL Executed: " & sb.ToString)
            aiUtilities.WriteLog("Error: " & ex.Message)
            Return False
        Finally
            db.Close()
        End Try
    End Function

End Class
