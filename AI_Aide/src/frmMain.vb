' Runs the main window, which prepares the working folders, settings, voice output and game clock
' on load, then keeps the title and status bar current from a timer. Game state lives in shared
' globals such as eGameState, dtGameTime, uRace and the bSMMode, bDesignMode and bDebugMode flags,
' which this form reads and changes and other forms also use. Menus, toolbar buttons, shortcut
' keys and a console that takes four-letter commands all lead to the same handlers, which open
' other forms, advance the game clock or toggle modes. Localize must fill the cached log strings
' before they are used, and after each manual advance the next timer tick saves status once.
Imports System.Text
Imports AICore_General
Imports AICore_General.aiUtilities
Imports AICore_General.aiGlobals
Imports AICore_Data.crudRaces
Imports AICore_Race
Imports AICore_Race.aiRaceGeneration
Imports AICore_Race.frmViewRace
Imports AICore_Race.frmRace
Imports AICore_Research
Imports AICore_Research.frmResearch
Imports System.ComponentModel
Imports AICore_System
Imports AICore_System.frmSystem
Imports AICore_System.frmCustomSystem
Imports System.Globalization
Imports System.Threading
Imports System.Speech
Imports System.Threading.Timer
Imports AICore_Diplomacy
Imports AICore_Diplomacy.frmDiplomacy
Public Class frmMain

    ''' <summary>
    ''' Cleared by the tactical and strategic advance buttons so the next tick in the GameStarted
    ''' state calls SaveStatus once; the tick then sets it again, so a run of ticks without an
    ''' advance saves nothing more.
    ''' </summary>
    Dim _bLogged As Boolean = False
    ''' <summary>
    ''' Looks up strings in the frmMainStrings resources of this assembly. GetString without a
    ''' culture argument uses the thread's CurrentUICulture, which Localize sets before its lookups.
    ''' </summary>
    Private ReadOnly _locRm As System.Resources.ResourceManager = _
New Resources.ResourceManager("AI_Aide.frmMainStrings", _
GetType(frmMain).Assembly)
    ''' <summary>
    ''' The last console command and its argument text. REPT rebuilds the console line from these
    ''' two, and the Up key restores only the command.
    ''' </summary>
    Dim _lastCommand As String
    Dim _lastBuffer As String
    Dim _launchString As String
    Dim _appLaunchString As String
    ''' <summary>
    ''' These strings, from _launchString to _debugString, stay empty until Localize fills them from
    ''' the resources. The timer builds the title from them, and several are used for logging and
    ''' spoken output.
    ''' </summary>
    Dim _dieBaseString As String
    Dim _noGame As String
    Dim _smString As String
    Dim _designString As String
    Dim _pauseString As String
    Dim _progressString As String
    Dim _newGame As String

    Dim _enterSM As String
    Dim _exitSM As String
    Dim _enterDesignMode As String
    Dim _exitDesignMode As String
    Dim _badDmPassword As String
    Dim _debugString As String

    Private Sub mnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The menu item and btnDesign_Click share one path, so both use the same login, logging and
    ''' menu visibility steps.
    ''' </summary>
    Private Sub mnuDesignMode_Click(sender As Object, e As EventArgs) Handles mnuDesignMode.Click
        Call btnDesign_Click(sender, e)
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the window position so that Load can restore it through
        ' My.Settings.frmMain_Location.
        My.Settings.frmMain_Location = Me.Location

    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Validate directory structure exists
        sLogPath = My.Computer.FileSystem.CurrentDirectory & "/Logs"
        ' The Logs, Database and Zips folders are created under the current directory if they do
        ' not exist. Because the path is relative to the current directory, starting the program
        ' from another folder creates a separate set.
        If System.IO.Directory.Exists(sLogPath) Then
            'Do nothing
        Else
            System.IO.Directory.CreateDirectory(sLogPath)
        End If
        sDBPath = My.Computer.FileSystem.CurrentDirectory & "/Database"
        If System.IO.Directory.Exists(sDBPath) Then
            'Do nothing
        Else
            System.IO.Directory.CreateDirectory(sDBPath)
        End If

        sZippedLogsPath = My.Computer.FileSystem.CurrentDirectory & "/Zips"
        If System.IO.Directory.Exists(sZippedLogsPath) Then
            'Do nothing
        Else
            System.IO.Directory.CreateDirectory(sZippedLogsPath)
        End If

        'Localize what we've got
        Call Localize()
        'Set Localization Culture
        currCultureInfo = New CultureInfo(My.Settings.Localization)


        ' These settings are copied into globals here. The command-line switches below can still
        ' override bDebugMode for this run only, because nothing writes the new value back to the
        ' settings.
        bDebugMode = My.Settings.DebugMode
        bVoiceEnabled = My.Settings.VoiceEnabled
        selectedVoice = My.Settings.SelectedVoice
        alarmOn = My.Settings.AlarmOn
        alarmIncrement = My.Settings.AlarmIncrement
        dbName = My.Settings.dbName


        'Check for command line switches
        Dim strCommands() As String = Environment.GetCommandLineArgs()
        ' GetCommandLineArgs puts the executable path at index 0, so UBound greater than 0 means
        ' at least one real argument. The loop also checks index 0, but a path will not match
        ' either switch. When both switches are given, the later one wins: "-debug:on -debug:off"
        ' leaves debug mode off.
        If UBound(strCommands) > 0 Then
            For i = 0 To UBound(strCommands)
                Select Case strCommands(i)
                    Case Is = "-debug:on"
                        bDebugMode = True
                    Case Is = "-debug:off"
                        bDebugMode = False
                    Case Else

                End Select
            Next
        End If

        'Setup Voice Synthesis
        If bVoiceEnabled = True Then
            ' gameSynth is created only when voice is enabled. Every SpeakAsync call in this form
            ' checks bVoiceEnabled first, so none of them reaches the synthesizer while it is
            ' unset.
            gameSynth = New Speech.Synthesis.SpeechSynthesizer


            gameSynth.SelectVoice(selectedVoice)


            gameSynth.SpeakAsync("Voice Response System Initialized")
            Call aiUtilities.WriteLog("Voice Responce System Initialized", logFiles.SystemLog, logLevel.Normal)
        End If


        ' _launchString and the other cached strings come from the Localize call made earlier in
        ' this method. If that call moved below this line, these log lines would start with empty
        ' text.
        Call aiUtilities.WriteLog(_launchString & " " & Application.ProductName & ", " & _locRm.GetString("[VERSION]") & ": " & Application.ProductVersion, logFiles.SystemLog, logLevel.Normal)
        If bVoiceEnabled = True Then gameSynth.SpeakAsync(_launchString & " " & Application.ProductName & ", " & _locRm.GetString("[VERSION]") & ": " & Application.ProductVersion)

        ' The timer starts before eGameState is set a few lines below. From then on the tick
        ' handler redraws the title and status on each interval.
        tmrMain.Start()

        Call aiUtilities.WriteLog(_appLaunchString, logFiles.SystemLog, logLevel.Normal)
        If bVoiceEnabled = True Then gameSynth.SpeakAsync(_appLaunchString)
        ' Sets up the shared oD100 object as one die with 100 sides.
        oD100.DieSides = 100
        oD100.NumberDice = 1

        Call aiUtilities.WriteLog(_dieBaseString, logFiles.SystemLog, logLevel.Normal)
        If bVoiceEnabled = True Then gameSynth.SpeakAsync(_dieBaseString)
        ' A new session always starts in GameNotStarted, so the tick disables the advance buttons
        ' until a game is loaded or started.
        eGameState = gameState.GameNotStarted
        Me.Location = My.Settings.frmMain_Location

        txtConsole.Focus()


        ' The alarm window starts from the current wall-clock time as HH:mm. The interval is that
        ' time plus alarmIncrement minutes, so 14:05 with an increment of 30 gives 14:35, the
        ' minute the tick watches for.
        dtAlarmStart = Format(Now, "HH:mm")
        dtAlarmInterval = Format(DateAdd(DateInterval.Minute, alarmIncrement, dtAlarmStart), "HH:mm")
    End Sub
    ''' <summary>
    ''' Updates the screen to display the current games language settings
    ''' </summary>
    Private Sub Localize()
        ' Setting the UI culture first makes every GetString call below return text for
        ' currCultureInfo. Load calls this method before it sets currCultureInfo from
        ' My.Settings.Localization, and the tick calls it again while bLocalizationSet is False.
        Thread.CurrentThread.CurrentUICulture = currCultureInfo
        'Menu Items
        ProgramToolStripMenuItem.Text = "&" & _locRm.GetString("[PROGRAM_MENU]")
        ' The leading "&" makes the first letter of each menu caption its Alt access key in
        ' WinForms.
        mnuNewGame.Text = "&" & _locRm.GetString("[NEW_GAME_MENU]")
        mnuLoadGame.Text = "&" & _locRm.GetString("[LOAD_GAME_MENU]")
        mnuDesignMode.Text = "&" & _locRm.GetString("[DESIGN_MODE_MENU]")
        mnuViewLogs.Text = "&" & _locRm.GetString("[VIEW_LOG_MENU]")

        mnuExit.Text = "&" & _locRm.GetString("[EXIT_MENU]")
        SpaceMasterMenu.Text = "&" & _locRm.GetString("[SM_MENU]")
        mnuToggleSMMode.Text = "&" & _locRm.GetString("[SM_TOGGLE_MENU]")
        EmpireMenu.Text = "&" & _locRm.GetString("[EMPIRE_MENU]")
        CivilianSectorToolStripMenuItem.Text = "&" & _locRm.GetString("[CIV_SECTOR_MENU]")
        mnuRaceDetails.Text = "&" & _locRm.GetString("[RACE_DTL_MENU]")
        mnuEconomy.Text = "&" & _locRm.GetString("[ECO_MENU]")
        mnuResearch.Text = "&" & _locRm.GetString("[RESEARCH_MENU]")
        MilitarySectorToolStripMenuItem.Text = "&" & _locRm.GetString("[MIL_SECTOR_MENU]")
        mnuShipDesign.Text = "&" & _locRm.GetString("[SHIP_DESIGN_MENU]")
        mnuPersonalities.Text = "&" & _locRm.GetString("[PERSON_MENU]")
        mnuSystemMap.Text = "&" & _locRm.GetString("[SYS_MAP_MENU]")
        mnuFleetOrganization.Text = "&" & _locRm.GetString("[FLEET_MENU]")
        OptionMenu.Text = "&" & _locRm.GetString("[OPTION_MENU]")
        mnuGameOptions.Text = "&" & _locRm.GetString("[GAME_OPT_MENU]")
        mnuProgramOptions.Text = "&" & _locRm.GetString("[PROG_OPT_MENU]")
        HelpToolStripMenuItem.Text = "&" & _locRm.GetString("[HELP_MENU]")
        mnuHelp.Text = "&" & _locRm.GetString("[HELP_MENU]")
        DesignModeToolStripMenuItem.Text = "&" & _locRm.GetString("[DESIGN_MODE_MENU]")

        'Tool tips
        btnAdvance.ToolTipText = _locRm.GetString("[BTN_ADV]")
        btnStratAdv.ToolTipText = _locRm.GetString("[BTN_STRAT]")

        btnEconomics.ToolTipText = _locRm.GetString("[BTN_ECONOMICS]")
        btnResearch.ToolTipText = _locRm.GetString("[BTN_RESEARCH]")
        btnShipDesign.ToolTipText = _locRm.GetString("[BTN_SHIPDESIGN]")

        'Make global strings for logs

        _launchString = _locRm.GetString("[LAUNCHING]")
        ' Cached here because the tick, the console and the log calls read them repeatedly;
        ' changing the culture has no effect on them until this method runs again.
        _appLaunchString = _locRm.GetString("[APP_LAUNCH]")
        _dieBaseString = _locRm.GetString("[DIE_BASE]")
        _noGame = _locRm.GetString("[NO_GAME]")
        _smString = _locRm.GetString("[SM]")
        _designString = _locRm.GetString("[DESIGN]")
        _pauseString = _locRm.GetString("[PAUSED]")
        _progressString = _locRm.GetString("[GAME_IN_PROGRESS]")
        _newGame = _locRm.GetString("[NEW_GAME]")
        _enterSM = _locRm.GetString("[ENTER_SM]")
        _exitSM = _locRm.GetString("[EXIT_SM]")
        _enterDesignMode = _locRm.GetString("[ENTER_DESIGN]")
        _exitDesignMode = _locRm.GetString("[EXIT_DESIGN]")
        _badDmPassword = _locRm.GetString("[INVALID_DM_PWD]")
        _debugString = _locRm.GetString("[DEBUG_MODE]")
        Call aiUtilities.WriteLog("Localization complete.", logFiles.SystemLog, logLevel.Normal)
    End Sub
    ''' <summary>
    ''' Redraws the title, status label and clock from the global game state on each tick. In the
    ''' paused, started and initializing states it also reloads the colony view, lazily fills the
    ''' player race, saves status once after each advance and checks the wall-clock alarm.
    ''' </summary>
    Private Sub tmrMain_Tick(sender As Object, e As EventArgs) Handles tmrMain.Tick

        Dim strTitle As String
        ' The mode suffix builds up in one bracket. With SM, debug and design all on, the result
        ' is "date (SM/DEBUG/DESIGN)". The "(" opened for SM is closed either by the design branch
        ' or by the check further down.
        Dim strDate As String = dtGameTime.ToString
        strTitle = "Astra Imperia Aide"
        Dim strStatus As String = _noGame & " "

        'Set time string
        If bSMMode Then strDate += " (" & _smString
        If bDebugMode Then
            If bSMMode = False Then
                strDate += " (" & _debugString & ")"
            Else
                strDate += "/" & _debugString
            End If
        End If
        ' Design joins an open bracket with "/" when the SM or debug label is already present;
        ' otherwise it opens its own bracket, as in "date (DESIGN)".
        If bDesignMode Then
            If strDate.Contains(_smString) Or strDate.Contains(_debugString) Then
                strDate += "/" & _designString & ")"
            Else
                strDate += " (" & _designString & ")"
            End If
        End If
        ' Covers the SM-only and SM-plus-debug cases, which leave the bracket open: " (SM" becomes
        ' " (SM)" and " (SM/DEBUG" becomes " (SM/DEBUG)".
        If strDate.Contains(")") = False And bSMMode = True Then
            strDate += ")"
        End If
        'Set Game State
        Select Case eGameState
            ' Paused still enables both advance buttons, since advancing is how play resumes; the
            ' advance handlers set the state back to GameStarted.
            Case gameState.GamePaused
                strTitle = "Astra Imperia Aide" & " " & uRace.raceEmpire & " - " & _pauseString
                strStatus = _pauseString & ": "
                btnAdvance.Enabled = True
                btnStratAdv.Enabled = True

                Call LoadColonyView(iGameID, Me)


            Case gameState.GameStarted
                ' The race record is read from the database only while uRace.isFilled is False.
                ' FillRace sets the flag even when no row is found, so the read happens once per
                ' fill.
                If uRace.isFilled = False Then Call FillRace()
                strTitle = "Astra Imperia Aide" & " " & uRace.raceEmpire & " "

                btnAdvance.Enabled = True
                btnStratAdv.Enabled = True

                Call LoadColonyView(iGameID, Me)

                strStatus = _progressString

                ' Only btnAdvance_Click and btnPause_Click clear _bLogged, so the menu advances
                ' and FUNC ADDT change the time without causing a new SaveStatus here.
                If _bLogged = False Then
                    Call SaveStatus()
                    _bLogged = True
                End If

            ' Without a game, both advance buttons are disabled and the colony view is not
            ' reloaded.
            Case gameState.GameNotStarted
                btnAdvance.Enabled = False
                btnStratAdv.Enabled = False
                strStatus = _noGame & " "

            ' During GameInitialize the advance buttons keep whatever state they had and are not
            ' enabled here.
            Case gameState.GameInitialize
                strStatus = _newGame
                Call LoadColonyView(iGameID, Me)

        End Select

        ' Setting bLocalizationSet to False from anywhere makes the next tick run Localize again,
        ' which reapplies the culture, menu text and cached strings.
        If bLocalizationSet = False Then
            Call Localize()
            bLocalizationSet = True
        End If

        'Check Alarm
        If alarmOn Then
            ' The timer is stopped while the alarm is checked, so no further ticks can open
            ' another prompt while the modal message box waits for an answer.
            tmrMain.Stop()
            If Format(Now, "HH:mm") = Format(dtAlarmInterval, "HH:mm") Then
                ' The prompt appears only during the exact HH:mm minute stored in dtAlarmInterval.
                ' A minute with no tick, for instance one spent in a modal dialog, passes without
                ' a prompt.
                Dim hasPassed As String = MsgBox("Your alarm interval has passed. Continue?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Alarm")
                If hasPassed = MsgBoxResult.Yes Then
                    ' Yes schedules the next alarm alarmIncrement minutes from now. With an
                    ' increment of 30, an answer at 14:35 moves it to 15:05.
                    dtAlarmInterval = Format(DateAdd(DateInterval.Minute, alarmIncrement, Now), "HH:mm")
                Else
                    ' No turns the alarm off for this session only, because the setting itself is
                    ' not changed.
                    alarmOn = False
                End If
            End If
            tmrMain.Start()
        End If

        ' The title and status both end with the date and mode suffix. stripClock shows the real
        ' clock, not dtGameTime.
        Me.Text = strTitle & " - " & strDate
        stsLabel.Text = strStatus & strDate

        'Update clock
        stripClock.Text = Format(Now, "HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Copies the player race's stored attributes into the global uRace. Each field is taken from
    ''' element 0 of its list only when that list has entries, so a missing value leaves the current
    ''' uRace field as it was.
    ''' </summary>
    Private Sub FillRace()
        Dim oRace As New AICore_Data.crudRaces
        ' Uses uRace.raceID, so the ID must be set before the GameStarted tick calls this method.
        oRace.ReadRacesByID(uRace.raceID)
        With uRace
            If oRace.Aggressiveness.Count > 0 Then .aggressiveness = oRace.Aggressiveness(0)
            If oRace.Arrogance.Count > 0 Then .arrogance = oRace.Arrogance(0)
            If oRace.Atmosphere.Count > 0 Then .atmosphere = oRace.Atmosphere(0)
            If oRace.GovtMod.Count > 0 Then .govtMod = oRace.GovtMod(0)
            If oRace.GovtScope.Count > 0 Then .govtScope = oRace.GovtScope(0)
            If oRace.GroundMod.Count > 0 Then .groundCombatMod = oRace.GroundMod(0)
            If oRace.IntelMod.Count > 0 Then .intelMod = oRace.IntelMod(0)
            If oRace.IsPlayer.Count > 0 Then .isPlayer = oRace.IsPlayer(0)
            If oRace.RaceAdjective.Count > 0 Then .raceAdjective = oRace.RaceAdjective(0)
            If oRace.RaceName.Count > 0 Then .raceName = oRace.RaceName(0)
            If oRace.RacePlural.Count > 0 Then .racePlural = oRace.RacePlural(0)
            If oRace.ResearchMod.Count > 0 Then .researchMod = oRace.ResearchMod(0)
            If oRace.SpaceMod.Count > 0 Then .spaceCombatMod = oRace.SpaceMod(0)
            If oRace.TaxRate.Count > 0 Then .taxRate = oRace.TaxRate(0)
            If oRace.Willpower.Count > 0 Then .willpower = oRace.Willpower(0)
            If oRace.Xenophobia.Count > 0 Then .xenophobia = oRace.Xenophobia(0)
            If oRace.NamePattern.Count > 0 Then .namePattern = oRace.NamePattern(0)
            If oRace.RaceColor.Count > 0 Then .RGB = oRace.RaceColor(0)
            ' Marked filled even if the lookup returned nothing, which stops the tick from
            ' querying again on every interval.
            .isFilled = True
        End With
    End Sub
    ''' <summary>
    ''' Turning SM mode on goes through the modal login dialog with eLoginMode set to SMLogin. This
    ''' handler never sets bSMMode to True itself; turning it off needs no login.
    ''' </summary>
    Private Sub mnuToggleSMMode_Click(sender As Object, e As EventArgs) Handles mnuToggleSMMode.Click
        If bSMMode = False Then
            eLoginMode = loginMode.SMLogin
            Call aiUtilities.WriteLog(_enterSM, logFiles.SystemLog, logLevel.Normal)
            frmLogin.ShowDialog()
        Else
            bSMMode = False
            Call aiUtilities.WriteLog(_exitSM, logFiles.SystemLog, logLevel.Normal)
        End If
    End Sub

    ''' <summary>
    ''' Passes through to the menu handler so the button and the menu stay in step.
    ''' </summary>
    Private Sub btnSMMode_Click(sender As Object, e As EventArgs)
        Call mnuToggleSMMode_Click(sender, e)


    End Sub

    ''' <summary>
    ''' Toggles design mode. Entering shows the login dialog with eLoginMode set to DesignModeLogin,
    ''' then reads bDesignMode after the dialog closes to choose between showing the design window
    ''' and reporting a bad password.
    ''' </summary>
    Private Sub btnDesign_Click(sender As Object, e As EventArgs)
        If bDesignMode = False Then
            eLoginMode = loginMode.DesignModeLogin

            Call aiUtilities.WriteLog(_enterDesignMode, logFiles.SystemLog, logLevel.Normal)

            ' ShowDialog blocks until the login closes, so the bDesignMode check below sees
            ' whatever the dialog left in the flag.
            frmLogin.ShowDialog()
        Else
            bDesignMode = False
            DesignModeToolStripMenuItem.Visible = False


            Call aiUtilities.WriteLog(_exitDesignMode, logFiles.SystemLog, logLevel.Normal)
            ' Leaving early matters here: without it, the check below would find bDesignMode False
            ' and show the invalid-password message after a normal exit.
            Exit Sub
        End If
        If bDesignMode = True Then
            DesignModeToolStripMenuItem.Visible = True
            frmDesignMode.Show()
        Else
            MsgBox(_badDmPassword)
        End If

    End Sub

    Private Sub mnuNewGame_Click(sender As Object, e As EventArgs) Handles mnuNewGame.Click
        frmNewGame.Show()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs)
        frmNewGame.Show()
    End Sub

    Private Sub mnuShowDesignMode_Click(sender As Object, e As EventArgs) Handles ShowDesignModeWindowToolStripMenuItem.Click
        frmDesignMode.Show()
    End Sub

    Private Sub mnuLogViewer_Click(sender As Object, e As EventArgs) Handles mnuViewLogs.Click
        frmLogViewer.Show()
    End Sub

    ''' <summary>
    ''' One tactical step of 30 minutes. The strategic turn runs when the new time falls in the
    ''' first half hour of day 1, so once a month; for example, 23:30 on the 31st becomes 00:00 on
    ''' the 1st.
    ''' </summary>
    Private Sub btnAdvance_Click(sender As Object, e As EventArgs) Handles btnAdvance.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddMinutes(30)
        If bVoiceEnabled = True Then gameSynth.SpeakAsync("Game time advanced 30 minutes.")
        ' Cleared so the next GameStarted tick saves status for the new time.
        _bLogged = False
        If DatePart(DateInterval.Day, dtGameTime) = 1 Then
            'Month Start - Perform Strategic Turn
            If DatePart(DateInterval.Hour, dtGameTime) = 0 And DatePart(DateInterval.Minute, dtGameTime) < 30 Then
                Call PerformStrategicTurn(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strategic advance on btnStratAdv: one calendar month, then the strategic turn every time.
    ''' AddMonths clamps the day, so 31 January becomes 28 or 29 February.
    ''' </summary>
    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnStratAdv.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddMonths(1)
        _bLogged = False
        Call PerformStrategicTurn(Me)

    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs)
        frmGameList.ShowDialog()
    End Sub

    ''' <summary>
    ''' The race ID is assigned through frmViewRace itself, not the new instance ofrmViewRace,
    ''' before that instance is shown. Ctrl+R in frmMain_KeyDown does the same.
    ''' </summary>
    Private Sub mnuRaceDetails_Click(sender As Object, e As EventArgs) Handles mnuRaceDetails.Click
        Dim ofrmViewRace As New frmViewRace
        frmViewRace.RaceID = uRace.raceID
        ofrmViewRace.Show()
    End Sub


    Private Sub mnuGameOptions_Click(sender As Object, e As EventArgs) Handles mnuGameOptions.Click
        frmGameOptions.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs one console line. The first four characters, upper-cased, select the command, and any
    ''' text from the sixth character on is its argument. Output is gathered in strOut, then
    ''' appended to txtConsoleOut and spoken.
    ''' </summary>
    Private Sub cmdExec_Click(sender As Object, e As EventArgs) Handles cmdExec.Click
        Dim strCommand As String
        Dim strBuffer As String


        strCommand = Me.txtConsole.Text

        ' An empty line does nothing and, because it leaves before the clear at the end, also
        ' leaves _lastCommand and the console unchanged.
        If strCommand.Length = 0 Then
            Exit Sub
        End If

        ' Strings.Left returns the whole text when it is shorter than four characters, so "HEL"
        ' becomes "HEL" and falls to the invalid-command branch.
        strBuffer = Strings.Left(strCommand, 4)
        ' Mid is 1-based, so position 6 skips the four-letter command and the space after it:
        ' "NAME BVB" gives the argument "BVB". A line of five characters or fewer gives an empty
        ' argument.
        Dim swCmd As String = Mid(strCommand, 6)
        Dim strOut As New StringBuilder
        Dim strPrompt As String
        ' Only the main command is upper-cased. Arguments such as the FUNC sub-command or "HELP"
        ' after NAME are compared exactly as typed.
        Select Case strBuffer.ToUpper
            Case Is = "HELP"
                _lastCommand = "HELP"
                strPrompt = "HELP>> "
                strOut.AppendFormat("{0}{1}", strPrompt, _locRm.GetString("[AVAIL_CMD]"))
                strOut.AppendLine()

                strOut.AppendFormat("{0}CLER = {1}", strPrompt, _locRm.GetString("[CLER]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}CSYS = {1}", strPrompt, _locRm.GetString("[CSYS]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}DBUG = {1}", strPrompt, _locRm.GetString("[DBUG]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}DESF = {1}", strPrompt, _locRm.GetString("[DESF]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}DESN = {1}", strPrompt, _locRm.GetString("[DESN]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}EMPN = {1}", strPrompt, _locRm.GetString("[EMPN]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}EXIT = {1}", strPrompt, _locRm.GetString("[EXIT]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}FUNC = {1}", strPrompt, _locRm.GetString("[FUNC1]") & " " & _locRm.GetString("[FUNC2]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}HELP = {1}", strPrompt, _locRm.GetString("[HELP]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}INFO = {1}", strPrompt, _locRm.GetString("[INFO]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}LOAD = {1}", strPrompt, _locRm.GetString("[LOAD]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}LSTP = {1}", strPrompt, _locRm.GetString("[LSTP]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}NAME = {1}", strPrompt, _locRm.GetString("[NAME]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}PERS = {1}", strPrompt, _locRm.GetString("[PERS]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}SAVE = {1}", strPrompt, _locRm.GetString("[SAVE]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}NEWG = {1}", strPrompt, _locRm.GetString("[NEWG]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}NEWR = {1}", strPrompt, _locRm.GetString("[NEWR]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}NSYS = {1}", strPrompt, _locRm.GetString("[NSYS]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}REPT = {1}", strPrompt, _locRm.GetString("[REPEAT]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}SMOF = {1}", strPrompt, _locRm.GetString("[SMOF]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}SMON = {1}", strPrompt, _locRm.GetString("[SMON]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}VLOG = {1}", strPrompt, _locRm.GetString("[VLOG]"))
                strOut.AppendLine()
                strOut.AppendFormat("{0}VOCE = {1}", strPrompt, _locRm.GetString("[VOCE]"))
                strOut.AppendLine()
            Case Is = "FUNC"
                _lastCommand = "FUNC"
                _lastBuffer = swCmd
                Dim swAdds As String = Strings.Left(swCmd, 4)
                ' The sub-command must be upper case, so "FUNC advs" goes to the invalid-function
                ' branch. ADVS and ADVT reuse the button handlers, including their state change
                ' and strategic-turn rules.
                Select Case swAdds

                    Case Is = "ADVS"
                        strPrompt = "FUNC>> ADVS>> "
                        Call btnPause_Click(sender, e)

                    Case Is = "ADVT"
                        strPrompt = "FUNC>> ADVT>>"
                        Call btnAdvance_Click(sender, e)

                    Case Is = "ADDT"
                        'Format is FUNC ADDT DDHHMM
                        strPrompt = "FUNC>> ADDT>> "
                        ' ADDT refuses to run before a game exists and, unlike the advance
                        ' buttons, neither changes eGameState nor runs a strategic turn.
                        If eGameState = gameState.GameNotStarted Then
                            strOut.AppendFormat("{0}{1}", strPrompt, _locRm.GetString("[NO_GAME_ACT]"))
                        ElseIf strCommand.Length < 16 OrElse Not strCommand.Substring(10, 6).All(AddressOf Char.IsDigit) Then
                            ' Any other argument gets the command's format and leaves the time as it is.
                            strOut.AppendFormat("{0}{1}", strPrompt, _locRm.GetString("[ADDT]"))
                        Else
                            Dim dDays As Double
                            Dim dHours As Double
                            Dim dMinutes As Double

                            ' The offsets are fixed: "FUNC ADDT " is ten characters, followed by
                            ' two digits each for days, hours and minutes. "FUNC ADDT 010230" adds
                            ' 1 day, 2 hours and 30 minutes. The check above makes sure the six
                            ' characters are there and are digits.
                            dDays = CDbl(strCommand.Substring(10, 2))
                            dHours = CDbl(strCommand.Substring(12, 2))
                            dMinutes = CDbl(strCommand.Substring(14, 2))
                            ' Values above a unit's range roll over through the DateTime
                            ' additions: "FUNC ADDT 002599" adds 25 hours and 99 minutes, which is
                            ' 1 day, 2 hours and 39 minutes in total.
                            dtGameTime = dtGameTime.AddDays(dDays)
                            dtGameTime = dtGameTime.AddHours(dHours)
                            dtGameTime = dtGameTime.AddMinutes(dMinutes)
                            strOut.AppendFormat("{0}{1}", strPrompt, _locRm.GetString("[ADDED]") & dDays.ToString & _locRm.GetString("[DAYS]") & dHours.ToString & _locRm.GetString("[HORUS]") & dMinutes.ToString & _locRm.GetString("[MINUTES]") & _locRm.GetString("[CURRENT]"))
                        End If


                    Case Is = "HELP"
                        strPrompt = "FUNC>> HELP>> "
                        strOut.AppendFormat("{0}{1}", strPrompt, _locRm.GetString("[AVAIL_FUNC]"))
                        strOut.AppendLine()
                        strOut.AppendFormat("{0}ADDT = {1}", strPrompt, _locRm.GetString("[ADDT]"))
                        strOut.AppendLine()
                        strOut.AppendFormat("{0}ADVS = {1}", strPrompt, _locRm.GetString("[ADVS]"))
                        strOut.AppendLine()
                        strOut.AppendFormat("{0}ADVT = {1}", strPrompt, _locRm.GetString("[ADVT]"))

                        strOut.AppendLine()
                        strOut.AppendFormat("{0}HELP = {1}", strPrompt, _locRm.GetString("[HELP]"))
                        strOut.AppendLine()

                    ' Reports the whole argument text, not just its first four characters.
                    Case Else
                        strOut.AppendFormat("{0} is an {1}", swCmd, _locRm.GetString("[INVALID_FUNC]"))


                End Select

            Case Is = "LOAD"
                _lastCommand = "LOAD"
                frmGameList.ShowDialog()

            Case Is = "SAVE"
                _lastCommand = "SAVE"
                Call SaveStatus()
                strOut.Append(_locRm.GetString("[SAVED]"))

            Case Is = "NEWR"
                _lastCommand = "NEWR"
                Dim ofrmNewRace As New frmRace
                ofrmNewRace.ShowDialog(Me)


            Case Is = "NEWG"
                _lastCommand = "NEWG"
                frmNewGame.Show()

            Case Is = "CLER"
                _lastCommand = "CLER"
                txtConsoleOut.Clear()

            Case Is = "VLOG"
                _lastCommand = "VLOG"
                _lastBuffer = ""
                frmLogViewer.Show()

            Case Is = "EMPN"
                _lastCommand = "EMPN"
                _lastBuffer = ""
                Dim ofrmDiplomacy As New frmDiplomacy
                ofrmDiplomacy.Show()

            Case Is = "EXIT"
                ' Sleep blocks the UI thread, so the window stays frozen for five seconds before
                ' Close runs the closing handlers. EXIT is the one command whose output is not
                ' printed or spoken, and it does not set _lastCommand.
                Thread.Sleep(5000)
                Me.Close()

            Case Is = "DESN"
                _lastCommand = "DESN"
                _lastBuffer = ""
                eLoginMode = loginMode.DesignModeLogin

                Call aiUtilities.WriteLog(_enterDesignMode, logFiles.SystemLog, logLevel.Normal)

                ' Unlike btnDesign_Click, a failed login here shows no invalid-password message.
                frmLogin.ShowDialog(Me)
                ' As from the menu: a good password shows the Design Mode menu and window.
                If bDesignMode = True Then
                    DesignModeToolStripMenuItem.Visible = True
                    frmDesignMode.Show()
                End If


            Case Is = "DESF"
                _lastCommand = "DESF"
                _lastBuffer = ""
                ' Leaves design mode without a login, the same as the second branch of
                ' btnDesign_Click.
                bDesignMode = False
                Me.DesignModeToolStripMenuItem.Visible = False

                Call aiUtilities.WriteLog(_exitDesignMode, logFiles.SystemLog, logLevel.Normal)

            Case Is = "SMON"
                _lastCommand = "SMON"
                _lastBuffer = ""
                eLoginMode = loginMode.SMLogin

                Call aiUtilities.WriteLog(_enterSM, logFiles.SystemLog, logLevel.Normal)

                ' As with the menu toggle, whether SM mode actually turns on is left to the login
                ' dialog.
                frmLogin.ShowDialog(Me)


            Case Is = "SMOF"
                _lastCommand = "SMOF"
                _lastBuffer = ""
                bSMMode = False

                Call aiUtilities.WriteLog(_exitSM, logFiles.SystemLog, logLevel.Normal)


            Case Is = "NSYS"
                _lastCommand = "NSYS"
                _lastBuffer = ""
                ' NSYS and CSYS both need a game, because a system generated without one has no
                ' game to belong to.
                If eGameState = gameState.GameNotStarted Then
                    strOut.AppendFormat("{0}>> {1}", strBuffer, _noGame)
                Else
                    Dim ofrmNewSystem As New frmSystem
                    ' FormMode is set through frmSystem itself before the new instance is shown,
                    ' so it must be set before Show for the instance to open in generate mode.
                    frmSystem.FormMode = frmSystem.mode.GenerateMode
                    ofrmNewSystem.Show()

                End If

            Case Is = "NAME"
                'SWITCH MUST BE NAME TYPE

                _lastCommand = "NAME"
                _lastBuffer = swCmd
                strPrompt = "NAME>> "
                ' "NAME HELP" must be upper case. Any other argument, including an empty one, is
                ' passed to AlienName as the name format.
                If swCmd = "HELP" Then
                    strPrompt = "NAME>> HELP>> "
                    strOut.AppendFormat("{0}NAME HELP = {1}", strPrompt, _locRm.GetString("[NAMEHELP]"))

                Else
                    strOut.AppendFormat("{0}Generated Name : {1}", strPrompt, AlienName(swCmd))
                    strOut.AppendLine()
                    strOut.AppendFormat("{0}Name Format = {1}", strPrompt, swCmd)
                End If


            Case Is = "REPT"
                ' REPT leaves _lastCommand unchanged, so it can be repeated again without looping
                ' on itself. After an invalid command it has nothing to repeat, because Case Else
                ' clears _lastCommand.
                If _lastCommand = "" Then
                    strOut.AppendLine("Invalid command sent.")
                Else
                    strOut.AppendFormat("Repeating command: {0}", _lastCommand)
                    ' Rebuilds the line from the stored command and argument. Commands that do not
                    ' reset _lastBuffer keep an older argument, as in "HELP ADVS", which is
                    ' harmless because HELP ignores its argument.
                    txtConsole.Text = _lastCommand & " " & _lastBuffer
                    ' The nested call prints the repeated command's output and clears the console
                    ' first. This call then adds its own "Repeating command" line after it.
                    Call cmdExec_Click(sender, e)

                End If

            Case Is = "CSYS"
                _lastCommand = "CSYS"
                _lastBuffer = ""

                If eGameState = gameState.GameNotStarted Then
                    strOut.AppendFormat("{0}>> {1}", strBuffer, _noGame)
                Else
                    Dim ofrmCustomSystem As New frmCustomSystem
                    ofrmCustomSystem.Show()

                End If
            Case Is = "INFO"
                _lastCommand = "INFO"
                strPrompt = "INFO>> "
                strOut.AppendFormat("{0}Game ID = {1}", strPrompt, iGameID) : strOut.AppendLine()
                strOut.AppendFormat("{0}Game State = {1}", strPrompt, eGameState) : strOut.AppendLine()
                strOut.AppendFormat("{0}Player Race = {1}", strPrompt, uRace.raceName) : strOut.AppendLine()
                strOut.AppendFormat("{0}Game Date = {1}", strPrompt, dtGameTime) : strOut.AppendLine()
                strOut.AppendFormat("{0}SM Mode = {1}", strPrompt, bSMMode) : strOut.AppendLine()
                strOut.AppendFormat("{0}Design Mode = {1}", strPrompt, bDesignMode) : strOut.AppendLine()
                strOut.AppendFormat("{0}Debug Mode = {1}", strPrompt, bDebugMode) : strOut.AppendLine()
                strOut.AppendFormat("{0}Voice System Enabled - {1}", strPrompt, bVoiceEnabled) : strOut.AppendLine()

            Case Is = "DBUG"
                _lastCommand = "DBUG"

                ' Toggles debug mode for this run only; the DebugMode setting is not changed. Both
                ' outcomes are written to the debug log at verbose level.
                bDebugMode = Not (bDebugMode)

                If bDebugMode Then
                    Call aiUtilities.WriteLog("Debug Mode Entered", logFiles.DebugLog, logLevel.Verbose)

                Else
                    Call aiUtilities.WriteLog("Debug Mode Exited", logFiles.DebugLog, logLevel.Verbose)
                End If


            Case Is = "VOCE"
                _lastCommand = "VOCE"
                strPrompt = "VOCE>> "
                Dim oVoice As New jarvis
                strOut.AppendFormat("{0}Functionality not implemented.", strPrompt)
            Case Is = "PERS"
                _lastCommand = "PERS"
                ' Creates one personality from a fixed argument, then prints it.
                createPersonality("BVBLVA")
                strOut.AppendFormat("Personality Generated.")

                ' Shows the entry whose key equals the dictionary's count. With three entries, it
                ' reads key 3.
                Dim i As Integer = dictPersonality.Count
                strOut.AppendLine()
                strOut.AppendFormat("Name: {0}", dictPersonality(i).name)
                strOut.AppendLine()
                strOut.AppendFormat("Willpower: {0}", dictPersonality(i).willpower)
                strOut.AppendLine()
                strOut.AppendFormat("Arrogance: {0}", dictPersonality(i).arrogance)
                strOut.AppendLine()
                strOut.AppendFormat("Aggressiveness: {0}", dictPersonality(i).aggressiveness)
                strOut.AppendLine()
                strOut.AppendFormat("Xenophobia: {0}", dictPersonality(i).xenophobia)
                strOut.AppendLine()

                strOut.AppendFormat("Intelligence: {0}", dictPersonality(i).intelligence)
                strOut.AppendLine()

                strOut.AppendFormat("Strength: {0}", dictPersonality(i).strength)
                strOut.AppendLine()
                strOut.AppendFormat("Age: {0}", dictPersonality(i).age)
                strOut.AppendLine()
                strOut.AppendFormat("Traits: {0}, {1}, {2}", dictPersonality(i).positiveTrait1, dictPersonality(i).positiveTrait2, dictPersonality(i).negativeTrait)

                strOut.AppendLine()
                strOut.AppendFormat("Alive? {0}", dictPersonality(i).alive)

                strOut.AppendLine()


            Case Is = "LSTP"
                _lastCommand = "LSTP"
                Dim i As Integer
                ' Lists keys 1 to Count in order. An empty dictionary prints nothing but the final
                ' blank line.
                For i = 1 To dictPersonality.Count
                    strOut.AppendFormat("Name: {0}", dictPersonality(i).name)
                    strOut.AppendLine()
                    strOut.AppendFormat("Willpower: {0}", dictPersonality(i).willpower)
                    strOut.AppendLine()
                    strOut.AppendFormat("Arrogance: {0}", dictPersonality(i).arrogance)
                    strOut.AppendLine()
                    strOut.AppendFormat("Aggressiveness: {0}", dictPersonality(i).aggressiveness)
                    strOut.AppendLine()
                    strOut.AppendFormat("Xenophobia: {0}", dictPersonality(i).xenophobia)
                    strOut.AppendLine()

                    strOut.AppendFormat("Intelligence: {0}", dictPersonality(i).intelligence)
                    strOut.AppendLine()

                    strOut.AppendFormat("Strength: {0}", dictPersonality(i).strength)
                    strOut.AppendLine()
                    strOut.AppendFormat("Age: {0}", dictPersonality(i).age)
                    strOut.AppendLine()
                    strOut.AppendFormat("Traits: {0}, {1}, {2}", dictPersonality(i).positiveTrait1, dictPersonality(i).positiveTrait2, dictPersonality(i).negativeTrait)

                    strOut.AppendLine()
                    strOut.AppendFormat("Alive? {0}", dictPersonality(i).alive)

                    strOut.AppendLine()

                Next


            Case Is = "CLRP"
                _lastCommand = "CLRP"
                ' CLRP empties the personality dictionary. HELP does not list it, and it prints
                ' nothing beyond the final blank line.
                If dictPersonality.Count > 0 Then
                    dictPersonality.Clear()
                End If

            Case Else
                ' An unknown command clears _lastCommand and the console line, so neither REPT nor
                ' the Up key brings it back.
                _lastCommand = ""
                txtConsole.Text = ""
                strOut.AppendFormat("{0} is an {1}", strBuffer, _locRm.GetString("[INVALID_CMD]"))

        End Select
        strOut.AppendLine()
        ' EXIT skips output because the form is already closing.
        If strBuffer.ToUpper = "EXIT" Then
            'Do Nothing
        Else
            txtConsoleOut.AppendText(strOut.ToString)
            If bVoiceEnabled = True Then gameSynth.SpeakAsync(strOut.ToString)
        End If

        ' Clearing the input last also clears the line that REPT wrote for its nested call.
        txtConsole.Clear()


    End Sub

    Private Sub mnuProgramOptions_Click(sender As Object, e As EventArgs) Handles mnuProgramOptions.Click
        frmOptions.ShowDialog()
    End Sub

    Private Sub mnuResearch_Click(sender As Object, e As EventArgs) Handles mnuResearch.Click
        Dim ofrmResearch As New frmResearch
        ofrmResearch.Show(Me)
    End Sub

    ''' <summary>
    ''' Writes the same exit banner to all five logs, so each log shows where a session ended. The
    ''' separator is forty "=" characters.
    ''' </summary>
    Private Sub frmMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Dim logOut As New StringBuilder
        Dim separator As New String("="c, 40)
        If bVoiceEnabled = True Then gameSynth.SpeakAsync("Exiting AI Aide.")
        logOut.AppendLine("Exiting Ai Aide")
        logOut.AppendLine(separator)
        Call aiUtilities.WriteLog(logOut.ToString, logFiles.SystemLog, logLevel.Normal)
        Call aiUtilities.WriteLog(logOut.ToString, logFiles.DebugLog, logLevel.Normal)
        Call aiUtilities.WriteLog(logOut.ToString, logFiles.ErrorsLog, logLevel.Normal)
        Call aiUtilities.WriteLog(logOut.ToString, logFiles.GameLog, logLevel.Normal)
        Call aiUtilities.WriteLog(logOut.ToString, logFiles.CombatLog, logLevel.Normal)
    End Sub

    Private Sub mnuLoadGame_Click(sender As Object, e As EventArgs) Handles mnuLoadGame.Click
        frmGameList.ShowDialog()
    End Sub

    Private Sub mnuEconomy_Click(sender As Object, e As EventArgs) Handles mnuEconomy.Click
        frmEconomics.Show()
    End Sub

    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click

    End Sub

    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up restores only the last command name, not its argument; "NAME BVB" comes back as
            ' "NAME".
            txtConsole.Text = _lastCommand
        End If
        If e.KeyCode = Keys.F2 Then
            frmEconomics.Show()
        End If
        If e.KeyCode = Keys.F7 Then
            Dim ofrmResearch As New frmResearch
            ofrmResearch.Show(Me)
        End If
        ' Ctrl+R, Ctrl+N and Ctrl+L mirror the race details, new game and load game menus; F2 and
        ' F7 open economics and research.
        If e.KeyCode = Keys.R AndAlso e.Control = True Then

            Dim ofrmViewRace As New frmViewRace
            frmViewRace.RaceID = uRace.raceID
            ofrmViewRace.Show(Me)

        End If
        If e.KeyCode = Keys.N AndAlso e.Control = True Then
            frmNewGame.Show(Me)
        End If

        If e.KeyCode = Keys.L AndAlso e.Control = True Then
            frmGameList.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' These menu steps only set GameStarted and add time. None clears _bLogged, and none runs the
    ''' strategic turn except the one-month item, so stepping past the first of a month here does
    ''' not trigger one.
    ''' </summary>
    Private Sub Advance30SecondsTacticalTurnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance30SecondsTacticalTurnToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddSeconds(30)
    End Sub

    Private Sub Advance1MinuteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance1MinuteToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddMinutes(1)
    End Sub

    Private Sub Advance5MinutesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance5MinutesToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddMinutes(5)
    End Sub

    Private Sub Advance15MinutesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance15MinutesToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddMinutes(15)
    End Sub

    Private Sub Advance30MinutesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance30MinutesToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddMinutes(30)
    End Sub

    Private Sub Advance1HourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance1HourToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddHours(1)
    End Sub

    Private Sub Advance3HoursToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance3HoursToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddHours(3)
    End Sub

    Private Sub Advance6HoursToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance6HoursToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddHours(6)
    End Sub

    Private Sub Advance12HoursToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance12HoursToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddHours(12)
    End Sub

    Private Sub Advance1DayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance1DayToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddDays(1)
    End Sub

    Private Sub Advance3DaysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance3DaysToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddDays(3)
    End Sub

    Private Sub Advance1WeekToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance1WeekToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddDays(7)
    End Sub

    Private Sub Advance2WeeksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance2WeeksToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddDays(14)
    End Sub

    ''' <summary>
    ''' Matches btnPause_Click in time and strategic turn, but leaves _bLogged set, so the next tick
    ''' does not save status.
    ''' </summary>
    Private Sub Advance1MonthStrategicTurnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Advance1MonthStrategicTurnToolStripMenuItem.Click
        eGameState = gameState.GameStarted
        dtGameTime = dtGameTime.AddMonths(1)
        Call PerformStrategicTurn(Me)

    End Sub

    Private Sub mnuPersonalities_Click(sender As Object, e As EventArgs) Handles mnuPersonalities.Click
        ' frmEconomics is the form's default instance, so the econTab value set here is seen by
        ' the window Show brings up, and the same instance is the one mnuEconomy and F2 open.
        frmEconomics.econTab = 3
        frmEconomics.Show()
    End Sub
End Class
