<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aiStellarSystemInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblApproaches = New System.Windows.Forms.Label()
        Me.lblVisibility = New System.Windows.Forms.Label()
        Me.lblCapacity = New System.Windows.Forms.Label()
        Me.lblDistance = New System.Windows.Forms.Label()
        Me.lblClassification = New System.Windows.Forms.Label()
        Me.lblSpectrum = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.dgvOrbits = New System.Windows.Forms.DataGridView()
        Me.cOrbit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDistance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPlanetType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cDiameter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cGravity = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cAtmosphere = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cAtmoComp = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cOrganicIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMineralIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMineralAbundance = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cEV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cGeology = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cHydrosphere = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cHydroPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cBiosphere = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cTemperature = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Dim lblWormhole As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dgvOrbits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblWormhole
        '
        lblWormhole.Anchor = System.Windows.Forms.AnchorStyles.Left
        lblWormhole.AutoSize = True
        lblWormhole.Location = New System.Drawing.Point(603, 3)
        lblWormhole.Name = "lblWormhole"
        lblWormhole.Size = New System.Drawing.Size(110, 13)
        lblWormhole.TabIndex = 2
        lblWormhole.Text = "Wormhole Information"
        '
        'Label1
        '
        Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(3, 3)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(71, 13)
        Label1.TabIndex = 0
        Label1.Text = "Classification:"
        '
        'Label2
        '
        Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(3, 23)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(52, 13)
        Label2.TabIndex = 1
        Label2.Text = "Distance:"
        '
        'Label3
        '
        Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(3, 43)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(51, 13)
        Label3.TabIndex = 2
        Label3.Text = "Capacity:"
        '
        'Label4
        '
        Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(3, 63)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(46, 13)
        Label4.TabIndex = 3
        Label4.Text = "Visibility:"
        '
        'Label5
        '
        Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(3, 83)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(67, 13)
        Label5.TabIndex = 4
        Label5.Text = "Approaches:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSpectrum, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(lblWormhole, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 320)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblApproaches, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblVisibility, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCapacity, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDistance, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Label2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Label3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Label4, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Label5, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblClassification, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(603, 23)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(194, 274)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblApproaches
        '
        Me.lblApproaches.AutoSize = True
        Me.lblApproaches.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblApproaches.Location = New System.Drawing.Point(100, 80)
        Me.lblApproaches.Name = "lblApproaches"
        Me.lblApproaches.Size = New System.Drawing.Size(91, 20)
        Me.lblApproaches.TabIndex = 9
        '
        'lblVisibility
        '
        Me.lblVisibility.AutoSize = True
        Me.lblVisibility.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVisibility.Location = New System.Drawing.Point(100, 60)
        Me.lblVisibility.Name = "lblVisibility"
        Me.lblVisibility.Size = New System.Drawing.Size(91, 20)
        Me.lblVisibility.TabIndex = 8
        '
        'lblCapacity
        '
        Me.lblCapacity.AutoSize = True
        Me.lblCapacity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCapacity.Location = New System.Drawing.Point(100, 40)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.Size = New System.Drawing.Size(91, 20)
        Me.lblCapacity.TabIndex = 7
        '
        'lblDistance
        '
        Me.lblDistance.AutoSize = True
        Me.lblDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDistance.Location = New System.Drawing.Point(100, 20)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.Size = New System.Drawing.Size(91, 20)
        Me.lblDistance.TabIndex = 6
        '
        'lblClassification
        '
        Me.lblClassification.AutoSize = True
        Me.lblClassification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblClassification.Location = New System.Drawing.Point(100, 0)
        Me.lblClassification.Name = "lblClassification"
        Me.lblClassification.Size = New System.Drawing.Size(91, 20)
        Me.lblClassification.TabIndex = 5
        '
        'lblSpectrum
        '
        Me.lblSpectrum.AutoSize = True
        Me.lblSpectrum.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSpectrum.Location = New System.Drawing.Point(3, 0)
        Me.lblSpectrum.Name = "lblSpectrum"
        Me.lblSpectrum.Size = New System.Drawing.Size(0, 20)
        Me.lblSpectrum.TabIndex = 1
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.cmdAdd, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdDelete, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.dgvOrbits, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 23)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(594, 274)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(517, 3)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(74, 24)
        Me.cmdAdd.TabIndex = 0
        Me.cmdAdd.Text = "Add Orbit"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(517, 33)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(74, 23)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "Delete Orbit"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'dgvOrbits
        '
        Me.dgvOrbits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrbits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cOrbit, Me.cDistance, Me.cPlanetType, Me.cDiameter, Me.cSize, Me.cGravity, Me.cAtmosphere, Me.cAtmoComp, Me.cOrganicIndex, Me.cMineralIndex, Me.cMineralAbundance, Me.cEV, Me.cGeology, Me.cHydrosphere, Me.cHydroPercent, Me.cBiosphere, Me.cTemperature})
        Me.dgvOrbits.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvOrbits.Location = New System.Drawing.Point(3, 3)
        Me.dgvOrbits.Name = "dgvOrbits"
        Me.TableLayoutPanel3.SetRowSpan(Me.dgvOrbits, 3)
        Me.dgvOrbits.Size = New System.Drawing.Size(508, 268)
        Me.dgvOrbits.TabIndex = 2
        '
        'cOrbit
        '
        Me.cOrbit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cOrbit.HeaderText = "Orbit"
        Me.cOrbit.Name = "cOrbit"
        Me.cOrbit.ReadOnly = True
        Me.cOrbit.Width = 54
        '
        'cDistance
        '
        Me.cDistance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cDistance.HeaderText = "Distance"
        Me.cDistance.Name = "cDistance"
        Me.cDistance.Width = 74
        '
        'cPlanetType
        '
        Me.cPlanetType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cPlanetType.HeaderText = "Planet Type"
        Me.cPlanetType.Items.AddRange(New Object() {"Empty", "Hothouse (V)", "Terrestrial (T)", "Barren (B)", "Ice (F)", "Asteroid Type-M", "Asteroid Type-S", "Asteroid Type-C", "Asteroid Type-I", "Gas Giant"})
        Me.cPlanetType.Name = "cPlanetType"
        Me.cPlanetType.Width = 70
        '
        'cDiameter
        '
        Me.cDiameter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cDiameter.HeaderText = "Diameter"
        Me.cDiameter.Name = "cDiameter"
        Me.cDiameter.Width = 74
        '
        'cSize
        '
        Me.cSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cSize.HeaderText = "Size"
        Me.cSize.Name = "cSize"
        Me.cSize.Width = 52
        '
        'cGravity
        '
        Me.cGravity.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cGravity.HeaderText = "Gravity"
        Me.cGravity.Items.AddRange(New Object() {"Microgravity (< 0.1g)", "Very Low (0.1 - 0.5g)", "Low (0.5 - 0.8g)", "Standard (0.8 - 1.2g)", "High (1.2 - 2.0g)", "Very High (2.0 - 4.0g)", "Extreme (> 4.0g)"})
        Me.cGravity.Name = "cGravity"
        Me.cGravity.Width = 46
        '
        'cAtmosphere
        '
        Me.cAtmosphere.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cAtmosphere.HeaderText = "Atmosphere"
        Me.cAtmosphere.Name = "cAtmosphere"
        Me.cAtmosphere.ReadOnly = True
        Me.cAtmosphere.Width = 88
        '
        'cAtmoComp
        '
        Me.cAtmoComp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cAtmoComp.HeaderText = "Atmo Comp"
        Me.cAtmoComp.Items.AddRange(New Object() {"Carbon Dioxide", "Hydrogen", "Oxygen", "Nitrogen", "Methane", "Sulfur Dioxide", "Vaporous Dihydrous Monoxide", "Vacuum"})
        Me.cAtmoComp.Name = "cAtmoComp"
        Me.cAtmoComp.Width = 67
        '
        'cOrganicIndex
        '
        Me.cOrganicIndex.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cOrganicIndex.HeaderText = "OI"
        Me.cOrganicIndex.Name = "cOrganicIndex"
        Me.cOrganicIndex.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cOrganicIndex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cOrganicIndex.Width = 24
        '
        'cMineralIndex
        '
        Me.cMineralIndex.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cMineralIndex.HeaderText = "MI"
        Me.cMineralIndex.Name = "cMineralIndex"
        Me.cMineralIndex.Width = 44
        '
        'cMineralAbundance
        '
        Me.cMineralAbundance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cMineralAbundance.HeaderText = "Abundance"
        Me.cMineralAbundance.Items.AddRange(New Object() {"Scarce", "Little", "Normal", "Abundant", "Motherlode"})
        Me.cMineralAbundance.Name = "cMineralAbundance"
        Me.cMineralAbundance.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cMineralAbundance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.cMineralAbundance.Width = 87
        '
        'cEV
        '
        Me.cEV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cEV.HeaderText = "EV"
        Me.cEV.Name = "cEV"
        Me.cEV.Width = 46
        '
        'cGeology
        '
        Me.cGeology.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cGeology.HeaderText = "Geology"
        Me.cGeology.Items.AddRange(New Object() {"Very Flat", "Flat", "Standard", "Rugged", "Very Rugged"})
        Me.cGeology.Name = "cGeology"
        Me.cGeology.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cGeology.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.cGeology.Width = 71
        '
        'cHydrosphere
        '
        Me.cHydrosphere.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cHydrosphere.HeaderText = "Hydrosphere"
        Me.cHydrosphere.Items.AddRange(New Object() {"No Water", "Arid", "Dry", "Wet", "Very Wet"})
        Me.cHydrosphere.Name = "cHydrosphere"
        Me.cHydrosphere.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cHydrosphere.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.cHydrosphere.Width = 92
        '
        'cHydroPercent
        '
        Me.cHydroPercent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cHydroPercent.HeaderText = "Hydro %"
        Me.cHydroPercent.Name = "cHydroPercent"
        Me.cHydroPercent.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cHydroPercent.Width = 71
        '
        'cBiosphere
        '
        Me.cBiosphere.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cBiosphere.HeaderText = "Biosphere"
        Me.cBiosphere.Items.AddRange(New Object() {"No Life", "Very Scarce", "Scarce", "Abundant", "Prolific"})
        Me.cBiosphere.Name = "cBiosphere"
        Me.cBiosphere.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cBiosphere.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.cBiosphere.Width = 79
        '
        'cTemperature
        '
        Me.cTemperature.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cTemperature.HeaderText = "Temperature"
        Me.cTemperature.Items.AddRange(New Object() {"Frigid", "Cold", "Temperate", "Warm", "Hot"})
        Me.cTemperature.Name = "cTemperature"
        Me.cTemperature.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cTemperature.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'aiStellarSystemInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "StellarSystemInfo"
        Me.Size = New System.Drawing.Size(800, 375)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.dgvOrbits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents lblSpectrum As Label
    Friend WithEvents lblApproaches As Label
    Friend WithEvents lblVisibility As Label
    Friend WithEvents lblCapacity As Label
    Friend WithEvents lblDistance As Label
    Friend WithEvents lblClassification As Label
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cmdDelete As Button
    Friend WithEvents dgvOrbits As DataGridView
    Friend WithEvents cOrbit As DataGridViewTextBoxColumn
    Friend WithEvents cDistance As DataGridViewTextBoxColumn
    Friend WithEvents cPlanetType As DataGridViewComboBoxColumn
    Friend WithEvents cDiameter As DataGridViewTextBoxColumn
    Friend WithEvents cSize As DataGridViewTextBoxColumn
    Friend WithEvents cGravity As DataGridViewComboBoxColumn
    Friend WithEvents cAtmosphere As DataGridViewTextBoxColumn
    Friend WithEvents cAtmoComp As DataGridViewComboBoxColumn
    Friend WithEvents cOrganicIndex As DataGridViewTextBoxColumn
    Friend WithEvents cMineralIndex As DataGridViewTextBoxColumn
    Friend WithEvents cMineralAbundance As DataGridViewComboBoxColumn
    Friend WithEvents cEV As DataGridViewTextBoxColumn
    Friend WithEvents cGeology As DataGridViewComboBoxColumn
    Friend WithEvents cHydrosphere As DataGridViewComboBoxColumn
    Friend WithEvents cHydroPercent As DataGridViewTextBoxColumn
    Friend WithEvents cBiosphere As DataGridViewComboBoxColumn
    Friend WithEvents cTemperature As DataGridViewComboBoxColumn
End Class
