' Lets a user lay out a stellar system's orbits in the dgvOrbits grid, one row per orbit numbered
' from 1. Loading and each add fill every row with default values. The add and delete buttons grow
' or shrink the grid from its end. Choosing a planet type makes the change handler set that row's
' Size cell, which is rolled through GetSize for Hothouse (V).
Imports AICore_General

Public Class aiStellarSystemInfo
    Public Enum gridColumns
        Orbit
        Distance
        PlanetType
        Diameter
        Size
        Gravity
        Atmosphere
        AtmoComp
        OI
        MI
        Abundance
        EV
        Geology
        Hydrosphere
        HydroPercent
        Biosphere
        Temperature
    End Enum

    Public Property OrbitInfo As aiGlobals.planet

    Public Property GridScrollBars As ScrollBars

    Public Property AddDelVisible As Boolean

    Private _iOrbits As Integer


    Private Sub StellarSystemInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dgvOrbits.Dock = DockStyle.Fill
        ' The grid starts with one orbit, and the add and delete handlers keep _iOrbits equal to
        ' the row count.
        dgvOrbits.RowCount = 1
        _iOrbits = 1
        FillPresets()

        dgvOrbits.ScrollBars = ScrollBars.Both


        cmdAdd.Visible = AddDelVisible
        cmdDelete.Visible = AddDelVisible

        ' With only the starting row, delete stays disabled so the grid cannot be emptied.
        If dgvOrbits.RowCount = 1 Then
            cmdDelete.Enabled = False
        Else
            cmdDelete.Enabled = True
        End If

    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        dgvOrbits.RowCount += 1
        _iOrbits += 1
        If dgvOrbits.RowCount = 1 Then
            cmdDelete.Enabled = False
        Else
            cmdDelete.Enabled = True
        End If
        ' FillPresets rewrites every row, not just the new one, so each add resets planet type,
        ' gravity and atmosphere composition in earlier rows to their defaults.
        FillPresets()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' At one row the click only disables the button. Otherwise it drops the last row and
        ' renumbers the rest, so orbits stay 1 to n.
        If dgvOrbits.RowCount = 1 Then
            cmdDelete.Enabled = False
        Else
            cmdDelete.Enabled = True
            dgvOrbits.RowCount -= 1
            _iOrbits -= 1
            RenumberOrbits()
        End If
    End Sub

    ''' <summary>
    ''' Setting PlanetType to Empty here also raises CellValueChanged, which clears that row's Size
    ''' cell.
    ''' </summary>
    Private Sub FillPresets()
        Dim i As Integer

        For i = 0 To dgvOrbits.RowCount - 1
            'Orbit
            dgvOrbits.Item(gridColumns.Orbit, i).Value = i + 1
            'Planet Type
            ' Combo cell values must match their column's item strings exactly, or the grid raises
            ' a DataError.
            dgvOrbits.Item(gridColumns.PlanetType, i).Value = "Empty"
            'Gravity
            dgvOrbits.Item(gridColumns.Gravity, i).Value = "Microgravity (< 0.1g)"
            'Atmo Comp
            dgvOrbits.Item(gridColumns.AtmoComp, i).Value = "Vacuum"
        Next

    End Sub

    Private Sub RenumberOrbits()
        Dim i As Integer

        'Reorder list
        For i = 0 To dgvOrbits.RowCount - 1
            'Orbit
            dgvOrbits.Item(gridColumns.Orbit, i).Value = i + 1
        Next

    End Sub

    Private Sub dgvOrbits_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOrbits.CellValueChanged

        Dim iCol As Integer
        Dim iRow As Integer
        'First - is this cell in a planet row?
        If IsNothing(e) Then Exit Sub
        iRow = e.RowIndex
        ' Header changes arrive with a row index of -1 and are ignored.
        If iRow < 0 Then Exit Sub

        iCol = e.ColumnIndex

        'Second - what column are we changing?
        Select Case iCol
            Case gridColumns.PlanetType
                'If this cell is a Planet Type cell, change the entire row per type.
                Select Case dgvOrbits(iCol, iRow).Value
                    Case "Empty"
                        iCol = gridColumns.Size
                        ' Writing Size raises CellValueChanged again for the Size column, which
                        ' matches no case and stops there.
                        dgvOrbits(iCol, iRow).Value = ""
                    Case "Hothouse (V)"
                        iCol = gridColumns.Size
                        dgvOrbits(iCol, iRow).Value = GetSize(0)

                End Select

        End Select

    End Sub


    Private Function GetSize(ByVal modifier As Integer) As Object

        Dim sizeDice As New aiDice(100, 1, modifier)
        Dim roll As Integer
        Dim sizeName As String = ""
        roll = sizeDice.Roll
        ' The bands are 1–20, 21–45, 46–70, 71–85, 86–95 and 96 up. A roll of 50 gives Medium, and
        ' a roll below 1 matches no band and returns the initial empty name.
        If roll >= 1 And roll <= 20 Then
            sizeName = "Very Small"
        ElseIf roll >= 21 And roll <= 45 Then
            sizeName = "Small"
        ElseIf roll >= 46 And roll <= 70 Then
            sizeName = "Medium"
        ElseIf roll >= 71 And roll <= 85 Then
            sizeName = "Large"
        ElseIf roll >= 86 And roll <= 95 Then
            sizeName = "Very Large"
        ElseIf roll >= 96 Then
            sizeName = "Giant"
        End If

        Return sizeName

    End Function

End Class
