' Lets a player spend a starting pool of research points on technologies. On load, the form copies
' startRP into _remainingRP and builds a three-level tree from every research master record: a
' branch root, then a group for each projectTree, then a node for each project. Selecting a
' project node fills the detail labels from that branch's dictionary. It also enables the research
' button only when enough points remain. Clicking the button checks prerequisites against the
' research projects stored for iGameID and raceID, saves the chosen project as completed, deducts
' its cost and adds it to the list view. Closing asks for confirmation while any points are left.
Imports System.Windows.Forms
Imports AICore_General
Imports AICore_Data

Public Class frmStartingTech
    ''' <summary>
    ''' Read once in the Load handler to seed _remainingRP, so it must be set before the form is
    ''' shown; a later change has no effect on the balance.
    ''' </summary>
    Public Property startRP As Integer
    Public Property raceID As Integer
    ''' <summary>
    ''' Written as the DateStarted value of every project row this form saves.
    ''' </summary>
    Public Property startDate As String
    ''' <summary>
    ''' Grown by one element per matching record in CreateTree with ReDim Preserve, indexed by
    ''' totCount and totAppCount, and stays Nothing when a branch has no records.
    ''' </summary>
    Dim _techTheoTree() As researchMaster
    Dim _techAppTree() As researchMaster
    ''' <summary>
    ''' Same entries as the arrays, keyed by projectName, which is also the text of each project
    ''' node, so the selection and click handlers find a project from the node's Text.
    ''' </summary>
    Dim _techTheoTreeDict As New Dictionary(Of String, researchMaster)
    Dim _techAppTreeDict As New Dictionary(Of String, researchMaster)
    ''' <summary>
    ''' Unspent points; lowered only after a purchase passes the check that at least requiredRp
    ''' remains, so a purchase never takes it below zero (1000 less a 400 project leaves 600).
    ''' </summary>
    Dim _remainingRP As Integer

    Private Sub frmStartingTech_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Seeded before the tree is built so the label shows the full starting balance before any
        ' selection.
        _remainingRP = startRP
        lblRP.Text = _remainingRP
        CreateTree()
    End Sub

    ''' <summary>
    ''' Makes one pass over every research master record, copying each into its branch's array and
    ''' dictionary and hanging it under a group node named by projectTree; j and jApp count the
    ''' groups created in each branch and so give the index of the newest group.
    ''' </summary>
    Private Sub CreateTree()
        Dim totCount As Integer
        Dim totAppCount As Integer
        Dim j As Integer
        Dim jApp As Integer
        Dim i As Integer
        Dim crudRes As New crudResearchMaster
        ' These two root texts are matched literally by the selection and click handlers to choose
        ' a branch, so renaming one here breaks both.
        Dim nodeTheo As New TreeNode("Theoretical Tech")
        Dim nodeApp As New TreeNode("Applied Science")

        trvTechTree.Nodes.Add(nodeTheo)
        trvTechTree.Nodes.Add(nodeApp)

        ' AllRecords with an empty filter loads the whole table; RowCount then bounds the loop
        ' below.
        crudRes.ReadResearchMaster(queryType.AllRecords, "")
        For i = 0 To crudRes.RowCount - 1 Step 1
            ' Records whose ProjectType is neither value are skipped and appear nowhere on the
            ' form.
            Select Case crudRes.ProjectType(i)
                Case "Theoretical"
                    Dim tmpNode As TreeNode()
                    ' Adds one slot at index totCount, keeping earlier records, before the With
                    ' block fills it.
                    ReDim Preserve _techTheoTree(totCount)
                    With _techTheoTree(totCount)
                        .projectName = crudRes.ProjectName(i)
                        .initiationCost = crudRes.InitCost(i)
                        .projectID = crudRes.ProjectID(i)
                        .projectTree = crudRes.ProjectTree(i)
                        .projectType = crudRes.ProjectType(i)
                        .requiredRp = crudRes.ReqRP(i)
                        .preReq1 = crudRes.PreReq1(i)
                        .preReq2 = crudRes.PreReq2(i)
                        .description = crudRes.Description(i)
                    End With
                    'check to see if node exists
                    tmpNode = nodeTheo.Nodes.Find(_techTheoTree(totCount).projectTree, False)
                    ' Find searches this branch's groups by key, so a name used in the other
                    ' branch does not count. When a group already exists, the project goes under
                    ' the most recently added group (j - 1), so the rows of one projectTree must
                    ' arrive together.
                    If tmpNode.Length = 0 Then
                        'node does not exist so we're creating a new node
                        nodeTheo.Nodes.Add(_techTheoTree(totCount).projectTree, _techTheoTree(totCount).projectTree, 1)
                        ' j equals the number of groups added so far, so it is the index of the
                        ' group just appended; Add already set this key as the Name.
                        nodeTheo.Nodes(j).Name = _techTheoTree(totCount).projectTree
                        ' The first project of a new group is added here, since the Else branch
                        ' only handles groups that already exist.
                        nodeTheo.Nodes(j).Nodes.Add(
                            _techTheoTree(totCount).projectName,
                            _techTheoTree(totCount).projectName,
                            1)
                        ' Dictionary.Add throws if a projectName repeats within a branch, so names
                        ' must be unique per branch; the same name may appear in both branches.
                        _techTheoTreeDict.Add(_techTheoTree(totCount).projectName, _techTheoTree(totCount))
                        j = j + 1
                        totCount = totCount + 1
                    Else
                        'Node does exist so we're adding subnodes
                        nodeTheo.Nodes(j - 1).Nodes.Add(
                            _techTheoTree(totCount).projectName,
                            _techTheoTree(totCount).projectName,
                            1)
                        _techTheoTreeDict.Add(_techTheoTree(totCount).projectName, _techTheoTree(totCount))
                        totCount = totCount + 1
                    End If


                ' Unlike the theoretical case, this copies ContinueCost into sustainCost, the
                ' value the selection handler shows as the sustain cost.
                Case "Applied Science"
                    Dim tmpAppNode As TreeNode()
                    ReDim Preserve _techAppTree(totAppCount)
                    With _techAppTree(totAppCount)
                        .projectName = crudRes.ProjectName(i)
                        .initiationCost = crudRes.InitCost(i)
                        .projectID = crudRes.ProjectID(i)
                        .sustainCost = crudRes.ContinueCost(i)
                        .projectTree = crudRes.ProjectTree(i)
                        .projectType = crudRes.ProjectType(i)
                        .requiredRp = crudRes.ReqRP(i)
                        .preReq1 = crudRes.PreReq1(i)
                        .preReq2 = crudRes.PreReq2(i)
                        .description = crudRes.Description(i)
                    End With
                    'check to see if node exists
                    tmpAppNode = nodeApp.Nodes.Find(_techAppTree(totAppCount).projectTree, False)
                    ' Same grouping rule as the theoretical branch: an existing group receives the
                    ' project only under the newest group, jApp - 1.
                    If tmpAppNode.Length = 0 Then
                        'node does not exist so we're creating a new node
                        nodeApp.Nodes.Add(_techAppTree(totAppCount).projectTree, _techAppTree(totAppCount).projectTree, 1)
                        nodeApp.Nodes(jApp).Name = _techAppTree(totAppCount).projectTree
                        nodeApp.Nodes(jApp).Nodes.Add(_techAppTree(totAppCount).projectName,
                            _techAppTree(totAppCount).projectName, 1)
                        _techAppTreeDict.Add(_techAppTree(totAppCount).projectName, _techAppTree(totAppCount))
                        jApp = jApp + 1
                        totAppCount = totAppCount + 1
                    Else
                        'Node does exist so we're adding subnodes
                        nodeApp.Nodes(jApp - 1).Nodes.Add(_techAppTree(totAppCount).projectName,
                            _techAppTree(totAppCount).projectName, 1)
                        _techAppTreeDict.Add(_techAppTree(totAppCount).projectName, _techAppTree(totAppCount))
                        totAppCount = totAppCount + 1
                    End If

            End Select

        Next i

        j = 0

    End Sub

    ''' <summary>
    ''' Shows details for a selected project and sets whether it can be researched.
    ''' </summary>
    Private Sub trvTechTree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvTechTree.AfterSelect
        Dim idx As Integer = trvTechTree.SelectedNode.Index
        ' Root nodes never allow research.
        If e.Node.Parent Is Nothing Then
            'do nothing
            'you've selected a parent node
            cmdResearch.Enabled = False

        Else
            'if you've got a game running give them access to add technologies.
            If iGameID <> 0 Then cmdResearch.Enabled = True

            Select Case e.Node.Level
                Case 0
                Case 1
                Case 2
                    'adjust the labels that describe the reseach
                    Select Case e.Node.Parent.Parent.Text
                        Case "Theoretical Tech"
                            rtfDescription.Text = _techTheoTreeDict(e.Node.Text).description
                            ' The "##,###" pattern groups thousands by currCultureInfo, so 12500
                            ' shows as "12,500" in a comma culture, and a zero value shows as an
                            ' empty string because "#" prints no lone zero.
                            lblInitCost.Text = _techTheoTreeDict(e.Node.Text).initiationCost.ToString("##,###",
                                currCultureInfo)
                            lblSustainCost.Text = _techTheoTreeDict(e.Node.Text).sustainCost.ToString(
                                "##,###.##",
                                currCultureInfo)
                            lblProjectName.Text = _techTheoTreeDict(e.Node.Text).projectName.ToString
                            lblReqRP.Text = _techTheoTreeDict(e.Node.Text).requiredRp.ToString("##,###",
                                currCultureInfo)
                            ' With requiredRp 500 and 400 points left, the button is disabled; at
                            ' exactly 500 it is enabled, matching the click handler's own check.
                            If _techTheoTreeDict(e.Node.Text).requiredRp > _remainingRP Then
                                cmdResearch.Enabled = False
                            Else
                                cmdResearch.Enabled = True
                            End If

                        Case "Applied Science"
                            rtfDescription.Text = _techAppTreeDict(e.Node.Text).description
                            lblInitCost.Text = _techAppTreeDict(e.Node.Text).initiationCost.ToString("##,###",
                                currCultureInfo)
                            lblSustainCost.Text = _techAppTreeDict(e.Node.Text).sustainCost.ToString(
                                "##,###.##",
                                currCultureInfo)
                            lblProjectName.Text = _techAppTreeDict(e.Node.Text).projectName.ToString
                            lblReqRP.Text = _techAppTreeDict(e.Node.Text).requiredRp.ToString("##,###",
                                currCultureInfo)
                            If _techAppTreeDict(e.Node.Text).requiredRp > _remainingRP Then
                                cmdResearch.Enabled = False
                            Else
                                cmdResearch.Enabled = True
                            End If

                    End Select

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Buys the selected project when its prerequisites are met and enough points remain, then
    ''' refreshes the balance label.
    ''' </summary>
    Private Sub cmdResearch_Click(sender As Object, e As EventArgs) Handles cmdResearch.Click
        Dim preReqComplete As Boolean
        Dim pn As String
        Dim preReq1, preReq2, techID, requiredRP As Integer
        Dim NewProjectAdd As New crudResearchProject
        Dim preReqQuery As New crudResearchProject
        Dim preReqCheck As New crudResearchProject

        'only projects on the third level of the tree can be researched
        If trvTechTree.SelectedNode Is Nothing OrElse trvTechTree.SelectedNode.Level <> 2 Then Exit Sub
        ' A project already listed is saved and paid for once.
        If lvTech.Items.Cast(Of ListViewItem).Any(Function(item) item.Text = trvTechTree.SelectedNode.Text AndAlso item.SubItems(1).Text = trvTechTree.SelectedNode.Parent.Parent.Text) Then Exit Sub

        ' Both branches run the same three prerequisite cases and differ only in which dictionary
        ' supplies the project.
        Select Case trvTechTree.SelectedNode.Parent.Parent.Text
            Case "Theoretical Tech"
                pn = _techTheoTreeDict.Item(trvTechTree.SelectedNode.Text).projectName
                preReq1 = _techTheoTreeDict.Item(trvTechTree.SelectedNode.Text).preReq1
                preReq2 = _techTheoTreeDict.Item(trvTechTree.SelectedNode.Text).preReq2
                techID = _techTheoTreeDict.Item(trvTechTree.SelectedNode.Text).projectID
                requiredRP = _techTheoTreeDict.Item(trvTechTree.SelectedNode.Text).requiredRp

                ' Both prerequisites zero means none are needed, so only the point check applies.
                If preReq1 = 0 And preReq2 = 0 Then
                    If _remainingRP < requiredRP Then
                        'do nothing
                    Else
                        'add reseach project to database
                        NewProjectAdd.GameID.Add(0, iGameID)
                        NewProjectAdd.RaceID.Add(0, raceID)
                        ' The row is saved as already completed with zero current and needed
                        ' points, so a project bought here satisfies the Completed = 1 checks when
                        ' a later project names it as a prerequisite.
                        NewProjectAdd.Completed.Add(0, 1)
                        NewProjectAdd.ProjectID.Add(0, techID)
                        NewProjectAdd.DateStarted.Add(0, startDate)
                        NewProjectAdd.CurrentRP.Add(0, 0)
                        NewProjectAdd.RPNeeded.Add(0, 0)
                        ' Points are deducted only after the row is saved, and Clear runs before
                        ' any further save in this click.
                        NewProjectAdd.CreateResearchProject()
                        _remainingRP = _remainingRP - requiredRP
                        NewProjectAdd.Clear()
                        ' Columns are the project name, the branch root text and the cost; the
                        ' duplicate check at the top of this handler compares the first two.
                        Dim lvi As ListViewItem = lvTech.Items.Add(pn)
                        lvi.SubItems.Add(trvTechTree.SelectedNode.Parent.Parent.Text)
                        lvi.SubItems.Add(requiredRP)
                    End If
                ElseIf preReq2 = 0 And preReq1 <> 0 Then
                    ' Looks up stored projects for this game and race whose ProjectID is the first
                    ' prerequisite; the filter is built from integers only.
                    preReqQuery.ReadResearchProject(queryType.WhereClause,
                        "GameID = " & iGameID & " AND RaceID = " &
                            raceID & " AND ProjectID = " & preReq1)
                    ' Every returned row that is completed triggers the purchase, and no rows
                    ' means the prerequisite is unmet and nothing is bought.
                    For i As Integer = 0 To preReqQuery.RowCount - 1
                        If preReqQuery.Completed(i) = 1 Then
                            If _remainingRP < requiredRP Then
                                'do nothing
                            Else
                                'add reseach project to database
                                NewProjectAdd.GameID.Add(0, iGameID)
                                NewProjectAdd.RaceID.Add(0, raceID)
                                NewProjectAdd.Completed.Add(0, 1)
                                NewProjectAdd.ProjectID.Add(0, techID)
                                NewProjectAdd.DateStarted.Add(0, startDate)
                                NewProjectAdd.CurrentRP.Add(0, 0)
                                NewProjectAdd.RPNeeded.Add(0, 0)
                                NewProjectAdd.CreateResearchProject()
                                _remainingRP = _remainingRP - requiredRP
                                NewProjectAdd.Clear()
                                Dim lvi As ListViewItem = lvTech.Items.Add(pn)
                                lvi.SubItems.Add(trvTechTree.SelectedNode.Parent.Parent.Text)
                                lvi.SubItems.Add(requiredRP)
                            End If
                        End If
                    Next
                ElseIf preReq2 <> 0 Then
                    ' The first prerequisite is checked first, whatever its value, and the second
                    ' is read only if it passes.
                    preReqQuery.ReadResearchProject(queryType.WhereClause,
                        "GameID = " & iGameID & " AND RaceID = " &
                            raceID & " AND ProjectID = " & preReq1)
                    ' Each row overwrites preReqComplete, so the last row returned decides; with
                    ' no rows it keeps its default False.
                    For i As Integer = 0 To preReqQuery.RowCount - 1
                        preReqComplete = preReqQuery.Completed(i)
                    Next
                    If preReqComplete = True Then
                        ' Run only when the first prerequisite passed; a completed row here leads
                        ' to the same point check and save as above.
                        preReqCheck.ReadResearchProject(queryType.WhereClause,
                            "GameID = " & iGameID & " AND RaceID = " &
                                raceID & " AND ProjectID = " & preReq2)
                        For i As Integer = 0 To preReqCheck.RowCount - 1
                            If preReqCheck.Completed(i) = 1 Then
                                If _remainingRP < requiredRP Then
                                    'do nothing
                                Else
                                    'add reseach project to database
                                    NewProjectAdd.GameID.Add(0, iGameID)
                                    NewProjectAdd.RaceID.Add(0, raceID)
                                    NewProjectAdd.Completed.Add(0, 1)
                                    NewProjectAdd.ProjectID.Add(0, techID)
                                    NewProjectAdd.DateStarted.Add(0, startDate)
                                    NewProjectAdd.CurrentRP.Add(0, 0)
                                    NewProjectAdd.RPNeeded.Add(0, 0)
                                    NewProjectAdd.CreateResearchProject()
                                    _remainingRP = _remainingRP - requiredRP
                                    NewProjectAdd.Clear()
                                    Dim lvi As ListViewItem = lvTech.Items.Add(pn)
                                    lvi.SubItems.Add(trvTechTree.SelectedNode.Parent.Parent.Text)
                                    lvi.SubItems.Add(requiredRP)
                                End If
                            End If
                        Next
                    End If
                End If

            ' Mirrors the theoretical case, reading from the applied science dictionary instead.
            Case "Applied Science"
                pn = _techAppTreeDict.Item(trvTechTree.SelectedNode.Text).projectName
                preReq1 = _techAppTreeDict.Item(trvTechTree.SelectedNode.Text).preReq1
                preReq2 = _techAppTreeDict.Item(trvTechTree.SelectedNode.Text).preReq2
                techID = _techAppTreeDict.Item(trvTechTree.SelectedNode.Text).projectID
                requiredRP = _techAppTreeDict.Item(trvTechTree.SelectedNode.Text).requiredRp

                ' No prerequisites: buy if at least requiredRP remains.
                If preReq1 = 0 And preReq2 = 0 Then
                    If _remainingRP < requiredRP Then
                        'do nothing


                    Else
                        'add reseach project to database

                        NewProjectAdd.GameID.Add(0, iGameID)
                        NewProjectAdd.RaceID.Add(0, raceID)
                        NewProjectAdd.Completed.Add(0, 1)
                        NewProjectAdd.ProjectID.Add(0, techID)
                        NewProjectAdd.DateStarted.Add(0, startDate)
                        NewProjectAdd.CurrentRP.Add(0, 0)
                        NewProjectAdd.RPNeeded.Add(0, 0)
                        NewProjectAdd.CreateResearchProject()
                        _remainingRP = _remainingRP - requiredRP
                        NewProjectAdd.Clear()
                        Dim lvi As ListViewItem = lvTech.Items.Add(pn)
                        lvi.SubItems.Add(trvTechTree.SelectedNode.Parent.Parent.Text)
                        lvi.SubItems.Add(requiredRP)
                    End If
                ElseIf preReq2 = 0 And preReq1 <> 0 Then
                    ' Single prerequisite: each completed stored row for preReq1 leads to a
                    ' purchase attempt.
                    preReqQuery.ReadResearchProject(queryType.WhereClause,
                        "GameID = " & iGameID & " AND RaceID = " &
                            raceID & " AND ProjectID = " & preReq1)
                    For i As Integer = 0 To preReqQuery.RowCount - 1
                        If preReqQuery.Completed(i) = 1 Then
                            If _remainingRP < requiredRP Then
                                'do nothing
                            Else
                                'add reseach project to database
                                NewProjectAdd.GameID.Add(0, iGameID)
                                NewProjectAdd.RaceID.Add(0, raceID)
                                NewProjectAdd.Completed.Add(0, 1)
                                NewProjectAdd.ProjectID.Add(0, techID)
                                NewProjectAdd.DateStarted.Add(0, startDate)
                                NewProjectAdd.CurrentRP.Add(0, 0)
                                NewProjectAdd.RPNeeded.Add(0, 0)
                                NewProjectAdd.CreateResearchProject()
                                _remainingRP = _remainingRP - requiredRP
                                NewProjectAdd.Clear()
                                Dim lvi As ListViewItem = lvTech.Items.Add(pn)
                                lvi.SubItems.Add(trvTechTree.SelectedNode.Parent.Parent.Text)
                                lvi.SubItems.Add(requiredRP)
                            End If
                        End If
                    Next
                ElseIf preReq2 <> 0 Then
                    preReqQuery.ReadResearchProject(queryType.WhereClause,
                        "GameID = " & iGameID & " AND RaceID = " &
                            raceID & " AND ProjectID = " & preReq1)
                    ' As in the theoretical branch, the last row read for preReq1 decides whether
                    ' preReq2 is queried.
                    For i As Integer = 0 To preReqQuery.RowCount - 1
                        preReqComplete = preReqQuery.Completed(i)
                    Next
                    If preReqComplete = True Then
                        preReqCheck.ReadResearchProject(queryType.WhereClause,
                            "GameID = " & iGameID & " AND RaceID = " &
                                raceID & " AND ProjectID = " & preReq2)
                        ' A completed preReq2 row then buys the project, provided enough points
                        ' remain.
                        For i As Integer = 0 To preReqCheck.RowCount - 1
                            If preReqCheck.Completed(i) = 1 Then
                                If _remainingRP < requiredRP Then
                                    'do nothing
                                Else
                                    'add reseach project to database
                                    NewProjectAdd.GameID.Add(0, iGameID)
                                    NewProjectAdd.RaceID.Add(0, raceID)
                                    NewProjectAdd.Completed.Add(0, 1)
                                    NewProjectAdd.ProjectID.Add(0, techID)
                                    NewProjectAdd.DateStarted.Add(0, startDate)
                                    NewProjectAdd.CurrentRP.Add(0, 0)
                                    NewProjectAdd.RPNeeded.Add(0, 0)
                                    NewProjectAdd.CreateResearchProject()
                                    _remainingRP = _remainingRP - requiredRP
                                    NewProjectAdd.Clear()
                                    Dim lvi As ListViewItem = lvTech.Items.Add(pn)
                                    lvi.SubItems.Add(trvTechTree.SelectedNode.Parent.Parent.Text)
                                    lvi.SubItems.Add(requiredRP)
                                End If
                            End If
                        Next
                    End If
                End If

        End Select
        ' Runs after every path, including those that bought nothing, so the label always matches
        ' _remainingRP.
        lblRP.Text = _remainingRP

    End Sub

    ''' <summary>
    ''' Closes at once when no points remain; otherwise asks before giving up the rest.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        If _remainingRP > 0 Then
            ' MsgBox returns a MsgBoxResult that is stored as an Integer and compared against
            ' MsgBoxResult.Yes; answering No leaves the form open with its balance intact.
            Dim yesnoRP As Integer = MsgBox(
            "You still have " & _remainingRP & "RP left. Are you sure you wish to exit?", MsgBoxStyle.YesNo)
            If yesnoRP = MsgBoxResult.Yes Then
                'continue with close
                Me.Close()
            Else
                'do nothing
            End If
        Else
            Me.Close()
        End If
    End Sub
End Class
