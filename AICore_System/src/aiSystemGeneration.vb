' Builds one random star system in the shared genSystem through a chain of table-driven dice
' rolls. Generate is the entry point. It names and places the system, then rolls one to four
' primaries. For each primary it calls GetSpectrum, which sizes the orbits array and may roll a
' wormhole distance, and then fills every orbit through a fixed sequence of Get functions. Those
' functions pass results through ByRef parameters and shared fields as well as return values:
' GetPlanetType seeds each slot's organic and mineral indexes, and the gravity, composition,
' metal, temperature and biosphere steps add to them. Later steps key on earlier outputs (size,
' gravity class, atmosphere, hydrosphere), so the call order in Generate is required.
Imports AICore_Data
Imports AICore_General.aiGlobals
Imports AICore_General

Public Class aiSystemGeneration

    Public Shared genStar As star
    ''' <summary>
    ''' The system that Generate and most Get functions write into directly instead of taking it as
    ''' a parameter. It must hold a system before Generate runs. Each Generate call overwrites the
    ''' name, coordinates, ID, primaries, orbits and wormhole of whatever system it holds.
    ''' </summary>
    Public Shared genSystem As starSystem

    'Hydrosphere percentage from the last call to GetHydro.
    Private Shared _hydroPercent As Double

    ''' <summary>
    ''' Fills genSystem in this order: game limits, coordinates and ID, then the primaries. Each
    ''' primary's iteration rolls every orbit again. The orbit values left at the end therefore come
    ''' from the last primary, in an array sized by the last spectrum that resized it.
    ''' </summary>
    Public Shared Sub Generate()

        Dim roll As Integer
        Dim i, primaries As Integer
        Dim stellarDist As Double

        'Backfill name information
        genSystem.name = GetName()
        ' Each system starts with no wormhole; only its own primaries may roll one.
        genSystem.wormhole = Nothing

        Dim handleGames As crudGames
        Dim sysMax, coordMax As Integer

        ' Outside standalone mode the ID and coordinate limits come from the stored game row for
        ' the shared iGameID, not from constants.
        If Not frmSystem.Standalone Then

            handleGames = New crudGames

            With handleGames.GameID

                .Add(0, iGameID)
                ' The numeric game ID is concatenated into the where clause, so ReadGames loads
                ' the matching game and index 0 of its columns refers to that row.
                Dim filter As String = "GameID = " & iGameID
                handleGames.ReadGames(queryType.WhereClause, filter)

            End With

            ' SystemMax bounds the random system ID and CoordMax bounds the magnitude of each
            ' coordinate.
            sysMax = handleGames.SystemMax(0)
            coordMax = handleGames.CoordMax(0)

        Else

            ' Standalone runs have no game row, so the shared iGameID is overwritten with 9999 and
            ' fixed limits are used instead.
            iGameID = 9999

            sysMax = 1000
            coordMax = 50

        End If

        'Assign dynamic coordinate information.
        genSystem.xCoord = GetCoord(coordMax)
        ' Each axis is rolled independently. With the standalone limit of 50, every coordinate
        ' lies between -51.0 and -1.1 or between 1.1 and 51.0.
        genSystem.yCoord = GetCoord(coordMax)
        genSystem.zCoord = GetCoord(coordMax)

        'Creates a random ID for a system to set it apart from the original 4 core systems.
        genSystem.sysID = GenSysID(sysMax)

        'Initial Stellar roll
        Dim stellarRoll As New aiDice(100, 1, 0)
        ' The d100 gives one primary half the time, two primaries 30 percent of the time, three 15
        ' percent and four 5 percent. For example, a roll of 88 yields three primaries.
        roll = stellarRoll.Roll()

        Select Case roll

            Case 1 To 30

                primaries = 2

            Case 31 To 80

                primaries = 1

            Case 81 To 95

                primaries = 3

            Case 96 To 100

                primaries = 4

        End Select

        ' The array is sized 0 To primaries but filled from index 1, so three primaries make four
        ' slots with slot 0 left at its default. The loop takes its bound from the array itself.
        ReDim genSystem.primary(0 To primaries)

        'Assign values to the primary
        For i = 1 To genSystem.primary.GetUpperBound(0)


            ' Age is rolled first because GetSpectrum picks its table from it. GetSpectrum also
            ' reallocates genSystem.orbits and may write genSystem.wormhole.distance as side
            ' effects.
            genSystem.primary(i).stellarAge = GetStellarAge()
            genSystem.primary(i).spectrum = GetSpectrum(genSystem.primary(i).stellarAge, i)
            ' A remnant spectrum sizes no orbits; when no earlier system left an array to keep,
            ' the system has the single empty orbit that a clamped roll gives.
            If genSystem.orbits Is Nothing Then ReDim genSystem.orbits(0)

            ' This check has to follow GetSpectrum, the only place distance is written. The field
            ' is not cleared between primaries. Once one primary leaves a positive distance, every
            ' later primary in the same call also runs GenerateWormholes, which overwrites the
            ' class, capacity, visibility, approaches and bearing.
            If genSystem.wormhole.distance > 0 Then

                GenerateWormholes(genSystem.primary(i).spectrum)

            End If

            ' The stellar die is reused as 1d5+5, giving 6 to 10. Divided by 20 below, this
            ' becomes a base orbit distance of 0.30 to 0.50 for this primary.
            stellarRoll.AddTo = 5
            stellarRoll.NumberDice = 1
            stellarRoll.DieSides = 5

            stellarDist = stellarRoll.Roll()
            stellarDist = stellarDist / 20

            ' Only arrays with an upper bound above 0, meaning two or more orbits, are rolled. A
            ' single-slot array keeps whatever it already holds, such as the cleared element a
            ' fresh ReDim gives.
            If UBound(genSystem.orbits) > 0 Then

                For roll = 0 To UBound(genSystem.orbits)

                    ' The primary-count variable is reused as the zero-based orbit index.
                    ' GetOrbitDist takes it as is, while GetPlanetType and GetTemp receive index
                    ' plus one.
                    genSystem.orbits(roll).orbitDist = GetOrbitDist(roll, stellarDist)

                    ' Besides returning the type string, GetPlanetType stores the base organic and
                    ' mineral values into this same slot through its one-based argument. For Gas
                    ' Giant and Empty it stores nothing, so those fields keep their prior values.
                    genSystem.orbits(roll).planetType = GetPlanetType(roll + 1)
                    ' size is filled ByRef here, so the gravity step on the next line sees the
                    ' band this roll chose: Very Small to Giant, Negligible or N/A.
                    genSystem.orbits(roll).diameter = GetPlanetDiameter(genSystem.orbits(roll).planetType, genSystem.orbits(roll).size)
                    ' GetPlanetGravity adds its bonus to the base organic that GetPlanetType set,
                    ' as the composition, temperature and biosphere steps do.
                    genSystem.orbits(roll).gravity = GetPlanetGravity(genSystem.orbits(roll).planetType, genSystem.orbits(roll).size, genSystem.orbits(roll).gravityNum, genSystem.orbits(roll).organic)

                    ' gravityNum was set ByRef by GetPlanetGravity. Class 0 (Gas Giant or Empty)
                    ' yields N/A here and again in the geology roll.
                    genSystem.orbits(roll).atmosphere = GetPlanetAtmosphere(genSystem.orbits(roll).gravityNum)
                    ' The shared uRace.atmosphere decides whether a matching gas counts as
                    ' Breathable. This step can add to both organic and mineral. It runs before
                    ' GetMetals, so its +1 mineral is part of the total the exploitation index
                    ' multiplies.
                    genSystem.orbits(roll).atmoComp = GetAtmoComp(genSystem.orbits(roll).atmosphere, genSystem.orbits(roll).atmoGas, genSystem.orbits(roll).planetType, genSystem.orbits(roll).organic, genSystem.orbits(roll).mineral, uRace.atmosphere)
                    ' The oriented method rolls the industrial, non-metal and radioactive ratings
                    ' separately and leaves metalRating as it already stands.
                    genSystem.orbits(roll).mineralAbundance = GetMetals(genSystem.orbits(roll).planetType, genSystem.orbits(roll).mineral, genSystem.orbits(roll).industrialRating, genSystem.orbits(roll).nonMetalRating, genSystem.orbits(roll).radioRating, genSystem.orbits(roll).metalRating, rollMethod.Oriented)
                    ' Example: a Terrestrial world starts at mineral 4, a gas adds 1, and oriented
                    ' rolls add 1, 0.5 and 1.5, for mineral 8. With ratings 8, 3 and 12 and
                    ' metalRating 0, the index is 10 × 23 × 8 = 1840. Scarce ratings can be
                    ' negative, which can pull the index below zero.
                    genSystem.orbits(roll).exploitationIndex = 10 * (genSystem.orbits(roll).metalRating + genSystem.orbits(roll).nonMetalRating + genSystem.orbits(roll).industrialRating + genSystem.orbits(roll).radioRating) * genSystem.orbits(roll).mineral

                    genSystem.orbits(roll).geology = GetGeo(genSystem.orbits(roll).gravityNum)
                    ' Hydrosphere depends only on the pressure label. An N/A atmosphere returns
                    ' N/A with a 0 percent.
                    genSystem.orbits(roll).hydrosphere = GetHydro(genSystem.orbits(roll).atmosphere)
                    ' The percent must be copied here, immediately after GetHydro, because the
                    ' next orbit's call replaces the shared value.
                    genSystem.orbits(roll).hydroPercent = _hydroPercent
                    ' GetTemp takes the one-based orbit number, as GetPlanetType above does.
                    genSystem.orbits(roll).temperature = GetTemp(genSystem.orbits(roll).atmosphere, roll + 1, genSystem.orbits(roll).organic)
                    ' Biosphere reads the atmosphere and hydrosphere labels just produced and adds
                    ' the last organic bonus of the sequence.
                    genSystem.orbits(roll).biosphere = GetBio(genSystem.orbits(roll).atmosphere, genSystem.orbits(roll).hydrosphere, genSystem.orbits(roll).organic)

                    ' Vacuum results subtract 4 from organic, so the running total can go negative
                    ' partway through, and those negatives still offset later bonuses. Example:
                    ' Barren 0.1, microgravity +0.25, Vacuum -4, Frigid +0.25, No Life +0 sums to
                    ' -3.4, which this step stores as 0.
                    If genSystem.orbits(roll).organic < 0 Then

                        genSystem.orbits(roll).organic = 0

                    End If

                Next
            Else

            End If

        Next

    End Sub

    ''' <summary>
    ''' Rolls an ID from 1 to the star-name table's MaxRows, loads the names for that ID, and
    ''' returns the first one.
    ''' </summary>
    Public Shared Function GetName() As String

        Dim sn As New crudStarNames
        Dim max As Integer = sn.MaxRows

        Dim nameRoll As New aiDice(max, 1, 0)
        Dim roll As Integer = nameRoll.Roll()

        sn.ReadStarNamesByID(roll)
        Return sn.StarName(0)

    End Function

    ''' <summary>Returns a coordinate number.</summary>
    ''' <param name="upperLimit">System assigned variable.</param>
    Public Shared Function GetCoord(upperLimit As Integer) As Double

        ' Three rolls build the value: 1d2 for the sign (1 means negative), 1d upperLimit for the
        ' whole part, and 1d10 divided by ten for the fraction. Rolls of 1, 37 and 4 give -37.4. A
        ' 10 on the last die adds a full 1.0, so magnitudes run from 1.1 to upperLimit + 1 and
        ' zero never occurs.
        Dim coord, coord2 As Double
        Dim negative As Integer
        ' One die object is reconfigured before each of the three rolls, so every With block must
        ' set all three properties.
        Dim roll As New aiDice

        'First roll is to determine the negative or positive nature.
        With roll

            .AddTo = 0
            .DieSides = 2
            .NumberDice = 1

            negative = .Roll

        End With

        'Roll again to get base number.
        With roll

            .AddTo = 0
            .DieSides = upperLimit
            .NumberDice = 1

            coord = .Roll

        End With

        'Finally, add a small amount of decimal to the number to take it closer to being unique.
        With roll

            .AddTo = 0
            .DieSides = 10
            .NumberDice = 1

            coord2 = .Roll

        End With

        If negative = 1 Then

            coord = -(coord + (coord2 / 10))

        Else

            coord = coord + (coord2 / 10)

        End If

        Return coord

    End Function

    ''' <summary>Creates a unique ID for the system.</summary>
    ''' <param name="maxValue">Maximum numeric value the random number can be.</param>
    Public Shared Function GenSysID(maxValue As Integer) As Integer

        ' A single roll from 1 to maxValue, which is SystemMax from the game row or 1000 in
        ' standalone mode.
        Dim idRoll As New aiDice(maxValue, 1, 0)

        Return idRoll.Roll()

    End Function

    ''' <summary>Gets the Stellar Age.</summary>
    Public Shared Function GetStellarAge() As String

        ' Young comes on 1 to 90 and Mature on 91 to 100. The strings must match the Case labels
        ' in GetSpectrum exactly, or no spectrum table is used.
        Dim stellarAge As String = "Young"
        Dim ageRoll As New aiDice(100, 1, 0)
        Dim roll As Integer = ageRoll.Roll()

        Select Case roll

            Case 1 To 90

                stellarAge = "Young"

            Case 91 To 100

                stellarAge = "Mature"

        End Select

        Return stellarAge

    End Function

    ''' <summary>Returns the spectrum of a primary star, i.e. the radiation output of the star.</summary>
    ''' <param name="sAge">System assigned value from the function GetStellarAge.</param>
    Public Shared Function GetSpectrum(sAge As String, iPrimary As Integer) As String

        ' specRoll serves three purposes in turn: the spectrum roll, a second d100 compared with
        ' dist as the percent chance of a wormhole, and the distance roll after DieSides drops to
        ' 10.
        Dim specRoll As New aiDice(100, 1, 0)
        Dim orbitDice As New aiDice(10, 2, 0)

        ' Blue, with orbitMod 0, is returned only when sAge is neither Young nor Mature. In that
        ' case the orbits array is left untouched.
        Dim spec As String = "Blue"
        Dim roll As Integer
        Dim orbitMod As Integer
        Dim dist, offset As Integer

        ' Young stars split 5/5/5/20/20/20/25 percent across O, B, A, F, G, K and M. Mature stars
        ' split 15/45/20/15/5 percent across Pulsar, Red Giant, White Dwarf, Neutron Star and
        ' Black Hole.
        roll = specRoll.Roll()

        Select Case sAge

            Case "Young"

                Select Case roll

                    Case 1 To 5

                        spec = "Blue (O)"
                        orbitMod = -15
                        dist = 25

                        ' A second d100 at or under dist succeeds, so a Blue (O) primary has a 25
                        ' percent chance. Distances for O, B and A are 1d10 × 10, from 10 to 100.
                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            genSystem.wormhole.distance = specRoll.Roll * 10

                        End If

                    Case 6 To 10

                        spec = "Blue-White (B)"
                        orbitMod = -12
                        dist = 20

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            genSystem.wormhole.distance = specRoll.Roll * 10

                        End If

                    Case 11 To 15

                        spec = "White (A)"
                        orbitMod = -10
                        dist = 20

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            genSystem.wormhole.distance = specRoll.Roll * 10

                        End If

                    Case 16 To 35

                        spec = "Yellow-White (F)"
                        orbitMod = -8
                        dist = 15

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            ' Yellow-White and Yellow add 100, giving 110 to 200.
                            genSystem.wormhole.distance = (specRoll.Roll * 10) + 100

                        End If

                    Case 36 To 55

                        spec = "Yellow (G)"
                        orbitMod = -8
                        dist = 10

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            genSystem.wormhole.distance = (specRoll.Roll * 10) + 100

                        End If

                    Case 56 To 75

                        spec = "Orange (K)"
                        orbitMod = -8
                        dist = 5

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            ' Orange and Red add 150, giving 160 to 250. Red Giant below uses the
                            ' same range.
                            genSystem.wormhole.distance = (specRoll.Roll * 10) + 150

                        End If

                    Case 76 To 100

                        spec = "Red (M)"
                        orbitMod = -8
                        dist = 5

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            genSystem.wormhole.distance = (specRoll.Roll * 10) + 150

                        End If

                End Select

            Case "Mature"

                Select Case roll

                    Case 1 To 15

                        spec = "Pulsar (P)"
                        ' Pulsar sets no orbitMod, so it stays 0 and this primary does not resize
                        ' the orbit array.
                        dist = 50

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            ' Remnants subtract 50 from a value of 10 to 100. Results of -40 to 0
                            ' become 0, and the rest fall between 10 and 50. A distance of 0 makes
                            ' Generate skip GenerateWormholes even though the chance roll
                            ' succeeded.
                            offset = (specRoll.Roll * 10) - 50

                            If offset < 0 Then

                                genSystem.wormhole.distance = 0

                            Else

                                genSystem.wormhole.distance = offset

                            End If

                        End If


                    Case 16 To 60

                        spec = "Red Giant (M-III)"
                        orbitMod = -8
                        dist = 5

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            genSystem.wormhole.distance = (specRoll.Roll * 10) + 150

                        End If

                    Case 61 To 80

                        spec = "White Dwarf (A-VII)"
                        orbitMod = -10
                        dist = 50

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            offset = (specRoll.Roll * 10) - 50

                            If offset < 0 Then

                                genSystem.wormhole.distance = 0

                            Else

                                genSystem.wormhole.distance = offset

                            End If

                        End If

                    Case 81 To 95

                        spec = "Neutron Star (N)"
                        ' Neutron Star has the highest chance in either table, 75 percent, but its
                        ' distance is still capped at 50.
                        dist = 75

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            offset = (specRoll.Roll * 10) - 50

                            If offset < 0 Then

                                genSystem.wormhole.distance = 0

                            Else

                                genSystem.wormhole.distance = offset

                            End If

                        End If

                    Case 96 To 100

                        spec = "Black Hole (X)"
                        dist = 25

                        If dist >= specRoll.Roll Then

                            specRoll.DieSides = 10
                            offset = (specRoll.Roll * 10) - 50

                            If offset < 0 Then

                                genSystem.wormhole.distance = 0

                            Else

                                genSystem.wormhole.distance = offset

                            End If

                        End If


                End Select

        End Select

        ' orbitDice is 2d10 and orbitMod shifts it to give the orbit array's upper bound. Yellow (G) at -8
        ' spans -6 to 12, which is 0 to 12 after clamping, i.e. 1 to 13 orbits. Blue (O) at -15
        ' tops out at 5. Pulsar, Neutron Star and Black Hole never set orbitMod, so for them the array
        ' is not reallocated and keeps its previous size.
        orbitDice.AddTo = orbitMod

        'Do this to prevent negative values being passed back when creating the array.
        If orbitMod < 0 Then

            ' 2d10 gives 2 to 20 before orbitMod. For example, White (A) at -10 spans -8 to 10,
            ' which clamps to 0 to 10, i.e. one to eleven orbits.
            roll = orbitDice.Roll

            If roll < 0 Then roll = 0

            ' ReDim without Preserve replaces the whole array, so orbit data from an earlier
            ' primary is discarded and every slot starts at its default.
            ReDim genSystem.orbits(0 To roll)

        End If

        Return spec

    End Function

    ''' <summary>Returns the distance the orbit is from its primary.</summary>
    ''' <param name="iX">The index value from the array over which to pass.</param>
    ''' <param name="iK">System assigned value from the function GetSpectrum.</param>
    Public Shared Function GetOrbitDist(iX As Double, iK As Double) As Double

        ' Orbits grow geometrically from the base. Index 0 sits at iK, index 1 at iK + 0.4, and
        ' index n at 0.4 + iK × 2^(n-1), which also gives iK + 0.4 at n = 1. With iK 0.3, indexes
        ' 0 to 4 give 0.3, 0.7, 1.0, 1.6 and 2.8.
        Select Case iX

            Case 0

                Return iK

            Case 1

                Return iK + 0.4

            Case Else

                Return 0.4 + (iK * (2 ^ (iX - 1)))

        End Select

    End Function

    ''' <summary>Rolls for a planet type based on its orbital distance from its primary.</summary>
    ''' <param name="iOrbit">The orbit number the roll is taking place.</param>
    ''' <returns>A string value which indicates the type of planet created.</returns>
    ''' <remarks>This subroutine sets values in array genSystem for planet.organic and planet.mineral.</remarks>
    Public Shared Function GetPlanetType(iOrbit As Integer) As String

        ' iOrbit is one-based. It picks the modifier and is converted back to a zero-based slot
        ' for the organic and mineral writes, so it must lie between 1 and
        ' UBound(genSystem.orbits) + 1.
        Dim planetRoll As New aiDice(100, 1, 0)
        Dim roll2 As New aiDice(100, 1, 0)

        ' The first d100 gives Empty 15 percent of the time, a rocky world 55 percent, an asteroid
        ' 15 percent and a gas giant 15 percent.
        Dim roll As Integer = planetRoll.Roll()
        Dim transRoll As Integer

        Dim pT As String = "Empty"

        'Set initial planet type.
        Select Case roll

            Case 1 To 15

                pT = "Empty"

            Case 16 To 70

                'Now set whether the planet slot is occupied and what type.

                Select Case iOrbit

                    ' The modifier shifts roll2. Orbits 1 and 2 span -19 to 80 and orbits 3 to 5
                    ' span -9 to 90, so neither range can be Ice. Later orbits span 31 to 130 and
                    ' are never Hothouse. For example, orbit 7 with a raw 70 gives 100, which is
                    ' Ice.
                    Case 1 To 2

                        roll2.AddTo = -20

                    Case 3 To 5

                        roll2.AddTo = -10

                    Case Else

                        roll2.AddTo = 30

                End Select

                transRoll = roll2.Roll()

                Select Case transRoll

                    Case -20 To 25

                        pT = "Hothouse (V)"
                        genSystem.orbits(iOrbit - 1).organic = 2
                        genSystem.orbits(iOrbit - 1).mineral = 1

                    Case 26 To 60

                        pT = "Terrestrial (T)"
                        genSystem.orbits(iOrbit - 1).organic = 4
                        genSystem.orbits(iOrbit - 1).mineral = 4

                    Case 61 To 90

                        pT = "Barren (B)"
                        genSystem.orbits(iOrbit - 1).organic = 0.1
                        genSystem.orbits(iOrbit - 1).mineral = 2

                    Case 91 To 130

                        pT = "Ice (F)"
                        genSystem.orbits(iOrbit - 1).organic = 1
                        genSystem.orbits(iOrbit - 1).mineral = 2

                End Select

            Case 71 To 85

                pT = "Asteroid"
                ' roll2 has no modifier on this branch, so the asteroid subtype uses a plain 1 to
                ' 100. Every subtype gets organic 0.1.
                transRoll = roll2.Roll()

                Select Case transRoll

                    Case 1 To 6

                        pT = "Asteroid - Metallic (M)"
                        genSystem.orbits(iOrbit - 1).organic = 0.1
                        genSystem.orbits(iOrbit - 1).mineral = 4

                    Case 7 To 68

                        pT = "Asteroid - Stony (S)"
                        genSystem.orbits(iOrbit - 1).organic = 0.1
                        genSystem.orbits(iOrbit - 1).mineral = 2

                    Case 69 To 93

                        pT = "Asteroid - Hydrated Mineral (C)"
                        genSystem.orbits(iOrbit - 1).organic = 0.1
                        genSystem.orbits(iOrbit - 1).mineral = 1

                    Case 94 To 100

                        pT = "Asteroid - Icy (I)"
                        genSystem.orbits(iOrbit - 1).organic = 0.1
                        genSystem.orbits(iOrbit - 1).mineral = 0.5

                End Select

            Case 86 To 100

                ' Gas Giant and Empty write no organic or mineral into the slot.
                pT = "Gas Giant"

            Case Else

                pT = "Empty"

        End Select

        Return pT

    End Function

    ''' <summary>Generates a diameter of a planet based on type.</summary>
    ''' <param name="type">String value from the GetPlanetType function indicating type of planet.</param>
    ''' <param name="sSize">String; This returns the size to the calling method.</param>
    ''' <returns>Integer.</returns>
    Public Shared Function GetPlanetDiameter(type As String, ByRef sSize As String) As Integer

        Dim diam As Integer
        Dim diameterRoll As New aiDice(100, 1, 0)
        Dim iRetVal As Integer

        'First, roll for size.
        Select Case type

            Case "Gas Giant"

                diameterRoll.AddTo = 15
                diam = diameterRoll.Roll

            Case "Hothouse (V)"

                diameterRoll.AddTo = 0
                diam = diameterRoll.Roll

            Case "Terrestrial (T)"

                diameterRoll.AddTo = 0
                diam = diameterRoll.Roll

            Case "Barren (B)"

                diameterRoll.AddTo = 0
                diam = diameterRoll.Roll

            Case "Ice (F)"

                diameterRoll.AddTo = 0
                diam = diameterRoll.Roll

        End Select

        ' Each band rolls its own dice and scales them. Very Small gives 500 to 2500, Small 1000
        ' to 10000, Medium 2000 to 20000, Large 7000 to 25000, Very Large 6000 to 60000 and Giant
        ' 90000 to 225000. The bands overlap because their dice differ.
        Select Case diam

            Case 1 To 20

                With diameterRoll

                    ' diameterRoll is reused, so each band resets AddTo, NumberDice and DieSides.
                    ' Otherwise a Gas Giant's +15 would carry into the diameter.
                    .AddTo = 0
                    .NumberDice = 1
                    .DieSides = 5

                    iRetVal = .Roll

                    iRetVal = iRetVal * 500

                    sSize = "Very Small"

                End With

            Case 21 To 45

                With diameterRoll

                    .AddTo = 0
                    .NumberDice = 1
                    .DieSides = 10

                    iRetVal = .Roll

                    iRetVal = iRetVal * 1000

                    sSize = "Small"

                End With

            Case 46 To 70

                With diameterRoll

                    .AddTo = 0
                    .NumberDice = 2
                    .DieSides = 10

                    iRetVal = .Roll

                    iRetVal = iRetVal * 1000

                    sSize = "Medium"

                End With

            Case 71 To 85

                With diameterRoll

                    .AddTo = 5
                    .NumberDice = 2
                    .DieSides = 10

                    iRetVal = .Roll

                    iRetVal = iRetVal * 1000

                    sSize = "Large"

                End With

            Case 86 To 95

                With diameterRoll

                    .AddTo = 0
                    .NumberDice = 3
                    .DieSides = 10

                    iRetVal = .Roll

                    iRetVal = iRetVal * 2000

                    sSize = "Very Large"

                End With

            Case 96 To 115

                With diameterRoll

                    .AddTo = 25
                    .NumberDice = 5
                    .DieSides = 10

                    iRetVal = .Roll

                    iRetVal = iRetVal * 3000

                    sSize = "Giant"

                End With

            ' diam 0 means no size roll was made. Empty reports N/A, and any other unrolled type,
            ' such as an asteroid, reports Negligible with diameter 0.
            Case 0

                iRetVal = 0

                If type = "Empty" Then

                    sSize = "N/A"

                Else

                    sSize = "Negligible"

                End If

        End Select

        Return iRetVal

    End Function

    ''' <summary>Determines planetary gravity based on planet size.</summary>
    ''' <param name="type">String value; evaluate the planet's type.</param>
    ''' <param name="size">String value; evaluate the planetary size.</param>
    ''' <param name="value">Numeric value assigned to the gravity class.</param>
    ''' <param name="organicIndex">Numeric value assigned to the organic index.</param>
    Public Shared Function GetPlanetGravity(type As String, size As String, ByRef value As Integer, ByRef organicIndex As Double) As String

        ' value is the gravity class, 1 to 7, that the atmosphere and geology steps key on; it is
        ' 0 when no class applies. The organic bonus peaks at +1 for Standard and falls by 0.25
        ' per class on either side, so classes 1 and 7 add 0.25.
        Dim grav As String
        Dim gravRoll As New aiDice(100, 1, 0)
        Dim roll As Integer

        'Establish defaults.
        grav = "N/A"
        value = 0

        'Roll for gravity.
        If type = "Gas Giant" Then

            ' Gas Giants exit with N/A and class 0 and add nothing to organic.
            GoTo exit_
        ElseIf Left(type, 8) = "Asteroid" Then

            ' Every asteroid subtype starts with the same eight letters, so all of them get fixed
            ' microgravity without a roll.
            grav = "Microgravity (< 0.1g)"
            organicIndex = organicIndex + 0.25
            value = 1
            GoTo exit_

        Else

            ' Empty also reaches this roll, but its size is N/A, which matches no case below, so
            ' it keeps N/A and class 0.
            roll = gravRoll.Roll

        End If

        'Determine gravity based on size.
        Select Case size

            Case "Very Small"

                ' Larger sizes shift the same d100 toward higher classes. Very Small reaches only
                ' classes 1 to 3, while Giant reaches only classes 5 to 7.
                Select Case roll

                    Case 1 To 30

                        grav = "Microgravity (< 0.1g)"
                        organicIndex = organicIndex + 0.25
                        value = 1

                    Case 31 To 80

                        grav = "Very Low (0.1-0.5g)"
                        organicIndex = organicIndex + 0.5
                        value = 2

                    Case 81 To 100

                        grav = "Low (0.5-0.8g)"
                        organicIndex = organicIndex + 0.75
                        value = 3

                End Select

            Case "Small"

                Select Case roll

                    Case 1 To 10

                        grav = "Microgravity (< 0.1g)"
                        organicIndex = organicIndex + 0.25
                        value = 1

                    Case 11 To 50

                        grav = "Very Low (0.1-0.5g)"
                        organicIndex = organicIndex + 0.5
                        value = 2

                    Case 51 To 90

                        grav = "Low (0.5-0.8g)"
                        organicIndex = organicIndex + 0.75
                        value = 3

                    Case 91 To 100

                        grav = "Standard (0.8-1.2g)"
                        organicIndex = organicIndex + 1
                        value = 4

                End Select

            Case "Medium"

                Select Case roll

                    Case 1 To 10

                        grav = "Very Low (0.1-0.5g)"
                        organicIndex = organicIndex + 0.5
                        value = 2

                    Case 11 To 35

                        grav = "Low (0.5-0.8g)"
                        organicIndex = organicIndex + 0.75
                        value = 3

                    Case 36 To 75

                        grav = "Standard (0.8-1.2g)"
                        organicIndex = organicIndex + 1
                        value = 4

                    Case 76 To 100

                        grav = "High (1.2-2.0g)"
                        organicIndex = organicIndex + 0.75
                        value = 5

                End Select

            Case "Large"

                Select Case roll

                    Case 1 To 10

                        grav = "Low (0.5-0.8g)"
                        organicIndex = organicIndex + 0.75
                        value = 3

                    Case 11 To 25

                        grav = "Standard (0.8-1.2g)"
                        organicIndex = organicIndex + 1
                        value = 4

                    Case 26 To 60

                        grav = "High (1.2-2.0g)"
                        organicIndex = organicIndex + 0.75
                        value = 5

                    Case 61 To 90

                        grav = "Very High (2.0-4.0g)"
                        organicIndex = organicIndex + 0.5
                        value = 6

                    Case 91 To 100

                        grav = "Extreme (4.0+g)"
                        organicIndex = organicIndex + 0.25
                        value = 7

                End Select

            Case "Very Large"

                Select Case roll

                    Case 1 To 10

                        grav = "Standard (0.8-1.2g)"
                        organicIndex = organicIndex + 1
                        value = 4

                    Case 11 To 50

                        grav = "High (1.2-2.0g)"
                        organicIndex = organicIndex + 0.75
                        value = 5

                    Case 51 To 80

                        grav = "Very High (2.0-4.0g)"
                        organicIndex = organicIndex + 0.5
                        value = 6

                    Case 81 To 100

                        grav = "Extreme (4.0+g)"
                        organicIndex = organicIndex + 0.25
                        value = 7

                End Select

            Case "Giant"

                Select Case roll

                    Case 1 To 10

                        grav = "High (1.2-2.0g)"
                        organicIndex = organicIndex + 0.75
                        value = 5

                    Case 11 To 30

                        grav = "Very High (2.0-4.0g)"
                        organicIndex = organicIndex + 0.5
                        value = 6

                    Case 31 To 100

                        grav = "Extreme (4.0+g)"
                        organicIndex = organicIndex + 0.25
                        value = 7

                End Select

        End Select

exit_:

        Return grav

    End Function

    ''' <summary>Gravity class based atmospheric pressure roll.</summary>
    ''' <param name="gravityNum">Numeric class of the gravity type. Must be fed the NUMERIC value of the planet.gravityNum variable.</param>
    ''' <returns>String.</returns>
    Public Shared Function GetPlanetAtmosphere(gravityNum As Double) As String

        ' The d100 is rolled even for class 0, which ignores it. Higher classes push results
        ' toward denser air: class 1 is Vacuum 95 percent of the time, and class 7 is never
        ' thinner than Standard.
        Dim atmoRoll As New aiDice(100, 1, 0)
        Dim roll As Integer
        Dim pressure As String

        'Set default.
        pressure = "N/A"

        'Roll for atmo class.
        roll = atmoRoll.Roll

        'Evaluate atmo class.
        Select Case gravityNum

            Case 0

                'Just leaves the pressure as N/A.
                pressure = "N/A"

            Case 1

                Select Case roll

                    Case 1 To 95

                        pressure = "Vacuum"

                    Case 96 To 100

                        pressure = "Very Thin"

                End Select

            Case 2

                Select Case roll

                    Case 1 To 45

                        pressure = "Vacuum"

                    Case 46 To 75

                        pressure = "Very Thin"

                    Case 76 To 100

                        pressure = "Thin"

                End Select

            Case 3

                Select Case roll

                    Case 1 To 25

                        pressure = "Vacuum"

                    Case 26 To 50

                        pressure = "Very Thin"

                    Case 51 To 75

                        pressure = "Thin"

                    Case 76 To 100

                        pressure = "Standard"

                End Select

            Case 4

                Select Case roll

                    Case 1 To 10

                        pressure = "Vacuum"

                    Case 11 To 30

                        pressure = "Very Thin"

                    Case 31 To 50

                        pressure = "Thin"

                    Case 51 To 75

                        pressure = "Standard"

                    Case 76 To 95

                        pressure = "Dense"

                    Case 96 To 100

                        pressure = "Very Dense"

                End Select

            Case 5

                Select Case roll

                    Case 1 To 15

                        pressure = "Very Thin"

                    Case 16 To 35

                        pressure = "Thin"

                    Case 36 To 55

                        pressure = "Standard"

                    Case 56 To 80

                        pressure = "Dense"

                    Case 81 To 100

                        pressure = "Very Dense"

                End Select

            Case 6

                Select Case roll

                    Case 1 To 10

                        pressure = "Thin"

                    Case 11 To 30

                        pressure = "Standard"

                    Case 31 To 65

                        pressure = "Dense"

                    Case 66 To 100

                        pressure = "Very Dense"

                End Select

            Case 7

                Select Case roll

                    Case 1 To 10

                        pressure = "Standard"

                    Case 11 To 50

                        pressure = "Dense"

                    Case 51 To 100

                        pressure = "Very Dense"

                End Select

        End Select

        Return pressure

    End Function

    ''' <summary>Determines atmospheric components for the planet.</summary>
    ''' <param name="pressure">String Token, established by the function GetPlanetAtmosphere. Contains the general type of atmosphere.</param>
    ''' <returns>String.</returns>
    Public Shared Function GetAtmoComp(pressure As String, ByRef atmoGas As String, pType As String, ByRef organicIndex As Double, ByRef mineralIndex As Double, racialAtmosphere As String) As String

        ' The result depends on the last three characters of the type name. Only codes (V), (T)
        ' and (F) can carry carbon dioxide, hydrogen, oxygen or nitrogen. (B) joins them for
        ' methane, sulfur dioxide and vapour. Every gas that is set adds 1 to mineralIndex.
        Dim atmoRoll, compRoll As New aiDice(100, 1, 0)
        Dim roll, compRoll2 As Integer

        Dim comp, shortComp As String

        'Establish defaults.
        comp = "N/A"
        atmoGas = ""

        'If there is no atmosphere, then there is no use in rolling.
        If pressure = "Vacuum" Then

            ' Vacuum subtracts 4 from organic without rolling; this is the main source of negative
            ' organic totals that Generate later floors at zero.
            organicIndex = organicIndex + -4
            comp = "Vacuum"
            atmoGas = ""
            GoTo exit_

        Else

            'Roll for composition.
            roll = atmoRoll.Roll()
            compRoll2 = compRoll.Roll()

            ' Mid from Len - 2 keeps the last three characters, for example "(T)" from
            ' "Terrestrial (T)" and "ant" from "Gas Giant".
            shortComp = Mid(pType, Len(pType) - 2)

        End If

        'Evaluation is based on planetary type as well as composition.
        If Mid(shortComp, 3) = ")" Then

            ' Gas Giant and Empty fail the parenthesis check and return N/A with organic
            ' unchanged. Asteroid codes pass but match no gas case, so rolls of 1 to 75 make them
            ' Vacuum with -4 organic, and rolls of 76 to 100 give N/A.
            Select Case roll

                Case 1 To 15

                    Select Case shortComp

                        Case "(V)", "(T)", "(F)"

                            ' A gas that matches uRace.atmosphere is Breathable with +1 organic.
                            ' Otherwise it is Tainted, with +0.5 for carbon dioxide and +0.25 for
                            ' the other gases.
                            If racialAtmosphere = "Carbon Dioxide" Then

                                comp = "Breathable"
                                organicIndex = organicIndex + 1

                            Else

                                comp = "Tainted"
                                organicIndex = organicIndex + 0.5

                            End If

                            atmoGas = " - Carbon Dioxide"
                            mineralIndex = mineralIndex + 1

                        Case Else

                            ' A Barren world that rolls one of the first four gases is recorded as
                            ' Vacuum with the -4 penalty, even though its pressure was not vacuum.
                            comp = "Vacuum"
                            organicIndex = organicIndex + -4
                            atmoGas = ""

                    End Select

                Case 16 To 30

                    Select Case shortComp

                        Case "(V)", "(T)", "(F)"

                            If racialAtmosphere = "Hydrogen" Then

                                comp = "Breathable"
                                organicIndex = organicIndex + 1

                            Else

                                comp = "Tainted"
                                organicIndex = organicIndex + 0.25

                            End If

                            atmoGas = " - Hydrogen"
                            mineralIndex = mineralIndex + 1

                        Case Else

                            comp = "Vacuum"
                            organicIndex = organicIndex + -4
                            atmoGas = ""

                    End Select

                Case 31 To 60

                    Select Case shortComp

                        Case "(V)", "(T)", "(F)"

                            If racialAtmosphere = "Oxygen" Then

                                comp = "Breathable"
                                organicIndex = organicIndex + 1

                            Else

                                comp = "Tainted"
                                organicIndex = organicIndex + 0.25

                            End If

                            atmoGas = " - Oxygen"
                            mineralIndex = mineralIndex + 1

                        Case Else

                            comp = "Vacuum"
                            organicIndex = organicIndex + -4
                            atmoGas = ""

                    End Select

                Case 61 To 75

                    Select Case shortComp

                        Case "(V)", "(T)", "(F)"

                            If racialAtmosphere = "Nitrogen" Then

                                comp = "Breathable"
                                organicIndex = organicIndex + 1

                            Else

                                comp = "Tainted"
                                organicIndex = organicIndex + 0.25

                            End If

                            atmoGas = " - Nitrogen"

                            mineralIndex = mineralIndex + 1

                        Case Else

                            comp = "Vacuum"
                            organicIndex = organicIndex + -4
                            atmoGas = ""

                    End Select

                Case 76 To 85

                    Select Case shortComp

                        Case "(V)", "(T)", "(F)", "(B)"

                            ' Methane and sulfur dioxide are Hostile regardless of race, yet they
                            ' still add 0.25 organic and 1 mineral.
                            comp = "Hostile"
                            atmoGas = " - Methane"
                            organicIndex = organicIndex + 0.25
                            mineralIndex = mineralIndex + 1


                        Case Else

                            comp = "N/A"
                            atmoGas = ""

                    End Select

                Case 86 To 95

                    Select Case shortComp

                        Case "(V)", "(T)", "(F)", "(B)"

                            comp = "Hostile"
                            atmoGas = " - Sulfur Dioxide"
                            organicIndex = organicIndex + 0.25
                            mineralIndex = mineralIndex + 1


                        Case Else

                            comp = "N/A"
                            atmoGas = ""


                    End Select

                Case 96 To 100

                    Select Case shortComp

                        Case "(V)", "(T)", "(F)", "(B)"

                            If racialAtmosphere = "Vaporous Dihydrous Monoxide" Then

                                comp = "Breathable"
                                organicIndex = organicIndex + 1

                            Else

                                comp = "Tainted"
                                organicIndex = organicIndex + 0.25

                            End If

                            atmoGas = " - Vaporous Dihydrous Monoxide"
                            mineralIndex = mineralIndex + 1

                        Case Else

                            comp = "N/A"
                            atmoGas = ""

                    End Select

            End Select

        End If

exit_:
        Return comp

    End Function

    ''' <summary>Rolls for mining abundance.</summary>
    ''' <param name="pType">Variable passed into the function. Contains the planetary type as a string value.</param>
    ''' <param name="mineral">Numeric value passed into the function. Establishes whether there are minerals or not.</param>
    ''' <param name="industrialRating">Variable returned. Numeric value defines the level of industrial mining possible.</param>
    ''' <param name="nonMetalRating">Variable returned. Numeric value defines level of precious metals mining possible.</param>
    ''' <param name="radioRating">Variable returned. Numeric value defines the level of radioactive mining possible.</param>
    ''' <param name="metalRating">Variable returned. Numeric value defines the level of industrial metal mining possible.</param>
    ''' <returns>String value indicating the level of commercial mineral abundance.</returns>
    Public Shared Function GetMetals(pType As String, ByRef mineral As Double, ByRef industrialRating As Double, ByRef nonMetalRating As Double, ByRef radioRating As Double, ByRef metalRating As Double, method As rollMethod) As String

        ' Empty returns None without touching the ratings or mineral. Gas Giants and asteroids are
        ' rolled like any other type.
        Dim mineralRoll As New aiDice(100, 1, 0)
        Dim tempDice As New aiDice(10, 1, 0)

        Dim roll As Integer
        Dim metals As String

        'Establish defaults.
        roll = mineralRoll.Roll
        metals = "None"

        If pType = "Empty" Then

            GoTo exit_

        Else

            'In this roll, 1 is the worst case while 20 is the best case. Mineral is converted to a numeric equivalent.

            If method = rollMethod.Random Then 'Totally random rolls for mineral values.

                ' One tier roll sets all four ratings to 1d10 plus the tier modifier and adds 1,
                ' 2, 4, 6 or 8 to mineral. For example, Abundant gives each rating 11 to 20, and
                ' Scarce gives -4 to 5.
                Select Case roll

                Case 1 To 10

                    metals = "Scarce"
                    tempDice.AddTo = -5
                    industrialRating = tempDice.Roll

                    nonMetalRating = tempDice.Roll
                    radioRating = tempDice.Roll
                    metalRating = tempDice.Roll

                    mineral = mineral + 1

                Case 11 To 30

                    metals = "Little"
                    tempDice.AddTo = 0
                    industrialRating = tempDice.Roll

                    nonMetalRating = tempDice.Roll
                    radioRating = tempDice.Roll
                    metalRating = tempDice.Roll

                    mineral = mineral + 2

                Case 31 To 70

                    metals = "Normal"
                    tempDice.AddTo = 5
                    industrialRating = tempDice.Roll

                    nonMetalRating = tempDice.Roll
                    radioRating = tempDice.Roll
                    metalRating = tempDice.Roll

                    mineral = mineral + 4

                Case 71 To 90

                    metals = "Abundant"
                    tempDice.AddTo = 10
                    industrialRating = tempDice.Roll

                    nonMetalRating = tempDice.Roll
                    radioRating = tempDice.Roll
                    metalRating = tempDice.Roll

                    mineral = mineral + 6

                Case 91 To 100

                    metals = "Motherlode"
                    tempDice.AddTo = 20
                    industrialRating = tempDice.Roll

                    nonMetalRating = tempDice.Roll
                    radioRating = tempDice.Roll
                    metalRating = tempDice.Roll

                    mineral = mineral + 8

            End Select

            Else 'Special, oriented roll based on planet type.

                ' Three independent d100 tier rolls set the industrial, non-metal and radioactive
                ' ratings in turn, each adding 0.25 to 2 to mineral. metalRating is not assigned
                ' on this path. The returned label is the tier of the last, radioactive, roll.
                Select Case roll

                    Case 1 To 10

                        tempDice.AddTo = -5
                        industrialRating = tempDice.Roll
                        mineral = mineral + 0.25

                        metals = "Scarce"

                    Case 11 To 30

                        tempDice.AddTo = 0
                        industrialRating = tempDice.Roll
                        mineral = mineral + 0.5

                        metals = "Little"

                    Case 31 To 70

                        tempDice.AddTo = 5
                        industrialRating = tempDice.Roll
                        mineral = mineral + 1

                        metals = "Normal"

                    Case 71 To 90

                        tempDice.AddTo = 10
                        industrialRating = tempDice.Roll
                        mineral = mineral + 1.5

                        metals = "Abundant"

                    Case 91 To 100

                        tempDice.AddTo = 20
                        industrialRating = tempDice.Roll
                        mineral = mineral + 2

                        metals = "Motherlode"

                End Select

                ' A fresh d100 for the non-metal tier. Each case resets tempDice.AddTo, so the
                ' previous tier's modifier does not carry over.
                roll = mineralRoll.Roll

                Select Case roll

                    Case 1 To 10

                        tempDice.AddTo = -5
                        nonMetalRating = tempDice.Roll
                        mineral = mineral + 0.25

                        metals = "Scarce"

                    Case 11 To 30

                        tempDice.AddTo = 0
                        nonMetalRating = tempDice.Roll
                        mineral = mineral + 0.5

                        metals = "Little"

                    Case 31 To 70

                        tempDice.AddTo = 5
                        nonMetalRating = tempDice.Roll
                        mineral = mineral + 1

                        metals = "Normal"

                    Case 71 To 90

                        tempDice.AddTo = 10
                        nonMetalRating = tempDice.Roll
                        mineral = mineral + 1.5

                        metals = "Abundant"

                    Case 91 To 100

                        tempDice.AddTo = 20
                        nonMetalRating = tempDice.Roll
                        mineral = mineral + 2

                        metals = "Motherlode"

                End Select

                roll = mineralRoll.Roll

                Select Case roll

                    Case 1 To 10

                        tempDice.AddTo = -5
                        radioRating = tempDice.Roll
                        mineral = mineral + 0.25

                        metals = "Scarce"

                    Case 11 To 30

                        tempDice.AddTo = 0
                        radioRating = tempDice.Roll
                        mineral = mineral + 0.5

                        metals = "Little"

                    Case 31 To 70

                        tempDice.AddTo = 5
                        radioRating = tempDice.Roll
                        mineral = mineral + 1

                        metals = "Normal"

                    Case 71 To 90

                        tempDice.AddTo = 10
                        radioRating = tempDice.Roll
                        mineral = mineral + 1.5

                        metals = "Abundant"

                    Case 91 To 100

                        tempDice.AddTo = 20
                        radioRating = tempDice.Roll
                        mineral = mineral + 2

                        metals = "Motherlode"

                End Select

            End If

        End If

exit_:
        Return metals

    End Function

    ''' <summary>Rolls for planetary geology.</summary>
    ''' <param name="gravityNum">Numeric value to determine gravity class. Must be fed the numeric value of the gravity class.</param>
    ''' <returns>String.</returns>
    Public Shared Function GetGeo(gravityNum As Double) As String

        ' The gravity class shifts a d100. Class 1 spans -19 to 80 and is never Very Rugged. Class
        ' 7 spans 21 to 120 and is never Very Flat. A class outside 0 to 7 skips the roll, leaves
        ' roll at 0 and reads Very Flat.
        Dim geoMod As New aiDice(100, 1, 0)
        Dim roll As Integer
        Dim geo As String

        'Establish default.
        geo = "N/A"

        'Establish broader modifiers based on gravity class.
        Select Case gravityNum

            Case 0

                geo = "N/A"

            Case 1

                geoMod.AddTo = -20
                roll = geoMod.Roll

            Case 2

                geoMod.AddTo = -10
                roll = geoMod.Roll

            Case 3

                geoMod.AddTo = -5
                roll = geoMod.Roll

            Case 4

                geoMod.AddTo = 0
                roll = geoMod.Roll

            Case 5

                geoMod.AddTo = 5
                roll = geoMod.Roll

            Case 6

                geoMod.AddTo = 10
                roll = geoMod.Roll

            Case 7

                geoMod.AddTo = 20
                roll = geoMod.Roll

        End Select

        'If not devoid of an atmosphere/gravity, evaluate and assign the string.

        If gravityNum <> 0 Then

            ' The open-ended Case Is bounds catch shifted results below 1 or above 100.
            Select Case roll

                Case Is <= 15

                    geo = "Very Flat"

                Case 16 To 35

                    geo = "Flat"

                Case 36 To 65

                    geo = "Standard"

                Case 66 To 85

                    geo = "Rugged"

                Case Is > 85

                    geo = "Very Rugged"


            End Select

        End If

        Return geo

    End Function

    ''' <summary>Rolls for hydrosphere.</summary>
    ''' <param name="atmosphere">Static value, based on the token set in the function GetPlanetAtmosphere.</param>
    ''' <returns>String.</returns>
    Public Shared Function GetHydro(atmosphere As String) As String

        ' In each known pressure case, hydro is blanked only to mark that a roll happened. An N/A
        ' or unrecognised atmosphere keeps N/A, skips the bands and zeroes _hydroPercent.
        Dim hydroMod As New aiDice(100, 1, 0)
        Dim roll As Integer
        Dim hydro As String

        'Establish defaults.
        hydro = "N/A"

        'Establish modifiers based on atmospheric pressure and therefore gravity class.
        Select Case atmosphere

            Case "Vacuum"

                hydroMod.AddTo = -40
                roll = hydroMod.Roll
                hydro = ""

            Case "Very Thin"

                hydroMod.AddTo = -20
                roll = hydroMod.Roll
                hydro = ""

            Case "Thin"

                hydroMod.AddTo = -10
                roll = hydroMod.Roll
                hydro = ""

            Case "Standard"

                hydroMod.AddTo = 0
                roll = hydroMod.Roll
                hydro = ""

            Case "Dense"

                hydroMod.AddTo = 10
                roll = hydroMod.Roll
                hydro = ""


            Case "Very Dense"

                hydroMod.AddTo = 20
                roll = hydroMod.Roll
                hydro = ""

        End Select

        If hydro <> "N/A" Then

            ' The percent is rolled inside the band, so it agrees with the label: Very Dry gives 1
            ' to 5, Dry 11 to 20, Wet 21 to 60 and Very Wet 61 to 100. Vacuum spans -39 to 60 and
            ' can only be No Water or Very Dry; Very Dense spans 21 to 120.
            Select Case roll

                Case Is < 31

                    hydro = "No Water (0%)"
                    _hydroPercent = 0

                Case 31 To 60

                    hydro = "Very Dry (1-5%)"
                    Dim pRoll5 As New aiDice(5, 1, 0)
                    _hydroPercent = pRoll5.Roll()

                Case 61 To 80

                    hydro = "Dry (11-20%)"
                    Dim pRoll11 As New aiDice(10, 1, 10)
                    _hydroPercent = pRoll11.Roll()

                Case 81 To 95

                    hydro = "Wet (21-60%)"
                    Dim pRoll21 As New aiDice(40, 1, 20)
                    _hydroPercent = pRoll21.Roll()

                Case Is > 95

                    hydro = "Very Wet (61-100%)"
                    Dim pRoll61 As New aiDice(40, 1, 60)
                    _hydroPercent = pRoll61.Roll()

            End Select

        Else

            _hydroPercent = 0

        End If

        Return hydro

    End Function

    Public Shared Sub GenerateWormholes(primaryType As String)

        ' The primary's type shifts a d100 that picks classes A to H, and an unlisted type leaves
        ' the modifier at 0. Remnant types at -40 span -39 to 60 and reach only A to E. Orange and
        ' Red at +20 span 21 to 120 and can reach H but never A.
        Dim wRoll As New aiDice(100, 1, 0)
        Dim rollWormhole As aiDice

        'First evaluate primary type.
        Select Case primaryType

            Case "Blue-White (B)", "Black Hole (X)", "White (A)", "Blue (O)"

                wRoll.AddTo = -20

            Case "Yellow-White (F)", "Yellow (G)"

                wRoll.AddTo = 0

            Case "Orange (K)", "Red (M)"

                wRoll.AddTo = 20

            Case "Pulsar (P)", "White Dwarf (A-VII)", "Red Giant (M-III)", "Neutron Star (N)"

                wRoll.AddTo = -40

        End Select


        ' One die object is reconfigured per class. Each class sets DieSides, and all but D and H
        ' also set AddTo before rolling approaches.
        rollWormhole = New aiDice

        With rollWormhole
            .NumberDice = 1
        End With

        'Then evaluate classification.
        Select Case wRoll.Roll

            ' Capacity and visibility rise from class A (300, 5) to class H (30000, 40) while
            ' approaches fall. A rolls 1d10+10 for 11 to 20, B gives 6 to 15 and C gives 3 to 12.
            Case Is < 16

                genSystem.wormhole.classification = "A"
                genSystem.wormhole.capacity = 300
                genSystem.wormhole.visibility = 5
                rollWormhole.DieSides = 10
                rollWormhole.AddTo = 10
                genSystem.wormhole.approaches = rollWormhole.Roll

            Case 16 To 30

                genSystem.wormhole.classification = "B"
                genSystem.wormhole.capacity = 500
                genSystem.wormhole.visibility = 10
                rollWormhole.DieSides = 10
                rollWormhole.AddTo = 5
                genSystem.wormhole.approaches = rollWormhole.Roll

            Case 31 To 40

                genSystem.wormhole.classification = "C"
                genSystem.wormhole.capacity = 800
                genSystem.wormhole.visibility = 15
                rollWormhole.DieSides = 10
                rollWormhole.AddTo = 2
                genSystem.wormhole.approaches = rollWormhole.Roll

            Case 41 To 50

                genSystem.wormhole.classification = "D"
                genSystem.wormhole.capacity = 1500
                genSystem.wormhole.visibility = 20
                rollWormhole.DieSides = 10
                genSystem.wormhole.approaches = rollWormhole.Roll


            Case 51 To 60

                genSystem.wormhole.classification = "E"
                genSystem.wormhole.capacity = 3000
                genSystem.wormhole.visibility = 25
                rollWormhole.DieSides = 10
                rollWormhole.AddTo = -2
                Dim eRoll As Integer = rollWormhole.Roll

                ' 1d10-2 gives -1 to 8. A negative result becomes 1, but a result of exactly 0 is
                ' kept.
                If eRoll < 0 Then
                    eRoll = 1
                End If

                genSystem.wormhole.approaches = eRoll

            Case 61 To 70

                genSystem.wormhole.classification = "F"
                genSystem.wormhole.capacity = 10000
                genSystem.wormhole.visibility = 30
                rollWormhole.DieSides = 10
                rollWormhole.AddTo = -4
                Dim fRoll As Integer = rollWormhole.Roll

                ' 1d10-4 gives -3 to 6. Negatives become 1, and 0 is kept as 0.
                If fRoll < 0 Then
                    fRoll = 1
                End If

                genSystem.wormhole.approaches = fRoll

            Case 71 To 85

                genSystem.wormhole.classification = "G"
                genSystem.wormhole.capacity = 20000
                genSystem.wormhole.visibility = 35
                rollWormhole.DieSides = 5
                rollWormhole.AddTo = -1
                Dim gRoll As Integer = rollWormhole.Roll

                If gRoll < 0 Then
                    gRoll = 1
                End If

                genSystem.wormhole.approaches = gRoll

            Case Is > 85

                genSystem.wormhole.classification = "H"
                genSystem.wormhole.capacity = 30000
                genSystem.wormhole.visibility = 40
                rollWormhole.DieSides = 2
                genSystem.wormhole.approaches = rollWormhole.Roll

        End Select

        ' The bearing is an independent 1 to 360 roll, set for every class.
        Dim degreeRoll As New aiDice(360, 1, 0)
        genSystem.wormhole.bearing = degreeRoll.Roll

    End Sub

    ''' <summary>
    ''' Rolls for planetary Temperature.
    ''' </summary>
    ''' <param name="atmosphere">Static value, based on the token set in the function GetPlanetAtmosphere.</param>
    ''' <param name="orbitNumber">The orbit number.</param>
    ''' <returns>String.</returns>
    Public Shared Function GetTemp(atmosphere As String, orbitNumber As Integer, ByRef organicIndex As Double) As String

        ' The atmosphere sets a base modifier: Vacuum -40, Very Thin -20 and Thin -10. Standard,
        ' Dense and Very Dense have empty cases and keep 0. N/A returns before organic is touched,
        ' and any unlisted label also keeps 0.
        Dim tempMod As New aiDice(100, 1, 0)
        Dim temp As Integer

        'Establish a modifier based on the atmosphere, then adjust it for the orbit's distance from the primary.

        Select Case atmosphere

            Case "Vacuum"

                temp = -40

            Case "Very Thin"

                temp = -20

            Case "Thin"

                temp = -10

            Case "Standard"

            Case "Dense"

            Case "Very Dense"

            Case "N/A"

                'Let's not get any junk in the temp variable in case of a mis-feed on the atmosphere variable.
                Return "N/A"

        End Select

        Select Case orbitNumber

            ' Orbits 1 and 2 get +30 and orbits above 5 get -50, while 3 to 5 are unchanged.
            ' Vacuum at orbit 7 gives -40 - 50 = -90, so the roll spans -89 to 10 and is always
            ' Frigid.
            Case 1,
                 2

                temp = temp + 30

            Case Is > 5

                temp = temp - 50

        End Select

        'Now roll on the final chart given the modified temp variable.
        tempMod.AddTo = temp
        ' Example: a Thin atmosphere at orbit 1 gets -10 + 30 = 20, so the roll spans 21 to 120
        ' and is never Frigid. Standard at orbit 4 spans 1 to 100 and is Temperate on 41 to 60.
        temp = tempMod.Roll

        Select Case temp

            ' The organic bonus peaks at +1 for Temperate and drops to 0.5 and then 0.25 toward
            ' either extreme.
            Case Is < 21

                organicIndex = organicIndex + 0.25
                Return "Frigid"

            Case 21 To 40

                organicIndex = organicIndex + 0.5
                Return "Cold"

            Case 41 To 60

                organicIndex = organicIndex + 1
                Return "Temperate"

            Case 61 To 80

                organicIndex = organicIndex + 0.5
                Return "Warm"

            Case Is > 80

                organicIndex = organicIndex + 0.25
                Return "Hot"

            Case Else

                Return "Frigid"

        End Select


    End Function

    ''' <summary>Rolls for Biodiversity.</summary>
    ''' <param name="atmosphere">Static value, based on the token set in the function GetPlanetAtmosphere.</param>
    ''' <returns>String.</returns>
    Public Shared Function GetBio(atmosphere As String, hydrosphere As String, ByRef organic As Double) As String

        ' Atmosphere and hydrosphere modifiers add up before a single d100. Standard air costs
        ' nothing, thinner or denser air costs 10 to 40, and water adds -40 to +40. An N/A
        ' atmosphere returns before organic changes, and an unlisted hydrosphere label adds
        ' nothing.
        Dim bioRoll As aiDice
        Dim roll, bioMod As Integer

        'Establish modifiers based on atmospheric pressure and therefore gravity class first.
        Select Case atmosphere

            Case "Vacuum"

                bioMod = -40

            Case "Very Thin"

                bioMod = -20

            Case "Thin"

                bioMod = -10

            Case "Standard"

                bioMod = 0

            Case "Dense"

                bioMod = -10

            Case "Very Dense"

                bioMod = -20

            Case "N/A"

                'Let's not get any junk in the bio variable in case of a mis-feed on the atmosphere variable.
                Return "N/A"

        End Select

        'Secondly, establish a +/- modifier based on the level of hydrosphere.
        Select Case hydrosphere

            Case "No Water (0%)"

                bioMod = bioMod - 40

            Case "Very Dry (1-5%)"

                bioMod = bioMod - 20

            Case "Dry (11-20%)"

                bioMod = bioMod + 0

            Case "Wet (21-60%)"

                bioMod = bioMod + 20

            Case "Very Wet (61-100%)"

                bioMod = bioMod + 40

        End Select

        'Now roll on the final chart given the modified bio variable.
        bioRoll = New aiDice(100, 1, bioMod)
        ' Example: Standard air with Very Wet (+40) spans 41 to 140 and is Abundant above 105.
        ' Vacuum with No Water (-80) spans -79 to 20 and is always No Life.
        roll = bioRoll.Roll

        ' The organic bonus grows with life, from 0 for No Life to 1.5 for Abundant. This is the
        ' last addition before Generate floors organic at zero.
        Select Case roll

            Case Is < 51

                'If there is no atmosphere whatsoever, no "life" is possible.
                organic = organic + 0
                Return "No Life"

            Case 51 To 75

                organic = organic + 0.25
                Return "Very Scarce"

            Case 76 To 90

                organic = organic + 0.5
                Return "Scarce"

            Case 91 To 105

                organic = organic + 1
                Return "Standard"

            Case Is > 105

                organic = organic + 1.5
                Return "Abundant"

            Case Else

                Return "No Life"

        End Select

    End Function

End Class
