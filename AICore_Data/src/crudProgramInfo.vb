' Loads rows of the ProgramInfo table into three dictionaries that share a row-index key, so
' ProgramInfoID(k), Version(k) and ComponentName(k) describe the same row. ReadProgramInfo clears
' them, builds a SELECT, runs it through aiDBFunctions.ExecSQL on sConnString and fills keys 0 to
' n-1 in result order. The ByID and ByComp helpers only build the WHERE text for it. MaxRows
' counts the whole table through its own connection.
Imports AICore_General.aiGlobals

Public Class crudProgramInfo
    ''' <summary>
    ''' RowCount reflects this instance's last ReadProgramInfo; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer
    Public Property ProgramInfoID As Dictionary(Of Integer, Integer)
    Public Property Version As Dictionary(Of Integer, String)
    Public Property ComponentName As Dictionary(Of Integer, String)

    Public ReadOnly Property RowCount() As Integer
        Get
            Return _rowCount
        End Get
    End Property
    Public ReadOnly Property MaxRows() As Integer
        Get
            Dim _aiDB As New aiDBFunctions(sConnString)
            Dim ds As DataSet
            ds = _aiDB.ExecSQL("SELECT * FROM ProgramInfo", sqlType.ExecuteReader)
            _aiDB.Close()
            Return ds.Tables(0).Rows.Count
        End Get
    End Property
#Region "Consturctor"
    Public Sub New()
        ProgramInfoID = New Dictionary(Of Integer, Integer)
        Version = New Dictionary(Of Integer, String)
        ComponentName = New Dictionary(Of Integer, String)
    End Sub
#End Region
#Region "CRUD"
    Public Sub Clear()
        ProgramInfoID.Clear()
        Version.Clear()
        ComponentName.Clear()
        _rowCount = 0
    End Sub
    ''' <summary>
    ''' whereClause is appended after WHERE exactly as given, and only for queryType.WhereClause.
    ''' </summary>
    Public Sub ReadProgramInfo(queryType As queryType, Optional whereClause As String = "")
        Dim _ds As DataSet
        Dim _aiDB As New aiDBFunctions(sConnString)
        Dim _sSql As New Text.StringBuilder
        Dim i As Integer
        ' Clearing first stops keys from an earlier read from clashing with Add, which rejects
        ' duplicate keys.
        Clear()
        'Build SQL
        _sSql.Append("SELECT ProgramInfoID, Version, ComponentName FROM ProgramInfo")
        Select Case queryType
            Case queryType.AllRecords
                'Do nothing
            Case queryType.WhereClause
                _sSql.AppendFormat(" WHERE {0}", whereClause)
        End Select
        'Run SQL
        _ds = _aiDB.ExecSQL(_sSql.ToString, sqlType.ExecuteReader)
        'Load Data
        For i = 0 To _ds.Tables(0).Rows.Count
            ' The loop runs up to Count and exits there, so i ends equal to the row count: 3 rows
            ' leave i at 3, and no rows leave it at 0.
            If i = _ds.Tables(0).Rows.Count Then
                Exit For
            End If
            With _ds.Tables(0).Rows(i)
                ProgramInfoID.Add(i, CInt(.Item("ProgramInfoID")))
                Version.Add(i, CStr(.Item("Version")))
                ComponentName.Add(i, CStr(.Item("ComponentName")))
            End With
        Next
        _rowCount = i
    End Sub
    Public Sub ReadProgramInfoByID(id As Integer)
        ReadProgramInfo(queryType.WhereClause, "ProgramInfoID = " & CStr(id))
    End Sub
    Public Sub ReadProgramInfoByComp(comp As String)
        ' Single quotes are doubled so the name stays one SQL string literal, so O'Neil becomes
        ' 'O''Neil'.
        ReadProgramInfo(queryType.WhereClause, "ComponentName = '" & Replace(comp, "'", "''") & "'")
    End Sub
#End Region
End Class
