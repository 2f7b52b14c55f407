Imports System.IO
Imports AICore_Data
Imports AICore_General.aiGlobals

''' <summary>
''' Points the program's database at a fresh file built from the SQL scripts, as Design Mode's
''' Reset builds it.
''' </summary>
Public Module TestDatabase
    Private ReadOnly _lock As New Object

    Public Function Fresh() As aiDBFunctions
        SyncLock _lock
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            sDBPath = Path.Combine(Path.GetTempPath(), "aitest" & Guid.NewGuid().ToString("N"))
            sLogPath = Path.Combine(sDBPath, "Logs")
            Directory.CreateDirectory(sDBPath)
            dbName = "test.data"
            Dim db As New aiDBFunctions(sConnString)
            If Not db.RegenerateDatabase() Then Throw New InvalidOperationException("The database was not built.")
            Return db
        End SyncLock
    End Function
End Module

Public Module TestGames
    ''' <summary>Stores a game as New Game stores one and makes it the current game.</summary>
    Public Sub AddGame(name As String, systemMax As Integer, coordMax As Integer)
        Dim games As New AICore_Data.crudGames
        games.GameName.Add(0, name) : games.EmpireName.Add(0, "E") : games.RaceID.Add(0, 0)
        games.StartDate.Add(0, "2300-01-31") : games.SystemMax.Add(0, systemMax) : games.CoordMax.Add(0, coordMax)
        games.SMPassword.Add(0, "") : games.CurrentDate.Add(0, "2300-01-31") : games.CurrentTime.Add(0, "")
        games.CreateGames()
        iGameID = games.GameID(0)
    End Sub
End Module

Public Module TestRaces
    ''' <summary>Stores a race as frmRace stores one and returns its ID.</summary>
    Public Function AddRace(name As String) As Integer
        Dim oRace As New AICore_Data.crudRaces
        With oRace
            .RaceName.Add(0, name) : .RacePlural.Add(0, name & "s") : .RaceAdjective.Add(0, name & "an")
            .Willpower.Add(0, 50) : .Arrogance.Add(0, 40) : .Aggressiveness.Add(0, 30) : .Xenophobia.Add(0, 20)
            .Atmosphere.Add(0, 2) : .ImageName.Add(0, "") : .FlagName.Add(0, "")
            .GovtScope.Add(0, govtScope.Nation) : .GovtMod.Add(0, govtModifier.Theocratic)
            .IntelMod.Add(0, 5) : .GroundMod.Add(0, 0) : .SpaceMod.Add(0, 0) : .ResearchMod.Add(0, 10)
            .TaxRate.Add(0, 0.15) : .IsPlayer.Add(0, 1) : .RaceColor.Add(0, "Red") : .NamePattern.Add(0, "BVBLVA")
            .CreateRaces()
        End With
        Return oRace.RaceID(0)
    End Function
End Module
