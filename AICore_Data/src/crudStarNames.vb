' Loads StarNames rows into two parallel dictionaries keyed by row position, so StarNameID(i) and
' StarName(i) describe the same row. ReadStarNamesByID builds a StarNameID filter and passes it to
' ReadStarNames, which clears the instance, queries through its own aiDBFunctions connection and
' records the row count. MaxRows counts the whole table with a separate query each time it is
' read.
Imports System.Data
Imports AICore_General
Imports AICore_General.aiUtilities

Public Class crudStarNames

#Region "Properties"
    ''' <summary>
    ''' Per instance, as in the other table classes; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer

    Public Property StarNameID As Dictionary(Of Integer, Integer)
    Public Property StarName As Dictionary(Of Integer, String)

    Public ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property
    Public ReadOnly Property MaxRows As Integer
        Get

            ' Opens a fresh connection on each access and catches nothing, so an error from
            ' ExecSQL reaches the caller.
            Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
            Dim rs As DataSet = dBAccess.ExecSQL("SELECT * FROM StarNames", sqlType.ExecuteReader)
            dBAccess.Close()
            Return rs.Tables(0).Rows.Count

        End Get
    End Property


#End Region

#Region " Class Functions"

    Public Sub New()
        StarNameID = New Dictionary(Of Integer, Integer)
        StarName = New Dictionary(Of Integer, String)
    End Sub

    Public Sub Clear()
        StarNameID.Clear()
        StarName.Clear()
        _rowCount = 0
    End Sub


#End Region

    Public Sub CreateStarNames()

    End Sub

    Public Sub ReadStarNamesByID(ByVal ID As Integer)
        ' For ID 12 the filter is StarNameID = 12; a match is stored under key 0 and RowCount
        ' becomes 1, or stays 0 when nothing matches.
        ReadStarNames(queryType.WhereClause, "StarNameID = " & ID)
    End Sub

    ''' <summary>
    ''' Clears, then loads matching rows under keys 0 to Count-1. whereClause is appended as given.
    ''' On a failed read the error is logged and RowCount stays 0.
    ''' </summary>
    Public Sub ReadStarNames(queryType As queryType, Optional ByVal whereClause As String = "")

        Dim dBAccess As aiDBFunctions = New aiDBFunctions(sConnString)
        Dim sqlStmt As New Text.StringBuilder

        Clear()
        sqlStmt.Append("SELECT ")
        sqlStmt.Append("StarNameID, StarName ")
        sqlStmt.Append("FROM StarNames")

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
                    ' Keys follow the DataSet's row order from 0, and values convert implicitly
                    ' from Object as they are added.
                    StarNameID.Add(rowCtr, .Item("StarNameID"))
                    StarName.Add(rowCtr, .Item("StarName"))
                End With
                rowCtr += 1
            Loop
            _rowCount = rowCtr

        Catch ex As Exception

            WriteLog("SQL Executed: " & sqlStmt.ToString)
            WriteLog("Error: " & ex.Message)

        Finally
            dBAccess.Close()

        End Try


    End Sub

    Public Function UpdateStarNames()

        Return False

    End Function

    Public Function DeleteStarNames()

        Return False
    End Function

End Class
