' Drives the game's turn flow from the main form using shared state from aiGlobals (eGameState,
' iGameID, dtGameTime, dictPersonality, uRace, bVoiceEnabled). It can open the system view, save
' the current game date for the current game, and run a strategic turn. A strategic turn reports
' each phase to the console, the log and optional speech, then ages personalities and may retire
' them.
Imports AICore_General.aiGlobals
Imports AICore_General.aiUtilities

Module aiFunctions

    ''' <summary>
    ''' Only the strategic state opens a window and then switches eGameState to systemView, so a
    ''' repeat call while in system view does nothing and does not open a second window; other
    ''' states are ignored as well.
    ''' </summary>
    Public Sub LoadColonyView(ByVal gameID As Integer, ByVal frm As frmMain)
        Select Case eGameState
            Case gameState.systemView
            Case gameState.strategic

                Dim vwSystem As AICore_System.frmSystem
                vwSystem = New AICore_System.frmSystem

                'open system view
                AICore_System.frmSystem.FormMode = AICore_System.frmSystem.mode.DisplayMode
                vwSystem.Show()
                eGameState = gameState.systemView

            Case Else
                'do nothing
        End Select

    End Sub

    Public Sub SaveStatus()
        Dim clsGames As AICore_Data.crudGames

        'update game date
        clsGames = New AICore_Data.crudGames
        ' The entries under key 0 in GameID and CurrentDate make up one row, and the dictionary
        ' passed to UpdateGames names CurrentDate as the only column to write.
        clsGames.GameID.Add(0, iGameID)
        clsGames.CurrentDate.Add(0, dtGameTime.ToString)
        clsGames.UpdateGames(New Dictionary(Of Integer, String) From {{0, "CurrentDate"}})
        AICore_General.aiUtilities.WriteGameLog("Game Saved with game time of " & dtGameTime, AICore_General.aiUtilities.logFiles.GameLog, AICore_General.aiUtilities.logLevel.verbose, uRace.raceName)

        Return

    End Sub

    Public Sub PerformStrategicTurn(ByVal frm As frmMain)
        'conduct all activities common to every turn

        frm.txtConsoleOut.Text = "Execute Movement Orders"
        ' SpeakAsync returns without waiting, so speech can still be playing while the next phase
        ' is logged.
        If bVoiceEnabled Then gameSynth.SpeakAsync("Executing Movement Orders.")
        WriteLog("Execute Movement Orders - Date:" & dtGameTime, AICore_General.aiUtilities.logFiles.GameLog, AICore_General.aiUtilities.logLevel.verbose, uRace.raceName)

        frm.txtConsoleOut.Text = "Collect Income" & vbCrLf & frm.txtConsoleOut.Text
        WriteLog("Collect Income - Date:" & dtGameTime, AICore_General.aiUtilities.logFiles.GameLog, AICore_General.aiUtilities.logLevel.verbose, uRace.raceName)
        If bVoiceEnabled Then gameSynth.SpeakAsync("Collecting Income")

        frm.txtConsoleOut.Text = "Conduct Research" & vbCrLf & frm.txtConsoleOut.Text
        WriteLog("Conduct Research - Date:" & dtGameTime, AICore_General.aiUtilities.logFiles.GameLog, AICore_General.aiUtilities.logLevel.verbose, uRace.raceName)
        If bVoiceEnabled Then gameSynth.SpeakAsync("Conducting research.")

        frm.txtConsoleOut.Text = "Build Ships/Improvements" & vbCrLf & frm.txtConsoleOut.Text
        WriteLog("Build Ships/Improvements - Date:" & dtGameTime, AICore_General.aiUtilities.logFiles.GameLog, AICore_General.aiUtilities.logLevel.verbose, uRace.raceName)
        If bVoiceEnabled Then gameSynth.SpeakAsync("Building ships and improvements.")

        frm.txtConsoleOut.Text = "Conduct Trade/Espionage" & vbCrLf & frm.txtConsoleOut.Text
        WriteLog("Conduct Trade/Espionage - Date:" & dtGameTime, AICore_General.aiUtilities.logFiles.GameLog, AICore_General.aiUtilities.logLevel.verbose, uRace.raceName)
        If bVoiceEnabled Then gameSynth.SpeakAsync("Conducting trade and espionage.")

        frm.txtConsoleOut.Text = "Plan Next Turn Movement" & vbCrLf & frm.txtConsoleOut.Text
        WriteLog("Plan Next Turn Movement - Date:" & dtGameTime, AICore_General.aiUtilities.logFiles.GameLog, AICore_General.aiUtilities.logLevel.verbose, uRace.raceName)
        If bVoiceEnabled Then gameSynth.SpeakAsync("Planning movement for next turn.")


        Dim i As Integer
        ' Keys are assumed to run from 1 through Count, and a missing key in that range makes the
        ' dictionary lookup throw.
        For i = 1 To dictPersonality.Count()
            Dim tmpPersonality As personality
            tmpPersonality = dictPersonality(i)
            ' Age goes up when the birth month matches the game month and the birth day is on or
            ' after the game day.
            If DatePart(Microsoft.VisualBasic.DateInterval.Month, tmpPersonality.birthDate) = DatePart(Microsoft.VisualBasic.DateInterval.Month, dtGameTime) And DatePart(Microsoft.VisualBasic.DateInterval.Day, tmpPersonality.birthDate) >= DatePart(Microsoft.VisualBasic.DateInterval.Day, dtGameTime) Then
                tmpPersonality.age += 1
                ' The changed record is written back under key i so that later reads of
                ' dictPersonality see the new age.
                dictPersonality(i) = tmpPersonality
                frm.txtConsoleOut.Text = dictPersonality(i).name & " is now " & dictPersonality(i).age & vbCrLf & frm.txtConsoleOut.Text

            End If
            Dim retChance As Integer
            ' The retirement chance is the age minus 60, so age 65 gives 5 and a roll of 5 or less
            ' retires the personality; at 60 or younger the chance is zero or negative.
            retChance = tmpPersonality.age - 60
            If oD100.Roll <= retChance Then
                tmpPersonality.alive = False
                dictPersonality(i) = tmpPersonality
                frm.txtConsoleOut.Text = dictPersonality(i).name & " has retired from service at the age of " & dictPersonality(i).age & "." & vbCrLf & frm.txtConsoleOut.Text
            End If
        Next
    End Sub
End Module
