Imports System.IO
Imports AICore_Data
Imports AICore_General.aiGlobals
Imports Xunit

<Collection("Database")>
Public Class DataTests

    <Fact>
    Public Sub RegeneratedDatabaseHoldsEveryTableAndTheSeedRows()
        ' Fresh returns the database object it rebuilt, so its table list and seed rows can be
        ' checked directly.
        Dim db = TestDatabase.Fresh()
        Dim tables = db.GetTableList().Values.Cast(Of String)().ToList()
        ' Each name must appear in the table list; any extra tables do not fail the test.
        For Each name In {"Atmosphere", "Colonies", "EmpireTitles", "Facilities", "FacilityType", "Games", "Ledger",
                          "Personality", "ProgramInfo", "RaceGame", "Races", "RacialTraits", "ResearchMaster",
                          "ResearchProject", "StarNames", "StellarPrimary", "SystemBodies", "Systems", "Teams", "Wormholes"}
            Assert.Contains(name, tables)
        Next
        Dim info As New crudProgramInfo
        ' The schema version row is part of the seed data written when the database is rebuilt.
        info.ReadProgramInfoByComp("Database Schema")
        Assert.Equal("1.0", info.Version(0))
        Dim atmo As New crudAtmosphere
        ' The seed row must appear exactly once, so a repeated seed insert would fail here.
        atmo.ReadAtmosphere(queryType.WhereClause, "AtmoName = 'Tainted - Oxygen'")
        Assert.Equal(1, atmo.Name.Count)
        ' Only a lower bound is checked, because the number of seeded star names is not fixed by
        ' this test.
        Assert.True(New crudStarNames().MaxRows > 10)
    End Sub

    <Fact>
    Public Sub CrudWritesAGameRowAndReadsItBack()
        TestDatabase.Fresh()
        Dim games As New crudGames
        ' Each column is a dictionary keyed by row position; position 0 here is the only row. The
        ' apostrophes check that quotes inside a text value survive the insert and the read.
        games.GameName.Add(0, "O'Brien's War")
        games.EmpireName.Add(0, "Star Kingdom")
        games.RaceID.Add(0, 3)
        games.StartDate.Add(0, "2300-01-01")
        games.SystemMax.Add(0, 50)
        games.CoordMax.Add(0, 100)
        games.SMPassword.Add(0, "sm")
        games.CurrentDate.Add(0, "2300-01-01")
        games.CurrentTime.Add(0, "00:00")
        ' Nothing in this fresh Games table comes before this insert, so it gets GameID 1, which
        ' the read below relies on.
        games.CreateGames()

        Dim back As New crudGames
        back.ReadGames(queryType.WhereClause, "GameID = 1")
        Assert.Equal("O'Brien's War", back.GameName(0))
        Assert.Equal(100, back.CoordMax(0))
        ' Reading an ID that does not exist must leave the dictionaries empty, not still holding
        ' the previous row.
        back.ReadGames(queryType.WhereClause, "GameID = 2")
        Assert.Equal(0, back.GameName.Count)
    End Sub
End Class

''' <summary>The table classes' create, read and update rules, and the database calls they rest on.</summary>
<Collection("Database")>
Public Class CrudRuleTests

    ''' <summary>
    ''' One raw row per table, each pointing at game 1, race 1 and system 1 or body 1. The fractions
    ''' 1.5, 2.5 and 0.5 are the values the culture test expects to read back unchanged.
    ''' </summary>
    Private Shared ReadOnly Rows As String() = {
        "INSERT INTO Colonies (ColonyName, Population, BodyID, GameID, RaceID) VALUES ('Home', 1000, 1, 1, 1)",
        "INSERT INTO Games (GameName, EmpireName, RaceID, StartDate, SystemMax, CoordMax, SMPassword, CurrentDate, CurrentTime) VALUES ('G', 'E', 1, '2300-01-01', 5, 5, '', '2300-01-01', '')",
        "INSERT INTO Ledger (GameID, RaceID, LineItem, LineCost, LineDate, LineTime) VALUES (1, 1, 'Tax', 2.5, '2300-01-01', '00:00')",
        "INSERT INTO Personality (PersonalityName, Age, Willpower, Arrogance, Aggressiveness, Xenophobia, Intelligence, Strength, PTrait1, PTrait2, NTrait, Experience, Alive, InitMod, IncomeMod, RPBonus, EspionageMod, AttackMod, DefenseMod, JumpMod, Loyalty, CostMod, XPRate, BirthDate, GameID) VALUES ('P', 30, 1, 1, 1, 1, 1, 1, 'a', 'b', 'c', 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1.5, '2300-01-01', 1)",
        "INSERT INTO StellarPrimary (SystemID, Distance, Age, Spectrum, Hierarchy) VALUES (1, 0, 'Young', 'Red (M)', 'A')",
        "INSERT INTO Systems (XCoord, YCoord, ZCoord, SystemName, GameID, SystemNumber) VALUES (1.5, 2, 3, 'Sol', 1, 1)",
        "INSERT INTO Teams (TeamName, Rating, TeamType, LeaderID, GameID) VALUES ('T', 10, 'Espionage', 1, 1)",
        "INSERT INTO Wormholes (SystemID, Distance, Classification, Bearing, Capacity, Visibility, Approaches) VALUES (1, 20, 'B', 90, 500, 10, 7)",
        "INSERT INTO ResearchProject (GameID, RaceID, ProjectID, DateStarted, CurrentRP, RPNeeded, Completed) VALUES (1, 1, 1, '2300-01-01', 0.5, 500, 0)"}

    ''' <summary>
    ''' The object must hold the row it read, with ID 1. After the create call its ID dictionary
    ''' must hold 2, the new row's ID, so that later updates and deletes aim at the copy.
    ''' </summary>
    Private Shared Sub CopyGetsItsOwnID(ids As Dictionary(Of Integer, Integer), create As Action)
        Assert.Equal({1}, ids.Values)
        create()
        Assert.Equal({2}, ids.Values)
    End Sub

    ''' <summary>Two bodies of system 1, as a saved system's orbits fill them.</summary>
    Private Shared Function TwoBodies() As crudSystemBodies
        Dim bodies As New crudSystemBodies
        ' The loop index serves both as the row key and as the value of every integer column, so
        ' the two bodies differ only in those columns.
        For i = 0 To 1
            bodies.SystemID.Add(i, 1) : bodies.PlanetaryType.Add(i, "Barren (B)") : bodies.PlanetSize.Add(i, "Small") : bodies.Diameter.Add(i, 100)
            ' Every fractional column is set to 0.5, which the culture test later expects to find
            ' unchanged on the second body.
            For Each d In {bodies.Gravity, bodies.OrganicIndex, bodies.MineralIndex, bodies.NumericPressure, bodies.HMRating, bodies.RadioRating, bodies.NMRating, bodies.IMRating, bodies.HydroPercent}
                d.Add(i, 0.5)
            Next
            For Each t In {bodies.AtmosphericPressure, bodies.HMCategory, bodies.RadioCategory, bodies.NMCategory, bodies.IMCategory, bodies.Geology, bodies.Hydrosphere, bodies.Biosphere, bodies.Temperature}
                t.Add(i, "N/A")
            Next
            For Each n In {bodies.HMExploit, bodies.RadioExploit, bodies.NMExploit, bodies.IMExploit, bodies.EV, bodies.OrbitalShell}
                n.Add(i, i)
            Next
        Next
        Return bodies
    End Function

    <Fact>
    Public Sub ACopyOfAReadRowTakesItsNewIDWhereUpdateAndDeleteLook()
        Dim db = TestDatabase.Fresh()
        db.Init()
        For Each row In Rows
            db.ExecSQL(row, sqlType.NonQuery)
        Next
        ' No seed row is inserted into Races, so this race gets ID 1, the ID read just below.
        AddRace("Zorak")
        Dim colonies As New crudColonies : colonies.ReadColoniesByID(1)
        CopyGetsItsOwnID(colonies.ColonyID, AddressOf colonies.CreateColonies)
        Dim games As New crudGames : games.ReadGamesByID(1)
        CopyGetsItsOwnID(games.GameID, AddressOf games.CreateGames)
        Dim ledger As New crudLedger : ledger.ReadLedgerByID(1)
        CopyGetsItsOwnID(ledger.LedgerID, AddressOf ledger.CreateLedger)
        Dim people As New crudPersonalities : people.ReadPersonalitiesByID(1)
        CopyGetsItsOwnID(people.PersonalityID, AddressOf people.CreatePersonalities)
        Dim races As New crudRaces : races.ReadRacesByID(1)
        CopyGetsItsOwnID(races.RaceID, AddressOf races.CreateRaces)
        Dim stars As New crudStellarPrimary : stars.ReadStellarPrimaryByID(1)
        CopyGetsItsOwnID(stars.StellarPrimaryID, AddressOf stars.CreateStellarPrimary)
        Dim systems As New crudSystems : systems.ReadSystemsByID(1)
        CopyGetsItsOwnID(systems.SystemID, AddressOf systems.CreateSystems)
        ' Teams are read by game ID, so this read picks up the single team of game 1.
        Dim teams As New crudTeams : teams.ReadTeamsByGameID(1)
        CopyGetsItsOwnID(teams.TeamID, AddressOf teams.CreateTeam)
        Dim worms As New crudWormholes : worms.ReadWormholesByID(1)
        CopyGetsItsOwnID(worms.WormholeID, AddressOf worms.CreateWormholes)
        ' The update then changes the copy, not the row it was read from.
        games.GameName(0) = "Copy"
        ' The dictionary names which columns to update for which row position. Since GameID(0) is
        ' now 2, only the copy is renamed and row 1 keeps "G".
        games.UpdateGames(New Dictionary(Of Integer, String) From {{0, "GameName"}})
        games.ReadGamesByID(1)
        Assert.Equal("G", games.GameName(0))
        ' The wormhole copy, row 2, carries the same classification and bearing as the row it was
        ' read from.
        worms.ReadWormholesByID(2)
        Assert.Equal({"B", "90"}, {worms.Classification(0), CStr(worms.Bearing(0))})

        ' A project whose ID is given keeps one entry a record; a project row has no ID to load.
        Dim master As New crudResearchMaster : master.ReadResearchMasterByID(14)
        ' Project 14 is stored again as project 15. The dictionary keeps just the given ID, so it
        ' must still hold one entry, 15.
        master.ProjectID(0) = 15
        master.CreateResearchMaster()
        Assert.Equal({15}, master.ProjectID.Values)
        Dim projects As New crudResearchProject : projects.ReadResearchProjectByProjectID(1)
        ' A research project row has no ID of its own. After the create call, the object still
        ' holds one row, for race 1.
        projects.CreateResearchProject()
        Assert.Equal({1}, projects.RaceID.Values)

        ' Bodies added to a system that has bodies get the IDs of the new rows.
        Dim bodies As crudSystemBodies = Nothing
        ' Each batch inserts two bodies into system 1. After the second batch the object holds the
        ' new rows' IDs, 3 and 4, not 1 and 2.
        For Each batch In {1, 2}
            bodies = TwoBodies()
            bodies.CreateSystemBodies()
        Next
        Assert.Equal({3, 4}, bodies.BodyID.Values.Select(Function(v) CInt(v)))

        ' A facility type's name can be changed on its own.
        db.ExecSQL("INSERT INTO FacilityType (Name, ImprovementPts, Requirement, StructurePts, CargoSpace, GroundSlots, OrbitalSlots, Cost, Description) VALUES ('Mine', 1, '', 1, 1, 1, 1, 1, '')", sqlType.NonQuery)
        Dim types As New crudFacilityType
        ' No row is read first; an object holding only the type ID and the new name is enough to
        ' update that one column.
        types.TypeID.Add(0, 1) : types.Name.Add(0, "Deep Mine")
        types.UpdateFacilityType(New Dictionary(Of Integer, String) From {{0, "Name"}})
        Assert.Equal("Deep Mine", db.ReadTableAll("FacilityType").Tables(0).Rows(0).Item("Name"))
    End Sub

    Private Shared Function Numbers(db As aiDBFunctions, sql As String) As Double()
        ' The first column of every returned row is turned into a Double, so each assertion below
        ' compares plain numbers in row order.
        Return db.ExecSQL(sql, sqlType.ExecuteReader).Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub FractionsAreWrittenWithADecimalPointInAnyCulture()
        Dim db = TestDatabase.Fresh()
        db.Init()
        For Each row In Rows
            db.ExecSQL(row, sqlType.NonQuery)
        Next
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' German formatting writes 0.25 as "0,25", so any fraction turned into SQL text with the
        ' current culture would be stored wrongly.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            ' Each row read back is stored again as a copy, then its fraction is changed.
            AddRace("Zorak")
            Dim races As New crudRaces : races.ReadRacesByID(1) : races.TaxRate(0) = 0.25
            races.UpdateRaces(New Dictionary(Of Integer, String) From {{0, "TaxRate"}})
            Dim ledger As New crudLedger : ledger.ReadLedgerByID(1) : ledger.CreateLedger() : ledger.LineCost(0) = 3.5
            ledger.UpdateLedger(New Dictionary(Of Integer, String) From {{0, "LineCost"}})
            ' No column dictionary is passed, so this update writes the whole copied row,
            ' including its new XPRate.
            Dim people As New crudPersonalities : people.ReadPersonalitiesByID(1) : people.CreatePersonalities() : people.XPRate(0) = 0.95
            people.UpdatePersonalities()
            Dim systems As New crudSystems : systems.ReadSystemsByID(1) : systems.CreateSystems() : systems.XCoord(0) = 2.25
            systems.UpdateSystems()
            Dim master As New crudResearchMaster : master.ReadResearchMasterByID(14) : master.ProjectID(0) = 15 : master.CreateResearchMaster()
            master.ContinueCost(0) = 7.5
            master.UpdateResearchMaster(New Dictionary(Of Integer, String) From {{0, "ContinueCost"}})
            ' The copy shares game, race and project with the original, and the assertion below
            ' expects both rows at 1.5, not only the copy.
            Dim projects As New crudResearchProject : projects.ReadResearchProjectByProjectID(1) : projects.CreateResearchProject() : projects.CurrentRP(0) = 1.5
            projects.UpdateResearchProject(New Dictionary(Of Integer, String) From {{0, "CurrentRP"}})
            ' Two new bodies are created with Gravity 0.5, and only the first is changed, so the
            ' expected values are 1.5 then 0.5.
            Dim bodies = TwoBodies() : bodies.CreateSystemBodies() : bodies.Gravity(0) = 1.5
            bodies.UpdateSystemBodies(New Dictionary(Of Integer, String) From {{0, "Gravity"}})
        Finally
            ' The thread culture is restored even if an update throws, so later tests format
            ' numbers as before.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal({0.25}, Numbers(db, "SELECT TaxRate FROM Races"))
        Assert.Equal({2.5, 3.5}, Numbers(db, "SELECT LineCost FROM Ledger ORDER BY LedgerID"))
        Assert.Equal({1.5, 0.95}, Numbers(db, "SELECT XPRate FROM Personality ORDER BY PersonalityID"))
        Assert.Equal({1.5, 2.25}, Numbers(db, "SELECT XCoord FROM Systems ORDER BY SystemID"))
        Assert.Equal({7.5}, Numbers(db, "SELECT ContinueCost FROM ResearchMaster WHERE ProjectID = 15"))
        Assert.Equal({1.5, 1.5}, Numbers(db, "SELECT CurrentRP FROM ResearchProject"))
        Assert.Equal({1.5, 0.5}, Numbers(db, "SELECT Gravity FROM SystemBodies ORDER BY BodyID"))
    End Sub

    <Fact>
    Public Sub EachObjectCountsItsOwnReadAndLeavesNoConnectionOpen()
        Dim db = TestDatabase.Fresh()
        ' After the table list, the same object runs a query, and after a query it reads a table.
        db.GetTableList()
        ' The count comes back as a 64-bit integer, which is why 1L is compared.
        Assert.Equal(1L, db.ExecSQL("SELECT count(*) FROM ProgramInfo", sqlType.ExecuteReader).Tables(0).Rows(0)(0))
        Assert.Equal(1, db.ReadTableAll("ProgramInfo").Tables(0).Rows.Count)
        ' Every seed row is inserted twice, and two trait rows are added, so each table read below
        ' holds exactly two rows.
        For Each row In Rows.Concat(Rows).Concat({"INSERT INTO RacialTraits VALUES (1, 'a')", "INSERT INTO RacialTraits VALUES (1, 'b')"})
            db.ExecSQL(row, sqlType.NonQuery)
        Next

        ' A read by one object leaves another's count alone; a failed read counts nothing.
        Dim ledger As New crudLedger : ledger.ReadLedger(queryType.AllRecords)
        Dim people As New crudPersonalities : people.ReadPersonalities(queryType.AllRecords)
        Dim stars As New crudStellarPrimary : stars.ReadStellarPrimary(queryType.AllRecords)
        Dim traits As New crudRacialTraits : traits.ReadRacialTraits(queryType.AllRecords)
        ' These reads run on new objects and each finds one row. The first four objects must keep
        ' their counts of 2.
        Call New crudLedger().ReadLedgerByID(1) : Call New crudPersonalities().ReadPersonalitiesByID(1)
        Call New crudStellarPrimary().ReadStellarPrimaryByID(1) : Call New crudRacialTraits().ReadRacialTraits(queryType.WhereClause, "Trait = 'a'")
        Assert.Equal({2, 2, 2, 2}, {ledger.RowCount, people.RowCount, stars.RowCount, traits.RowCount})
        ' A read with an unknown column fails, and the count must drop to 0 instead of keeping the
        ' earlier 2.
        people.ReadPersonalities(queryType.WhereClause, "NoSuchColumn = 1")
        traits.ReadRacialTraits(queryType.WhereClause, "NoSuchColumn = 1")
        Assert.Equal({0, 0}, {people.RowCount, traits.RowCount})

        ' Counting rows closes each connection it opens.
        Dim leaks = 0
        ' Ten rounds of five reads give 50 checks. A check counts as a leak when the process's
        ' open file list under /proc/self/fd has grown after the read, and up to five such checks
        ' are allowed.
        For i = 1 To 10
            For Each read As Action In {Sub() Assert.Equal(7, New crudAtmosphere().MaxRows), Sub() Assert.Equal(2, New crudColonies().MaxRow), Sub() Assert.Equal(2, New crudSystems().MaxRows),
                                        Sub() Assert.Equal(2, New crudRacialTraits().MaxRows), Sub() Assert.Equal(2, New crudTeams().MaxRows)}
                ' Each entry in /proc/self/fd is one open descriptor of this process on Linux.
                Dim files = Directory.GetFiles("/proc/self/fd").Length
                read()
                If Directory.GetFiles("/proc/self/fd").Length > files Then leaks += 1
            Next
        Next
        Assert.InRange(leaks, 0, 5)

        ' A build that cannot go on answers False instead of starting over.
        Dim folder = sDBPath
        ' A database folder that does not exist must make the rebuild answer False.
        sDBPath = Path.Combine(folder, "missing")
        Assert.False(New aiDBFunctions(sConnString).RegenerateDatabase())
        sDBPath = folder
        Dim work = Path.Combine(folder, "work")
        Directory.CreateDirectory(Path.Combine(work, "SQL"))
        ' The rebuild is run from a work folder whose SQL folder is empty, so it finds no scripts
        ' and must answer False.
        Environment.CurrentDirectory = work
        Try
            Assert.False(New aiDBFunctions(sConnString).RegenerateDatabase())
            ' The index now lists a script with an invalid statement, and the rebuild must stop
            ' with False.
            File.WriteAllText(Path.Combine(work, "SQL", "bad.sql"), "CREATE TABLEX Broken (ID INTEGER);")
            File.WriteAllText(Path.Combine(work, "SQL", "SQL_Index.txt"), "SQL/bad.sql")
            Assert.False(New aiDBFunctions(sConnString).RegenerateDatabase())
        Finally
            ' The working directory goes back to the test binaries' folder even if an assertion
            ' fails.
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        End Try
    End Sub
End Class
