<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDesignMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewLogs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaceMasterMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToggleSMMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpireMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRaceDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.CivilianSectorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEconomy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.MilitarySectorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShipDesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFleetOrganization = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPersonalities = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGalacticMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProgramOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowDesignModeWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAdvance = New System.Windows.Forms.ToolStripButton()
        Me.btnStratAdv = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEconomics = New System.Windows.Forms.ToolStripButton()
        Me.btnShipDesign = New System.Windows.Forms.ToolStripButton()
        Me.btnResearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Advance30SecondsTacticalTurnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance1MinuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance5MinutesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance15MinutesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance30MinutesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance1HourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance3HoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance6HoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance12HoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance1DayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance3DaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance1WeekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance2WeeksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Advance1MonthStrategicTurnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.stsLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stripClock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.trvColonyList = New System.Windows.Forms.TreeView()
        Me.txtConsole = New System.Windows.Forms.TextBox()
        Me.cmdExec = New System.Windows.Forms.Button()
        Me.txtConsoleOut = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.SpaceMasterMenu, Me.EmpireMenu, Me.OptionMenu, Me.HelpToolStripMenuItem, Me.DesignModeToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewGame, Me.mnuLoadGame, Me.ToolStripMenuItem1, Me.mnuDesignMode, Me.mnuViewLogs, Me.ToolStripSeparator2, Me.mnuExit})
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        resources.ApplyResources(Me.ProgramToolStripMenuItem, "ProgramToolStripMenuItem")
        '
        'mnuNewGame
        '
        Me.mnuNewGame.Name = "mnuNewGame"
        resources.ApplyResources(Me.mnuNewGame, "mnuNewGame")
        '
        'mnuLoadGame
        '
        Me.mnuLoadGame.Name = "mnuLoadGame"
        resources.ApplyResources(Me.mnuLoadGame, "mnuLoadGame")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'mnuDesignMode
        '
        Me.mnuDesignMode.Name = "mnuDesignMode"
        resources.ApplyResources(Me.mnuDesignMode, "mnuDesignMode")
        '
        'mnuViewLogs
        '
        Me.mnuViewLogs.Name = "mnuViewLogs"
        resources.ApplyResources(Me.mnuViewLogs, "mnuViewLogs")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        resources.ApplyResources(Me.mnuExit, "mnuExit")
        '
        'SpaceMasterMenu
        '
        Me.SpaceMasterMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToggleSMMode})
        Me.SpaceMasterMenu.Name = "SpaceMasterMenu"
        resources.ApplyResources(Me.SpaceMasterMenu, "SpaceMasterMenu")
        '
        'mnuToggleSMMode
        '
        Me.mnuToggleSMMode.Name = "mnuToggleSMMode"
        resources.ApplyResources(Me.mnuToggleSMMode, "mnuToggleSMMode")
        '
        'EmpireMenu
        '
        Me.EmpireMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRaceDetails, Me.CivilianSectorToolStripMenuItem, Me.MilitarySectorToolStripMenuItem, Me.mnuPersonalities, Me.mnuSystemMap, Me.mnuGalacticMap})
        Me.EmpireMenu.Name = "EmpireMenu"
        resources.ApplyResources(Me.EmpireMenu, "EmpireMenu")
        '
        'mnuRaceDetails
        '
        Me.mnuRaceDetails.Name = "mnuRaceDetails"
        resources.ApplyResources(Me.mnuRaceDetails, "mnuRaceDetails")
        '
        'CivilianSectorToolStripMenuItem
        '
        Me.CivilianSectorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEconomy, Me.mnuResearch})
        Me.CivilianSectorToolStripMenuItem.Name = "CivilianSectorToolStripMenuItem"
        resources.ApplyResources(Me.CivilianSectorToolStripMenuItem, "CivilianSectorToolStripMenuItem")
        '
        'mnuEconomy
        '
        Me.mnuEconomy.Name = "mnuEconomy"
        resources.ApplyResources(Me.mnuEconomy, "mnuEconomy")
        '
        'mnuResearch
        '
        Me.mnuResearch.Name = "mnuResearch"
        resources.ApplyResources(Me.mnuResearch, "mnuResearch")
        '
        'MilitarySectorToolStripMenuItem
        '
        Me.MilitarySectorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShipDesign, Me.mnuFleetOrganization})
        Me.MilitarySectorToolStripMenuItem.Name = "MilitarySectorToolStripMenuItem"
        resources.ApplyResources(Me.MilitarySectorToolStripMenuItem, "MilitarySectorToolStripMenuItem")
        '
        'mnuShipDesign
        '
        Me.mnuShipDesign.Name = "mnuShipDesign"
        resources.ApplyResources(Me.mnuShipDesign, "mnuShipDesign")
        '
        'mnuFleetOrganization
        '
        Me.mnuFleetOrganization.Name = "mnuFleetOrganization"
        resources.ApplyResources(Me.mnuFleetOrganization, "mnuFleetOrganization")
        '
        'mnuPersonalities
        '
        Me.mnuPersonalities.Name = "mnuPersonalities"
        resources.ApplyResources(Me.mnuPersonalities, "mnuPersonalities")
        '
        'mnuSystemMap
        '
        Me.mnuSystemMap.Name = "mnuSystemMap"
        resources.ApplyResources(Me.mnuSystemMap, "mnuSystemMap")
        '
        'mnuGalacticMap
        '
        Me.mnuGalacticMap.Name = "mnuGalacticMap"
        resources.ApplyResources(Me.mnuGalacticMap, "mnuGalacticMap")
        '
        'OptionMenu
        '
        Me.OptionMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGameOptions, Me.mnuProgramOptions})
        Me.OptionMenu.Name = "OptionMenu"
        resources.ApplyResources(Me.OptionMenu, "OptionMenu")
        '
        'mnuGameOptions
        '
        Me.mnuGameOptions.Name = "mnuGameOptions"
        resources.ApplyResources(Me.mnuGameOptions, "mnuGameOptions")
        '
        'mnuProgramOptions
        '
        Me.mnuProgramOptions.Name = "mnuProgramOptions"
        resources.ApplyResources(Me.mnuProgramOptions, "mnuProgramOptions")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.ToolStripMenuItem2, Me.mnuAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        resources.ApplyResources(Me.mnuAbout, "mnuAbout")
        '
        'DesignModeToolStripMenuItem
        '
        Me.DesignModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowDesignModeWindowToolStripMenuItem})
        Me.DesignModeToolStripMenuItem.Name = "DesignModeToolStripMenuItem"
        resources.ApplyResources(Me.DesignModeToolStripMenuItem, "DesignModeToolStripMenuItem")
        '
        'ShowDesignModeWindowToolStripMenuItem
        '
        Me.ShowDesignModeWindowToolStripMenuItem.Name = "ShowDesignModeWindowToolStripMenuItem"
        resources.ApplyResources(Me.ShowDesignModeWindowToolStripMenuItem, "ShowDesignModeWindowToolStripMenuItem")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdvance, Me.btnStratAdv, Me.ToolStripSeparator1, Me.btnEconomics, Me.btnShipDesign, Me.btnResearch, Me.ToolStripDropDownButton1})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btnAdvance
        '
        Me.btnAdvance.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnAdvance, "btnAdvance")
        Me.btnAdvance.Name = "btnAdvance"
        '
        'btnStratAdv
        '
        Me.btnStratAdv.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnStratAdv, "btnStratAdv")
        Me.btnStratAdv.Name = "btnStratAdv"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btnEconomics
        '
        Me.btnEconomics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnEconomics, "btnEconomics")
        Me.btnEconomics.Name = "btnEconomics"
        '
        'btnShipDesign
        '
        Me.btnShipDesign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnShipDesign, "btnShipDesign")
        Me.btnShipDesign.Name = "btnShipDesign"
        '
        'btnResearch
        '
        Me.btnResearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnResearch, "btnResearch")
        Me.btnResearch.Name = "btnResearch"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Advance30SecondsTacticalTurnToolStripMenuItem, Me.Advance1MinuteToolStripMenuItem, Me.Advance5MinutesToolStripMenuItem, Me.Advance15MinutesToolStripMenuItem, Me.Advance30MinutesToolStripMenuItem, Me.Advance1HourToolStripMenuItem, Me.Advance3HoursToolStripMenuItem, Me.Advance6HoursToolStripMenuItem, Me.Advance12HoursToolStripMenuItem, Me.Advance1DayToolStripMenuItem, Me.Advance3DaysToolStripMenuItem, Me.Advance1WeekToolStripMenuItem, Me.Advance2WeeksToolStripMenuItem, Me.Advance1MonthStrategicTurnToolStripMenuItem})
        resources.ApplyResources(Me.ToolStripDropDownButton1, "ToolStripDropDownButton1")
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'Advance30SecondsTacticalTurnToolStripMenuItem
        '
        Me.Advance30SecondsTacticalTurnToolStripMenuItem.Name = "Advance30SecondsTacticalTurnToolStripMenuItem"
        resources.ApplyResources(Me.Advance30SecondsTacticalTurnToolStripMenuItem, "Advance30SecondsTacticalTurnToolStripMenuItem")
        '
        'Advance1MinuteToolStripMenuItem
        '
        Me.Advance1MinuteToolStripMenuItem.Name = "Advance1MinuteToolStripMenuItem"
        resources.ApplyResources(Me.Advance1MinuteToolStripMenuItem, "Advance1MinuteToolStripMenuItem")
        '
        'Advance5MinutesToolStripMenuItem
        '
        Me.Advance5MinutesToolStripMenuItem.Name = "Advance5MinutesToolStripMenuItem"
        resources.ApplyResources(Me.Advance5MinutesToolStripMenuItem, "Advance5MinutesToolStripMenuItem")
        '
        'Advance15MinutesToolStripMenuItem
        '
        Me.Advance15MinutesToolStripMenuItem.Name = "Advance15MinutesToolStripMenuItem"
        resources.ApplyResources(Me.Advance15MinutesToolStripMenuItem, "Advance15MinutesToolStripMenuItem")
        '
        'Advance30MinutesToolStripMenuItem
        '
        Me.Advance30MinutesToolStripMenuItem.Name = "Advance30MinutesToolStripMenuItem"
        resources.ApplyResources(Me.Advance30MinutesToolStripMenuItem, "Advance30MinutesToolStripMenuItem")
        '
        'Advance1HourToolStripMenuItem
        '
        Me.Advance1HourToolStripMenuItem.Name = "Advance1HourToolStripMenuItem"
        resources.ApplyResources(Me.Advance1HourToolStripMenuItem, "Advance1HourToolStripMenuItem")
        '
        'Advance3HoursToolStripMenuItem
        '
        Me.Advance3HoursToolStripMenuItem.Name = "Advance3HoursToolStripMenuItem"
        resources.ApplyResources(Me.Advance3HoursToolStripMenuItem, "Advance3HoursToolStripMenuItem")
        '
        'Advance6HoursToolStripMenuItem
        '
        Me.Advance6HoursToolStripMenuItem.Name = "Advance6HoursToolStripMenuItem"
        resources.ApplyResources(Me.Advance6HoursToolStripMenuItem, "Advance6HoursToolStripMenuItem")
        '
        'Advance12HoursToolStripMenuItem
        '
        Me.Advance12HoursToolStripMenuItem.Name = "Advance12HoursToolStripMenuItem"
        resources.ApplyResources(Me.Advance12HoursToolStripMenuItem, "Advance12HoursToolStripMenuItem")
        '
        'Advance1DayToolStripMenuItem
        '
        Me.Advance1DayToolStripMenuItem.Name = "Advance1DayToolStripMenuItem"
        resources.ApplyResources(Me.Advance1DayToolStripMenuItem, "Advance1DayToolStripMenuItem")
        '
        'Advance3DaysToolStripMenuItem
        '
        Me.Advance3DaysToolStripMenuItem.Name = "Advance3DaysToolStripMenuItem"
        resources.ApplyResources(Me.Advance3DaysToolStripMenuItem, "Advance3DaysToolStripMenuItem")
        '
        'Advance1WeekToolStripMenuItem
        '
        Me.Advance1WeekToolStripMenuItem.Name = "Advance1WeekToolStripMenuItem"
        resources.ApplyResources(Me.Advance1WeekToolStripMenuItem, "Advance1WeekToolStripMenuItem")
        '
        'Advance2WeeksToolStripMenuItem
        '
        Me.Advance2WeeksToolStripMenuItem.Name = "Advance2WeeksToolStripMenuItem"
        resources.ApplyResources(Me.Advance2WeeksToolStripMenuItem, "Advance2WeeksToolStripMenuItem")
        '
        'Advance1MonthStrategicTurnToolStripMenuItem
        '
        Me.Advance1MonthStrategicTurnToolStripMenuItem.Name = "Advance1MonthStrategicTurnToolStripMenuItem"
        resources.ApplyResources(Me.Advance1MonthStrategicTurnToolStripMenuItem, "Advance1MonthStrategicTurnToolStripMenuItem")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stsLabel, Me.ToolStripStatusLabel2, Me.stripClock})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'stsLabel
        '
        Me.stsLabel.Name = "stsLabel"
        resources.ApplyResources(Me.stsLabel, "stsLabel")
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.Spring = True
        '
        'stripClock
        '
        Me.stripClock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stripClock.Name = "stripClock"
        resources.ApplyResources(Me.stripClock, "stripClock")
        '
        'trvColonyList
        '
        resources.ApplyResources(Me.trvColonyList, "trvColonyList")
        Me.trvColonyList.Name = "trvColonyList"
        '
        'txtConsole
        '
        Me.txtConsole.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtConsole, "txtConsole")
        Me.txtConsole.Name = "txtConsole"
        '
        'cmdExec
        '
        resources.ApplyResources(Me.cmdExec, "cmdExec")
        Me.cmdExec.Name = "cmdExec"
        Me.cmdExec.UseVisualStyleBackColor = True
        '
        'txtConsoleOut
        '
        resources.ApplyResources(Me.txtConsoleOut, "txtConsoleOut")
        Me.txtConsoleOut.Name = "txtConsoleOut"
        Me.txtConsoleOut.ReadOnly = True
        '
        'frmMain
        '
        Me.AcceptButton = Me.cmdExec
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtConsoleOut)
        Me.Controls.Add(Me.cmdExec)
        Me.Controls.Add(Me.txtConsole)
        Me.Controls.Add(Me.trvColonyList)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmMain_Location", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.frmMain_Location
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDesignMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaceMasterMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents mnuToggleSMMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowDesignModeWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stsLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EmpireMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRaceDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CivilianSectorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEconomy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MilitarySectorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShipDesign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFleetOrganization As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProgramOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPersonalities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGalacticMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewLogs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAdvance As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStratAdv As System.Windows.Forms.ToolStripButton
    Friend WithEvents trvColonyList As System.Windows.Forms.TreeView
    Friend WithEvents txtConsole As System.Windows.Forms.TextBox
    Friend WithEvents cmdExec As System.Windows.Forms.Button
    Friend WithEvents txtConsoleOut As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEconomics As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShipDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnResearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stripClock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Advance30SecondsTacticalTurnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance1MinuteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance5MinutesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance15MinutesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance30MinutesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance1HourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance3HoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance6HoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance12HoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance1DayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance3DaysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance1WeekToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance2WeeksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Advance1MonthStrategicTurnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
