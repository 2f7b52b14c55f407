' Loads rows of the EmpireTitles table into four parallel dictionaries keyed by row position, so
' key i in TitleID, Title, Prefix and Suffix always describes the same row. ReadEmpireTitlesByID
' builds a TitleID filter and hands it to ReadEmpireTitles, which clears the instance, runs the
' SELECT through its own aiDBFunctions connection and fills the dictionaries. MaxRows queries the
' table again on every access instead of using loaded data.
Imports System.Data
Imports AICore_General
Imports AICore_General.aiUtilities


Public Class crudEmpireTitles

#Region "Properties"
    ''' <summary>
    ''' The count from this instance's last read; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer

    Public Property TitleID As Dictionary(Of Integer, Integer)
    Public Property Title As Dictionary(Of Integer, String)
    Public Property Prefix As Dictionary(Of Integer, Integer)
    Public Property Suffix As Dictionary(Of Integer, Integer)

    Public ReadOnly Property MaxRows As Integer
        Get
            ' Counts every row of the table, whatever filter the last read used; there is no Try
            ' here, so an error from ExecSQL reaches the caller.
            Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
            Dim rs As DataSet = dBAccess.ExecSQL("SELECT * FROM EmpireTitles", sqlType.ExecuteReader)
            dBAccess.Close()
            Return rs.Tables(0).Rows.Count
        End Get
    End Property
    Public ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property

#End Region

#Region "Class Functions"

    Public Sub New()
        TitleID = New Dictionary(Of Integer, Integer)
        Title = New Dictionary(Of Integer, String)
        Prefix = New Dictionary(Of Integer, Integer)
        Suffix = New Dictionary(Of Integer, Integer)
    End Sub

    Public Sub Clear()
        TitleID.Clear()
        Title.Clear()
        Prefix.Clear()
        Suffix.Clear()
        _rowCount = 0
    End Sub

#End Region

#Region "CRUD Functions"

    Public Sub CreateEmpireTitles()

    End Sub

    Public Sub ReadEmpireTitles(queryType As queryType, Optional ByVal whereClause As String = "")

        Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        ' Clearing first lets the row-position keys start again at 0, since Dictionary.Add throws
        ' on a duplicate key.
        Clear()
        sqlStmt.Append("SELECT ")
        sqlStmt.Append("TitleID, Title, Prefix, Suffix ")
        sqlStmt.Append("FROM EmpireTitles")

        Select Case queryType
            Case queryType.AllRecords
            Case queryType.WhereClause
                sqlStmt.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Try

            Dim rs As DataSet = dBAccess.ExecSQL(sqlStmt.ToString(), sqlType.ExecuteReader)
            Dim rowCtr As Integer
            Do Until rowCtr = rs.Tables(0).Rows.Count
                With rs.Tables(0).Rows(rowCtr)
                    TitleID.Add(rowCtr, .Item("TitleID"))
                    Title.Add(rowCtr, .Item("Title"))
                    Prefix.Add(rowCtr, .Item("Prefix"))
                    Suffix.Add(rowCtr, .Item("Suffix"))
                End With
                rowCtr += 1
            Loop
            ' Set only after the loop finishes, so a failure partway leaves RowCount at 0 even if
            ' some rows were already added.
            _rowCount = rowCtr

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)

        Finally
            dBAccess.Close()

        End Try

    End Sub

    Public Sub ReadEmpireTitlesByID(id As Integer)
        ' For id 7 the filter is TitleID = 7, and a matching row lands under key 0.
        ReadEmpireTitles(queryType.WhereClause, "TitleID = " & id)
    End Sub

    Public Sub UpdateEmpireTitles()

    End Sub

    Public Sub DeleteEmpireTitles()

    End Sub

#End Region

End Class
