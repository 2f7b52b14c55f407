Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports AICore_General.aiUtilities
Imports AICore_General.aiGlobals
Imports System.IO
Imports System.Data.SQLite
Imports AICore_General

''' <summary>
''' Wraps one SQLite connection and one shared command. Most methods report failures through the
''' DBError event and the log and return False or Nothing instead of throwing.
''' </summary>
Public Class aiDBFunctions
    Implements IDisposable

    ''' <summary>
    ''' Each method raises its own error number (1005 to 1015) with a source name and the SQL
    ''' involved, so handlers can tell which call failed.
    ''' </summary>
    Public Event DBError(ByVal errMessage As String, ByVal errNumber As Integer, ByVal source As String, ByVal sql As String)
    Private _sConn As String
    Private _sqlConn As New SQLiteConnection
    ''' <summary>
    ''' The command is bound to _sqlConn here, and Init replaces both together so the command always
    ''' targets the current connection.
    ''' </summary>
    Private _sqlCommand As New SQLiteCommand("", _sqlConn)
    ''' <summary>
    ''' Holds the last ExecSQL result; a NonQuery sets it to Nothing.
    ''' </summary>
    Private _ds As DataSet
    Public Property ConnString As String
        Get
            Return _sConn
        End Get
        Set(value As String)
            ' A new value does not affect an already open connection; it is applied the next time
            ' a method assigns ConnectionString before Open.
            _sConn = value
        End Set
    End Property
    Public ReadOnly Property ConnectionState() As ConnectionState
        Get
            Return _sqlConn.State
        End Get
    End Property
    Public ReadOnly Property Results() As DataSet
        Get
            Return _ds
        End Get
    End Property

#Region "Constructor"
    ''' <summary>
    ''' The connection is not opened here; each method opens it when needed.
    ''' </summary>
    Public Sub New(connectionString As String)
        _sConn = connectionString
        Init()
    End Sub
#End Region
#Region "SQLite Methods"
    ''' <summary>
    ''' Closes an open SQLiteConnection and creates a new connection and command.
    ''' </summary>
    ''' <returns>
    ''' True / False
    ''' </returns>
    Public Function Init() As Boolean
        Try
            ' The new connection has no connection string, so callers must assign _sConn again
            ' before opening it.
            If _sqlConn.State = ConnectionState.Open Then
                _sqlConn.Close()
            End If
            _sqlConn = New SQLiteConnection
            _sqlCommand = New SQLiteCommand("", _sqlConn)
            Return True
        Catch ex As Exception
            RaiseEvent DBError(ex.Message, 1005, "Function:Init", "")
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error, "AICore_Data, Function - Init")
            Return False
        End Try
    End Function
    Public Function Close() As Boolean
        Try
            ' The command is disposed but not replaced, so callers such as UpdateDatabase follow
            ' Close with Init.
            _sqlCommand.Dispose()
            _sqlConn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ExecSQL(ByVal sql As String, queryType As sqlType) As DataSet
        ' The connection is left open after ExecSQL and reused by later calls. Opening is outside
        ' the Try, so a connection failure is thrown to the caller rather than raised as DBError.
        If _sqlConn.State = ConnectionState.Open Then
        Else
            _sqlConn.ConnectionString = _sConn
            _sqlConn.Open()
        End If
        Try
            ' Any other sqlType falls through and returns the previous _ds unchanged.
            Select Case queryType
                Case sqlType.ExecuteReader
                    _sqlCommand.CommandText = sql
                    Dim _sda As New SQLiteDataAdapter(_sqlCommand)
                    _ds = New DataSet
                    _sda.Fill(_ds)
                    Return _ds
                Case sqlType.NonQuery
                    _sqlCommand.CommandText = sql
                    _sqlCommand.ExecuteNonQuery()
                    ' NonQuery always returns Nothing, so callers must not read Tables from it.
                    _ds = Nothing
                    Return _ds
            End Select
        Catch ex As Exception
            RaiseEvent DBError(ex.Message, 1010, "Function:ExecSQL", sql)
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
        End Try
        ' If Fill fails, the new and possibly empty DataSet is returned, not Nothing.
        Return _ds
    End Function
    ''' <summary>
    ''' Executes the SQL statements read from each file in the list.
    ''' </summary>
    ''' <param name="fileList">The SQL files to execute, keyed from 0.</param>
    ''' <returns>
    ''' True / False
    ''' </returns>
    Public Function UpdateDatabase(fileList As Dictionary(Of Integer, String)) As Boolean
        Dim sql As String
        Dim success As Boolean = False
        ' Close then Init gives a fresh command; the connection string is reassigned because Init
        ' leaves it empty.
        Me.Close()
        Me.Init()
        _sqlConn.ConnectionString = _sConn
        If _sqlConn.State = ConnectionState.Closed Then _sqlConn.Open()
        'Loop through fileList dictionary executing the SQL statements from each text file, until the end of the list.
        For i = 0 To fileList.Count
            If i = fileList.Count Then
                Return success
            Else
                sql = My.Computer.FileSystem.ReadAllText(fileList.Item(i))
                Try
                    _sqlCommand.CommandText = sql
                    WriteLog("Executing SQL - " & sql, logFiles.DataLog, logLevel.Verbose)
                    _sqlCommand.ExecuteNonQuery()
                    success = True
                Catch ex As Exception
                    RaiseEvent DBError(ex.Message, 1011, "Function:Regenerate Database", sql)
                    WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
                    Return False
                End Try
            End If
        Next
        Return success
    End Function
    ''' <summary>
    ''' Creates an empty database file, runs every script listed in SQL\SQL_Index.txt, then the
    ''' insert scripts listed in SQL\SQL_Insert.txt. Both paths are relative to the working
    ''' directory. A failure returns False.
    ''' </summary>
    Public Function RegenerateDatabase() As Boolean
        Dim sql As String
        Dim transString As String = ""
        Dim success As Boolean = False
        Me.Close()
        Me.Init()
        Try
            ' The file path comes from sDBPath and dbName, not from _sConn, so both must name the
            ' same file.
            SQLiteConnection.CreateFile(sDBPath & "/" & dbName)
        Catch ex As Exception
            transString = "Error Source: " & ex.Source & vbCrLf & "Error Message: " & ex.Message
            RaiseEvent DBError(transString, 1009, "Function:Regenerate Database", "Create db File")
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
            Return False
        End Try
        _sqlConn.ConnectionString = _sConn
        If _sqlConn.State = ConnectionState.Closed Then _sqlConn.Open()
        Try
            Try
                Dim file As StreamReader
                If IO.File.Exists("SQL/SQL_Index.txt") = True Then
                    file = My.Computer.FileSystem.OpenTextFileReader("SQL/SQL_Index.txt")
                Else
                    WriteLog("SQL_Index file is missing.", logFiles.DataLog, logLevel.Error)
                    Return False
                End If
                Dim line As String
                WriteLog("Reading SQL_Index file...", logFiles.DataLog, logLevel.Verbose)
                ' Each non-empty line is a script path, and the whole file runs as one command
                ' text.
                Do While Not file.EndOfStream
                    line = file.ReadLine()
                    If line.Length > 0 Then
                        sql = My.Computer.FileSystem.ReadAllText(line)
                        Try
                            _sqlCommand.CommandText = sql
                            WriteLog("Executing SQL - " & sql, logFiles.DataLog, logLevel.Verbose)
                            _sqlCommand.ExecuteNonQuery()
                            ' success is never reset; any failure returns early, so reaching the
                            ' end means every index script ran.
                            success = True
                        Catch ex As Exception
                            RaiseEvent DBError(ex.Message, 1011, "Function:Regenerate Database", sql)
                            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
                            Return False
                        End Try
                    End If
                Loop
                file.Close()
                If IO.File.Exists("SQL/SQL_Insert.txt") = True Then
                    file = My.Computer.FileSystem.OpenTextFileReader("SQL/SQL_Insert.txt")
                    ' The FillTables result is ignored; insert failures are only reported through
                    ' DBError and do not change success.
                    Me.FillTables(file)
                    file.Close()
                Else
                    WriteLog("SQL_Insert file is missing.", logFiles.DataLog, logLevel.Error)
                    Return False
                End If
            Catch ex As Exception
                ' A failure caught here is reported without starting over; the method goes on to
                ' close and return success as it stands.
                RaiseEvent DBError(ex.Message, 1013, "Function:Regenerate Database", "Read SQL Files failed")
                WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
            End Try
        Catch ex As Exception
            RaiseEvent DBError(ex.Message, 1012, "Function:Regenerate Database", "Read SQL Index File failed")
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
            Return False
        End Try
        _sqlCommand.Dispose()
        _sqlConn.Close()
        Return success
    End Function
    ''' <summary>
    ''' Insert row into a table.
    ''' </summary>
    ''' <param name="sql">The SQL statement to execute.</param>
    ''' <returns>
    ''' True / False
    ''' </returns>
    Public Function Insert(ByVal sql As String) As Boolean
        ' Init discards the current connection, so each Insert opens a new one and leaves it open.
        Dim bRtn As Boolean = True
        Me.Init()
        _sqlConn.ConnectionString = _sConn
        _sqlConn.Open()
        Try
            _sqlCommand.CommandText = sql
            WriteLog("Executing SQL - " & sql, logFiles.DataLog, logLevel.Verbose)
            _sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            bRtn = False
            RaiseEvent DBError(ex.Message, 1006, "Function:Insert", sql)
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
        End Try
        Return bRtn
    End Function
    ''' <summary>
    ''' sTable is placed into the SQL as given, so it must be a valid table name. A connection
    ''' left open by Insert or ExecSQL is used as it is.
    ''' </summary>
    Public Function ReadTableAll(ByVal sTable As String) As DataSet
        Dim ds As DataSet
        If _sqlConn.State <> ConnectionState.Open Then
            _sqlConn.ConnectionString = _sConn
            _sqlConn.Open()
        End If
        Try
            Dim _sda As New SQLiteDataAdapter("Select * from " & sTable, _sConn)
            ds = New DataSet
            WriteLog("Executing SQL - " & "'Select * from " & sTable & "'", logFiles.DataLog, logLevel.Verbose)
            _sda.Fill(ds, sTable)
        Catch ex As Exception
            RaiseEvent DBError(ex.Message, 1007, "Function:ReadTable", _sqlCommand.CommandText)
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
            Return Nothing
        Finally
            _sqlConn.Close()
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Keys are schema row indexes, so skipped non-table rows leave gaps. For example, rows [table
    ''' A, other, table B] give keys 0 and 2. A connection left open is used as it is.
    ''' </summary>
    Public Function GetTableList() As Hashtable
        Dim arr As New Hashtable
        If _sqlConn.State <> ConnectionState.Open Then
            _sqlConn.ConnectionString = _sConn
            _sqlConn.Open()
        End If
        Try
            Dim schema As DataTable = _sqlConn.GetSchema(SQLiteMetaDataCollectionNames.Tables)
            For i As Integer = 0 To schema.Rows.Count - 1
                If schema.Rows(i)("TABLE_TYPE").ToString = "table" Then
                    arr.Add(i, schema.Rows(i)("TABLE_NAME").ToString)
                    WriteLog("Adding table '" & schema.Rows(i)("TABLE_NAME").ToString & "' to list", logFiles.DataLog, logLevel.Verbose)
                End If
            Next
        Catch ex As Exception
            RaiseEvent DBError(ex.Message, 1008, "Function:GetTableList", "")
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
        Finally
            ' The command is disposed here, and Init gives a fresh one for later calls.
            _sqlCommand.Dispose()
            _sqlConn.Close()
            Me.Init()
        End Try
        Return arr
    End Function
    ''' <summary>
    ''' Runs each script named in the reader on the instance command, opening the connection if it is
    ''' closed. A failing script is reported and the loop continues; only the last script decides
    ''' the result. For example, ok, fail, ok returns True. An empty reader returns False.
    ''' </summary>
    Public Function FillTables(ByVal file As StreamReader) As Boolean
        Dim bSuccess As Boolean = False
        If _sqlConn.State <> ConnectionState.Open Then
            _sqlConn.ConnectionString = _sConn
            _sqlConn.Open()
        End If
        Try
            Dim line As String
            Dim sql As String
            WriteLog("Reading SQL_Insert file...", logFiles.DataLog, logLevel.Verbose)
            Do While Not file.EndOfStream
                line = file.ReadLine()
                If line.Length > 0 Then
                    sql = My.Computer.FileSystem.ReadAllText(line)
                    Try
                        _sqlCommand.CommandText = sql
                        WriteLog("Executing SQL - " & sql, logFiles.DataLog, logLevel.Verbose)
                        _sqlCommand.ExecuteNonQuery()
                        bSuccess = True
                    Catch ex As Exception
                        RaiseEvent DBError(ex.Message, 1014, "Function:FillTables", sql)
                        WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
                        bSuccess = False
                    End Try
                End If
            Loop
        Catch ex As Exception
            bSuccess = False
            RaiseEvent DBError(ex.Message, 1015, "Function:FillTables", "Read SQL Index File failed")
            WriteLog(ex.Message, logFiles.SystemLog, logLevel.Error)
            Return bSuccess
        End Try
        Return bSuccess
    End Function
#End Region
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ''' <summary>
    ''' Dispose releases only this handle; it does not close the connection or dispose the command.
    ''' </summary>
    Private handle As SafeHandle = New Microsoft.Win32.SafeHandles.SafeFileHandle(IntPtr.Zero, True)

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            handle.Dispose()
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
