Imports System.IO
Imports AICore_General.aiGlobals
Imports Xunit

''' <summary>Design mode, program options, logs, debug, voice and exit.</summary>
<Collection("Database")>
Public Class OptionTests

    <Fact>
    Public Sub DesignModeNeedsItsPasswordAndWorksOnTheDatabase()
        ' The main window opens first and the database is reset after, so the tables start fresh
        ' whatever the window did while opening.
        Dim form As New AI_Aide.frmMain
        form.Show()
        TestDatabase.Fresh()
        bDesignMode = False
        ' Each login dialog takes the next password: first a wrong guess, then the right one. When
        ' the queue is empty, the handler leaves dialogs alone.
        Dim passwords As New Queue(Of String)({"guess", "designer"})
        Using dialogs As New Dialogs With {.OnDialog = Sub(dialog)
                                                            Dim login = TryCast(dialog, AI_Aide.frmLogin)
                                                            If login IsNot Nothing AndAlso passwords.Count > 0 Then
                                                                login.PasswordTextBox.Text = passwords.Dequeue()
                                                                ' BeginInvoke posts the OK click to the message
                                                                ' queue, so it runs after the handler returns rather
                                                                ' than inside it.
                                                                login.BeginInvoke(New Action(AddressOf login.OK.PerformClick))
                                                            End If
                                                        End Sub}
            ProgramTests.RunCommand(form, "DESN")
            ' The wrong password is reported and the login is asked again, and the second answer
            ' succeeds.
            Assert.Contains("Incorrect password.", dialogs.Shown)
            Assert.True(bDesignMode)
            Assert.True(form.DesignModeToolStripMenuItem.Visible)
            Dim design = Application.OpenForms.OfType(Of AI_Aide.frmDesignMode).Single()
            ' Deleting every star name and then rebuilding the tables brings the seeded count back
            ' to 58.
            design.txtSQL.Text = "DELETE FROM StarNames"
            design.cmdRunSQL.PerformClick()
            Assert.Equal(0, New AICore_Data.crudStarNames().MaxRows)
            design.cmdRedoTables.PerformClick()
            Assert.Equal(58, New AICore_Data.crudStarNames().MaxRows)
            design.cboTables.SelectedItem = "StarNames"
            design.cmdRead.PerformClick()
            Assert.Equal(58, CType(design.dgvTable.DataSource, DataTable).Rows.Count)
            ' With the dataset option chosen, the SELECT result is bound to the grid as a
            ' DataTable. IDs 1 and 2 give two rows.
            design.rdoDataset.Checked = True
            design.txtSQL.Text = "SELECT AtmoName FROM Atmosphere WHERE AtmosphereID < 3"
            design.cmdRunSQL.PerformClick()
            Assert.Equal(2, CType(design.dgvTable.DataSource, DataTable).Rows.Count)
            Assert.Contains(dialogs.Shown, Function(m) m.StartsWith("Run this SQL against the database?"))
            ' Reset empties the Games table, so the game added here is gone afterwards.
            AddGame("Gone", 1, 1)
            design.cmdReset.PerformClick()
            Assert.Equal(0, New AICore_Data.crudGames().MaxRows)
            Assert.Equal("SQL", design.TextBox1.Text)
            Assert.Contains("StarNames", design.cboTables.Items.Cast(Of String))
            design.Close()
        End Using
        ' DESF leaves design mode and hides its menu again.
        ProgramTests.RunCommand(form, "DESF")
        Assert.False(bDesignMode)
        Assert.False(form.DesignModeToolStripMenuItem.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub OptionsKeepTheirChoicesOnlyOnOkAndANewDatabaseNameBuildsIt()
        TestDatabase.Fresh()
        AddGame("Before", 1, 1)
        ' The saved name is set to the current one, so pressing OK with nothing changed does not
        ' switch databases.
        AI_Aide.My.Settings.dbName = dbName
        Dim saved = AI_Aide.My.Settings.DebugMode
        ' One dialog, reused as the program reuses it: typed in and cancelled, then OK unchanged.
        Dim cancelled As New AI_Aide.frmOptions
        ' Each ShowDialog raises the handler once and runs the next step. The first step edits and
        ' then cancels, and the second presses OK on the reopened dialog.
        Dim steps As New Queue(Of Action)({Sub()
                                               cancelled.chkDebug.Checked = Not saved
                                               cancelled.txtDBName.Text = "cancel.data"
                                               cancelled.Cancel_Button.PerformClick()
                                           End Sub, Sub() cancelled.OK_Button.PerformClick()})
        Using dialogs As New Dialogs With {.OnDialog = Sub(dialog) If dialog Is cancelled AndAlso steps.Count > 0 Then steps.Dequeue().Invoke()}
            cancelled.ShowDialog()
            ' After Cancel, neither the debug setting nor the database name ("test.data") has
            ' changed.
            Assert.Equal(saved, AI_Aide.My.Settings.DebugMode)
            Assert.Equal("test.data", dbName)
            cancelled.ShowDialog()
        End Using
        ' The game added before is still there, and the name typed before Cancel never became a
        ' file.
        Assert.Equal(1, New AICore_Data.crudGames().MaxRows)
        Assert.False(File.Exists(Path.Combine(sDBPath, "cancel.data")))

        Dim form As New AI_Aide.frmOptions
        form.Show()
        ' A language that is not known is refused, and nothing changes.
        Using dialogs As New Dialogs
            ' The unknown language is refused with a message, and the debug box ticked with it is
            ' not applied either.
            form.cboLocal.Text = "klingon"
            form.chkDebug.Checked = Not saved
            form.cmdApply.PerformClick()
            Assert.NotEmpty(dialogs.Shown)
            Assert.Equal(saved, bDebugMode)
            Assert.Equal("en-US", AI_Aide.My.Settings.Localization)
        End Using
        form.cboLocal.Text = "en-US"
        form.chkDebug.Checked = True
        form.chkAlarm.Checked = True
        form.nudAlarm.Value = 15
        form.txtDBName.Text = "second.data"
        ' Apply builds second.data and switches to it. The game added next lands there, so Games
        ' counts 1 rather than the 2 it would hold in the old database.
        form.cmdApply.PerformClick()
        AddGame("Kept", 1, 1)
        form.OK_Button.PerformClick()
        Try
            Assert.True(AI_Aide.My.Settings.DebugMode)
            Assert.True(AI_Aide.My.Settings.AlarmOn)
            Assert.Equal(15, AI_Aide.My.Settings.AlarmIncrement)
            Assert.Equal("second.data", AI_Aide.My.Settings.dbName)
            Assert.True(File.Exists(Path.Combine(sDBPath, "second.data")))
            ' The new database is seeded, so it holds the 58 star names.
            Assert.Equal(58, New AICore_Data.crudStarNames().MaxRows)
            Assert.Equal(1, New AICore_Data.crudGames().MaxRows)
        Finally
            ' Settings and globals are restored in Finally, so the other tests in the collection
            ' start from defaults.
            AI_Aide.My.Settings.Reset()
            bDebugMode = False
            alarmOn = False
        End Try
    End Sub

    <Fact>
    Public Sub LogViewerListsShowsAndDeletesTheLogs()
        TestDatabase.Fresh()
        ' An empty log folder opens as an empty list.
        Dim logs = sLogPath
        ' The log path is pointed at an empty folder for a moment and restored afterwards.
        sLogPath = Path.Combine(sDBPath, "NoLogs")
        Directory.CreateDirectory(sLogPath)
        Dim empty As New AI_Aide.frmLogViewer
        empty.Show()
        Assert.Equal(0, empty.lstFiles.Items.Count)
        ' Delete with an empty list must simply do nothing.
        empty.mnuDelete.PerformClick()
        empty.Close()
        sLogPath = logs
        ' Writing to the game log creates Game.log in the restored log folder.
        AICore_General.aiUtilities.WriteLog("about the game", AICore_General.aiUtilities.logFiles.GameLog)
        Dim form As New AI_Aide.frmLogViewer
        form.Show()
        Using dialogs As New Dialogs
            Dim names = form.lstFiles.Items.Cast(Of String).ToList()
            Assert.Contains("Game.log", names)
            form.lstFiles.SelectedItem = "Game.log"
            Assert.Contains("about the game", form.rtfLog.Text)
            ' Copy puts the shown log on the clipboard and reports it in a message.
            form.cmdCopy.PerformClick()
            Assert.Contains("Game.log was copied to the clipboard.", dialogs.Shown)
            Assert.Contains("about the game", Clipboard.GetText())
            form.mnuDelete.PerformClick()
            Assert.DoesNotContain("Game.log", form.lstFiles.Items.Cast(Of String))
            ' The rebuilt list has no selection, so a second Delete removes nothing.
            Dim left = form.lstFiles.Items.Count
            ' The number of files left on disk must equal the number listed, so only Game.log was
            ' removed.
            form.mnuDelete.PerformClick()
            Assert.Equal(left, Directory.GetFiles(sLogPath).Length)
            Assert.False(File.Exists(Path.Combine(sLogPath, "Game.log")))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ConsoleTogglesDebugReportsAndExitsLeavingTheBanner()
        Dim form As New AI_Aide.frmMain
        form.Show()
        TestDatabase.Fresh()
        bDebugMode = False
        ' DBUG toggles the debug flag. INFO reports it as True, and a second DBUG turns it off
        ' again.
        ProgramTests.RunCommand(form, "DBUG")
        Assert.Contains("Debug Mode = True", ProgramTests.RunCommand(form, "INFO"))
        ProgramTests.RunCommand(form, "DBUG")
        Assert.False(bDebugMode)
        ' VOCE reports that it is not implemented. After the second VOCE, the voice list holds
        ' only the voice named Console.
        Assert.Contains("VOCE>> Functionality not implemented.", ProgramTests.RunCommand(form, "VOCE"))
        ProgramTests.RunCommand(form, "VOCE")
        Assert.Equal({"Console"}, voiceList.Values.Select(Function(v) v.Name))
        Dim spoken As New StringWriter
        Dim screen = Console.Out
        ' Console output is captured in a StringWriter, so the spoken text can be read as
        ' "[speech:Console] ...". The real output is put back in Finally.
        Console.SetOut(spoken)
        Try
            bVoiceEnabled = True
            gameSynth = New System.Speech.Synthesis.SpeechSynthesizer
            ProgramTests.RunCommand(form, "SAVE")
        Finally
            bVoiceEnabled = False
            Console.SetOut(screen)
        End Try
        Assert.Contains("[speech:Console] Game saved.", spoken.ToString)

        form.Location = New Point(33, 44)
        ' Closing the window writes "Exiting Ai Aide" to each of the five logs and stores the
        ' window location in settings.
        form.Close()
        For Each log In {"System", "Debug", "Errors", "Game", "Combat"}
            Assert.Contains("Exiting Ai Aide", File.ReadAllText(Path.Combine(sLogPath, log & ".log")))
        Next
        Assert.Equal(New Point(33, 44), AI_Aide.My.Settings.frmMain_Location)
        ' After Save, a new settings instance reads the stored values. The location persists,
        ' while language and alarm increment stay at en-US and 60.
        AI_Aide.My.Settings.Save()
        Dim nextStart As New AI_Aide.My.MySettings
        Assert.Equal(New Point(33, 44), nextStart.frmMain_Location)
        Assert.Equal("en-US", nextStart.Localization)
        Assert.Equal(60, nextStart.AlarmIncrement)
    End Sub
End Class

''' <summary>
''' The log viewer's e-mail against a real SMTP server on this machine (smtpserver.py, set up by
''' setup-servers.sh with the host the code names pointed at this machine).
''' </summary>
<Collection("Database")>
Public Class LogMailTests

    <Fact>
    Public Sub LogsAreZippedAndMailed()
        TestDatabase.Fresh()
        ' The error written here ensures Errors.log exists to be zipped.
        AICore_General.aiUtilities.WriteLog("something went wrong", AICore_General.aiUtilities.logFiles.ErrorsLog)
        sZippedLogsPath = Path.Combine(sDBPath, "Zips")
        Directory.CreateDirectory(sZippedLogsPath)
        Dim inbox = Path.Combine(sDBPath, "Inbox")
        Directory.CreateDirectory(inbox)
        ' The SMTP script gets the inbox folder to write mail into, plus certificate and key
        ' files.
        Dim smtp = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format("""{0}"" ""{1}"" /etc/ai-aide/smtp.crt /etc/ai-aide/smtp.key", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "smtpserver.py"), inbox)) With {.UseShellExecute = False})
        Try
            Threading.Thread.Sleep(1500)
            Using dialogs As New Dialogs With {.Answer = "player at example"}
                Dim form As New AI_Aide.frmLogViewer
                form.Show()
                ' An address that is not one is answered, and nothing is sent.
                form.btnMail.PerformClick()
                Assert.Equal(2, dialogs.Shown.Count)
                dialogs.Answer = "player@example.org"
                form.btnMail.PerformClick()
                form.Close()
            End Using
        Finally
            smtp.Kill()
        End Try
        ' Single() fails unless exactly one message arrived, which proves the first attempt sent
        ' nothing.
        Dim message = File.ReadAllText(Directory.GetFiles(inbox).Single())
        Assert.Contains("Subject: AI Aide Logs", message)
        Assert.Contains("From: player@example.org", message)
        Assert.Contains("logs.zip", message)
        Dim zipped = IO.Compression.ZipFile.OpenRead(Path.Combine(sZippedLogsPath, "logs.zip"))
        Assert.Contains("Errors.log", zipped.Entries.Select(Function(entry) entry.Name))
        ' The archive is disposed so the zip file is released.
        zipped.Dispose()
    End Sub
End Class
