' Drives an economics window that generates race personalities, saves them for the current game,
' and lists the race's ledger and the game's teams. Load clears the stat labels, fills the
' team-type list, then refills the personality, ledger and team grids from the data layer using
' the global game and race IDs. Generating a personality only writes its values into form
' controls; saving reads them back from those labels and from the comma-joined trait label.
' cboLeader and _leaderIDs are filled in the same loop, so a combo index maps to a personality ID
' when a team is saved.
Imports AICore_General

Public Class frmEconomics
    'Variables
    Property econTab As Integer = 0
    'Methods
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' Asks the race generator for a personality built from the name pattern, then copies its
    ''' fields from propPersonality into the form controls.
    ''' </summary>
    Private Sub btnCreatePers_Click(sender As Object, e As EventArgs) Handles btnCreatePers.Click
        Dim sbTraitList As New Text.StringBuilder

        'Get the personality information and write it on the form
        AICore_Race.aiRaceGeneration.createPersonality(txtPattern.Text)

        ' When normalizing is checked, the generated name is kept as is; otherwise it is shown in
        ' upper case.
        If chkNormalize.Checked = True Then
            txtName.Text = AICore_Race.aiRaceGeneration.propPersonality.name
        Else
            txtName.Text = AICore_Race.aiRaceGeneration.propPersonality.name.ToUpper
        End If

        lblAge.Text = AICore_Race.aiRaceGeneration.propPersonality.age
        ' Stats are padded to two digits, so 7 shows as "07"; btnSavePers later saves this label
        ' text, not the number.
        lblWillpower.Text = AICore_Race.aiRaceGeneration.propPersonality.willpower.ToString("00")
        lblAggressiveness.Text = AICore_Race.aiRaceGeneration.propPersonality.aggressiveness.ToString("00")
        lblArrogance.Text = AICore_Race.aiRaceGeneration.propPersonality.arrogance.ToString("00")
        lblXenophobia.Text = AICore_Race.aiRaceGeneration.propPersonality.xenophobia.ToString("00")
        lblIntelligence.Text = AICore_Race.aiRaceGeneration.propPersonality.intelligence.ToString("00")
        lblStrength.Text = AICore_Race.aiRaceGeneration.propPersonality.strength.ToString("00")
        ' Builds "trait1, trait2, negative"; btnSavePers splits this text on the commas to get the
        ' three traits back.
        sbTraitList.AppendFormat("{0}, {1}, {2}", AICore_Race.aiRaceGeneration.propPersonality.positiveTrait1,
                                                  AICore_Race.aiRaceGeneration.propPersonality.positiveTrait2,
                                                  AICore_Race.aiRaceGeneration.propPersonality.negativeTrait)
        lblTraits.Text = sbTraitList.ToString

    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles tipEconomics.Popup

    End Sub

    Private Sub frmEconomics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load Personalities for the race

        lblAge.Text = ""
        lblWillpower.Text = ""
        lblArrogance.Text = ""
        lblAggressiveness.Text = ""
        lblXenophobia.Text = ""
        lblIntelligence.Text = ""
        lblStrength.Text = ""
        ' An empty traits label splits into one element, which btnSavePers treats as no
        ' personality created yet.
        lblTraits.Text = ""
        Me.Text = "Economics"
        ' The generation pattern starts as the current race's name pattern.
        txtPattern.Text = aiGlobals.uRace.namePattern
        'Load teamtypes
        With cboType
            ' The chosen text of this list is what btnSaveTeam stores as the team type.
            .Items.Add("Communications")
            .Items.Add("Diplomacy")
            .Items.Add("Espionage")
            .Items.Add("Trade")
            .Items.Add("Xenoarchaeology")
        End With
        LoadPersonalities()
        LoadLedger()
        LoadTeams()
        ' The tab is chosen only after the grids have been filled.
        tabEcon.SelectedIndex = econTab

    End Sub

    ''' <summary>The PersonalityID of each cboLeader entry, in list order.</summary>
    Private ReadOnly _leaderIDs As New List(Of Integer)

    ''' <summary>
    ''' Rebuilds the personality grid and the leader list from every personality stored for the
    ''' current game. Each row's cells are name, age, the six stats, then the two positive traits
    ''' and the negative trait. _leaderIDs is cleared and refilled with cboLeader, so index i of
    ''' both refers to the same record.
    ''' </summary>
    Private Sub LoadPersonalities()
        'Load all the personalities for a game
        Dim psPersonality() As String

        'Clear grid
        grdPersonalities.Rows.Clear()
        Dim crudTemp As New AICore_Data.crudPersonalities
        'Clear leader list
        cboLeader.Items.Clear()
        _leaderIDs.Clear()

        crudTemp.ReadPersonalitiesByGameID(aiGlobals.iGameID)
        If crudTemp.RowCount > 0 Then
            ' Row i of each column list in the crud object belongs to the same personality record.
            For i = 0 To crudTemp.PersonalityID.Count - 1
                psPersonality = {crudTemp.PersonalityName(i).ToString, crudTemp.Age(i).ToString, crudTemp.Willpower(i).ToString,
                                 crudTemp.Arrogance(i).ToString, crudTemp.Aggressiveness(i).ToString, crudTemp.Xenophobia(i).ToString,
                                 crudTemp.Intelligence(i).ToString, crudTemp.Strength(i).ToString, crudTemp.PTrait1(i).ToString,
                                 crudTemp.PTrait2(i).ToString, crudTemp.NTrait(i).ToString}
                grdPersonalities.Rows.Add(psPersonality)
                'Add to leader list
                cboLeader.Items.Add(crudTemp.PersonalityName(i))
                _leaderIDs.Add(crudTemp.PersonalityID(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the current race's ledger lines for the current game as date, time, item and cost.
    ''' With no game loaded (iGameID 0) the grid is left empty.
    ''' </summary>
    Private Sub LoadLedger()
        'Load the ledger for the race.
        Dim psLine() As String

        grdLedger.Rows.Clear()
        If aiGlobals.iGameID <> 0 Then
            Dim crudTemp As New AICore_Data.crudLedger
            ' The IDs are also placed at key 0 of the crud's column collections; the read call is
            ' given both IDs directly.
            crudTemp.GameID.Add(0, aiGlobals.iGameID)
            crudTemp.RaceID.Add(0, aiGlobals.uRace.raceID)
            crudTemp.ReadLedgerByRaceGameID(aiGlobals.uRace.raceID, aiGlobals.iGameID)
            If crudTemp.RowCount > 0 Then
                For i = 0 To crudTemp.LedgerID.Count - 1
                    psLine = {crudTemp.LineDate(i).ToString, crudTemp.LineTime(i).ToString,
                               crudTemp.LineItem(i).ToString, crudTemp.LineCost(i).ToString}
                    grdLedger.Rows.Add(psLine)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the game's teams with type, leader name and rating, doing one personality read per
    ''' team to turn its PersonalityID into a name. A team saved without a leader has ID 0; if a
    ''' read returns no rows the name cell stays empty.
    ''' </summary>
    Private Sub LoadTeams()
        'Load the Team Grid
        Dim psTeam() As String

        grdTeams.Rows.Clear()

        If aiGlobals.iGameID <> 0 Then
            Dim crudTemp As New AICore_Data.crudTeams
            Dim psPersName As String = String.Empty
            Dim crudPers As New AICore_Data.crudPersonalities
            crudTemp.GameID.Add(0, aiGlobals.iGameID)
            crudTemp.ReadTeamsByGameID(aiGlobals.iGameID)

            If crudTemp.RowCount > 0 Then
                For i = 0 To crudTemp.TeamID.Count - 1
                    ' A team without a leader record shows no name, not the previous team's.
                    psPersName = String.Empty
                    crudPers.ReadPersonalitiesByID(crudTemp.PersonalityID.Item(i))
                    ' Only the first returned row's name is used.
                    If crudPers.RowCount > 0 Then psPersName = crudPers.PersonalityName(0)
                    psTeam = {crudTemp.TeamName(i).ToString, crudTemp.TeamType(i).ToString, psPersName, crudTemp.Rating(i).ToString}
                    grdTeams.Rows.Add(psTeam)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rolls a new rating and shows it in lblRating; nothing is stored here, because btnSaveTeam
    ''' saves the label's text as the team's rating.
    ''' </summary>
    Private Sub btnAddTeam_Click(sender As Object, e As EventArgs) Handles btnAddTeam.Click
        Dim iRating As Integer
        Dim dyRating As New AICore_General.aiDice(10, 5, 0)

        If cboLeader.Text = "" Then
        Else
        End If
        'Roll rating.
        iRating = dyRating.Roll
        lblRating.Text = iRating.ToString
    End Sub

    ''' <summary>
    ''' A button-cell click flips ReadOnly on the four ledger columns, so one click unlocks date,
    ''' time, cost and item for editing and the next locks them again. Link-cell clicks fall into an
    ''' empty branch and do nothing.
    ''' </summary>
    Private Sub grdLedger_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdLedger.CellContentClick
        If IsANonHeaderLinkCell(e) Then
        Else
            If IsANonHeaderButtonCell(e) Then
                lineDate.ReadOnly = Not lineDate.ReadOnly
                lineTime.ReadOnly = Not lineTime.ReadOnly
                lineCost.ReadOnly = Not lineCost.ReadOnly
                lineItem.ReadOnly = Not lineItem.ReadOnly
            End If
        End If
    End Sub

    Private Function IsANonHeaderLinkCell(cellEvent As DataGridViewCellEventArgs) As Boolean
        ' Always checks grdLedger's columns, not the sender, so this helper only fits grdLedger
        ' events.
        ' RowIndex -1 is the column header row, so header clicks never count.
        If TypeOf grdLedger.Columns(cellEvent.ColumnIndex) Is DataGridViewLinkColumn AndAlso cellEvent.RowIndex <> -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The same test as IsANonHeaderLinkCell, but for button columns, again reading grdLedger's
    ''' columns.
    ''' </summary>
    Private Function IsANonHeaderButtonCell(cellEvent As DataGridViewCellEventArgs) As Boolean
        If TypeOf grdLedger.Columns(cellEvent.ColumnIndex) Is DataGridViewButtonColumn AndAlso cellEvent.RowIndex <> -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds one team record at key 0, saves it, then reloads the team grid. Leader and rating are
    ''' added before the checks. If the type or name is missing, a message is shown, focus moves to
    ''' that field, and the partly filled crud object is dropped without being saved.
    ''' </summary>
    Private Sub btnSaveTeam_Click(sender As Object, e As EventArgs) Handles btnSaveTeam.Click
        Dim crudTemp As New AICore_Data.crudTeams

        'Validate inputs
        'Leader, 0 when none is selected.
        If cboLeader.Text = "" Then
            crudTemp.PersonalityID.Add(0, 0)
        Else
            ' SelectedIndex indexes _leaderIDs, which LoadPersonalities fills in step with
            ' cboLeader; for example, picking the third name stores _leaderIDs(2).
            crudTemp.PersonalityID.Add(0, _leaderIDs(cboLeader.SelectedIndex))
        End If
        ' The rating is the text of the last roll from btnAddTeam.
        crudTemp.Rating.Add(0, lblRating.Text)
        'Team Type, must be selected
        If cboType.Text = "" Then
            MsgBox("Please select a Team Type")
            cboType.Focus()
            Exit Sub
        End If
        crudTemp.TeamType.Add(0, cboType.Text)
        'Team Name, must contain a value.
        If txtTeamName.Text = "" Then
            MsgBox("Please enter a team name.")
            txtTeamName.Focus()
            Exit Sub
        End If
        crudTemp.TeamName.Add(0, txtTeamName.Text)
        'GameID
        crudTemp.GameID.Add(0, aiGlobals.iGameID)
        crudTemp.CreateTeam()
        'Reload teams
        LoadTeams()

    End Sub

    ''' <summary>
    ''' Saves the personality shown on the form by reading values back from the labels and the trait
    ''' label, then adds a matching entry to aiGlobals.dictPersonality.
    ''' </summary>
    Private Sub btnSavePers_Click(sender As Object, e As EventArgs) Handles btnSavePers.Click
        Dim crudTemp As New AICore_Data.crudPersonalities
        Dim varPersonality() As String
        Dim tmpPersonality As New aiGlobals.personality
        Dim iDictCount As Integer

        ' For example, "Brave, Calm, Greedy" splits into three parts; the second and third keep
        ' their leading space.
        varPersonality = Split(lblTraits.Text, ",")
        ' Before a personality is created there are no traits to save.
        If varPersonality.Length < 3 Then
            MsgBox("Please create a personality first.")
            Exit Sub
        End If

        With crudTemp
            .PersonalityName.Add(0, txtName.Text)
            .Age.Add(0, lblAge.Text)
            .Willpower.Add(0, lblWillpower.Text)
            .Arrogance.Add(0, lblArrogance.Text)
            .Aggressiveness.Add(0, lblAggressiveness.Text)
            .Xenophobia.Add(0, lblXenophobia.Text)
            .Intelligence.Add(0, lblIntelligence.Text)
            .Strength.Add(0, lblStrength.Text)
            .PTrait1.Add(0, varPersonality(0))
            .PTrait2.Add(0, varPersonality(1))
            .NTrait.Add(0, varPersonality(2))
            'Set new defaults for all other properties
            .Alive.Add(0, True)
            .Experience.Add(0, 0)
            .AttackMod.Add(0, 0)
            .BirthDate.Add(0, aiGlobals.dtGameTime)
            .CostMod.Add(0, 0)
            .DefenseMod.Add(0, 0)
            .EspionageMod.Add(0, 0)
            .IncomeMod.Add(0, 0)
            .InitMod.Add(0, 0)
            .JumpMod.Add(0, 0)
            .Loyalty.Add(0, 0)
            .RPBonus.Add(0, 0)
            .XPRate.Add(0, 1.0)

            .GameID.Add(0, aiGlobals.iGameID)
        End With
        ' Saving before the reload lets LoadPersonalities show the new row and add it to
        ' cboLeader.
        crudTemp.CreatePersonalities()
        'Now, add to the Personalities Dictionary
        With tmpPersonality
            .age = lblAge.Text
            .aggressiveness = lblAggressiveness.Text
            .alive = True
            .arrogance = lblArrogance.Text
            .experience = 0
            .intelligence = lblIntelligence.Text
            .name = txtName.Text
            .negativeTrait = varPersonality(2)
            .positiveTrait1 = varPersonality(0)
            .positiveTrait2 = varPersonality(1)
            .strength = lblStrength.Text
            .willpower = lblWillpower.Text
            .xenophobia = lblXenophobia.Text
        End With
        LoadPersonalities()
        iDictCount = aiGlobals.dictPersonality.Count
        ' The key is the current count plus one; for example, 3 entries give key 4.
        aiGlobals.dictPersonality.Add(iDictCount + 1, tmpPersonality)

    End Sub

End Class
