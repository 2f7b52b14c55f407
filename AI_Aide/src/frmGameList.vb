Imports System.Resources
Imports AICore_Data
Imports AICore_General.aiGlobals
Imports AICore_General.aiUtilities


Public Class frmGameList
    Private _gameId As Integer
    ''' <summary>The GameID of each list entry, in list order.</summary>
    Private ReadOnly _gameIds As New List(Of Integer)
    'create the resource manager
    Private ReadOnly _locRm As ResourceManager = _
        New ResourceManager("AI_Aide.frmGameListStrings", GetType(frmMain).Assembly)
    Private selectGame As String

    Private Sub Localize()
        Me.Text = _locRm.GetString("[TITLE]")
        cmdLoad.Text = _locRm.GetString("[BTN_LOAD]")
        cmdCancel.Text = _locRm.GetString("[BTN_CANCEL]")
        ' These need variables for use throughout
        selectGame = _locRm.GetString("[SELECT_GAME]")

    End Sub

    Private Sub frmGameList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim mdbConn As New aiDBFunctions(sConnString)
        Dim sSQL As String
        Dim ds As DataSet
        Dim i As Integer, sData As String

        lstGameList.Items.Clear()
        _gameIds.Clear()
        ' Mono raises no SelectedIndexChanged when the list is cleared, so the old pick is dropped here.
        _gameId = 0

        sSQL = "Select * from Games"
        ds = mdbConn.ExecSQL(sSQL, sqlType.ExecuteReader)
        ' With no result table the list stays empty and nothing can be selected.
        If ds.Tables.Count >= 1 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                sData = ds.Tables(0).Rows(i).Item("GameName") & " - " & ds.Tables(0).Rows(i).Item("EmpireName") & "(" & ds.Tables(0).Rows(i).Item("CurrentDate") & ")"
                lstGameList.Items.Add(sData)
                _gameIds.Add(CInt(ds.Tables(0).Rows(i).Item("GameID")))
            Next
        End If
        ' Runs after the list is filled, so selectGame is set before Load can be clicked, and it
        ' overwrites the designer captions.
        Localize()

    End Sub

    Private Sub lstGameList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstGameList.SelectedIndexChanged
        ' The GameID is the one stored for the entry at this position. A cleared selection gives 0.
        _gameId = If(lstGameList.SelectedIndex < 0, 0, _gameIds(lstGameList.SelectedIndex))
    End Sub

    Private Sub cmdLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLoad.Click

        Dim mdbConn As New aiDBFunctions(sConnString)
        Dim sSQL As String, ds As DataSet
        Dim sMsg As String, raceId As Integer
        Dim ds2 As DataSet
        Dim iAtmos As Integer
        Dim gameName As String

        ' Zero means no game has been picked, or the selection was cleared.
        If _gameId = 0 Then
            MsgBox(selectGame)
            Exit Sub
        End If

        'Load our game (start with game info

        sSQL = "Select * from Games where GameID = " & _gameId
        ds = mdbConn.ExecSQL(sSQL, sqlType.ExecuteReader)

        'Get our race id from the Games table
        raceId = ds.Tables(0).Rows(0).Item("RaceID")

        dtGameTime = ds.Tables(0).Rows(0).Item("CurrentDate")

        gameName = ds.Tables(0).Rows(0).Item("GameName")

        uRace.raceEmpire = ds.Tables(0).Rows(0).Item("EmpireName")

        sSMPwd = ds.Tables(0).Rows(0).Item("SMPassword").ToString

        'Now load the race information for this game
        sSQL = "Select * from Races where RaceID = " & raceId
        ds = mdbConn.ExecSQL(sSQL, sqlType.ExecuteReader)
        ' Rows(0) throws if no race row comes back; dtGameTime and uRace.raceEmpire have already
        ' been set from the Games row by then.
        With ds.Tables(0).Rows(0)
            uRace.aggressiveness = .Item("Aggressiveness")
            uRace.arrogance = .Item("Arrogance")
            ' The race is saved with the government enums as numbers.
            uRace.govtMod = CType(CInt(.Item("GovtMod")), govtModifier)
            ' Kept so the atmosphere name can be looked up after this block.
            iAtmos = .Item("Atmosphere")
            uRace.govtScope = CType(CInt(.Item("GovtScope")), govtScope)
            uRace.groundCombatMod = .Item("GroundCombatMod")
            uRace.intelMod = .Item("IntelMod")
            uRace.raceName = .Item("RaceName")
            uRace.racePlural = .Item("RacePlural")
            uRace.raceID = .Item("RaceID")
            uRace.researchMod = .Item("ResearchMod")
            uRace.spaceCombatMod = .Item("SpaceCombatMod")
            uRace.taxRate = .Item("TaxRate")
            uRace.willpower = .Item("Willpower")
            uRace.xenophobia = .Item("Xenophobia")
            uRace.namePattern = .Item("NamePattern")
            uRace.RGB = .Item("RGB")
            uRace.raceAdjective = .Item("RaceAdjective")
        End With
        ' Cant forget our atmoshere  
        sSQL = "Select AtmoName from Atmosphere where AtmosphereID = " & iAtmos
        ds2 = mdbConn.ExecSQL(sSQL, sqlType.ExecuteReader)
        uRace.atmosphere = ds2.Tables(0).Rows(0).Item("AtmoName")

        ' The shared game id is set only after all three lookups have succeeded.
        iGameID = _gameId

        ' Tell the worldIve opened a game.
        ' Hopefully by now all the sub
        ' systems have been loaded...

        MsgBox("Game " & gameName & " loaded.")

        sMsg = "Game Created with name (" & gameName & "), current date (" & _
               dtGameTime & "), race (" & uRace.raceName & ")"
        WriteLog(sMsg, logFiles.SystemLog, logLevel.Normal, gameName)

        ' Advise the world my state has changed...
        eGameState = gameState.GameLoaded
        Me.Close()

    End Sub

End Class
