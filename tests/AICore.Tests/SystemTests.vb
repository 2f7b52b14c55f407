Imports AICore_Data
Imports AICore_General.aiGlobals
Imports AICore_Components
Imports AICore_System
Imports Xunit

''' <summary>Generating, saving and designing star systems for a loaded game.</summary>
<Collection("Database")>
Public Class SystemTests

    <Fact>
    Public Sub GeneratedSystemIsSavedAsShown()
        TestDatabase.Fresh()
        ' The game's second and third arguments bound the system number (1 to 500) and each
        ' coordinate (at most 40 + 1).
        AddGame("Stars", 500, 40)
        For round = 1 To 3
            ' The mode is set before each new form, because the form generates its system when
            ' shown.
            frmSystem.FormMode = frmSystem.mode.GenerateMode
            Dim form As New frmSystem
            form.Show()
            Dim shown = aiSystemGeneration.genSystem
            Assert.Equal(shown.name, form.txtSysName.Text)
            Assert.InRange(Math.Abs(shown.xCoord), 1.1, 41)
            Assert.InRange(shown.sysID, 1, 500)
            ' Stars are stored from index 1, so the upper bound is the star count.
            Dim stars = shown.primary.GetUpperBound(0)
            Assert.InRange(stars, 1, 4)
            Dim grid = form.tabctlSystemList.TabPages(0).Controls.OfType(Of DataGridView).Single()
            Assert.Equal(shown.orbits.Length, grid.Rows.Count)
            form.cmdSave.PerformClick()

            Dim systems As New crudSystems
            ' The database was fresh, so each round's save gets SystemID equal to the round
            ' number.
            systems.ReadSystems(queryType.WhereClause, "SystemID = " & round)
            Assert.Equal(shown.name, systems.SystemName(0))
            Assert.Equal(iGameID, systems.GameID(0))
            Assert.Equal(shown.sysID, systems.SystemNumber(0))
            Dim primaries As New crudStellarPrimary
            primaries.ReadStellarPrimary(queryType.WhereClause, "SystemID = " & round)
            Assert.Equal(Enumerable.Range(1, stars).Select(Function(i) shown.primary(i).spectrum), primaries.Spectrum.Values)
            Dim bodies As New crudSystemBodies
            bodies.ReadSystemBodies(queryType.WhereClause, "SystemID = " & round)
            ' A missing planet type or size is stored as an empty string.
            Assert.Equal(shown.orbits.Select(Function(o) If(o.planetType, "")), bodies.PlanetaryType.Values)
            Assert.Equal(shown.orbits.Select(Function(o) If(o.size, "")), bodies.PlanetSize.Values)
            Dim worms As New crudWormholes
            worms.ReadWormholes(queryType.WhereClause, "SystemID = " & round)
            ' A wormhole row exists only when the generated distance is above 0.
            Assert.Equal(If(shown.wormhole.distance > 0, 1, 0), worms.SystemID.Count)
        Next
    End Sub
End Class

''' <summary>The generation rules the system jobs rest on.</summary>
<Collection("Database")>
Public Class GenerationTests

    <Fact>
    Public Sub EveryGeneratedSystemHasStarsOrbitsAndCoordinatesWithinTheLimits()
        TestDatabase.Fresh()
        ' With Standalone set, generation needs no game. Its system numbers and coordinates then
        ' fall within 1 to 1000 and 51. The flag is cleared in Finally.
        frmSystem.Standalone = True
        Dim remnantWormholes = 0
        Try
            For i = 1 To 600
                ' A fresh program has no earlier system whose orbits a remnant star could keep.
                aiSystemGeneration.genSystem.orbits = Nothing
                aiSystemGeneration.Generate()
                Dim made = aiSystemGeneration.genSystem
                Assert.InRange(made.primary.GetUpperBound(0), 1, 4)
                ' Remnant stars place a wormhole at 10 to 50, and a K or M star's +20 keeps its class above A.
                Dim stars = made.primary.Skip(1).Select(Function(p) p.spectrum).ToList()
                ' This branch is counted, and the check after the loop requires that 600 runs
                ' reach it at least once.
                If stars.All(Function(p) {"Pulsar (P)", "White Dwarf (A-VII)", "Neutron Star (N)", "Black Hole (X)"}.Contains(p)) AndAlso made.wormhole.distance > 0 Then
                    Assert.InRange(made.wormhole.distance, 10, 50)
                    remnantWormholes += 1
                End If
                ' Only the last companion star's type decides this check.
                If made.wormhole.distance > 0 AndAlso {"Orange (K)", "Red (M)"}.Contains(stars.Last) Then
                    Assert.NotEqual("A", made.wormhole.classification)
                End If
                Assert.NotNull(made.orbits)
                ' The innermost orbit gets the +30 of orbits 1 and 2, so with no thin air it is never Frigid.
                If made.orbits.Length > 1 AndAlso {"Standard", "Dense", "Very Dense"}.Contains(made.orbits(0).atmosphere) Then
                    Assert.NotEqual("Frigid", made.orbits(0).temperature)
                End If
                For Each coordinate In {made.xCoord, made.yCoord, made.zCoord}
                    Assert.InRange(Math.Abs(coordinate), 1.1, 51)
                Next
                Assert.InRange(made.sysID, 1, 1000)
            Next
        Finally
            frmSystem.Standalone = False
        End Try
        Assert.True(remnantWormholes > 0)
        ' Gravity adds its bonus to the organic base of the planet type.
        Dim organic As Double = 4
        ' The organic value is passed by reference and raised by the gravity bonus: 4 becomes 4.25
        ' to 5.
        aiSystemGeneration.GetPlanetGravity("Terrestrial (T)", "Medium", 0, organic)
        Assert.InRange(organic, 4.25, 5)
    End Sub
End Class

''' <summary>The custom system designer.</summary>
<Collection("Database")>
Public Class CustomSystemTests

    ''' <summary>
    ''' OnLostFocus is protected, so it is called through reflection to run the box's leave check
    ''' without moving focus.
    ''' </summary>
    Private Shared Sub LeaveBox(box As TextBox, text As String)
        box.Text = text
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CustomSystemRefusesCoordinatesOutsideTheGameAndHoldsUpToFourStars()
        TestDatabase.Fresh()
        AddGame("Custom", 100, 50)
        Dim form As New frmCustomSystem
        form.Show()
        Try
            ' Each random button fills its field within the game's limits: systems 1 to 100 and
            ' coordinates up to 51.
            form.cmdSysName.PerformClick()
            Assert.NotEqual("", form.txtSysName.Text)
            form.cmdSysID.PerformClick()
            Assert.InRange(form.nudSysID.Value, 1, 100)
            form.cmdX.PerformClick()
            Assert.InRange(Math.Abs(CDbl(form.txtXCoord.Text)), 1.1, 51)

            ' 50.5 is beyond the 50 limit and "north" is not a number, so both turn red. -12.5
            ' turns the box back to the normal window colour.
            LeaveBox(form.txtXCoord, "50.5")
            Assert.Equal(Color.Red, form.txtXCoord.BackColor)
            LeaveBox(form.txtYCoord, "north")
            Assert.Equal(Color.Red, form.txtYCoord.BackColor)
            LeaveBox(form.txtXCoord, "-12.5")
            Assert.Equal(SystemColors.Window, form.txtXCoord.BackColor)

            ' Five adds stop at four stars. Delete removes the last one, leaving the third tab
            ' lettered C.
            For i = 1 To 5
                form.cmdAdd.PerformClick()
            Next
            Assert.Equal(4, form.tabSysBodies.TabPages.Count)
            form.cmdDelete.PerformClick()
            Assert.Equal(3, form.tabSysBodies.TabPages.Count)
            Assert.EndsWith(" C", form.tabSysBodies.TabPages(2).Text)

            Dim info = form.StellarSystemInfo1
            ' The first star starts with one orbit, so two adds make three rows.
            info.cmdAdd.PerformClick()
            info.cmdAdd.PerformClick()
            Assert.Equal(3, info.dgvOrbits.RowCount)
            ' Choosing a planet type fills its size, and choosing Empty clears it.
            info.dgvOrbits(aiStellarSystemInfo.gridColumns.PlanetType, 0).Value = "Hothouse (V)"
            Assert.NotEmpty(CStr(info.dgvOrbits(aiStellarSystemInfo.gridColumns.Size, 0).Value))
            info.dgvOrbits(aiStellarSystemInfo.gridColumns.PlanetType, 1).Value = "Hothouse (V)"
            Assert.NotEqual("", info.dgvOrbits(aiStellarSystemInfo.gridColumns.Size, 1).Value)
            info.dgvOrbits(aiStellarSystemInfo.gridColumns.PlanetType, 1).Value = "Empty"
            Assert.Equal("", info.dgvOrbits(aiStellarSystemInfo.gridColumns.Size, 1).Value)
            info.cmdDelete.PerformClick()
            Assert.Equal(2, info.dgvOrbits.RowCount)
            ' Adding or deleting a star keeps the orbits entered for the others.
            form.cmdAdd.PerformClick()
            form.cmdDelete.PerformClick()
            Assert.Equal(2, form.tabSysBodies.TabPages(0).Controls.OfType(Of aiStellarSystemInfo).Single().dgvOrbits.RowCount)
        Finally
            form.Close()
        End Try
    End Sub
End Class
