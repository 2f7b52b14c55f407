Imports AICore_General.aiGlobals
Imports AICore_General.aiUtilities
Imports AICore_Data

Public Class frmResearch
	''' <summary>
	''' String keys such as "[TITLE]" are looked up in this resource base name. A missing key
	''' returns Nothing, which leaves that caption blank.
	''' </summary>
	Private ReadOnly _locRm As New Resources.ResourceManager("AICore_Research.frmResearchStrings", GetType(frmResearch).Assembly)
	Private _techTheoTree() As researchMaster
	Private _techAppTree() As researchMaster
	''' <summary>
	''' Both dictionaries are keyed by project name and map to the same records stored in the
	''' arrays. The same name may appear once in each branch.
	''' </summary>
	Private _techTheoTreeDict As New Dictionary(Of String, researchMaster)
	Private _techAppTreeDict As New Dictionary(Of String, researchMaster)

    Private Sub Localize()
        ' Localize label
        LabelProjectName.Text = _locRm.GetString("[PROJECTNAME]")
        LabelInitCost.Text = _locRm.GetString("[INITCOST]")
        LabelSustainCost.Text = _locRm.GetString("[SUSTAINCOST]")
        LabelReqRP.Text = _locRm.GetString("[REQRP]")
        LabelDescription.Text = _locRm.GetString("[DESC]")
        cmdResearch.Text = _locRm.GetString("[RESBUTTON]")
		cmdComponentDesign.Text = _locRm.GetString("[COMPDESIGN]")
		cmdCompletedProjects.Text = _locRm.GetString("[PROJCOMP]")
		' localize form title
		Text = _locRm.GetString("[TITLE]")
        'Update log
        WriteLog("Localization complete.", logFiles.GameLog, logLevel.Error)
    End Sub

    Private Sub frmResearch_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Localize()
        CreateTechTree()
        ' A game ID of 0 means no game is loaded. Browsing the tree still works, but nothing can
        ' be started or listed.
        If iGameID = 0 Then
            cmdResearch.Enabled = False
			cmdCompletedProjects.Enabled = False
			cmdComponentDesign.Enabled = False
		Else
            cmdResearch.Enabled = True
			cmdCompletedProjects.Enabled = True
			cmdComponentDesign.Enabled = True
		End If
    End Sub

    ''' <summary>
    ''' Builds the tree Theoretical/Applied &gt; project tree &gt; project. It assumes the query
    ''' returns all rows of one project tree consecutively. A child is always attached to the most
    ''' recently created group, not to the group that Find located.
    ''' </summary>
    Private Sub CreateTechTree()
        Dim iIndex As Integer
        Dim intTheoTreeIndex As Integer
        Dim intAppTreeIndex As Integer
        Dim intTheoTechParent As Integer
        Dim intAppTechParent As Integer

        Dim crudResearch As New crudResearchMaster
        ' Create the top level nodes for the tree
        Dim topTheoNode As New TreeNode("Theoretical Tech")
        Dim topAppNode As New TreeNode("Applied Science")

        ' Add them to the technology tree
        trvTechTree.Nodes.Add(topTheoNode)
        trvTechTree.Nodes.Add(topAppNode)
        ' Populate default tech from database
        crudResearch.ReadResearchMaster(queryType.AllRecords, "")

        ' Rows whose type is neither "Theoretical" nor "Applied Science" are skipped and appear
        ' nowhere.
        For iIndex = 0 To crudResearch.RowCount - 1
            ' Determine if applied or theoretical technology
            Select Case crudResearch.ProjectType(iIndex)
                Case "Theoretical"
                    ' The array grows by one element for each accepted row, so its upper bound
                    ' always equals the last index used.
                    ReDim Preserve _techTheoTree(intTheoTreeIndex)
                    ' Add it to the tree
                    With _techTheoTree(intTheoTreeIndex)
                        .projectName = crudResearch.ProjectName(iIndex)
                        .initiationCost = crudResearch.InitCost(iIndex)
                        .projectID = crudResearch.ProjectID(iIndex)
                        ' Theoretical rows never set sustainCost, so its label shows that field's
                        ' unassigned value.
                        .projectTree = crudResearch.ProjectTree(iIndex)
                        .projectType = crudResearch.ProjectType(iIndex)
                        .requiredRP = crudResearch.ReqRP(iIndex)
                        .preReq1 = crudResearch.PreReq1(iIndex)
						.preReq2 = crudResearch.PreReq2(iIndex)
						.description = crudResearch.Description(iIndex)
                    End With

                    ' if node does not exist then create a grouping or parent node; only this
                    ' branch's groups are searched, so a name used in the other branch does not count
                    Dim parentNodeExist = topTheoNode.Nodes.Find(_techTheoTree(intTheoTreeIndex).projectTree, False)
                    If parentNodeExist.Length = 0 Then
                        ' Parent node does not exist so add new parent group node and subordinate node
                        topTheoNode.Nodes.Add(_techTheoTree(intTheoTreeIndex).projectTree, _techTheoTree(intTheoTreeIndex).projectTree, 1)
                        ' Setting node name property to tree name
                        topTheoNode.Nodes(intTheoTechParent).Name = _techTheoTree(intTheoTreeIndex).projectTree
                        topTheoNode.Nodes(intTheoTechParent).Nodes.Add(_techTheoTree(intTheoTreeIndex).projectName, _techTheoTree(intTheoTreeIndex).projectName, 1)

                        ' Dictionary.Add throws if a project name repeats within the same branch.
                        _techTheoTreeDict.Add(_techTheoTree(intTheoTreeIndex).projectName, _techTheoTree(intTheoTreeIndex))

                        ' increment parent counter
						intTheoTechParent += 1
						intTheoTreeIndex += 1
                    Else
                        ' Parent node does exist so add the new child node
                        topTheoNode.Nodes(intTheoTechParent - 1).Nodes.Add(_techTheoTree(intTheoTreeIndex).projectName, _techTheoTree(intTheoTreeIndex).projectName, 1)
                        _techTheoTreeDict.Add(_techTheoTree(intTheoTreeIndex).projectName, _techTheoTree(intTheoTreeIndex))
                        intTheoTreeIndex += 1
                    End If

                Case "Applied Science"
                    ReDim Preserve _techAppTree(intAppTreeIndex)
                    ' Add it to the tree
                    With _techAppTree(intAppTreeIndex)
                        .projectName = crudResearch.ProjectName(iIndex)
                        .initiationCost = crudResearch.InitCost(iIndex)
                        .projectID = crudResearch.ProjectID(iIndex)
                        .sustainCost = crudResearch.ContinueCost(iIndex)
                        .projectTree = crudResearch.ProjectTree(iIndex)
                        .projectType = crudResearch.ProjectType(iIndex)
                        .requiredRP = crudResearch.ReqRP(iIndex)
                        .preReq1 = crudResearch.PreReq1(iIndex)
						.preReq2 = crudResearch.PreReq2(iIndex)
						.description = crudResearch.Description(iIndex)
					End With

                    ' if node does not exist then create a grouping or parent node (in this branch)
                    Dim parentNodeExist = topAppNode.Nodes.Find(_techAppTree(intAppTreeIndex).projectTree, False)

                    If parentNodeExist.Length = 0 Then
                        ' Parent node does not exist so add new parent group node and subordinate node
                        topAppNode.Nodes.Add(_techAppTree(intAppTreeIndex).projectTree, _techAppTree(intAppTreeIndex).projectTree, 1)
                        ' Setting node name parameter to tree name.
                        topAppNode.Nodes(intAppTechParent).Name = _techAppTree(intAppTreeIndex).projectTree
                        topAppNode.Nodes(intAppTechParent).Nodes.Add(_techAppTree(intAppTreeIndex).projectName, _techAppTree(intAppTreeIndex).projectName, 1)

                        _techAppTreeDict.Add(_techAppTree(intAppTreeIndex).projectName, _techAppTree(intAppTreeIndex))

                        ' Increment parent node counter
						intAppTechParent += 1
						intAppTreeIndex += 1
                    Else
                        ' Parent node does exist so add the new child node
                        ' A subtraction of 1 from the intAppTechParent is done because it was already incremented when the parent node was added.
                        topAppNode.Nodes(intAppTechParent - 1).Nodes.Add(_techAppTree(intAppTreeIndex).projectName, _techAppTree(intAppTreeIndex).projectName, 1)
                        _techAppTreeDict.Add(_techAppTree(intAppTreeIndex).projectName, _techAppTree(intAppTreeIndex))
                        intAppTreeIndex += 1
                    End If
            End Select
        Next

        intTheoTechParent = 0
    End Sub

    Private Sub trvTechTree_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles trvTechTree.AfterSelect
        ' A top-level node has no parent, so the Case 0 branch below is never reached.
        Dim intIndex As Integer = trvTechTree.SelectedNode.Index

		If e.Node.Parent Is Nothing Then
			' This is the parent node and cannot be selected because there is no
			' corresponding index as it is just grouping node.
			cmdResearch.Enabled = False
			Exit Sub
        Else
            With trvTechTree.SelectedNode
                If Not iGameID = 0 Then
                    ' Group nodes at level 1 also enable the button. cmdResearch_Click rejects
                    ' them by checking their level.
                    cmdResearch.Enabled = True
                End If

                Select Case e.Node.Level
                    ' level 0 is parent node (Theoretical or Applied)
                    Case 0
                        ' do nothing since this is the parent node
                    Case 1
                        ' do nothing since this is the project tree or group node
                    Case 2
                        ' This should be the project itself
                        ' first determine whether the theoretical or applied dictionary should be used
                        Select Case e.Node.Parent.Parent.Text
                            Case "Theoretical Tech"
								rtfDescription.Text = _techTheoTreeDict.Item(e.Node.Text).description
								' The "##,###" format drops all digits for zero, so 0 shows as an
								' empty label. 1234567 shows as 1,234,567, using the current
								' culture's group separator.
								lblInitCost.Text = _techTheoTreeDict.Item(e.Node.Text).initiationCost.ToString("##,###", currCultureInfo)
                                ' With "##,###.##", 1234.5 shows as 1,234.5 and 0 shows as an
                                ' empty label.
                                lblSustainCost.Text = _techTheoTreeDict.Item(e.Node.Text).sustainCost.ToString("##,###.##", currCultureInfo)
                                lblProjectName.Text = _techTheoTreeDict.Item(e.Node.Text).projectName.ToString
                                lblReqRP.Text = _techTheoTreeDict.Item(e.Node.Text).requiredRp.ToString("##,###", currCultureInfo)
							Case "Applied Science"
								rtfDescription.Text = _techAppTreeDict.Item(e.Node.Text).description
								lblInitCost.Text = _techAppTreeDict.Item(e.Node.Text).initiationCost.ToString("##,###", currCultureInfo)
								lblSustainCost.Text = _techAppTreeDict.Item(e.Node.Text).sustainCost.ToString("##,###.##", currCultureInfo)
								lblProjectName.Text = _techAppTreeDict.Item(e.Node.Text).projectName.ToString
								lblReqRP.Text = _techAppTreeDict.Item(e.Node.Text).requiredRp.ToString("##,###", currCultureInfo)
						End Select
                End Select
            End With
        End If
    End Sub

    Private Sub cmdResearch_Click(sender As Object, e As EventArgs) Handles cmdResearch.Click
        Dim sql As New System.Text.StringBuilder
        Dim newResearch As New crudResearchProject

        ' Only a project node (level 2) can be researched
        If trvTechTree.SelectedNode Is Nothing OrElse trvTechTree.SelectedNode.Level <> 2 Then Exit Sub

        With newResearch
            ' Every column receives its entry at 0, so the object describes one new project row
            ' for this game and race.
            .GameID.Add(0, iGameID)     'Retrieved from global game ID
            .RaceID.Add(0, uRace.raceID)    'Retrieved from player designated race
            ' Get the project name
            Select Case trvTechTree.SelectedNode.Parent.Parent.Text
                Case "Theoretical Tech"
                    .ProjectID.Add(0, _techTheoTreeDict.Item(trvTechTree.SelectedNode.Text).projectID)
                    .DateStarted.Add(0, dtGameTime) 'Created by game clock
                    .CurrentRP.Add(0, 0)  'This is the start so we will default to zero
                    .RPNeeded.Add(0, _techTheoTreeDict.Item(trvTechTree.SelectedNode.Text).requiredRp)
                    .Completed.Add(0, 0)  'Start so it cannot be complete
                Case "Applied Science"
                    .ProjectID.Add(0, _techAppTreeDict.Item(trvTechTree.SelectedNode.Text).projectID)
                    .DateStarted.Add(0, dtGameTime) 'Created by game clock
                    .CurrentRP.Add(0, 0)  'This is the start so we will default to zero
                    .RPNeeded.Add(0, _techAppTreeDict.Item(trvTechTree.SelectedNode.Text).requiredRp)
                    .Completed.Add(0, 0)  'Start so it cannot be complete
            End Select

            .CreateResearchProject()
        End With

        WriteGameLog("cmdResearch SQL: " & sql.ToString, logFiles.ErrorsLog, logLevel.Error, "")
    End Sub

	Private Sub cmdComponentDesign_Click(sender As Object, e As EventArgs) Handles cmdComponentDesign.Click

	End Sub

	Private Sub cmdCompletedProjects_Click(sender As Object, e As EventArgs) Handles cmdCompletedProjects.Click
		' A new instance is created on each click. Show(Me) makes it a modeless window owned by
		' this form.
		Dim frmEditTechFacility As New frmCompleted

		frmEditTechFacility.Show(Me)
	End Sub
End Class
