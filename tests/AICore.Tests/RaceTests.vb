Imports AICore_Data
Imports AICore_General.aiGlobals
Imports Xunit

''' <summary>Creating and viewing races, alien names and personalities.</summary>
<Collection("Database")>
Public Class RaceTests

    ''' <summary>Lets the race form's timer refresh the trait list and the totals.</summary>
    Private Shared Sub Pump(form As Form)
        ' The loop pumps messages for 400 ms so the form's timer can tick. The form argument is
        ' not used.
        Dim until = Now.AddMilliseconds(400)
        Do While Now < until
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' The point total is read only after pumping, because the timer refreshes it.
    ''' </summary>
    Private Shared Function Points(form As AICore_Race.frmRace) As Integer
        Pump(form)
        Return CInt(form.txtPts.Text)
    End Function

    Private Shared Sub NameRace(form As AICore_Race.frmRace, pattern As String)
        form.txtRacialName.Text = "Velan"
        form.txtRacePlural.Text = "Velans"
        form.txtRaceAdjective.Text = "Velanite"
        form.txtNamePattern.Text = pattern
    End Sub

    ''' <summary>
    ''' The form starts with 6 points, as seen after Reset. These picks spend them to exactly 0,
    ''' which Create requires.
    ''' </summary>
    <Fact>
    Public Sub CreateRaceStoresTheRaceAndItsTraits()
        TestDatabase.Fresh()
        Using dialogs As New Dialogs
            Dim form As New AICore_Race.frmRace
            form.Show()
            NameRace(form, "BVBLVA")
            form.rdoCO2.Checked = True
            form.rdoNation.Checked = True
            form.rdoRep.Checked = True
            form.chkResearch2.Checked = True
            form.chkTroop1.Checked = True
            Assert.Equal(0, Points(form))
            form.cmdCreate.PerformClick()
            Assert.Empty(dialogs.Shown)
        End Using
        Dim races As New crudRaces
        races.ReadRacesByID(uRace.raceID)
        Assert.Equal("Velan", races.RaceName(0))
        ' CO2 is stored as 2, the second research box as +10 and the first troop box as +5, each
        ' with its trait name.
        Assert.Equal(2, races.Atmosphere(0))
        Assert.Equal(govtScope.Nation, races.GovtScope(0))
        Assert.Equal(govtModifier.Representative, races.GovtMod(0))
        Assert.Equal(10, races.ResearchMod(0))
        Assert.Equal(5, races.GroundMod(0))
        Dim traits As New crudRacialTraits
        traits.ReadRacialTraitsByID(uRace.raceID)
        Assert.Equal({"+10% Research Bonus", "+5% Troop Bonus"}, traits.Trait.Values.OrderBy(Function(t) t).ToArray())
    End Sub

    <Fact>
    Public Sub TraitBoxesChargeRefundAndLockTheirCounterparts()
        Dim form As New AICore_Race.frmRace
        form.Show()
        Try
            ' The first research box costs 2 (6 to 4), sets research to 5, and locks the other two
            ' research boxes until it is cleared.
            form.chkResearch1.Checked = True
            Assert.Equal(4, Points(form))
            Assert.Equal("5", form.txtResearch.Text)
            Assert.False(form.chkResearch2.Enabled)
            Assert.False(form.chkResearch3.Enabled)
            form.chkResearch1.Checked = False
            Assert.Equal(6, Points(form))
            Assert.Equal("0", form.txtResearch.Text)
            Assert.True(form.chkResearch3.Enabled)

            ' Fragile2 gives back 6 (6 to 12) and locks its counterpart. Capital2 costs 8 and sets
            ' a 10% tax, and SO2 costs 4.
            form.chkFragile2.Checked = True
            Assert.Equal(12, Points(form))
            Assert.False(form.chkStrongHull2.Enabled)
            form.chkCapital2.Checked = True
            Assert.Equal(4, Points(form))
            Assert.Equal("10%", form.txtTax.Text)
            form.rdoSO2.Checked = True
            Assert.Equal(0, Points(form))
            Assert.Equal("Hostile - Sulfur Dioxide", uRace.atmosphere)
            form.rdoWater.Checked = True
            Assert.Equal(0, Points(form))

            ' Reset restores the 6 points, the 0% tax and the unlocked boxes, and clears the
            ' traits and the water choice.
            form.cmdReset.PerformClick()
            Assert.Equal(6, Points(form))
            Assert.Equal("0%", form.txtTax.Text)
            Assert.Equal(0, form.lstTraits.Items.Count)
            Assert.True(form.chkStrongHull2.Enabled)
            Assert.False(form.rdoWater.Checked)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InvalidRaceInputIsAnsweredAndNothingIsStored()
        TestDatabase.Fresh()
        Using dialogs As New Dialogs
            Dim form As New AICore_Race.frmRace
            form.Show()
            ' With 6 points unspent, Create is refused before the name pattern is checked.
            NameRace(form, "BQ")
            form.cmdCreate.PerformClick()
            Assert.Contains("All race points must be spent: the balance must be zero.", dialogs.Shown)
            ' Taking the Physical race with a bonus and dropping it again gives back every point.
            dialogs.Answer = "1"
            form.chkRace2.Checked = True
            form.chkRace2.Checked = False
            Assert.Equal(6, Points(form))
            form.chkResearch2.Checked = True
            form.chkTroop1.Checked = True
            Assert.Equal(0, Points(form))
            ' With the balance at 0, "BQ" is now refused as a name pattern.
            form.cmdCreate.PerformClick()
            Assert.Contains(dialogs.Shown, Function(m) m.StartsWith("The name pattern may hold only"))
            ' A save that fails (here its atmosphere lookup) is told, and the race stays on the form.
            Dim db As New aiDBFunctions(sConnString)
            db.ExecSQL("ALTER TABLE Atmosphere RENAME TO AtmosphereAside", sqlType.NonQuery)
            Dim shown = dialogs.Shown.Count
            NameRace(form, "BVBLVA")
            form.cmdCreate.PerformClick()
            db.ExecSQL("ALTER TABLE AtmosphereAside RENAME TO Atmosphere", sqlType.NonQuery)
            Assert.True(dialogs.Shown.Count > shown)
            Assert.True(form.Visible)
            form.Close()
        End Using
        ' None of the attempts stored a race.
        Assert.Equal(0, New crudRaces().MaxRows)
    End Sub

    <Fact>
    Public Sub RaceDetailsShowTheStoredRace()
        TestDatabase.Fresh()
        ' The shared race ID is set before the form opens, because the form shows that race. The
        ' race added here has a CO2 atmosphere and a 15% tax.
        AICore_Race.frmViewRace.RaceID = AddRace("Zorak")
        Dim form As New AICore_Race.frmViewRace
        form.Show()
        Try
            Dim fields = form.lstRace.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text, Function(i) i.SubItems(1).Text)
            Assert.Equal("Zorak", fields("Name"))
            Assert.Equal("Tainted - Carbon Dioxide", fields("Atmosphere"))
            Assert.Equal("15%", fields("Tax Rate"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ConsoleMakesNamesAndPersonalities()
        Dim form As New AI_Aide.frmMain
        form.Show()
        Try
            form.txtConsole.Text = "NAME BV-BV"
            form.cmdExec.PerformClick()
            ' "BV-BV" gives two two-letter groups joined by a dash.
            Assert.Matches("Generated Name : \w\w-\w\w\r?\n.*Name Format = BV-BV", form.txtConsoleOut.Text)
            dictPersonality.Clear()
            For Each sCommand In {"PERS", "PERS", "LSTP"}
                form.txtConsoleOut.Clear()
                form.txtConsole.Text = sCommand
                form.cmdExec.PerformClick()
            Next
            Assert.Equal(2, dictPersonality.Count)
            ' Personality keys start at 1, so two PERS calls fill keys 1 and 2.
            Assert.Contains("Name: " & dictPersonality(2).name, form.txtConsoleOut.Text)
            form.txtConsole.Text = "CLRP"
            form.cmdExec.PerformClick()
            Assert.Empty(dictPersonality)
            ' Each leader's modifiers are those of its own traits alone.
            For i = 1 To 100
                AICore_Race.aiRaceGeneration.createPersonality()
                Assert.InRange(dictPersonality(i).incomeMod, 0, 10)
                Assert.InRange(dictPersonality(i).rpBonus, -5, 10)
            Next
            dictPersonality.Clear()
        Finally
            form.Close()
        End Try
    End Sub
End Class
