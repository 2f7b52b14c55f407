Imports AICore_General
Imports AICore_Data

''' <summary>
''' Shows the race whose ID RaceID names, as it is stored: its Races row, its atmosphere by name and
''' its traits. RaceID is Shared because the callers set it on the class before showing the form.
''' </summary>
Public Class frmViewRace
    Inherits System.Windows.Forms.Form

    Public Shared Property RaceID As Integer

    Friend WithEvents lstRace As ListView
    Friend WithEvents cmdClose As Button

    Public Sub New()
        ' Details view with two columns turns each AddField call into one Field/Value row.
        lstRace = New ListView With {.View = View.Details, .Dock = DockStyle.Fill, .FullRowSelect = True}
        lstRace.Columns.Add("Field", 140)
        lstRace.Columns.Add("Value", 260)
        cmdClose = New Button With {.Text = "&Close", .Dock = DockStyle.Bottom}
        Me.Text = "Race Details"
        Me.ClientSize = New Size(420, 520)
        ' lstRace is added before cmdClose, so the button is docked to the bottom first and the
        ' list fills the remaining space.
        Me.Controls.Add(lstRace)
        Me.Controls.Add(cmdClose)
        ' With CancelButton set, pressing Esc closes the form through cmdClose.
        Me.CancelButton = cmdClose
    End Sub

    Private Sub frmViewRace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim oRace As New crudRaces
        oRace.ReadRacesByID(RaceID)
        ' No rows read for RaceID means the lookups below would index an empty list, so the form
        ' shows one message row and stops.
        If oRace.RaceName.Count = 0 Then
            AddField("Race", "No race with ID " & RaceID)
            Exit Sub
        End If
        Dim oAtmosphere As New crudAtmosphere
        oAtmosphere.ReadAtmosphereByID(oRace.Atmosphere(0))
        Dim oTraits As New crudRacialTraits
        oTraits.ReadRacialTraitsByID(RaceID)

        Me.Text = "Race Details - " & oRace.RaceName(0)
        AddField("Race ID", oRace.RaceID(0))
        AddField("Name", oRace.RaceName(0))
        AddField("Plural", oRace.RacePlural(0))
        AddField("Adjective", oRace.RaceAdjective(0))
        AddField("Aggressiveness", oRace.Aggressiveness(0))
        AddField("Arrogance", oRace.Arrogance(0))
        AddField("Willpower", oRace.Willpower(0))
        AddField("Xenophobia", oRace.Xenophobia(0))
        ' When no atmosphere row matches, the raw atmosphere ID is shown as text instead.
        AddField("Atmosphere", If(oAtmosphere.Name.Count > 0, oAtmosphere.Name(0), CStr(oRace.Atmosphere(0))))
        ' GovtScope is used directly as an index, so it must be 0 to 3. For example, 2 shows
        ' "State/Clan". GovtMod below follows the same rule.
        AddField("Government Scope", {"Individual", "Tribal", "State/Clan", "Nation"}(oRace.GovtScope(0)))
        AddField("Government Modifier", {"Representative", "Theocracy", "Personal", "Consciousness"}(oRace.GovtMod(0)))
        AddField("Research Modifier", oRace.ResearchMod(0))
        AddField("Intelligence Modifier", oRace.IntelMod(0))
        AddField("Ground Combat Modifier", oRace.GroundMod(0))
        AddField("Space Combat Modifier", oRace.SpaceMod(0))
        ' The "0%" format multiplies by 100, so a stored 0.25 is shown as "25%".
        AddField("Tax Rate", Format(oRace.TaxRate(0), "0%"))
        ' Any nonzero IsPlayer value is shown as True.
        AddField("Player Race", oRace.IsPlayer(0) <> 0)
        AddField("Colour", oRace.RaceColor(0))
        AddField("Name Pattern", oRace.NamePattern(0))
        AddField("Picture", oRace.ImageName(0))
        For Each sTrait As String In oTraits.Trait.Values
            AddField("Trait", sTrait)
        Next
    End Sub

    Private Sub AddField(sField As String, oValue As Object)
        lstRace.Items.Add(New ListViewItem({sField, CStr(oValue)}))
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
