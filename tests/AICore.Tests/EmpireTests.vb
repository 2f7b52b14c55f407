Imports AICore_Data
Imports AICore_General.aiGlobals
Imports Xunit

''' <summary>Research, economics and diplomacy for a loaded game.</summary>
<Collection("Database")>
Public Class EmpireTests

    Private Shared Function ProjectNode(form As AICore_Research.frmResearch, name As String) As TreeNode
        ' Find with True searches every level but matches a node's Name key, not the text shown on
        ' the node.
        Return form.trvTechTree.Nodes.Find(name, True).FirstOrDefault()
    End Function

    <Fact>
    Public Sub ResearchStartsProjectsAndListsTheCompletedOnes()
        TestDatabase.Fresh()
        ' With no game loaded, both buttons must start disabled.
        iGameID = 0
        Dim idle As New AICore_Research.frmResearch
        idle.Show()
        Assert.False(idle.cmdResearch.Enabled)
        Assert.False(idle.cmdCompletedProjects.Enabled)
        idle.Close()

        AddGame("Science", 10, 10)
        ' The research form reads the current race from uRace, so the new race's ID is placed
        ' there.
        uRace.raceID = AddRace("Zorak")
        ' The first applied project's group shares its name with a theoretical group.
        Call New aiDBFunctions(sConnString).ExecSQL("UPDATE ResearchMaster SET ProjectTree = 'Biology' WHERE ProjectID = 8", sqlType.NonQuery)
        dtGameTime = New Date(2300, 3, 1)
        Dim form As New AICore_Research.frmResearch
        form.Show()
        Try
            Assert.Equal({"Theoretical Tech", "Applied Science"}, form.trvTechTree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            For Each name In {"Basic Physics", "Fusion Power"}
                ' Projects sit two levels down, under a group under each root, so both roots are
                ' searched for the first node with that text.
                form.trvTechTree.SelectedNode = form.trvTechTree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = name)
                form.cmdResearch.PerformClick()
            Next
            Dim projects As New crudResearchProject
            projects.ReadResearchProject(queryType.WhereClause, "GameID = " & iGameID & " AND RaceID = " & uRace.raceID)
            ' Basic Physics is project 1 and Fusion Power is project 8. They need 500 and 2500 RP.
            Assert.Equal({1, 8}, projects.ProjectID.Values)
            Assert.Equal({500, 2500}, projects.RPNeeded.Values)

            ' Only project 8 is marked done, so the completed list must show only Fusion Power.
            Call New aiDBFunctions(sConnString).ExecSQL("UPDATE ResearchProject SET Completed = 1 WHERE ProjectID = 8", sqlType.NonQuery)
            form.cmdCompletedProjects.PerformClick()
            Dim completed = Application.OpenForms.OfType(Of AICore_Research.frmCompleted).Single()
            Assert.Equal({"Fusion Power"}, completed.lstCompleted.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            completed.Close()
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EconomicsSavesPersonalitiesAndATeamWithItsLeader()
        TestDatabase.Fresh()
        AddGame("Money", 10, 10)
        ' The personalities created below take their names from this pattern.
        uRace.namePattern = "BVBLVA"
        Using dialogs As New Dialogs
            Dim form As New AI_Aide.frmEconomics
            form.Show()
            ' Tab 3 holds the personalities and tab 4 the teams.
            form.tabEcon.SelectedIndex = 3
            ' Saving before any personality exists must only raise the message.
            form.btnSavePers.PerformClick()
            Assert.Contains("Please create a personality first.", dialogs.Shown)
            For i = 1 To 2
                form.btnCreatePers.PerformClick()
                form.btnSavePers.PerformClick()
            Next
            form.tabEcon.SelectedIndex = 4
            form.btnAddTeam.PerformClick()
            ' A leader is picked but no team type is, so the save must stop with the type message.
            form.cboLeader.SelectedIndex = 1
            form.btnSaveTeam.PerformClick()
            Assert.Contains("Please select a Team Type", dialogs.Shown)
            form.cboType.SelectedIndex = 2
            form.txtTeamName.Text = "Shadows"
            form.btnSaveTeam.PerformClick()
            ' The second team is saved with no leader selected.
            form.cboLeader.SelectedIndex = -1
            form.txtTeamName.Text = "Loners"
            form.btnSaveTeam.PerformClick()
            ' The leader's text is taken before closing, to compare with what the reopened form
            ' reads from the database.
            Dim leader = form.cboLeader.Items(1).ToString
            form.Close()

            Dim again As New AI_Aide.frmEconomics
            again.Show()
            ' The grid's empty new-entry row is not counted, so exactly two saved personalities
            ' must come back.
            Assert.Equal(2, again.grdPersonalities.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            Dim team = again.grdTeams.Rows(0)
            Assert.Equal({"Shadows", "Espionage", leader}, {team.Cells(0).Value, team.Cells(1).Value, team.Cells(2).Value})
            ' A team without a leader shows none, not the leader of the team before it.
            Assert.Equal({"Loners", ""}, {again.grdTeams.Rows(1).Cells(0).Value, again.grdTeams.Rows(1).Cells(2).Value})
            again.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EmpireNamesJoinATitleToTheRace()
        TestDatabase.Fresh()
        Dim titles As New crudEmpireTitles
        titles.ReadEmpireTitles(queryType.AllRecords)
        ' Twenty draws cover both forms, the title before "of Zorak" and the race name before the
        ' title.
        For i = 1 To 20
            Dim name = AICore_Diplomacy.aiDiplomacy.GenerateEmpireName("Zorak")
            Assert.True(titles.Title.Values.Any(Function(t) name = t & " of Zorak" OrElse name = "Zorak " & t), name)
        Next
        ' With an empty race name, the result is the title alone.
        Assert.Contains(AICore_Diplomacy.aiDiplomacy.GenerateEmpireName(""), titles.Title.Values)
        uRace.raceName = "Velan"
        Dim form As New AICore_Diplomacy.frmDiplomacy
        form.Show()
        ' The diplomacy form's empire text must include the current race's name.
        Assert.Contains("Velan", form.txtEmpire.Text)
        form.Close()
    End Sub
End Class
