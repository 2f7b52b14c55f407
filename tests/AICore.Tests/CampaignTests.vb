Imports AICore_Data
Imports AICore_General.aiGlobals
Imports Xunit

''' <summary>New game, load game, game time, save and Space Master mode, through the program's forms.</summary>
<Collection("Database")>
Public Class CampaignTests

    Private Shared Sub FillNewGame(form As AI_Aide.frmNewGame, name As String, password As String)
        form.txtGameName.Text = name
        form.txtEmpire.Text = "Zorak Hegemony"
        form.cboRace.SelectedIndex = 1
        form.txtStartDate.Text = "2300-01-31"
        form.txtSystemMax.Text = "20"
        form.txtCoordMax.Text = "50"
        form.txtSMPassword.Text = password
    End Sub

    <Fact>
    Public Sub NewGameWritesTheGameAndItsRaceAndOpensStartingTechnologies()
        TestDatabase.Fresh()
        Dim raceId = AddRace("Zorak")
        Using dialogs As New Dialogs With {.Answer = "sm1"}
            Dim form As New AI_Aide.frmNewGame
            form.Show()
            FillNewGame(form, "", "sm1")
            form.cmdCreate.PerformClick()
            Assert.Contains("Please enter a game name.", dialogs.Shown)
            Assert.Equal(0, New crudGames().MaxRows)

            FillNewGame(form, "First", "sm1")
            form.cmdCreate.PerformClick()
        End Using
        Dim games As New crudGames
        games.ReadGamesByID(1)
        Assert.Equal("First", games.GameName(0))
        Assert.Equal(raceId, games.RaceID(0))
        Dim link As New crudRaceGame
        link.ReadRaceGame(queryType.WhereClause, "GameID = 1")
        Assert.Equal(raceId, link.RaceID(0))
        Assert.Equal(1, iGameID)
        Assert.Equal("sm1", sSMPwd)
        Assert.Equal(gameState.GamePaused, eGameState)
        Dim startingTech = Application.OpenForms.OfType(Of AICore_Research.frmStartingTech).Single()
        Assert.Equal(raceId, startingTech.raceID)
        startingTech.Close()
    End Sub

    <Fact>
    Public Sub LoadGameRestoresTheGameItsDateRaceAndAtmosphere()
        TestDatabase.Fresh()
        AddRace("Zorak")
        Using dialogs As New Dialogs With {.Answer = "pw"}
            Dim newGame As New AI_Aide.frmNewGame
            newGame.Show()
            FillNewGame(newGame, "Second", "pw")
            newGame.cmdCreate.PerformClick()
            Application.OpenForms.OfType(Of AICore_Research.frmStartingTech).Single().Close()
            uRace = Nothing
            sSMPwd = ""

            Dim form As New AI_Aide.frmGameList
            form.Show()
            form.cmdLoad.PerformClick()
            Assert.Contains("Select a game to load.", dialogs.Shown)
            form.lstGameList.SelectedIndex = 0
            form.cmdLoad.PerformClick()
            Assert.Contains("Game Second loaded.", dialogs.Shown)
        End Using
        Assert.Equal("Zorak", uRace.raceName)
        Assert.Equal("Tainted - Carbon Dioxide", uRace.atmosphere)
        Assert.Equal(govtScope.Nation, uRace.govtScope)
        Assert.Equal(govtModifer.Theocratic, uRace.govtMod)
        Assert.Equal(New Date(2300, 1, 31), dtGameTime)
        Assert.Equal("pw", sSMPwd)
        Assert.Equal(gameState.GamePaused, eGameState)
    End Sub

    <Fact>
    Public Sub GameTimeMovesSavesAndRunsTheStrategicTurnOnceAMonth()
        Dim form As New AI_Aide.frmMain
        form.Show()
        TestDatabase.Fresh()
        AddGame("Third", 1, 1)
        Dim games As New crudGames
        eGameState = gameState.GameLoaded
        dtGameTime = New Date(2300, 1, 31, 23, 30, 0)
        Try
            form.btnAdvance.PerformClick()
            Assert.Equal(New Date(2300, 2, 1, 0, 0, 0), dtGameTime)
            Assert.Contains("Plan Next Turn Movement", form.txtConsoleOut.Text)
            form.txtConsoleOut.Clear()
            form.btnAdvance.PerformClick()
            Assert.Equal("", form.txtConsoleOut.Text)

            form.txtConsole.Text = "FUNC ADDT 010230"
            form.cmdExec.PerformClick()
            Assert.Equal(New Date(2300, 2, 2, 3, 0, 0), dtGameTime)
            form.txtConsole.Text = "SAVE"
            form.cmdExec.PerformClick()
            games.ReadGamesByID(1)
            Assert.Equal(New Date(2300, 2, 2, 3, 0, 0), CDate(games.CurrentDate(0)))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SpaceMasterLoginTakesOnlyTheGamesPassword()
        sSMPwd = "sm1"
        bSMMode = False
        eLoginMode = loginMode.SMLogin
        Using dialogs As New Dialogs
            Dim form As New AI_Aide.frmLogin
            form.Show()
            form.PasswordTextBox.Text = "wrong"
            form.OK.PerformClick()
            Assert.False(bSMMode)
            Assert.Contains("Incorrect password.", dialogs.Shown)
            form.PasswordTextBox.Text = "sm1"
            form.OK.PerformClick()
            Assert.True(bSMMode)
        End Using
        bSMMode = False
    End Sub
End Class
