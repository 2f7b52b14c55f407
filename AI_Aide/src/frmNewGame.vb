' Collects the settings for a new game, checks them, and passes them to crudGames.CreateGames and
' crudRaceGame.CreateRaceGame before handing off to the starting-technology form. On load, the
' race combo box is filled from the Races table with a create-new entry first, and _raceIDs is
' filled in step so that an entry's index maps to its RaceID. The chosen race reaches _iRaceID
' through cmdCreateRace_Click, which cmdCreate_Click also calls when an entry is picked but not
' yet set. Localize must run before the list is built, because raceNew labels the create-new item
' and the race checks compare against the localized placeholder.
Imports AICore_General.aiGlobals
Imports AICore_General.aiUtilities
Imports AICore_Data
Imports AICore_Race
Imports AICore_Diplomacy

Public Class frmNewGame

    ''' <summary>
    ''' The race the new game will use; it stays 0 until cmdCreateRace_Click sets it, and it is
    ''' written to both the game and race-game records.
    ''' </summary>
    Private _iRaceID As Integer
    ''' <summary>The RaceID of each cboRace entry, in list order; the create-new item has 0.</summary>
    Private ReadOnly _raceIDs As New List(Of Integer)
    ''' <summary>The research points a new game's race spends on its starting technologies.</summary>
    Private Const StartingResearchPoints As Integer = 2000

    ''' <summary>
    ''' Looks up the localized texts in the AI_Aide.frmNewGameStrings resources of the assembly that
    ''' holds frmMain.
    ''' </summary>
    Private ReadOnly _locRm As System.Resources.ResourceManager = New System.Resources.ResourceManager("AI_Aide.frmNewGameStrings", GetType(frmMain).Assembly)

    ''' <summary>
    ''' Localized message texts filled by Localize; GetString leaves one as Nothing if its key is
    ''' absent.
    ''' </summary>
    Private errorMissingName As String
    Private errorMissingEmpire As String
    Private errorMissingRace As String
    Private smVerify As String
    Private smFail As String
    Private raceNew As String
    Private selectRace As String

    ''' <summary>
    ''' Sets every message string and caption from _locRm; txtRace starts as the red placeholder
    ''' that later code compares against to see whether a race has been set.
    ''' </summary>
    Private Sub Localize()
        errorMissingEmpire = _locRm.GetString("[MISSING_EMPIRE]")
        errorMissingName = _locRm.GetString("[MISSING_NAME]")
        errorMissingRace = _locRm.GetString("[MISSING_RACE]")
        smVerify = _locRm.GetString("[SM_VERIFY]")
        smFail = _locRm.GetString("[SM_FAIL]")
        raceNew = _locRm.GetString("[CREATE_NEW]")
        selectRace = _locRm.GetString("[SELECT_RACE]")

        Me.Text = _locRm.GetString("[TITLE]")
        Label1.Text = _locRm.GetString("[START_DATE]")
        Label2.Text = _locRm.GetString("[GAME_NAME]")
        Label3.Text = _locRm.GetString("[RACE]")
        Label4.Text = _locRm.GetString("[EMPIRE_NAME]")
        Label5.Text = _locRm.GetString("[RACE_SELECT]")
        Label6.Text = _locRm.GetString("[MAX_SYSTEMS]")
        Label7.Text = _locRm.GetString("[MAX_COORDS]")
        Label8.Text = _locRm.GetString("[SM_PWD]")

        cmdCancel.Text = _locRm.GetString("[CANCEL]")
        cmdCreate.Text = _locRm.GetString("[CREATE]")
        cmdCreateRace.Text = _locRm.GetString("[SET]")
        cmdView.Text = _locRm.GetString("[VIEW]")

        txtRace.Text = _locRm.GetString("[SET_RACE]")
        txtRace.ForeColor = Color.Red
    End Sub
    ''' <summary>
    ''' All three field checks run before the early exit, so each missing field shows its own
    ''' message and focus ends on the last one that failed.
    ''' </summary>
    Private Sub cmdCreate_Click(sender As Object, e As EventArgs) Handles cmdCreate.Click
        Dim db As New aiDBFunctions(sConnString)
        Dim bPass As Boolean = True

        If txtGameName.Text.Length = 0 Then
            MsgBox(errorMissingName, MsgBoxStyle.OkOnly, "New Game")
            txtGameName.Focus()
            bPass = False
        End If

        If txtEmpire.Text.Length = 0 Then
            MsgBox(errorMissingEmpire, MsgBoxStyle.OkOnly, "New Game")
            txtEmpire.Focus()
            bPass = False
        End If

        ' txtRace holds the placeholder until a race is set; a race picked but not Set is applied below.
        If txtRace.Text = _locRm.GetString("[SET_RACE]") AndAlso cboRace.SelectedIndex < 1 Then
            MsgBox(errorMissingRace, MsgBoxStyle.OkOnly, "New Game")
            cmdCreate.Focus()
            bPass = False
        End If

        If Not bPass Then
            Exit Sub
        End If

        ' Index 0 is the create-new item, so only a listed race is applied here, setting _iRaceID
        ' before any record is written.
        If cboRace.SelectedIndex > 0 Then
            cmdCreateRace_Click(sender, e)
        End If

        ' A non-empty password must be typed again exactly; on a mismatch nothing is created and
        ' the form stays open.
        If txtSMPassword.Text.Length > 0 Then
            Dim smPassword As String = InputBox(smVerify, "", "", -1, -1)
            If Not smPassword = txtSMPassword.Text Then
                MsgBox(smFail)
                Exit Sub
            End If
        End If

        ' Sets the global game time from the start date text, while the record below stores that
        ' text as given.
        dtGameTime = CDate(txtStartDate.Text)
        Dim mGame As New crudGames
        With mGame
            ' Each crud field is filled at key 0 to describe a single game row; CurrentDate starts
            ' equal to StartDate.
            .GameName.Add(0, txtGameName.Text)
            .EmpireName.Add(0, txtEmpire.Text)
            .RaceID.Add(0, _iRaceID)
            .StartDate.Add(0, txtStartDate.Text)
            .SystemMax.Add(0, CInt(txtSystemMax.Text))
            .CoordMax.Add(0, CInt(txtCoordMax.Text))
            .SMPassword.Add(0, txtSMPassword.Text)
            .CurrentDate.Add(0, txtStartDate.Text)
            .CurrentTime.Add(0, "12:00")
            .CreateGames()
        End With

        ' GameID(0) is read only after CreateGames has run, and it becomes the loaded game's
        ' global ID along with the password.
        iGameID = mGame.GameID(0)
        sSMPwd = txtSMPassword.Text
        With uRace
            .raceID = _iRaceID
            .raceEmpire = txtEmpire.Text
            .isFilled = False
        End With

        ' Uses the GameID just obtained, so it must follow CreateGames.
        Dim mRaceGame As New crudRaceGame
        With mRaceGame
            .GameID.Add(0, iGameID)
            .RaceID.Add(0, _iRaceID)
            .CreateRaceGame()
        End With

        ' dtGameTime is concatenated here, so the date is logged in its default string form.
        Dim sMsg As String = "Game Created with name (" & txtGameName.Text & "), start date (" & dtGameTime & "), race (" & txtRace.Text & ")"
        WriteLog(sMsg, logFiles.GameLog, logLevel.Normal, txtGameName.Text)

        ' The state is marked loaded before the starting-tech form opens, and this form then
        ' closes, leaving that form to continue.
        eGameState = gameState.GameLoaded
        ' The game row exists now, so its starting research can be picked.
        Dim ofrmStartingTech As New AICore_Research.frmStartingTech With {
            .startRP = StartingResearchPoints, .raceID = _iRaceID, .startDate = txtStartDate.Text}
        ofrmStartingTech.Show()
        Me.Close()

    End Sub
    ''' <summary>
    ''' The create-new item opens the race editor modally and reads the result back from uRace; any
    ''' other item takes its ID from _raceIDs at the same index.
    ''' </summary>
    Private Sub cmdCreateRace_Click(sender As Object, e As EventArgs) Handles cmdCreateRace.Click
        Dim frmNewRace As New AICore_Race.frmRace
        ' After a new race is made, the list is rebuilt with the create-new item first, along
        ' with the race IDs of its entries.
        If cboRace.Text = raceNew Then
            frmNewRace.ShowDialog(Me)
            ' uRace is read only after ShowDialog returns, so the ID and name come from what the
            ' editor left there.
            _iRaceID = uRace.raceID
            txtRace.Text = uRace.raceName
            txtRace.ForeColor = Color.FromKnownColor(KnownColor.WindowText)

            Dim dsRaces As DataSet
            Dim db As New aiDBFunctions(sConnString)
            cboRace.Items.Clear()
            _raceIDs.Clear()
            cboRace.Items.Add(raceNew)
            _raceIDs.Add(0)
            dsRaces = db.ReadTableAll("Races")
            Dim i As Integer
            For i = 0 To dsRaces.Tables(0).Rows.Count - 1
                cboRace.Items.Add(dsRaces.Tables(0).Rows(i).Item("RaceName"))
                _raceIDs.Add(CInt(dsRaces.Tables(0).Rows(i).Item("RaceID")))
            Next i
        Else
            ' The race ID stored for the picked entry.
            _iRaceID = _raceIDs(cboRace.SelectedIndex)
            txtRace.Text = cboRace.Text
            txtRace.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If

    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Localize runs first so that raceNew is set before the list is built; if its key is missing,
    ''' no create-new item is added and _raceIDs starts at the first race.
    ''' </summary>
    Private Sub frmNewGame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dsRaces As DataSet
        Dim db As New aiDBFunctions(sConnString)
        Dim i As Integer

        Localize()

        ' For example, with races A (ID 5) and B (ID 9), the list becomes create-new, A, B and
        ' _raceIDs becomes 0, 5, 9, so picking B gives 9.
        cboRace.Items.Clear()
        _raceIDs.Clear()
        If Not raceNew Is Nothing Then
            cboRace.Items.Add(raceNew)
            _raceIDs.Add(0)
        End If

        dsRaces = db.ReadTableAll("Races")
        For i = 0 To dsRaces.Tables(0).Rows.Count - 1
            cboRace.Items.Add(dsRaces.Tables(0).Rows(i).Item("RaceName"))
            _raceIDs.Add(CInt(dsRaces.Tables(0).Rows(i).Item("RaceID")))
        Next i

    End Sub
    ''' <summary>
    ''' RaceID is set through the frmViewRace class rather than on frmView before showing it; with
    ''' no selection or the create-new item, the select-race message appears instead.
    ''' </summary>
    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        Dim frmView As New AICore_Race.frmViewRace
        If cboRace.SelectedIndex > 0 Then
            AICore_Race.frmViewRace.RaceID = _raceIDs(cboRace.SelectedIndex)
            frmView.Show()
        Else
            MsgBox(selectRace)
        End If

    End Sub
    ''' <summary>
    ''' Builds the empire name from the set race name, or from an empty string while txtRace still
    ''' shows the placeholder.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txtRace.Text = _locRm.GetString("[SET_RACE]") Then
            txtEmpire.Text = aiDiplomacy.GenerateEmpireName("")
        Else
            txtEmpire.Text = aiDiplomacy.GenerateEmpireName(txtRace.Text)
        End If
    End Sub
End Class
