<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEconomics
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Outpost")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Small Colony")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Colony")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Large Colony")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Small Core")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Core")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Large Core")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Very Large Core")
        Me.tabEcon = New System.Windows.Forms.TabControl()
        Me.pgColony = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.pgLedger = New System.Windows.Forms.TabPage()
        Me.grdLedger = New System.Windows.Forms.DataGridView()
        Me.lineDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lineTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lineItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lineCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnUpateLine = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.pgFacility = New System.Windows.Forms.TabPage()
        Me.pgPersonality = New System.Windows.Forms.TabPage()
        Me.grdHistory = New System.Windows.Forms.DataGridView()
        Me.histStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.histEnd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.histFacility = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdPersonalities = New System.Windows.Forms.DataGridView()
        Me.persName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persAge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persWill = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persArr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persAgg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persXeno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persIntel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persStr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persPT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persPT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.persNeg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPattern = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnSavePers = New System.Windows.Forms.Button()
        Me.btnCreatePers = New System.Windows.Forms.Button()
        Me.lblTraits = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblWillpower = New System.Windows.Forms.Label()
        Me.lblArrogance = New System.Windows.Forms.Label()
        Me.lblAggressiveness = New System.Windows.Forms.Label()
        Me.lblXenophobia = New System.Windows.Forms.Label()
        Me.lblIntelligence = New System.Windows.Forms.Label()
        Me.lblStrength = New System.Windows.Forms.Label()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pgTeam = New System.Windows.Forms.TabPage()
        Me.grdTeams = New System.Windows.Forms.DataGridView()
        Me.teamName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.teamType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.teamLeader = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.teamRating = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTeamName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblRating = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.btnSaveTeam = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboLeader = New System.Windows.Forms.ComboBox()
        Me.btnDelTeam = New System.Windows.Forms.Button()
        Me.btnAddTeam = New System.Windows.Forms.Button()
        Me.pgTacIntel = New System.Windows.Forms.TabPage()
        Me.pgStratIntel = New System.Windows.Forms.TabPage()
        Me.tipEconomics = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkNormalize = New System.Windows.Forms.CheckBox()
        Me.tabEcon.SuspendLayout()
        Me.pgColony.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pgLedger.SuspendLayout()
        CType(Me.grdLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgPersonality.SuspendLayout()
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPersonalities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgTeam.SuspendLayout()
        CType(Me.grdTeams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabEcon
        '
        Me.tabEcon.Controls.Add(Me.pgColony)
        Me.tabEcon.Controls.Add(Me.pgLedger)
        Me.tabEcon.Controls.Add(Me.pgFacility)
        Me.tabEcon.Controls.Add(Me.pgPersonality)
        Me.tabEcon.Controls.Add(Me.pgTeam)
        Me.tabEcon.Controls.Add(Me.pgTacIntel)
        Me.tabEcon.Controls.Add(Me.pgStratIntel)
        Me.tabEcon.Location = New System.Drawing.Point(5, 6)
        Me.tabEcon.Name = "tabEcon"
        Me.tabEcon.SelectedIndex = 0
        Me.tabEcon.Size = New System.Drawing.Size(872, 659)
        Me.tabEcon.TabIndex = 0
        '
        'pgColony
        '
        Me.pgColony.Controls.Add(Me.SplitContainer1)
        Me.pgColony.Location = New System.Drawing.Point(4, 22)
        Me.pgColony.Name = "pgColony"
        Me.pgColony.Padding = New System.Windows.Forms.Padding(3)
        Me.pgColony.Size = New System.Drawing.Size(864, 633)
        Me.pgColony.TabIndex = 0
        Me.pgColony.Text = "Colonies"
        Me.pgColony.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(858, 627)
        Me.SplitContainer1.SplitterDistance = 286
        Me.SplitContainer1.TabIndex = 0
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(-3, -3)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Outpost"
        TreeNode1.Text = "Outpost"
        TreeNode2.Name = "SmallColony"
        TreeNode2.Text = "Small Colony"
        TreeNode3.Name = "Colony"
        TreeNode3.Text = "Colony"
        TreeNode4.Name = "LargeColony"
        TreeNode4.Text = "Large Colony"
        TreeNode5.Name = "SmallCore"
        TreeNode5.Text = "Small Core"
        TreeNode6.Name = "Core"
        TreeNode6.Text = "Core"
        TreeNode7.Name = "LargeCore"
        TreeNode7.Text = "Large Core"
        TreeNode8.Name = "VLCore"
        TreeNode8.Text = "Very Large Core"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8})
        Me.TreeView1.Size = New System.Drawing.Size(294, 629)
        Me.TreeView1.TabIndex = 0
        '
        'pgLedger
        '
        Me.pgLedger.Controls.Add(Me.grdLedger)
        Me.pgLedger.Location = New System.Drawing.Point(4, 22)
        Me.pgLedger.Name = "pgLedger"
        Me.pgLedger.Padding = New System.Windows.Forms.Padding(3)
        Me.pgLedger.Size = New System.Drawing.Size(864, 633)
        Me.pgLedger.TabIndex = 6
        Me.pgLedger.Text = "Ledger"
        Me.pgLedger.UseVisualStyleBackColor = True
        '
        'grdLedger
        '
        Me.grdLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLedger.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.lineDate, Me.lineTime, Me.lineItem, Me.lineCost, Me.btnUpateLine})
        Me.grdLedger.Location = New System.Drawing.Point(3, 3)
        Me.grdLedger.Name = "grdLedger"
        Me.grdLedger.Size = New System.Drawing.Size(855, 624)
        Me.grdLedger.TabIndex = 0
        '
        'lineDate
        '
        Me.lineDate.HeaderText = "Date"
        Me.lineDate.Name = "lineDate"
        Me.lineDate.ReadOnly = True
        '
        'lineTime
        '
        Me.lineTime.HeaderText = "Time"
        Me.lineTime.Name = "lineTime"
        Me.lineTime.ReadOnly = True
        '
        'lineItem
        '
        Me.lineItem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.lineItem.HeaderText = "Item"
        Me.lineItem.Name = "lineItem"
        Me.lineItem.ReadOnly = True
        '
        'lineCost
        '
        Me.lineCost.HeaderText = "Cost"
        Me.lineCost.Name = "lineCost"
        Me.lineCost.ReadOnly = True
        '
        'btnUpateLine
        '
        Me.btnUpateLine.HeaderText = "Update Row"
        Me.btnUpateLine.Name = "btnUpateLine"
        Me.btnUpateLine.Text = "..."
        '
        'pgFacility
        '
        Me.pgFacility.Location = New System.Drawing.Point(4, 22)
        Me.pgFacility.Name = "pgFacility"
        Me.pgFacility.Padding = New System.Windows.Forms.Padding(3)
        Me.pgFacility.Size = New System.Drawing.Size(864, 633)
        Me.pgFacility.TabIndex = 1
        Me.pgFacility.Text = "Facilities"
        Me.pgFacility.UseVisualStyleBackColor = True
        '
        'pgPersonality
        '
        Me.pgPersonality.Controls.Add(Me.chkNormalize)
        Me.pgPersonality.Controls.Add(Me.grdHistory)
        Me.pgPersonality.Controls.Add(Me.grdPersonalities)
        Me.pgPersonality.Controls.Add(Me.Label11)
        Me.pgPersonality.Controls.Add(Me.txtPattern)
        Me.pgPersonality.Controls.Add(Me.Label10)
        Me.pgPersonality.Controls.Add(Me.txtName)
        Me.pgPersonality.Controls.Add(Me.btnSavePers)
        Me.pgPersonality.Controls.Add(Me.btnCreatePers)
        Me.pgPersonality.Controls.Add(Me.lblTraits)
        Me.pgPersonality.Controls.Add(Me.Label9)
        Me.pgPersonality.Controls.Add(Me.lblWillpower)
        Me.pgPersonality.Controls.Add(Me.lblArrogance)
        Me.pgPersonality.Controls.Add(Me.lblAggressiveness)
        Me.pgPersonality.Controls.Add(Me.lblXenophobia)
        Me.pgPersonality.Controls.Add(Me.lblIntelligence)
        Me.pgPersonality.Controls.Add(Me.lblStrength)
        Me.pgPersonality.Controls.Add(Me.lblAge)
        Me.pgPersonality.Controls.Add(Me.Label8)
        Me.pgPersonality.Controls.Add(Me.Label7)
        Me.pgPersonality.Controls.Add(Me.Label6)
        Me.pgPersonality.Controls.Add(Me.Label5)
        Me.pgPersonality.Controls.Add(Me.Label4)
        Me.pgPersonality.Controls.Add(Me.Label3)
        Me.pgPersonality.Controls.Add(Me.Label2)
        Me.pgPersonality.Controls.Add(Me.Label1)
        Me.pgPersonality.Location = New System.Drawing.Point(4, 22)
        Me.pgPersonality.Name = "pgPersonality"
        Me.pgPersonality.Size = New System.Drawing.Size(864, 633)
        Me.pgPersonality.TabIndex = 2
        Me.pgPersonality.Text = "Personalities"
        Me.pgPersonality.UseVisualStyleBackColor = True
        '
        'grdHistory
        '
        Me.grdHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.histStart, Me.histEnd, Me.histFacility})
        Me.grdHistory.Location = New System.Drawing.Point(13, 430)
        Me.grdHistory.Name = "grdHistory"
        Me.grdHistory.Size = New System.Drawing.Size(831, 198)
        Me.grdHistory.TabIndex = 26
        '
        'histStart
        '
        Me.histStart.HeaderText = "Start Date"
        Me.histStart.Name = "histStart"
        '
        'histEnd
        '
        Me.histEnd.HeaderText = "End Date"
        Me.histEnd.Name = "histEnd"
        '
        'histFacility
        '
        Me.histFacility.HeaderText = "Facility"
        Me.histFacility.Name = "histFacility"
        '
        'grdPersonalities
        '
        Me.grdPersonalities.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPersonalities.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.persName, Me.persAge, Me.persWill, Me.persArr, Me.persAgg, Me.persXeno, Me.persIntel, Me.persStr, Me.persPT1, Me.persPT2, Me.persNeg})
        Me.grdPersonalities.Location = New System.Drawing.Point(13, 218)
        Me.grdPersonalities.Name = "grdPersonalities"
        Me.grdPersonalities.Size = New System.Drawing.Size(832, 206)
        Me.grdPersonalities.TabIndex = 25
        '
        'persName
        '
        Me.persName.HeaderText = "Name"
        Me.persName.Name = "persName"
        '
        'persAge
        '
        Me.persAge.HeaderText = "Age"
        Me.persAge.Name = "persAge"
        '
        'persWill
        '
        Me.persWill.HeaderText = "Willpower"
        Me.persWill.Name = "persWill"
        '
        'persArr
        '
        Me.persArr.HeaderText = "Arrogance"
        Me.persArr.Name = "persArr"
        '
        'persAgg
        '
        Me.persAgg.HeaderText = "Aggressiveness"
        Me.persAgg.Name = "persAgg"
        '
        'persXeno
        '
        Me.persXeno.HeaderText = "Xenophobia"
        Me.persXeno.Name = "persXeno"
        '
        'persIntel
        '
        Me.persIntel.HeaderText = "Intelligence"
        Me.persIntel.Name = "persIntel"
        '
        'persStr
        '
        Me.persStr.HeaderText = "Strength"
        Me.persStr.Name = "persStr"
        '
        'persPT1
        '
        Me.persPT1.HeaderText = "Pos Trait"
        Me.persPT1.Name = "persPT1"
        '
        'persPT2
        '
        Me.persPT2.HeaderText = "Pos Trait"
        Me.persPT2.Name = "persPT2"
        '
        'persNeg
        '
        Me.persNeg.HeaderText = "Neg Trait"
        Me.persNeg.Name = "persNeg"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(303, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(321, 47)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Allowed pattern elements are V (vowel), B(bilabial), L (labiodental), A (alveolar)" & _
    ", P (palatal), E (velar), and G (Glottal). Spaces, hyphens, and apostrophes are a" & _
    "llowed. Use # for a number 0-9."
        '
        'txtPattern
        '
        Me.txtPattern.Location = New System.Drawing.Point(378, 19)
        Me.txtPattern.Name = "txtPattern"
        Me.txtPattern.Size = New System.Drawing.Size(197, 20)
        Me.txtPattern.TabIndex = 23
        Me.txtPattern.Text = "BVBLVA"
        Me.tipEconomics.SetToolTip(Me.txtPattern, "Allowed pattern elements are V (vowel), B(bilabial), L (labiodental), A (alveolar)" & _
        ", P (palatal), E (velar), and G (Glottal)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(300, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Name Pattern"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(54, 19)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(121, 20)
        Me.txtName.TabIndex = 21
        '
        'btnSavePers
        '
        Me.btnSavePers.Location = New System.Drawing.Point(739, 45)
        Me.btnSavePers.Name = "btnSavePers"
        Me.btnSavePers.Size = New System.Drawing.Size(107, 23)
        Me.btnSavePers.TabIndex = 19
        Me.btnSavePers.Text = "&Save Personality"
        Me.btnSavePers.UseVisualStyleBackColor = True
        '
        'btnCreatePers
        '
        Me.btnCreatePers.Location = New System.Drawing.Point(739, 16)
        Me.btnCreatePers.Name = "btnCreatePers"
        Me.btnCreatePers.Size = New System.Drawing.Size(107, 23)
        Me.btnCreatePers.TabIndex = 18
        Me.btnCreatePers.Text = "&Create Personality"
        Me.btnCreatePers.UseVisualStyleBackColor = True
        '
        'lblTraits
        '
        Me.lblTraits.AutoSize = True
        Me.lblTraits.Location = New System.Drawing.Point(108, 190)
        Me.lblTraits.Name = "lblTraits"
        Me.lblTraits.Size = New System.Drawing.Size(45, 13)
        Me.lblTraits.TabIndex = 17
        Me.lblTraits.Text = "Label10"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 190)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Traits"
        '
        'lblWillpower
        '
        Me.lblWillpower.AutoSize = True
        Me.lblWillpower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWillpower.Location = New System.Drawing.Point(111, 77)
        Me.lblWillpower.Name = "lblWillpower"
        Me.lblWillpower.Size = New System.Drawing.Size(47, 15)
        Me.lblWillpower.TabIndex = 15
        Me.lblWillpower.Text = "Label15"
        '
        'lblArrogance
        '
        Me.lblArrogance.AutoSize = True
        Me.lblArrogance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArrogance.Location = New System.Drawing.Point(111, 92)
        Me.lblArrogance.Name = "lblArrogance"
        Me.lblArrogance.Size = New System.Drawing.Size(47, 15)
        Me.lblArrogance.TabIndex = 14
        Me.lblArrogance.Text = "Label14"
        '
        'lblAggressiveness
        '
        Me.lblAggressiveness.AutoSize = True
        Me.lblAggressiveness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAggressiveness.Location = New System.Drawing.Point(111, 107)
        Me.lblAggressiveness.Name = "lblAggressiveness"
        Me.lblAggressiveness.Size = New System.Drawing.Size(47, 15)
        Me.lblAggressiveness.TabIndex = 13
        Me.lblAggressiveness.Text = "Label13"
        '
        'lblXenophobia
        '
        Me.lblXenophobia.AutoSize = True
        Me.lblXenophobia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblXenophobia.Location = New System.Drawing.Point(111, 122)
        Me.lblXenophobia.Name = "lblXenophobia"
        Me.lblXenophobia.Size = New System.Drawing.Size(47, 15)
        Me.lblXenophobia.TabIndex = 12
        Me.lblXenophobia.Text = "Label12"
        '
        'lblIntelligence
        '
        Me.lblIntelligence.AutoSize = True
        Me.lblIntelligence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIntelligence.Location = New System.Drawing.Point(111, 137)
        Me.lblIntelligence.Name = "lblIntelligence"
        Me.lblIntelligence.Size = New System.Drawing.Size(47, 15)
        Me.lblIntelligence.TabIndex = 11
        Me.lblIntelligence.Text = "Label11"
        '
        'lblStrength
        '
        Me.lblStrength.AutoSize = True
        Me.lblStrength.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStrength.Location = New System.Drawing.Point(111, 152)
        Me.lblStrength.Name = "lblStrength"
        Me.lblStrength.Size = New System.Drawing.Size(47, 15)
        Me.lblStrength.TabIndex = 10
        Me.lblStrength.Text = "Label10"
        '
        'lblAge
        '
        Me.lblAge.AutoSize = True
        Me.lblAge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAge.Location = New System.Drawing.Point(111, 62)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(41, 15)
        Me.lblAge.TabIndex = 9
        Me.lblAge.Text = "Label9"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Arrogance"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Aggressiveness"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Xenophobia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Intelligence"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Strength"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Willpower"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Age"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name"
        '
        'pgTeam
        '
        Me.pgTeam.Controls.Add(Me.grdTeams)
        Me.pgTeam.Controls.Add(Me.txtTeamName)
        Me.pgTeam.Controls.Add(Me.Label15)
        Me.pgTeam.Controls.Add(Me.lblRating)
        Me.pgTeam.Controls.Add(Me.Label14)
        Me.pgTeam.Controls.Add(Me.Label13)
        Me.pgTeam.Controls.Add(Me.cboType)
        Me.pgTeam.Controls.Add(Me.btnSaveTeam)
        Me.pgTeam.Controls.Add(Me.Label12)
        Me.pgTeam.Controls.Add(Me.cboLeader)
        Me.pgTeam.Controls.Add(Me.btnDelTeam)
        Me.pgTeam.Controls.Add(Me.btnAddTeam)
        Me.pgTeam.Location = New System.Drawing.Point(4, 22)
        Me.pgTeam.Name = "pgTeam"
        Me.pgTeam.Size = New System.Drawing.Size(864, 633)
        Me.pgTeam.TabIndex = 3
        Me.pgTeam.Text = "Teams"
        Me.pgTeam.UseVisualStyleBackColor = True
        '
        'grdTeams
        '
        Me.grdTeams.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTeams.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.teamName, Me.teamType, Me.teamLeader, Me.teamRating})
        Me.grdTeams.Location = New System.Drawing.Point(18, 176)
        Me.grdTeams.Name = "grdTeams"
        Me.grdTeams.Size = New System.Drawing.Size(828, 452)
        Me.grdTeams.TabIndex = 11
        '
        'teamName
        '
        Me.teamName.HeaderText = "Team Name"
        Me.teamName.Name = "teamName"
        '
        'teamType
        '
        Me.teamType.HeaderText = "Team Type"
        Me.teamType.Name = "teamType"
        '
        'teamLeader
        '
        Me.teamLeader.HeaderText = "Leader"
        Me.teamLeader.Name = "teamLeader"
        '
        'teamRating
        '
        Me.teamRating.HeaderText = "Rating"
        Me.teamRating.Name = "teamRating"
        '
        'txtTeamName
        '
        Me.txtTeamName.Location = New System.Drawing.Point(91, 120)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(121, 20)
        Me.txtTeamName.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Team Name"
        '
        'lblRating
        '
        Me.lblRating.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRating.Location = New System.Drawing.Point(91, 83)
        Me.lblRating.Name = "lblRating"
        Me.lblRating.Size = New System.Drawing.Size(57, 20)
        Me.lblRating.TabIndex = 8
        Me.lblRating.Text = "00"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Rating"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Team Type"
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(91, 47)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(121, 21)
        Me.cboType.TabIndex = 5
        '
        'btnSaveTeam
        '
        Me.btnSaveTeam.Location = New System.Drawing.Point(765, 45)
        Me.btnSaveTeam.Name = "btnSaveTeam"
        Me.btnSaveTeam.Size = New System.Drawing.Size(82, 23)
        Me.btnSaveTeam.TabIndex = 4
        Me.btnSaveTeam.Text = "&Save Team"
        Me.btnSaveTeam.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Team Leader"
        '
        'cboLeader
        '
        Me.cboLeader.FormattingEnabled = True
        Me.cboLeader.Location = New System.Drawing.Point(91, 16)
        Me.cboLeader.Name = "cboLeader"
        Me.cboLeader.Size = New System.Drawing.Size(121, 21)
        Me.cboLeader.TabIndex = 2
        '
        'btnDelTeam
        '
        Me.btnDelTeam.Location = New System.Drawing.Point(765, 74)
        Me.btnDelTeam.Name = "btnDelTeam"
        Me.btnDelTeam.Size = New System.Drawing.Size(82, 23)
        Me.btnDelTeam.TabIndex = 1
        Me.btnDelTeam.Text = "&Delete Team"
        Me.btnDelTeam.UseVisualStyleBackColor = True
        '
        'btnAddTeam
        '
        Me.btnAddTeam.Location = New System.Drawing.Point(765, 16)
        Me.btnAddTeam.Name = "btnAddTeam"
        Me.btnAddTeam.Size = New System.Drawing.Size(82, 23)
        Me.btnAddTeam.TabIndex = 0
        Me.btnAddTeam.Text = "&Add Team"
        Me.btnAddTeam.UseVisualStyleBackColor = True
        '
        'pgTacIntel
        '
        Me.pgTacIntel.Location = New System.Drawing.Point(4, 22)
        Me.pgTacIntel.Name = "pgTacIntel"
        Me.pgTacIntel.Size = New System.Drawing.Size(864, 633)
        Me.pgTacIntel.TabIndex = 4
        Me.pgTacIntel.Text = "Tactical Intelligence"
        Me.pgTacIntel.UseVisualStyleBackColor = True
        '
        'pgStratIntel
        '
        Me.pgStratIntel.Location = New System.Drawing.Point(4, 22)
        Me.pgStratIntel.Name = "pgStratIntel"
        Me.pgStratIntel.Size = New System.Drawing.Size(864, 633)
        Me.pgStratIntel.TabIndex = 5
        Me.pgStratIntel.Text = "Strategic Intelligence"
        Me.pgStratIntel.UseVisualStyleBackColor = True
        '
        'chkNormalize
        '
        Me.chkNormalize.AutoSize = True
        Me.chkNormalize.Location = New System.Drawing.Point(181, 22)
        Me.chkNormalize.Name = "chkNormalize"
        Me.chkNormalize.Size = New System.Drawing.Size(99, 17)
        Me.chkNormalize.TabIndex = 27
        Me.chkNormalize.Text = "Normalize Case"
        Me.tipEconomics.SetToolTip(Me.chkNormalize, "Checking this will normalize the case of the name(s). First letter will be capita" & _
        "lized, others will be lower case. Unchecking this leaves it in all capitals.")
        Me.chkNormalize.UseVisualStyleBackColor = True
        '
        'frmEconomics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 668)
        Me.Controls.Add(Me.tabEcon)
        Me.KeyPreview = True
        Me.Name = "frmEconomics"
        Me.Text = "frmEconomics"
        Me.tabEcon.ResumeLayout(False)
        Me.pgColony.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pgLedger.ResumeLayout(False)
        CType(Me.grdLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgPersonality.ResumeLayout(False)
        Me.pgPersonality.PerformLayout()
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPersonalities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgTeam.ResumeLayout(False)
        Me.pgTeam.PerformLayout()
        CType(Me.grdTeams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabEcon As TabControl
    Friend WithEvents pgColony As TabPage
    Friend WithEvents pgFacility As TabPage
    Friend WithEvents pgPersonality As TabPage
    Friend WithEvents pgTeam As TabPage
    Friend WithEvents pgTacIntel As TabPage
    Friend WithEvents pgStratIntel As TabPage
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblWillpower As Label
    Friend WithEvents lblArrogance As Label
    Friend WithEvents lblAggressiveness As Label
    Friend WithEvents lblXenophobia As Label
    Friend WithEvents lblIntelligence As Label
    Friend WithEvents lblStrength As Label
    Friend WithEvents lblAge As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents btnSavePers As Button
    Friend WithEvents btnCreatePers As Button
    Friend WithEvents lblTraits As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPattern As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tipEconomics As ToolTip
    Friend WithEvents Label11 As Label
    Friend WithEvents lblRating As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents cboType As ComboBox
    Friend WithEvents btnSaveTeam As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents cboLeader As ComboBox
    Friend WithEvents btnDelTeam As Button
    Friend WithEvents btnAddTeam As Button
    Friend WithEvents pgLedger As TabPage
    Friend WithEvents grdLedger As DataGridView
    Friend WithEvents lineDate As DataGridViewTextBoxColumn
    Friend WithEvents lineTime As DataGridViewTextBoxColumn
    Friend WithEvents lineItem As DataGridViewTextBoxColumn
    Friend WithEvents lineCost As DataGridViewTextBoxColumn
    Friend WithEvents btnUpateLine As DataGridViewButtonColumn
    Friend WithEvents txtTeamName As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents grdHistory As DataGridView
    Friend WithEvents histStart As DataGridViewTextBoxColumn
    Friend WithEvents histEnd As DataGridViewTextBoxColumn
    Friend WithEvents histFacility As DataGridViewTextBoxColumn
    Friend WithEvents grdPersonalities As DataGridView
    Friend WithEvents persName As DataGridViewTextBoxColumn
    Friend WithEvents persAge As DataGridViewTextBoxColumn
    Friend WithEvents persWill As DataGridViewTextBoxColumn
    Friend WithEvents persArr As DataGridViewTextBoxColumn
    Friend WithEvents persAgg As DataGridViewTextBoxColumn
    Friend WithEvents persXeno As DataGridViewTextBoxColumn
    Friend WithEvents persIntel As DataGridViewTextBoxColumn
    Friend WithEvents persStr As DataGridViewTextBoxColumn
    Friend WithEvents persPT1 As DataGridViewTextBoxColumn
    Friend WithEvents persPT2 As DataGridViewTextBoxColumn
    Friend WithEvents persNeg As DataGridViewTextBoxColumn
    Friend WithEvents grdTeams As DataGridView
    Friend WithEvents teamName As DataGridViewTextBoxColumn
    Friend WithEvents teamType As DataGridViewTextBoxColumn
    Friend WithEvents teamLeader As DataGridViewTextBoxColumn
    Friend WithEvents teamRating As DataGridViewTextBoxColumn
    Friend WithEvents chkNormalize As CheckBox
End Class
