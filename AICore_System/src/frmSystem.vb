' Shows a generated star system in a tabbed form and writes it to the database on request.
' FormMode is Shared and is set before the form loads. In GenerateMode, Load runs
' aiSystemGeneration.Generate and then Display, and the New button repeats that same pair. Display
' rebuilds the tab pages from aiSystemGeneration.genSystem: one page per primary star, filled by
' PopulateTab, plus a final wormhole page filled by CreateWormholeTab. Save reads the same
' genSystem and inserts the system row first, then its stars, its bodies and, if one was rolled,
' its wormhole, all keyed by the new system's ID.
Imports AICore_Data
Imports AICore_General
Imports AICore_General.aiGlobals
Imports System.Resources

Public Class frmSystem
    Public Shared Property SystemID As Integer
    ''' <summary>
    ''' Only GenerateMode makes Load generate and display a system; in DisplayMode, Load sets the
    ''' caption texts and nothing else.
    ''' </summary>
    Public Enum mode
        DisplayMode
        GenerateMode
    End Enum

    ''' <summary>
    ''' Backing field for FormMode. Because it is Shared, the mode set before the form is created is
    ''' the one its Load handler reads.
    ''' </summary>
    Private Shared _mode As frmSystem.mode
    Public Shared Property FormMode As frmSystem.mode
        Get
            Return _mode
        End Get
        Set(value As frmSystem.mode)
            _mode = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up the form's captions by bracketed key in the frmSystemStrings resources of this
    ''' assembly, so the UI culture of the thread picks the language.
    ''' </summary>
    Private ReadOnly _locRm As New ResourceManager("AICore_System.frmSystemStrings",
GetType(frmSystem).Assembly)
    Public Shared Property Standalone As Boolean
    ''' <summary>
    ''' These three are Shared and are reassigned on each Display call, so they refer to the form
    ''' that was displayed most recently.
    ''' </summary>
    Private Shared _oForm As Form
    Private Shared _oTab As TabControl.TabPageCollection
    Private Shared _oTabPage As TabPage


    Private Sub frmSystem_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Generation must come before Display, since Display and the tab builders read genSystem
        ' directly.
        If _mode = mode.GenerateMode Then
            aiSystemGeneration.Generate()
            Display()
        Else
        End If

        ' Captions are set after the generate-and-display step, so they are applied in either
        ' mode.
        lblSysName.Text = _locRm.GetString("[SYSNAME]")
        chkName.Text = _locRm.GetString("[GENNAME]")
        lblSysID.Text = _locRm.GetString("[SYSID]")
        lblSysLoc.Text = _locRm.GetString("[SYSLOC]")

        cmdNew.Text = _locRm.GetString("[NEW]")
        cmdSave.Text = _locRm.GetString("[SAVE]")
        cmdCustom.Text = _locRm.GetString("[CUSTOM]")

    End Sub

    ''' <summary>
    ''' Adds five labels to the page at index tabCount - 1, so passing the page count targets the
    ''' last page, the one Display has just appended. Each label is a resource prefix followed by a
    ''' genSystem.wormhole value, placed at x = 58 and stacked 20 pixels apart from y = 13 to y =
    ''' 93.
    ''' </summary>
    Private Sub CreateWormholeTab(tabCount As Integer)
        Dim oText As Label
        Dim oLoc As Point

        oText = New Label With {
            .Name = "lblClassification"
        }
        oLoc.X = 58
        oLoc.Y = 13
        oText.Location = oLoc
        oText.Text = _locRm.GetString("[WHCLASS]") & aiSystemGeneration.genSystem.wormhole.classification
        oText.AutoSize = True

        _oTab(tabCount - 1).Controls.Add(oText)

        oText = New Label With {
            .Name = "lblDistance"
        }
        oLoc.X = 58
        oLoc.Y = 33
        oText.Location = oLoc
        oText.Text = _locRm.GetString("[WHDIST]") & aiSystemGeneration.genSystem.wormhole.distance
        oText.AutoSize = True
        _oTab(tabCount - 1).Controls.Add(oText)

        oText = New Label With {
            .Name = "lblCapacity"
        }
        oLoc.X = 58
        oLoc.Y = 53
        oText.Location = oLoc
        ' Capacity is the only value with resource text on both sides: a prefix, then the number,
        ' then a unit suffix.
        oText.Text = _locRm.GetString("[WHCAP]") & aiSystemGeneration.genSystem.wormhole.capacity & _locRm.GetString("[WHTON]")
        oText.AutoSize = True
        _oTab(tabCount - 1).Controls.Add(oText)

        oText = New Label With {
            .Name = "lblVisibility"
        }
        oLoc.X = 58
        oLoc.Y = 73
        oText.Location = oLoc
        ' Visibility is shown as a percentage by appending a literal % sign to the value.
        oText.Text = _locRm.GetString("[WHVIS]") & aiSystemGeneration.genSystem.wormhole.visibility & "%"
        oText.AutoSize = True
        _oTab(tabCount - 1).Controls.Add(oText)

        oText = New Label With {
            .Name = "lblApproaches"
        }
        oLoc.X = 58
        oLoc.Y = 93
        oText.Location = oLoc
        oText.Text = _locRm.GetString("[WHAPP]") & aiSystemGeneration.genSystem.wormhole.approaches
        oText.AutoSize = True
        _oTab(tabCount - 1).Controls.Add(oText)
    End Sub


    ''' <summary>
    ''' Fills the page at iTabPage with the star's spectrum and a grid of orbits. Pages are 0-based
    ''' and primaries are 1-based, so page 0 shows primary(1). Every star's page lists the whole
    ''' genSystem.orbits array.
    ''' </summary>
    Private Sub PopulateTab(iTabPage As Integer)
        Dim oText As Label
        Dim oGrid As DataGridView
        Dim oLabel As Label

        Dim oLoc As Point

        ' The page index is appended to the control names so that each page's controls stay
        ' distinct, e.g. txtPrimary1 and grdSystem1 on page 1.
        oText = New Label With {
           .Name = "txtPrimary" & iTabPage
            }
        oLoc.X = 58
        oLoc.Y = 13
        oText.Location = oLoc
        oText.Text = aiSystemGeneration.genSystem.primary(iTabPage + 1).spectrum
        oText.AutoSize = True

        ' The grid sits below the Primary row at y = 32 and is sized to fill the rest of the
        ' 817x308 tab page.
        ' No new-record row, so the rows below are the orbits alone and the last orbit shows.
        oGrid = New DataGridView With {
            .Name = "grdSystem" & iTabPage,
            .AllowUserToAddRows = False
            }
        oLoc.X = 3
        oLoc.Y = 32
        oGrid.Location = oLoc
        Dim oSize As Size
        oSize.Width = 814
        oSize.Height = 276
        oGrid.Size = oSize

        Dim iCount, iRow As Integer
        With oGrid.Columns
            .Add("Orbit", "Orbit")
            .Add("Distance", "Distance")
            .Add("PType", "Type")
            .Add("Dia", "Diameter")
            .Add("Size", "Size")
            .Add("Gravity", "Gravity")
            .Add("Atmo", "Atmosphere")
            .Add("AtmoComp", "Atmospheric Composition")
            .Add("OI", "Organic Index")
            .Add("MI", "Mineral Index")
            .Add("Abundance", "Mineral Abundance")
            .Add("EIV", "Exploitation Index")
            .Add("Geo", "Geology")
            .Add("Hydro", "Hydrosphere")
            .Add("HydroPercent", "Hydro %")
            .Add("Bio", "Biosphere")
            .Add("Temp", "Temperature")

        End With

        ' Gives one row per orbit. An upper bound of 5 gives six rows, while an empty array (upper
        ' bound -1) gives none and the loop below is skipped.
        oGrid.RowCount = aiSystemGeneration.genSystem.orbits.GetUpperBound(0) + 1

        For iRow = 0 To oGrid.RowCount - 1
            iCount = 0
            ' Orbit numbers are derived from the row index, not stored, so row 0 reads 1. Sizing
            ' and sort settings are reapplied to each column on every row. Sorting is off so that
            ' row order stays the same as orbit order.
            oGrid(iCount, iRow).Value = iRow + 1
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 1
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).orbitDist
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 2
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).planetType
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 3
            ' Formatted to two decimals with a unit, e.g. 12742 becomes "12,742.00 km" under a
            ' culture that groups thousands with commas.
            oGrid(iCount, iRow).Value = FormatNumber(aiSystemGeneration.genSystem.orbits(iRow).diameter, 2) & " km"
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 4
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).size
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 5
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).gravity
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 6
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).atmosphere
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 7
            ' Composition and gas are joined with no separator, so any spacing must come from the
            ' values themselves.
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).atmoComp & aiSystemGeneration.genSystem.orbits(iRow).atmoGas
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 8
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).organic
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 9
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).mineral
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 10
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).mineralAbundance
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 11
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).exploitationIndex
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 12
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).geology
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 13
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).hydrosphere
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 14
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).hydroPercent
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 15
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).biosphere
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable

            iCount = 16
            oGrid(iCount, iRow).Value = aiSystemGeneration.genSystem.orbits(iRow).temperature
            oGrid.Columns(iCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oGrid.Columns(iCount).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Caption for the spectrum label, placed on the same row at y = 13 but further left at x =
        ' 6.
        oLabel = New Label With {
            .Text = "Primary"
        }
        oLoc.X = 6
        oLoc.Y = 13
        oLabel.Location = oLoc

        ' The spectrum label, the grid and the caption are all added to the page at iTabPage, the
        ' same index the names were built from.
        _oTab(iTabPage).Controls.Add(oText)
        _oTab(iTabPage).Controls.Add(oGrid)
        _oTab(iTabPage).Controls.Add(oLabel)

    End Sub
    ''' <summary>
    ''' Rebuilds every tab from whatever Generate leaves in genSystem, in the same order of calls
    ''' that Load uses.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click

        aiSystemGeneration.Generate()
        Display()
    End Sub


    ''' <summary>
    ''' Stores the displayed system, then closes the form. The order is fixed: the system row is
    ''' created first so that its ID can key every star, body and wormhole row that follows.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim oSystem As New crudSystems
        Dim iSystemNum, iCount As Integer
        Dim oStars As crudStellarPrimary
        Dim oPlanets As crudSystemBodies
        Dim oWorms As crudWormholes

        ' Each crud object takes its column values as keyed entries; key 0 here holds the single
        ' system row.
        With oSystem
            .GameID.Add(0, iGameID)
            .SystemName.Add(0, aiSystemGeneration.genSystem.name)
            .XCoord.Add(0, aiSystemGeneration.genSystem.xCoord)
            .YCoord.Add(0, aiSystemGeneration.genSystem.yCoord)
            .ZCoord.Add(0, aiSystemGeneration.genSystem.zCoord)
            .SystemNumber.Add(0, aiSystemGeneration.genSystem.sysID)
            .CreateSystems()
        End With

        ' Read only after CreateSystems has run. This value is written as the SystemID of every
        ' child row below.
        iSystemNum = oSystem.SystemID(0)

        ' Insert Stars: the primaries fill slots 1 and up, and CreateStellarPrimary writes entry 0,
        ' so each star goes in as entry 0 and is cleared after its insert.
        oStars = New crudStellarPrimary
        ' Starts at 1 to match the 1-based primaries. The hierarchy letters stored here are the
        ' ones Display assigned.
        For iCount = 1 To aiSystemGeneration.genSystem.primary.GetUpperBound(0)
            With oStars
                .Age.Add(0, aiSystemGeneration.genSystem.primary(iCount).stellarAge)
                .Spectrum.Add(0, aiSystemGeneration.genSystem.primary(iCount).spectrum)
                .SystemID.Add(0, iSystemNum)
                .Hierarchy.Add(0, aiSystemGeneration.genSystem.primary(iCount).hierarchy)
                ' Distance is stored as 0 for every star.
                .Distance.Add(0, 0)
                .CreateStellarPrimary()
                .Clear()
            End With
        Next

        ' Insert Planets
        oPlanets = New crudSystemBodies

        ' Unlike the stars, bodies are keyed by orbit index and sent together in one
        ' CreateSystemBodies call after the loop. OrbitalShell records that same 0-based index, so
        ' the first orbit is stored as shell 0.
        For iCount = 0 To aiSystemGeneration.genSystem.orbits.Count - 1
            With oPlanets
                .SystemID.Add(iCount, iSystemNum)
                .PlanetaryType.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).planetType)
                .PlanetSize.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).size)
                .Diameter.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).diameter)
                ' Stores gravityNum, while the grid shows the gravity field.
                .Gravity.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).gravityNum)
                .OrganicIndex.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).organic)
                .MineralIndex.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).mineral)
                .AtmosphericPressure.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).atmosphere)
                ' NumericPressure is stored as 0 for every body.
                .NumericPressure.Add(iCount, 0)
                .HMRating.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).metalRating)
                ' All four category columns receive the same mineralAbundance value; only the
                ' ratings differ.
                .HMCategory.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).mineralAbundance)
                .RadioRating.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).radioRating)
                .RadioCategory.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).mineralAbundance)
                .NMRating.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).nonMetalRating)
                .NMCategory.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).mineralAbundance)
                .IMRating.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).industrialRating)
                .IMCategory.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).mineralAbundance)

                ' Each exploit value is the rating times 10, converted with CInt, which rounds to
                ' the nearest integer; e.g. 2.34 gives 23.4 and is stored as 23.
                .HMExploit.Add(iCount, CInt(aiSystemGeneration.genSystem.orbits(iCount).metalRating * 10))
                .RadioExploit.Add(iCount, CInt(aiSystemGeneration.genSystem.orbits(iCount).radioRating * 10))
                .NMExploit.Add(iCount, CInt(aiSystemGeneration.genSystem.orbits(iCount).nonMetalRating * 10))
                .IMExploit.Add(iCount, CInt(aiSystemGeneration.genSystem.orbits(iCount).industrialRating * 10))

                .Geology.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).geology)
                .Hydrosphere.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).hydrosphere)
                .Biosphere.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).biosphere)
                .Temperature.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).temperature)
                .HydroPercent.Add(iCount, aiSystemGeneration.genSystem.orbits(iCount).hydroPercent)
                ' The exploitation index is rounded to an integer by CInt before storage.
                .EV.Add(iCount, CInt(aiSystemGeneration.genSystem.orbits(iCount).exploitationIndex))
                .OrbitalShell.Add(iCount, iCount)
            End With
        Next

        oPlanets.CreateSystemBodies()

        ' Only a system that rolled a wormhole has one to store.
        If aiSystemGeneration.genSystem.wormhole.distance = 0 Then
            Me.Close()
            Exit Sub
        End If
        ' A single wormhole row, key 0, linked to the new system by iSystemNum.
        oWorms = New crudWormholes
        With oWorms
            .Bearing.Add(0, aiSystemGeneration.genSystem.wormhole.bearing)
            .Classification.Add(0, aiSystemGeneration.genSystem.wormhole.classification)
            .Distance.Add(0, aiSystemGeneration.genSystem.wormhole.distance)
            .SystemID.Add(0, iSystemNum)
            .Approaches.Add(0, aiSystemGeneration.genSystem.wormhole.approaches)
            .Capacity.Add(0, aiSystemGeneration.genSystem.wormhole.capacity)
            .Visibility.Add(0, aiSystemGeneration.genSystem.wormhole.visibility)
            .CreateWormholes()
        End With
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the custom-system form as a separate window and closes this one.
    ''' </summary>
    Private Sub cmdCustom_Click(sender As Object, e As EventArgs) Handles cmdCustom.Click
        Dim oForm As New frmCustomSystem
        oForm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the tabs and header fields from genSystem. It also writes a hierarchy letter into
    ''' each primary when there is more than one star, and Save later stores those letters.
    ''' </summary>
    Private Sub Display()
        Dim iCount As Integer

        _oForm = Me
        ' Wraps the tab control's page collection and then clears it, which removes pages from an
        ' earlier Display before the rebuild. Item(0) is read before the Clear, so the control
        ' must hold at least one page at that point.
        _oTab = New TabControl.TabPageCollection(tabctlSystemList)
        _oTabPage = _oTab.Item(0)
        _oTab.Clear()
        tabctlSystemList.Visible = True

        txtSysName.Text = aiSystemGeneration.genSystem.name
        For iCount = 1 To aiSystemGeneration.genSystem.primary.GetUpperBound(0)
            ' Handles star indices 1 to 4, and each case inserts the page at index iCount - 1. An
            ' index above 4 matches no case and gets no page.
            Select Case iCount
                Case 1
                    ' A single star gets a page named just after the system, and its hierarchy is
                    ' left as is. With two or more stars, the pages are suffixed A to D and the
                    ' same letter is written to hierarchy.
                    If aiSystemGeneration.genSystem.primary.GetUpperBound(0) = 1 Then
                        _oTab.Insert(0, aiSystemGeneration.genSystem.name)
                    Else
                        _oTab.Insert(0, aiSystemGeneration.genSystem.name & " A")
                        aiSystemGeneration.genSystem.primary(iCount).hierarchy = "A"
                    End If
                    PopulateTab(0)
                Case 2
                    _oTab.Insert(1, aiSystemGeneration.genSystem.name & " B")
                    aiSystemGeneration.genSystem.primary(iCount).hierarchy = "B"
                    PopulateTab(1)
                Case 3
                    _oTab.Insert(2, aiSystemGeneration.genSystem.name & " C")
                    aiSystemGeneration.genSystem.primary(iCount).hierarchy = "C"
                    PopulateTab(2)
                Case 4
                    _oTab.Insert(3, aiSystemGeneration.genSystem.name & " D")
                    aiSystemGeneration.genSystem.primary(iCount).hierarchy = "D"
                    PopulateTab(3)
            End Select
        Next
        ' The wormhole page is always appended last, even when no wormhole was rolled. With two
        ' stars, Count becomes 3 after the insert, so CreateWormholeTab fills page index 2.
        _oTab.Insert(_oTab.Count, "Wormholes")
        CreateWormholeTab(_oTab.Count)

        ' Zero-padded formats are used, e.g. a sysID of 7 shows as "007" and a coordinate of 3.14
        ' shows as "03.1".
        txtSysID.Text = Format(aiSystemGeneration.genSystem.sysID, "000")
        txtCoord.Text =
            Format(aiSystemGeneration.genSystem.xCoord, "00.0") & ", " &
            Format(aiSystemGeneration.genSystem.yCoord, "00.0") & ", " &
            Format(aiSystemGeneration.genSystem.zCoord, "00.0")

    End Sub

End Class
