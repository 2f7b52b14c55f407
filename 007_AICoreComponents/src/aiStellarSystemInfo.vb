Imports AICore_General

Public Class aiStellarSystemInfo
    ''' <summary>
    ''' Values are used as column indexes, so this order must match the column order added in the
    ''' designer.
    ''' </summary>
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
        dgvOrbits.RowCount = 1
        _iOrbits = 1
        FillPresets()

        dgvOrbits.ScrollBars = ScrollBars.Both


        cmdAdd.Visible = AddDelVisible
        cmdDelete.Visible = AddDelVisible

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
        FillPresets()
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' At least one orbit always remains; the button stays disabled until an orbit is added.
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
    ''' Every row is rewritten, so adding an orbit resets all earlier rows' type, gravity and
    ''' composition to the defaults.
    ''' </summary>
    Private Sub FillPresets()
        Dim i As Integer
        Dim n As Integer

        For i = 0 To dgvOrbits.RowCount - 1
            'Orbit
            n = gridColumns.Orbit
            dgvOrbits.Item(n, i).Value = i + 1
            'Planet Type
            n = gridColumns.PlanetType
            ' Combo cell values must match their column's item strings exactly, or the grid raises
            ' a DataError.
            dgvOrbits.Item(n, i).Value = "Empty"
            'Gravity
            n = gridColumns.Gravity
            dgvOrbits.Item(n, i).Value = "Microgravity (< 0.1g)"
            'Atmo Comp
            n = gridColumns.AtmoComp
            dgvOrbits.Item(n, i).Value = "Vacuum"
        Next

    End Sub

    Private Sub RenumberOrbits()
        Dim i As Integer

        'Reorder list
        For i = 0 To dgvOrbits.RowCount - 1
            'Orbit - Column 0
            dgvOrbits.Item(0, i).Value = i + 1
        Next

    End Sub

    Private Sub dgvOrbits_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOrbits.CellValueChanged

        Dim iCol As Integer
        Dim iRow As Integer
        'First - is this cell in a planet row?
        If IsNothing(e) Then Exit Sub
        iRow = e.RowIndex
        If iRow < 0 Then Exit Sub

        iCol = e.ColumnIndex

        'Second - what column are we changing?
        Select Case iCol
            Case gridColumns.PlanetType
                'If this cell is a Planet Type cell, change the entire row per type.
                Select Case dgvOrbits(iCol, iRow).Value
                    Case "Empty"
                        iCol = gridColumns.Size
                        dgvOrbits(iCol, iRow).Value = ""
                    Case "Hothouse (V)"
                        iCol = gridColumns.Size
                        dgvOrbits(iCol, iRow).Value = GetSize(0)

                End Select

        End Select

    End Sub


    Private Function GetSize(ByVal modifier As Integer) As Object

        Dim dZ As New aiDice(100, 1, modifier)
        Dim z As Integer
        Dim planet As String = ""
        z = dZ.Roll
        ' A roll below 1 matches no band and returns an empty string; 96 and above is always
        ' Giant.
        If z >= 1 And z <= 20 Then
            planet = "Very Small"
        ElseIf z >= 21 And z <= 45 Then
            planet = "Small"
        ElseIf z >= 46 And z <= 70 Then
            planet = "Medium"
        ElseIf z >= 71 And z <= 85 Then
            planet = "Large"
        ElseIf z >= 86 And z <= 95 Then
            planet = "Very Large"
        ElseIf z >= 96 Then
            planet = "Giant"
        End If

        Return planet

    End Function

End Class
