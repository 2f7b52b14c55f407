Imports AICore_Data
Imports AICore_General.aiGlobals
Imports Xunit

<Collection("Database")>
Public Class DataTests

    <Fact>
    Public Sub RegeneratedDatabaseHoldsEveryTableAndTheSeedRows()
        Dim db = TestDatabase.Fresh()
        Dim tables = db.GetTableList().Values.Cast(Of String)().ToList()
        For Each name In {"Atmosphere", "Colonies", "EmpireTitles", "Facilities", "FacilityType", "Games", "Ledger",
                          "Personality", "ProgramInfo", "RaceGame", "Races", "RacialTraits", "ResearchMaster",
                          "ResearchProject", "StarNames", "StellarPrimary", "SystemBodies", "Systems", "Teams", "Wormholes"}
            Assert.Contains(name, tables)
        Next
        Dim info As New crudProgramInfo
        info.ReadProgramInfoByComp("Database Schema")
        Assert.Equal("1.0", info.Version(0))
        Dim atmo As New crudAtmosphere
        atmo.ReadAtmosphere(queryType.WhereClause, "AtmoName = 'Tainted - Oxygen'")
        Assert.Equal(1, atmo.Name.Count)
        Assert.True(New crudStarNames().MaxRows > 10)
    End Sub

    <Fact>
    Public Sub CrudWritesAGameRowAndReadsItBack()
        TestDatabase.Fresh()
        Dim games As New crudGames
        games.GameName.Add(0, "O'Brien's War")
        games.EmpireName.Add(0, "Star Kingdom")
        games.RaceID.Add(0, 3)
        games.StartDate.Add(0, "2300-01-01")
        games.SystemMax.Add(0, 50)
        games.CoordMax.Add(0, 100)
        games.SMPassword.Add(0, "sm")
        games.CurrentDate.Add(0, "2300-01-01")
        games.CurrentTime.Add(0, "00:00")
        games.CreateGames()

        Dim back As New crudGames
        back.ReadGames(queryType.ID, "GameID = 1")
        Assert.Equal("O'Brien's War", back.GameName(0))
        Assert.Equal(100, back.CoordMax(0))
        back.ReadGames(queryType.ID, "GameID = 2")
        Assert.Equal(0, back.GameName.Count)
    End Sub
End Class
