Imports AICore_Data
Imports AICore_General.aiGlobals
Imports Xunit

''' <summary>New game, load game, game time, save and Space Master mode, through the program's forms.</summary>
<Collection("Database")>
Public Class CampaignTests

    ''' <summary>
    ''' Sets every field the new-game form checks. Tests then blank one field or reset the race
    ''' index to reach one validation message at a time. The race index is a position in the race
    ''' list, not a race ID.
    ''' </summary>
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
        ' Each run starts from a regenerated database, so the first game and project rows written
        ' here get predictable IDs.
        TestDatabase.Fresh()
        ' The first applied project's group shares its name with a theoretical group.
        Call New aiDBFunctions(sConnString).ExecSQL("UPDATE ResearchMaster SET ProjectTree = 'Biology' WHERE ProjectID = 8", sqlType.NonQuery)
        ' A deleted race leaves a gap, so the list position is not the race's ID.
        AddRace("Gone")
        ' Race 1 is gone and Zorak comes after it, so the ID the game stores must be read from the
        ' list item rather than taken from the list position.
        Call New aiDBFunctions(sConnString).ExecSQL("DELETE FROM Races WHERE RaceID = 1", sqlType.NonQuery)
        Dim raceId = AddRace("Zorak")
        ' Any input box raised while the game is created gets the same password that was typed
        ' into the form.
        Using dialogs As New Dialogs With {.Answer = "sm1"}
            Dim form As New AI_Aide.frmNewGame
            form.Show()
            ' An empty name must stop creation before anything is written, which MaxRows of 0
            ' confirms.
            FillNewGame(form, "", "sm1")
            form.cmdCreate.PerformClick()
            Assert.Contains("Please enter a game name.", dialogs.Shown)
            Assert.Equal(0, New crudGames().MaxRows)

            FillNewGame(form, "First", "sm1")
            ' The other fields are still valid, so only the missing race can raise this message.
            form.cboRace.SelectedIndex = -1
            form.cmdCreate.PerformClick()
            Assert.Contains("Please set or pick a race.", dialogs.Shown)
            Assert.Equal(0, New crudGames().MaxRows)

            FillNewGame(form, "First", "sm1")
            ' The program sets GDI text rendering before its first window, as My.Application does.
            Application.SetCompatibleTextRenderingDefault(False)
            Try
                ' This time every field is valid. The click writes the game and its race link,
                ' then opens the starting technology form checked below.
                form.cmdCreate.PerformClick()
            Finally
                ' Finally puts the default back even if the click throws, so later tests run with
                ' the setting they had before.
                Application.SetCompatibleTextRenderingDefault(True)
            End Try
        End Using
        Dim games As New crudGames
        ' The gap left by the deleted race is among races, not games, so the first game still gets
        ' ID 1.
        games.ReadGamesByID(1)
        Assert.Equal("First", games.GameName(0))
        Assert.Equal(raceId, games.RaceID(0))
        Dim link As New crudRaceGame
        link.ReadRaceGame(queryType.WhereClause, "GameID = 1")
        Assert.Equal(raceId, link.RaceID(0))
        ' Besides the row, creating a game sets the globals for the current game ID, its password
        ' and a paused state.
        Assert.Equal(1, iGameID)
        Assert.Equal("sm1", sSMPwd)
        Assert.Equal(gameState.GamePaused, eGameState)
        ' Single also asserts that exactly one starting technology form was opened.
        Dim startingTech = Application.OpenForms.OfType(Of AICore_Research.frmStartingTech).Single()
        Assert.Equal(raceId, startingTech.raceID)
        ' The first group under the first root holds the physics projects the loop picks by their
        ' text.
        Dim physics = startingTech.trvTechTree.Nodes(0).Nodes(0)
        ' A second click on a project already taken saves and pays for nothing more.
        For Each project In {"Basic Physics", "Basic Physics", "Advanced Physics"}
            startingTech.trvTechTree.SelectedNode = physics.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = project)
            Assert.Equal(project, startingTech.lblProjectName.Text)
            ' The label must be at least one line of its font tall, or the required RP would not
            ' be visible.
            Assert.True(startingTech.lblReqRP.ClientSize.Height >= startingTech.lblReqRP.Font.Height, "the required RP is drawn")
            startingTech.cmdResearch.PerformClick()
        Next
        ' After Basic Physics and Advanced Physics are bought, nothing is left to spend.
        Assert.Equal("0", startingTech.lblRP.Text)
        Dim projects As New crudResearchProject
        projects.ReadResearchProject(queryType.WhereClause, "GameID = 1 AND RaceID = " & raceId)
        ' Only projects 1 and 2 exist for the race, so the repeated Basic Physics click added no
        ' row.
        Assert.Equal({1, 2}, projects.ProjectID.Values.OrderBy(Function(id) id).ToArray())
        startingTech.Close()
    End Sub

    <Fact>
    Public Sub LoadGameRestoresTheGameItsDateRaceAndAtmosphere()
        TestDatabase.Fresh()
        AddRace("Zorak")
        ' A deleted game leaves a gap, so the list position is not the game's ID.
        AddGame("Gone", 1, 1)
        ' With game 1 deleted, the game created below gets ID 2, while the list shows it at index
        ' 0.
        Call New aiDBFunctions(sConnString).ExecSQL("DELETE FROM Games WHERE GameID = 1", sqlType.NonQuery)
        Using dialogs As New Dialogs With {.Answer = "pw"}
            Dim newGame As New AI_Aide.frmNewGame
            newGame.Show()
            FillNewGame(newGame, "Second", "pw")
            newGame.cmdCreate.PerformClick()
            ' The starting technology form is closed, and the race and password are cleared.
            ' Values seen at the end can then only have come from loading the game.
            Application.OpenForms.OfType(Of AICore_Research.frmStartingTech).Single().Close()
            uRace = Nothing
            sSMPwd = ""

            ' The program reopens its one game list with ShowDialog, which keeps the form.
            Dim form As New AI_Aide.frmGameList
            ' The queued steps work as follows. The first Load, with nothing selected, warns.
            ' After a row is selected, the second Load loads the game and ends the first
            ' ShowDialog. The third Load runs in the reopened list, where no row is selected. The
            ' last step closes that list.
            Dim steps As New Queue(Of Action)({Sub() form.cmdLoad.PerformClick(),
                                               Sub() form.lstGameList.SelectedIndex = 0,
                                               Sub() form.cmdLoad.PerformClick(),
                                               Sub() form.cmdLoad.PerformClick(),
                                               Sub() form.Close()})
            dialogs.OnDialog = Sub(dialog)
                                   ' A step runs only while the game list is the modal window and
                                   ' no message box is open, so each step waits until the previous
                                   ' message has been answered.
                                   If dialog Is form AndAlso steps.Count > 0 AndAlso
                                      Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name.Contains("MessageBox")) Then
                                       ' BeginInvoke posts the step to run after the timer tick
                                       ' returns, instead of clicking from inside the tick.
                                       form.BeginInvoke(steps.Dequeue())
                                   End If
                               End Sub
            form.ShowDialog()
            ' Skip(1) drops the first message, which was raised while the game was created.
            Assert.Equal({"Select a game to load.", "Game Second loaded."}, dialogs.Shown.Skip(1))
            form.ShowDialog()
            ' A reopened list keeps no selection, so Load warns again.
            Assert.Equal("Select a game to load.", dialogs.Shown.Last)
        End Using
        ' The race's name, atmosphere and government, the start date and the password all come
        ' back from the stored game and race.
        Assert.Equal("Zorak", uRace.raceName)
        Assert.Equal("Tainted - Carbon Dioxide", uRace.atmosphere)
        Assert.Equal(govtScope.Nation, uRace.govtScope)
        Assert.Equal(govtModifier.Theocratic, uRace.govtMod)
        Assert.Equal(New Date(2300, 1, 31), dtGameTime)
        Assert.Equal("pw", sSMPwd)
        Assert.Equal(gameState.GamePaused, eGameState)
    End Sub

    <Fact>
    Public Sub GameTimeMovesSavesAndRunsTheStrategicTurnOnceAMonth()
        ' The main form is shown before the database is reset. The game state and clock are then
        ' set directly instead of going through the game list.
        Dim form As New AI_Aide.frmMain
        form.Show()
        TestDatabase.Fresh()
        AddGame("Third", 1, 1)
        Dim games As New crudGames
        eGameState = gameState.GameLoaded
        ' Half an hour before midnight on 31 January, one advance moves the clock to 1 February
        ' 00:00, crossing a month boundary.
        dtGameTime = New Date(2300, 1, 31, 23, 30, 0)
        Try
            form.btnAdvance.PerformClick()
            Assert.Equal(New Date(2300, 2, 1, 0, 0, 0), dtGameTime)
            ' Crossing into a new month runs the strategic turn, which prints this line.
            Assert.Contains("Plan Next Turn Movement", form.txtConsoleOut.Text)
            form.txtConsoleOut.Clear()
            form.btnAdvance.PerformClick()
            ' The second advance stays inside February, so the turn does not run again.
            Assert.Equal("", form.txtConsoleOut.Text)

            ' The argument is read as DDHHMM. After the second advance the clock stands at 1
            ' February 00:30; adding 01 day, 02 hours and 30 minutes gives 2 February 03:00.
            form.txtConsole.Text = "FUNC ADDT 010230"
            form.cmdExec.PerformClick()
            Assert.Equal(New Date(2300, 2, 2, 3, 0, 0), dtGameTime)
            ' A short or non-numeric argument gets the format and leaves the time alone.
            For Each sCommand In {"FUNC ADDT 12", "FUNC ADDT 01AB30"}
                form.txtConsole.Text = sCommand
                form.cmdExec.PerformClick()
                Assert.Contains("FUNC ADDT DDHHMM", form.txtConsoleOut.Text)
            Next
            Assert.Equal(New Date(2300, 2, 2, 3, 0, 0), dtGameTime)
            ' SAVE writes the current game time to game 1's row, and the assertion below reads it
            ' back from CurrentDate.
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
        ' These globals put the login form in Space Master mode and give it the game's password to
        ' check against.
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
        ' The flag is cleared so that later tests do not start in Space Master mode.
        bSMMode = False
    End Sub
End Class
