' Lets the user set up a custom star system: a name, an ID limited to the current game's
' SystemMax, X/Y/Z coordinates bounded by the game's CoordMax, and one to four primary stars. Each
' generate button fills its field from aiSystemGeneration, and each coordinate box checks its
' value when it loses focus. Adding or deleting a star changes _primaryCount, resizes
' genSystem.primary to match, and calls Display, which tears down and rebuilds the tabs in
' tabSysBodies, one per star. The name held in _starName drives the tab captions, with A to D
' suffixes once there is more than one star.
Imports AICore_General
Imports AICore_Components
Imports AICore_Data
Imports System.Resources


Public Class frmCustomSystem
#Region "Form controls"
    ''' <summary>
    ''' Strings come from the frmCustomSystemStrings resources in the assembly that holds frmSystem,
    ''' and Localize reads every caption and tooltip through this manager.
    ''' </summary>
    Private ReadOnly _locRm As New ResourceManager("AICore_System.frmCustomSystemStrings", GetType(frmSystem).Assembly)
    ''' <summary>
    ''' These three fields are Shared, so they hold whatever the most recent Display call on any
    ''' instance of this form stored in them.
    ''' </summary>
    Private Shared _oForm As Form
    Private Shared _oTab As TabControl.TabPageCollection
    Private Shared _oTabPage As TabPage
    Private genStar As aiGlobals.star
    ''' <summary>
    ''' The system being built; Display fills in its name and each primary's hierarchy letter.
    ''' </summary>
    Private genSystem As aiGlobals.starSystem
    ''' <summary>
    ''' Number of primary stars, and so of tabs, kept between 1 and 4 by cmdAdd_Click and
    ''' cmdDelete_Click. genSystem.primary is redimensioned with this as its upper bound, so index 0
    ''' is unused and the stars sit at 1 through _primaryCount.
    ''' </summary>
    Private _primaryCount As Integer = 1
    ''' <summary>
    ''' Each tab's orbit grid, which Display puts back on its rebuilt tab.
    ''' </summary>
    Private _starInfo As New List(Of aiStellarSystemInfo)

    ''' <summary>
    ''' Limits the ID to 1 through the game's SystemMax(0), starts the coordinates at the origin,
    ''' and sizes genSystem.primary for the single starting star, giving it an upper bound of 1.
    ''' </summary>
    Private Sub frmCustomSystem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Localize()
        Dim cGame As New crudGames(iGameID)

        nudSysID.Minimum = 1
        nudSysID.Maximum = cGame.SystemMax(0)
        txtXCoord.Text = "0.0"
        txtYCoord.Text = "0.0"
        txtZCoord.Text = "0.0"
        ReDim Preserve genSystem.primary(_primaryCount)
    End Sub


    ''' <summary>
    ''' Fills captions and tooltips from _locRm; the window title reuses the tooltip title string.
    ''' </summary>
    Private Sub Localize()
        lblSysName.Text = _locRm.GetString("[SYSNAME]")
        lblSysID.Text = _locRm.GetString("[SYSID]")
        lblSysLoc.Text = _locRm.GetString("[SYSLOC]")
        Me.Text = _locRm.GetString("[TIPTITLE]")

        With tipCustom
            .ToolTipTitle = _locRm.GetString("[TIPTITLE]")
            .SetToolTip(cmdSysName, _locRm.GetString("[TIPNAME]"))
            .SetToolTip(cmdSysID, _locRm.GetString("[TIPID]"))
            .SetToolTip(cmdX, _locRm.GetString("[TIPX]"))
            .SetToolTip(cmdY, _locRm.GetString("[TIPY]"))
            .SetToolTip(cmdZ, _locRm.GetString("[TIPZ]"))
            .SetToolTip(cmdAdd, _locRm.GetString("[ADD_STAR]"))
            .SetToolTip(cmdDelete, _locRm.GetString("[DELETE_STAR]"))
        End With

        ' Only one tab exists at this point, so only it gets a localized caption; Display later
        ' replaces tab captions with the star name.
        tabSysBodies.TabPages(0).Text = _locRm.GetString("[TAB_A]")
    End Sub

    Private Sub cmdSysName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSysName.Click
        txtSysName.Text = aiSystemGeneration.GetName
    End Sub

    ''' <summary>
    ''' Reads the game's SystemMax(0) and lets aiSystemGeneration pick an ID within it.
    ''' </summary>
    Private Sub cmdSysID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSysID.Click
        Dim iMaxSystems As Integer
        Dim cGame As New crudGames

        cGame.ReadGamesByID(iGameID)
        iMaxSystems = cGame.SystemMax(0)

        nudSysID.Value = aiSystemGeneration.GenSysID(iMaxSystems)
    End Sub

    ''' <summary>
    ''' Each coordinate button asks aiSystemGeneration for a value based on the game's CoordMax(0);
    ''' the Y and Z buttons work the same way.
    ''' </summary>
    Private Sub cmdX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdX.Click
        Dim cGame As New crudGames(iGameID)
        txtXCoord.Text = aiSystemGeneration.GetCoord(cGame.CoordMax(0))
    End Sub

    Private Sub cmdY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdY.Click
        Dim cGame As New crudGames(iGameID)
        txtYCoord.Text = aiSystemGeneration.GetCoord(cGame.CoordMax(0))
    End Sub

    Private Sub cmdZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZ.Click
        Dim cGame As New crudGames(iGameID)
        txtZCoord.Text = aiSystemGeneration.GetCoord(cGame.CoordMax(0))
    End Sub

    ''' <summary>
    ''' The box counts as valid only if its text parses as a Double between minus and plus
    ''' CoordMax(0), inclusive. For example, with CoordMax 100, either 150 or text that does not
    ''' parse turns the box red and pulls focus back, while -100 passes and restores the normal
    ''' colour. The Y and Z handlers repeat this check.
    ''' </summary>
    Private Sub txtXCoord_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtXCoord.LostFocus
        Dim cGame As New crudGames(iGameID)
        Dim dMaxCoord As Double = cGame.CoordMax(0)
        Dim dMinCoord As Double = -cGame.CoordMax(0)
        Dim dValue As Double

        If Not Double.TryParse(txtXCoord.Text, dValue) OrElse (dValue < dMinCoord Or dValue > dMaxCoord) Then
            txtXCoord.BackColor = Color.Red
            txtXCoord.Focus()
        Else
            txtXCoord.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub txtYCoord_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYCoord.LostFocus
        Dim cGame As New crudGames(iGameID)
        Dim dMaxCoord As Double = cGame.CoordMax(0)
        Dim dMinCoord As Double = -cGame.CoordMax(0)
        Dim dValue As Double

        If Not Double.TryParse(txtYCoord.Text, dValue) OrElse (dValue < dMinCoord Or dValue > dMaxCoord) Then
            txtYCoord.BackColor = Color.Red
            txtYCoord.Focus()
        Else
            txtYCoord.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub txtZCoord_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZCoord.LostFocus
        Dim cGame As New crudGames(iGameID)
        Dim dMaxCoord As Double = cGame.CoordMax(0)
        Dim dMinCoord As Double = -cGame.CoordMax(0)
        Dim dValue As Double

        If Not Double.TryParse(txtZCoord.Text, dValue) OrElse (dValue < dMinCoord Or dValue > dMaxCoord) Then
            txtZCoord.BackColor = Color.Red
            txtZCoord.Focus()
        Else
            txtZCoord.BackColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' Renames the existing tabs as the name is typed: a single tab takes the plain name, while two
    ''' to four tabs take the name plus A, B, C and D in order. The name is then stored in _starName
    ''' for Display and cmdAdd_Click.
    ''' </summary>
    Private Sub txtSysName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSysName.TextChanged
        Select Case tabSysBodies.TabPages.Count
            Case 1
                tabSysBodies.TabPages(0).Text = txtSysName.Text
            Case 2
                tabSysBodies.TabPages(0).Text = txtSysName.Text & " A"
                tabSysBodies.TabPages(1).Text = txtSysName.Text & " B"
            Case 3
                tabSysBodies.TabPages(0).Text = txtSysName.Text & " A"
                tabSysBodies.TabPages(1).Text = txtSysName.Text & " B"
                tabSysBodies.TabPages(2).Text = txtSysName.Text & " C"
            Case 4
                tabSysBodies.TabPages(0).Text = txtSysName.Text & " A"
                tabSysBodies.TabPages(1).Text = txtSysName.Text & " B"
                tabSysBodies.TabPages(2).Text = txtSysName.Text & " C"
                tabSysBodies.TabPages(3).Text = txtSysName.Text & " D"
        End Select
        _starName = txtSysName.Text
    End Sub

    ''' <summary>
    ''' Shared, so the last entered name carries over to every instance of this form; it starts as
    ''' Sol.
    ''' </summary>
    Private Shared _starName As String = "Sol"

    ''' <summary>
    ''' An empty name falls back to Sol before the tabs are rebuilt. At four stars the count stays
    ''' the same, but Display still rebuilds the same four tabs.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If String.IsNullOrEmpty(_starName) Then
            _starName = "Sol"
        End If
        txtSysName.Text = _starName
        If _primaryCount < 4 Then
            _primaryCount += 1
            ReDim Preserve genSystem.primary(_primaryCount)
        End If

        Display()
    End Sub

    ''' <summary>
    ''' Removes only the last star, and with one star left the count stays at 1. Display then drops
    ''' the last tab, and that tab's grid in _starInfo is not reattached.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If _primaryCount > 1 Then
            _primaryCount -= 1
            ReDim Preserve genSystem.primary(_primaryCount)
        End If
        Display()
    End Sub

    ''' <summary>
    ''' Reuses the grid saved for this tab index when Display found one, and otherwise creates a new
    ''' grid. Either way, the grid is placed at the tab's top left at 810 by 254 with its add and
    ''' delete controls shown.
    ''' </summary>
    Private Sub PopulateTab(ByVal iTabPage As Integer)
        Dim sysInfo As aiStellarSystemInfo = If(iTabPage < _starInfo.Count, _starInfo(iTabPage), New aiStellarSystemInfo)
        sysInfo.Location = New Point(0, 0)
        sysInfo.Size = New Size(810, 254)
        sysInfo.AddDelVisible = True
        tabSysBodies.TabPages(iTabPage).Controls.Add(sysInfo)
    End Sub

    ''' <summary>
    ''' Rebuilds every tab from scratch, in this order: save each tab's grid, clear the tabs, then
    ''' insert one tab per star and hand each its grid back.
    ''' </summary>
    Private Sub Display()
        _oForm = Me
        ' The collection wraps tabSysBodies itself, so Clear and Insert change the visible tabs.
        ' Each rebuilt page gets back its star's aiStellarSystemInfo, so what was entered stays;
        ' only a new star gets a new one.
        _starInfo = tabSysBodies.TabPages.Cast(Of TabPage).Select(Function(p) p.Controls.OfType(Of aiStellarSystemInfo).First()).ToList()
        _oTab = New TabControl.TabPageCollection(tabSysBodies)
        _oTabPage = _oTab(0)
        _oTab.Clear()

        tabSysBodies.Visible = True
        ' Setting this text fires txtSysName_TextChanged while no tabs exist, so that handler
        ' renames nothing here; the captions come from the Insert calls below.
        txtSysName.Text = _starName
        genSystem.name = _starName

        ' Tabs are inserted in order at index iTab - 1, so each insert lands at the end. With
        ' _primaryCount 2 and the name Sol, the tabs become Sol A and Sol B, and primary(1) and
        ' primary(2) get hierarchy A and B. With one star the tab is just Sol and no hierarchy
        ' letter is set.
        For iTab As Integer = 1 To _primaryCount
            Select Case iTab
                Case 1
                    If _primaryCount > 1 Then
                        _oTab.Insert(0, _starName & " A")
                        genSystem.primary(iTab).hierarchy = "A"
                    Else
                        _oTab.Insert(0, _starName)
                    End If
                    PopulateTab(0)
                Case 2
                    _oTab.Insert(1, _starName & " B")
                    genSystem.primary(iTab).hierarchy = "B"
                    PopulateTab(1)
                Case 3
                    _oTab.Insert(2, _starName & " C")
                    genSystem.primary(iTab).hierarchy = "C"
                    PopulateTab(2)
                Case 4
                    _oTab.Insert(3, _starName & " D")
                    genSystem.primary(iTab).hierarchy = "D"
                    PopulateTab(3)
            End Select
        Next
    End Sub

#End Region
End Class
