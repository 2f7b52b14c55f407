Option Strict On
Option Explicit On
Option Infer Off

Imports System.Text
Imports AICore_General
''' <summary>
''' Class provides Create, Read, Update, & Delete capabilities.
''' </summary>
Public Class crudAtmosphere

#Region "Parameters, Properties, & Variables"
    ''' <summary>
    ''' The count from this instance's last ReadAtmosphere; Clear sets it to 0.
    ''' </summary>
    Private _rowCount As Integer
#End Region

#Region "Public Parameters"
    Property AtmosphereID As Dictionary(Of Integer, Integer)
    Property Name As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Returns the number of records returned on the last query.
    ''' </summary>
    ''' <returns>
    ''' Integer. RowCount property value.
    ''' </returns>
    ReadOnly Property RowCount As Integer
        Get
            Return _rowCount
        End Get
    End Property
    ''' <summary>
    ''' Returns the number of Atmosphere records in the table.
    ''' </summary>
    ''' <returns>
    ''' Integer. Count value of records in Atmosphere table.
    ''' </returns>
    ReadOnly Property MaxRows As Integer
        Get
            Dim db As New aiDBFunctions(aiGlobals.sConnString)
            ' Counts by loading every row; each access runs a new query.
            Dim dsReturnVal As DataSet = db.ExecSQL("SELECT * FROM Atmosphere", sqlType.ExecuteReader)
            db.Close()
            Return dsReturnVal.Tables(0).Rows.Count
        End Get
    End Property
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Implicit constructor initializing fixed dictionary types
    ''' for function.
    ''' </summary>
    Public Sub New()
        AtmosphereID = New Dictionary(Of Integer, Integer)
        Name = New Dictionary(Of Integer, String)
    End Sub
#End Region

#Region "Utility Functions"
    ''' <summary>
    ''' Clears all data for crud object before repopulating.
    ''' </summary>
    Public Sub Clear()
        AtmosphereID.Clear()
        Name.Clear()
        _rowCount = 0
    End Sub
#End Region

#Region "Create Functions"
    ''' <summary>
    ''' Creates a master list of gases to pull values from.
    ''' </summary>
    Public Sub CreateAtmosphere()
    End Sub
#End Region

#Region "Read Functions"
    ''' <summary>
    ''' Returns a specific record from the Atmosphere table.
    ''' </summary>
    ''' <param name="id">Integer. Primary key value to be queried.</param>
    Public Sub ReadAtmosphereByID(id As Integer)
        ReadAtmosphere(queryType.WhereClause, "AtmosphereID = " & id)
    End Sub
    ''' <summary>
    ''' Returns a set of records from the Atmosphere table based on the 
    ''' parameters passed into the function.
    ''' </summary>
    ''' <param name="queryType">
    ''' Parameter expects a queryType enum value
    ''' </param>
    ''' <param name="whereClause">
    ''' Optional parameter allowing for user to define the where 
    ''' clause of the SQL statement.
    ''' </param>
    Public Sub ReadAtmosphere(queryType As queryType, Optional whereClause As String = "")
        Dim db As New aiDBFunctions(aiGlobals.sConnString)
        Dim dsReturnVal As DataSet
        Dim sb As New StringBuilder

        ' Clearing first keeps both dictionaries indexed 0 to n-1 for this result; Add would throw
        ' on a leftover key.
        Clear()
        sb.Append("SELECT AtmosphereID, AtmoName FROM Atmosphere")
        Select Case queryType
            Case AICore_Data.queryType.AllRecords
            Case AICore_Data.queryType.WhereClause
                ' The clause is appended verbatim; AllRecords ignores it.
                sb.AppendFormat(" WHERE {0}", whereClause)
        End Select

        Dim i As Integer
        ' There is no Try here. A failing query or a NULL value reaches the caller, and entries
        ' added before the failure stay in the dictionaries. The rows are in hand, so the
        ' connection is closed at once, whatever follows.
        dsReturnVal = db.ExecSQL(sb.ToString, sqlType.ExecuteReader)
        db.Close()

        i = 0
        Do Until i = dsReturnVal.Tables(0).Rows.Count
            With dsReturnVal.Tables(0).Rows(i)
                AtmosphereID.Add(i, CInt(.Item("AtmosphereID")))
                ' The AtmoName column is exposed through Name, under the same index i as
                ' AtmosphereID.
                Name.Add(i, CStr(.Item("AtmoName")))
            End With
            i += 1
        Loop

        _rowCount = i
    End Sub
#End Region

#Region "Update Functions"
    ''' <summary>
    ''' Function to update the atmospheric gas record.
    ''' </summary>
    ''' <param name="atmoID"></param>
    ''' <returns></returns>
    Public Function UpdateAtmosphere(atmoID As Integer) As Boolean
        Return False
    End Function
#End Region

#Region "Delete Functions"
    Public Function DeleteAtmosphere(atmoID As Integer) As Boolean
        Return False
    End Function
#End Region

End Class
