' Edits application options in a dialog. On load, saved My.Settings values are copied into shared
' globals and then into the controls. Some control events write edits straight back into those
' globals, and Apply validates the culture and voice name, copies the controls into the globals
' and saves them all to My.Settings. OK runs Apply and closes, while Cancel restores dbName from
' settings before closing. A database name edit sets a flag so Apply rebuilds the database once,
' and the captions are reloaded from a resource table after load and after each apply.
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
Imports AICore_Data
Imports AICore_General
Imports AICore_General.aiGlobals

Public Class frmOptions
    Private ReadOnly _locRm As ResourceManager = New ResourceManager("AI_Aide.frmOptionsStrings", GetType(frmMain).Assembly)
    ''' <summary>
    ''' Set by txtDBName_TextChanged, and cleared on load and after a rebuild.
    ''' </summary>
    Private _dbNameChanged As Boolean = False


    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' Passes the same sender and args, so OK saves exactly what Apply would.
        cmdApply_Click(sender, e)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' txtDBName_TextChanged writes edits into dbName at once, so the saved name is put back
        ' here.
        dbName = My.Settings.dbName
        Me.Close()
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Initialize form fields
        currCultureInfo = New CultureInfo(My.Settings.Localization)
        cboLocal.Text = currCultureInfo.Name
        bDebugMode = My.Settings.DebugMode
        bVoiceEnabled = My.Settings.VoiceEnabled
        selectedVoice = My.Settings.SelectedVoice
        dbName = My.Settings.dbName
        ' Filling txtDBName below raises TextChanged, but the text then equals dbName, so this
        ' flag stays False.
        _dbNameChanged = False
        alarmOn = My.Settings.AlarmOn
        alarmIncrement = My.Settings.AlarmIncrement
        logDirectory = My.Settings.LogDirectory
        zipDirectory = My.Settings.ZipDirectory

        'Initialize combo boxes
        cboVoices.Items.Clear()
        For Each voice As KeyValuePair(Of Integer, System.Speech.Synthesis.VoiceInfo) In voiceList
            cboVoices.Items.Add(voice.Value.Name)
        Next
        cboVoices.Text = selectedVoice

        'Initialize check boxes
        chkDebug.Checked = bDebugMode
        ' If this changes the box, chkVoice_CheckedChanged runs and either adds missing voice
        ' names or clears and disables the list.
        chkVoice.Checked = bVoiceEnabled
        txtDBName.Text = dbName
        nudAlarm.Value = alarmIncrement
        ' A change here runs chkAlarm_CheckedChanged, which enables nudAlarm to match and writes
        ' alarmOn.
        chkAlarm.Checked = alarmOn
        txtLogDir.Text = logDirectory
        txtZipDir.Text = zipDirectory
        Me.Localize()

    End Sub

    Private Sub cmdDetect_Click(sender As Object, e As EventArgs) Handles cmdDetect.Click
        'Re-detect the current locale from the system
        currCultureInfo = CultureInfo.InstalledUICulture
        cboLocal.Text = currCultureInfo.Name
    End Sub

    Private Sub cmdApply_Click(sender As System.Object, e As System.EventArgs) Handles cmdApply.Click
        Dim currLocal As String = cboLocal.Text

        ' A language or voice name that is not known is refused before anything changes.
        Try
            ' An unknown culture name throws CultureNotFoundException, a subclass of
            ' ArgumentException, and SelectVoice throws ArgumentException when no installed voice
            ' matches. Either way the message is shown and nothing is changed.
            Dim knownCulture As New CultureInfo(currLocal)
            If chkVoice.Checked Then
                Using knownVoice As New System.Speech.Synthesis.SpeechSynthesizer()
                    knownVoice.SelectVoice(cboVoices.Text)
                End Using
            End If
        Catch ex As ArgumentException
            MsgBox(ex.Message)
            Exit Sub
        End Try

        'Update settings
        bDebugMode = chkDebug.Checked
        bVoiceEnabled = chkVoice.Checked
        ' CInt rounds half to even, so 2.5 becomes 2.
        alarmIncrement = CInt(nudAlarm.Value)

        'Set voice parameters
        If bVoiceEnabled Then
            selectedVoice = cboVoices.Text
            ' Each apply with voice on replaces gameSynth with a new synthesizer.
            gameSynth = New System.Speech.Synthesis.SpeechSynthesizer()
            ' The name was checked above, so SelectVoice finds an installed voice.
            gameSynth.SelectVoice(selectedVoice)
            gameSynth.SpeakAsync("Voice Response Initialized")
        End If

        bLocalizationSet = False
        ' The culture name was checked above.
        currCultureInfo = New CultureInfo(currLocal)

        'Update Settings
        My.Settings.Localization = currCultureInfo.Name
        My.Settings.DebugMode = bDebugMode
        My.Settings.VoiceEnabled = bVoiceEnabled
        My.Settings.SelectedVoice = selectedVoice
        My.Settings.dbName = dbName
        My.Settings.AlarmOn = alarmOn
        My.Settings.AlarmIncrement = alarmIncrement
        My.Settings.LogDirectory = logDirectory
        My.Settings.ZipDirectory = zipDirectory

        ' This runs only if the name text differed from dbName since the last rebuild.
        If _dbNameChanged Then
            'Reinitialize the DB
            Dim bSuccess As Boolean
            ' The connection is closed if open, then Init and RegenerateDatabase run. The flag is
            ' cleared afterwards, so a later Apply rebuilds only after another name change.
            Dim aiDB As New aiDBFunctions(sConnString)
            If aiDB.ConnectionState = System.Data.ConnectionState.Open Then aiDB.Close()
            aiDB.Init()
            bSuccess = aiDB.RegenerateDatabase()
            _dbNameChanged = False
        End If
        Localize()

    End Sub

    Private Sub Localize()
        ' Each key is looked up for the current UI culture, with fallback to the neutral
        ' resources.
        Me.Text = _locRm.GetString("[TITLE]")
        Label1.Text = _locRm.GetString("[LANGUAGE]")
        OK_Button.Text = _locRm.GetString("[OK]")
        Cancel_Button.Text = _locRm.GetString("[CANCEL]")
        cmdDetect.Text = _locRm.GetString("[DETECT]")
        chkDebug.Text = _locRm.GetString("[DEBUG_MODE]")
        chkAlarm.Text = _locRm.GetString("[ALARMS]")

    End Sub

    Private Sub chkVoice_CheckedChanged(sender As Object, e As EventArgs) Handles chkVoice.CheckedChanged
        'Enable or disable the voice option list based on status of main menu voice option
        If chkVoice.Checked Then
            cboVoices.Enabled = True
            Dim myVoice As jarvis = New jarvis()
            For Each voice As KeyValuePair(Of Integer, System.Speech.Synthesis.VoiceInfo) In voiceList
                ' The Contains check keeps names from being duplicated when the box is turned on
                ' after load already filled the list.
                If Not cboVoices.Items.Contains(voice.Value.Name) Then
                    cboVoices.Items.Add(voice.Value.Name)
                End If
            Next
        Else
            cboVoices.Enabled = False
            ' Because the list is emptied, turning voice back on refills it from voiceList.
            cboVoices.Items.Clear()
        End If


    End Sub

    Private Sub txtDBName_TextChanged(sender As Object, e As EventArgs) Handles txtDBName.TextChanged
        'User changed the DB name - if changes occur need to regenerate
        If dbName = txtDBName.Text Then
            Exit Sub
        Else
            dbName = txtDBName.Text
            _dbNameChanged = True
        End If
    End Sub

    Private Sub chkAlarm_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlarm.CheckedChanged
        nudAlarm.Enabled = chkAlarm.Checked
        ' alarmOn changes at once, while debug and voice wait for Apply. It is saved only by
        ' Apply.
        alarmOn = chkAlarm.Checked
    End Sub

    Private Sub btnSelectLogDir_Click(sender As Object, e As EventArgs) Handles btnSelectLogDir.Click
        Dim dlgResults As DialogResult = dlgFolder.ShowDialog()
        If dlgResults = System.Windows.Forms.DialogResult.OK Then
            ' The same dlgFolder serves both buttons, so it opens at whichever folder was chosen
            ' last.
            logDirectory = dlgFolder.SelectedPath
            txtLogDir.Text = logDirectory
        End If
    End Sub

    Private Sub btnSelectZipDir_Click(sender As Object, e As EventArgs) Handles btnSelectZipDir.Click
        Dim dlgResults As DialogResult = dlgFolder.ShowDialog()
        If dlgResults = System.Windows.Forms.DialogResult.OK Then
            zipDirectory = dlgFolder.SelectedPath
            txtZipDir.Text = zipDirectory
        End If
    End Sub
End Class
