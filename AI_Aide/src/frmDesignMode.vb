' Provides a design-mode window over the application database. On load it lists the tables, sets
' control captions from a resource set and restores the saved window position. Buttons read a
' chosen table into the grid, regenerate the database, refill tables from a SQL script file, or
' run typed SQL after a Yes/No prompt. Most handlers share one data object and call its Init
' before use. A timer watches the global design-mode flag and closes the form when the flag
' clears, and closing saves the window location.
Imports System.ComponentModel
Imports System.IO
Imports System.Resources
Imports AICore_Data
Imports AICore_General
Public Class frmDesignMode
    ''' <summary>
    ''' Shared by the load, reset, read and run handlers, and built from the global connection
    ''' string when the form is created.
    ''' </summary>
    Private ReadOnly _oAIData As New aiDBFunctions(aiGlobals.sConnString)
    ''' <summary>
    ''' Captions and messages are looked up by bracketed keys in this resource set, found through
    ''' the assembly that holds frmMain.
    ''' </summary>
    Private ReadOnly _locRm As New ResourceManager("AI_Aide.frmDesignModeStrings", GetType(frmMain).Assembly)

    Private Sub frmDesignMode_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.frmDesignMode_Location = Me.Location
    End Sub

    Private Sub frmDatabase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Because the timer starts here, the form closes itself on the first tick if design mode
        ' is already off.
        tmrDesign.Start()
        rdoNonQuery.Checked = True
        ' Get a list of tables
        cboTables.Items.Clear()
        aiUtilities.WriteLog(_locRm.GetString("[CONN_STRING_HDR]") & _oAIData.ConnString, aiUtilities.logFiles.DataLog, aiUtilities.logLevel.Verbose)
        Dim ht As Hashtable = _oAIData.GetTableList()
        ' Only the hashtable values are added, so the names appear in the hashtable's own
        ' enumeration order, not sorted.
        For Each de As DictionaryEntry In ht
            cboTables.Items.Add(de.Value)
        Next
        If cboTables.Items.Count > 0 Then cboTables.SelectedIndex = 0

        Me.Text = _locRm.GetString("[TITLE]")
        Label1.Text = _locRm.GetString("[LBL_TABLE]")
        cmdRead.Text = _locRm.GetString("[CMD_READ]")
        cmdReset.Text = _locRm.GetString("[BTN_RESET]")
        cmdRunSQL.Text = _locRm.GetString("[CMD_RUN]")
        rdoNonQuery.Text = _locRm.GetString("[RDO_NON]")
        rdoDataset.Text = _locRm.GetString("[RDO_DATA]")
        cmdRedoTables.Text = _locRm.GetString("[REDOTABLES]")

        ' Restores the position that the FormClosing handler writes.
        Me.Location = My.Settings.frmDesignMode_Location
        Me.Show()
    End Sub

    Private Sub tmrDesign_Tick(sender As Object, e As EventArgs) Handles tmrDesign.Tick
        If Not aiGlobals.bDesignMode Then
            Me.Close()
        End If
    End Sub

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click
        ' Any open connection is closed and the grid unbound before Init and RegenerateDatabase
        ' rebuild the database.
        If _oAIData.ConnectionState = ConnectionState.Open Then
            _oAIData.Close()
        End If

        dgvTable.SelectAll()
        dgvTable.ClearSelection()
        dgvTable.DataSource = Nothing
        _oAIData.Init()
        ' Get a list of tables
        cboTables.Items.Clear()
        Dim bRegen As Boolean = _oAIData.RegenerateDatabase()
        If bRegen Then
            Dim ht As Hashtable = _oAIData.GetTableList()
            For Each de As DictionaryEntry In ht
                cboTables.Items.Add(de.Value)
            Next
            ' If regeneration fails, the combo stays empty and only the text box reports it.
            cboTables.SelectedIndex = 0
        Else
            TextBox1.Text = "Database error"
        End If
    End Sub

    Private Sub cmdRead_Click(sender As Object, e As EventArgs) Handles cmdRead.Click
        _oAIData.Init()
        Dim ds As DataSet
        Dim sTable As String = CStr(cboTables.Items(cboTables.SelectedIndex))
        Try
            ds = _oAIData.ReadTableAll(sTable)
            dgvTable.DataSource = ds.Tables(0)
        Catch ex As Exception
            Dim s As String = _locRm.GetString("[ERR_SRC]") & ex.Source & vbCrLf & _locRm.GetString("[ERR_MSG]") & ex.Message
            TextBox1.Text = s
            aiUtilities.WriteLog(ex.Message, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Normal)
        Finally
        End Try
    End Sub

    Private Sub cmdRedoTables_Click(sender As Object, e As EventArgs) Handles cmdRedoTables.Click
        Dim sr As StreamReader
        ' This handler uses its own new instance, so the form's shared object is left untouched.
        Dim _oAIData As New aiDBFunctions(aiGlobals.sConnString)

        ' The path is relative, so it resolves against the process's current directory.
        sr = My.Computer.FileSystem.OpenTextFileReader("SQL/SQL_Insert.txt")
        _oAIData.FillTables(sr)
        sr.Close()
    End Sub

    Private Sub cmdRunSQL_Click(sender As Object, e As EventArgs) Handles cmdRunSQL.Click
        _oAIData.Init()
        Dim bDS As Boolean = False
        Dim ds As DataSet

        Dim m As MsgBoxResult = MsgBox(_locRm.GetString("[SQL_VERIFY]") & vbCrLf & txtSQL.Text, MsgBoxStyle.YesNo, "Execute SQL")
        If m = MsgBoxResult.Yes Then
            ' Only one mode runs. The grid is rebound only in dataset mode, and a failure there is
            ' logged rather than shown.
            If rdoNonQuery.Checked And Not rdoDataset.Checked Then
                ds = _oAIData.ExecSQL(txtSQL.Text, sqlType.NonQuery)
            ElseIf Not rdoNonQuery.Checked And rdoDataset.Checked Then
                Try
                    ds = _oAIData.ExecSQL(txtSQL.Text, sqlType.ExecuteReader)
                    dgvTable.DataSource = ds.Tables(0)
                    bDS = True
                Catch ex As Exception
                    aiUtilities.WriteLog(ex.Message, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Normal)
                End Try
            End If
        End If
    End Sub
End Class
