Imports AICore_General.aiGlobals
Imports AICore_Data

''' <summary>
''' Lists the current game's completed research projects (ResearchProject rows marked Completed)
''' with their names from ResearchMaster and the date each was started.
''' </summary>
Public Class frmCompleted
    Inherits System.Windows.Forms.Form

    Friend WithEvents lstCompleted As ListView
    Friend WithEvents cmdClose As Button

    Public Sub New()
        lstCompleted = New ListView With {.View = View.Details, .Dock = DockStyle.Fill, .FullRowSelect = True}
        lstCompleted.Columns.Add("Project", 220)
        lstCompleted.Columns.Add("Started", 150)
        cmdClose = New Button With {.Text = "&Close", .Dock = DockStyle.Bottom}
        Me.Text = "Completed Projects"
        Me.ClientSize = New Size(390, 300)
        Me.Controls.Add(lstCompleted)
        Me.Controls.Add(cmdClose)
        ' Escape presses cmdClose through CancelButton, so it closes the form the same way a click
        ' does.
        Me.CancelButton = cmdClose
    End Sub

    Private Sub frmCompleted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim oProjects As New crudResearchProject
        ' Only rows of the current game in iGameID with Completed = 1 come back, and the filter is
        ' built by joining that ID into the text.
        oProjects.ReadResearchProject(queryType.WhereClause, "GameID = " & iGameID & " AND Completed = 1")
        Dim oMaster As New crudResearchMaster
        ' DateStarted is read with the same key as ProjectID, so both columns are expected to
        ' share keys.
        For Each iIndex As Integer In oProjects.ProjectID.Keys
            oMaster.ReadResearchMasterByID(oProjects.ProjectID(iIndex))
            ' When no ProjectName is read, the project ID is shown in place of the name; a project
            ' 12 with no master row shows as "12".
            Dim sName As String = If(oMaster.ProjectName.Count > 0, oMaster.ProjectName(0), CStr(oProjects.ProjectID(iIndex)))
            lstCompleted.Items.Add(New ListViewItem({sName, CStr(oProjects.DateStarted(iIndex))}))
        Next
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
