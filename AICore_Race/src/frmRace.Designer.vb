Partial Class frmRace
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRace))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.tabTraitsDisads = New System.Windows.Forms.TabPage()
        Me.chkSparsePop = New System.Windows.Forms.CheckBox()
        Me.chkPessimistic = New System.Windows.Forms.CheckBox()
        Me.chkOffense = New System.Windows.Forms.CheckBox()
        Me.chkHumane = New System.Windows.Forms.CheckBox()
        Me.chkWar = New System.Windows.Forms.CheckBox()
        Me.chkFragile2 = New System.Windows.Forms.CheckBox()
        Me.chkFragile1 = New System.Windows.Forms.CheckBox()
        Me.chkWarp2 = New System.Windows.Forms.CheckBox()
        Me.chkECM2 = New System.Windows.Forms.CheckBox()
        Me.chkStealth2 = New System.Windows.Forms.CheckBox()
        Me.chkMorale2 = New System.Windows.Forms.CheckBox()
        Me.chkStrong2 = New System.Windows.Forms.CheckBox()
        Me.chkLongLife2 = New System.Windows.Forms.CheckBox()
        Me.chkSpending = New System.Windows.Forms.CheckBox()
        Me.chkLoyal2 = New System.Windows.Forms.CheckBox()
        Me.chkCapital3 = New System.Windows.Forms.CheckBox()
        Me.chkGravity3 = New System.Windows.Forms.CheckBox()
        Me.chkGrade3 = New System.Windows.Forms.CheckBox()
        Me.chkEspionage3 = New System.Windows.Forms.CheckBox()
        Me.chkIndustrial3 = New System.Windows.Forms.CheckBox()
        Me.chkTroop3 = New System.Windows.Forms.CheckBox()
        Me.chkResearch3 = New System.Windows.Forms.CheckBox()
        Me.chkWarp1 = New System.Windows.Forms.CheckBox()
        Me.chkECM1 = New System.Windows.Forms.CheckBox()
        Me.chkStealth1 = New System.Windows.Forms.CheckBox()
        Me.chkRace5 = New System.Windows.Forms.CheckBox()
        Me.chkRace4 = New System.Windows.Forms.CheckBox()
        Me.tabTraitsAdvantage = New System.Windows.Forms.TabPage()
        Me.chkOptimistic = New System.Windows.Forms.CheckBox()
        Me.chkCrowd = New System.Windows.Forms.CheckBox()
        Me.chkOptDef = New System.Windows.Forms.CheckBox()
        Me.chkDeadlyWpn = New System.Windows.Forms.CheckBox()
        Me.chkStrongHull2 = New System.Windows.Forms.CheckBox()
        Me.chkStrongHull1 = New System.Windows.Forms.CheckBox()
        Me.chkRace3 = New System.Windows.Forms.CheckBox()
        Me.chkRace2 = New System.Windows.Forms.CheckBox()
        Me.chkRace1 = New System.Windows.Forms.CheckBox()
        Me.chkCapital2 = New System.Windows.Forms.CheckBox()
        Me.chkGravity2 = New System.Windows.Forms.CheckBox()
        Me.chkGrowth2 = New System.Windows.Forms.CheckBox()
        Me.chkGrade2 = New System.Windows.Forms.CheckBox()
        Me.chkLoyal1 = New System.Windows.Forms.CheckBox()
        Me.chkMorale1 = New System.Windows.Forms.CheckBox()
        Me.chkStrong1 = New System.Windows.Forms.CheckBox()
        Me.chkLongLife1 = New System.Windows.Forms.CheckBox()
        Me.chkCapitalist1 = New System.Windows.Forms.CheckBox()
        Me.chkGravity1 = New System.Windows.Forms.CheckBox()
        Me.chkGrowth1 = New System.Windows.Forms.CheckBox()
        Me.chkGrade1 = New System.Windows.Forms.CheckBox()
        Me.chkIndustrial2 = New System.Windows.Forms.CheckBox()
        Me.chkEspionage2 = New System.Windows.Forms.CheckBox()
        Me.chkTroop2 = New System.Windows.Forms.CheckBox()
        Me.chkResearch2 = New System.Windows.Forms.CheckBox()
        Me.chkIndustrial1 = New System.Windows.Forms.CheckBox()
        Me.chkEspionage1 = New System.Windows.Forms.CheckBox()
        Me.chkTroop1 = New System.Windows.Forms.CheckBox()
        Me.chkResearch1 = New System.Windows.Forms.CheckBox()
        Me.lstTraits = New System.Windows.Forms.ListBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPts = New System.Windows.Forms.TextBox()
        Me.dlgPic = New System.Windows.Forms.OpenFileDialog()
        Me.tmrRace = New System.Windows.Forms.Timer(Me.components)
        Me.rdoTheo = New System.Windows.Forms.RadioButton()
        Me.rdoRep = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.txtCombat = New System.Windows.Forms.TextBox()
        Me.txtIntel = New System.Windows.Forms.TextBox()
        Me.txtResearch = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdoNation = New System.Windows.Forms.RadioButton()
        Me.rdoClan = New System.Windows.Forms.RadioButton()
        Me.rdoTribe = New System.Windows.Forms.RadioButton()
        Me.rdoInd = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdoCon = New System.Windows.Forms.RadioButton()
        Me.rdoPers = New System.Windows.Forms.RadioButton()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.tipRace = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoVacuum = New System.Windows.Forms.RadioButton()
        Me.rdoWater = New System.Windows.Forms.RadioButton()
        Me.rdoSO2 = New System.Windows.Forms.RadioButton()
        Me.rdoMethane = New System.Windows.Forms.RadioButton()
        Me.rdoNitro = New System.Windows.Forms.RadioButton()
        Me.rdoCO2 = New System.Windows.Forms.RadioButton()
        Me.rdoOxygen = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtXenophobia = New System.Windows.Forms.TextBox()
        Me.txtWillpower = New System.Windows.Forms.TextBox()
        Me.txtArrogance = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAggressiveness = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picRace = New System.Windows.Forms.PictureBox()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.cmdStats = New System.Windows.Forms.Button()
        Me.cmdAgg = New System.Windows.Forms.Button()
        Me.cmdArr = New System.Windows.Forms.Button()
        Me.cmdWil = New System.Windows.Forms.Button()
        Me.cmdXen = New System.Windows.Forms.Button()
        Me.cmdName = New System.Windows.Forms.Button()
        Me.btnPick = New System.Windows.Forms.Button()
        Me.btnRandom = New System.Windows.Forms.Button()
        Me.txtNamePattern = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRacePlural = New System.Windows.Forms.TextBox()
        Me.txtRacialName = New System.Windows.Forms.TextBox()
        Me.cmdCreate = New System.Windows.Forms.Button()
        Me.txtSpaceCombatMod = New System.Windows.Forms.TextBox()
        Me.cmdRandom = New System.Windows.Forms.Button()
        Me.chkIsPlayer = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRaceAdjective = New System.Windows.Forms.TextBox()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dlgColor = New System.Windows.Forms.ColorDialog()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.tabPicsRace = New System.Windows.Forms.TabPage()
        Me.tabPicsShip = New System.Windows.Forms.TabPage()
        Me.picShip = New System.Windows.Forms.PictureBox()
        Me.tabPicsFlag = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkDecreasedGrowth = New System.Windows.Forms.CheckBox()
        Me.tabTraitsDisads.SuspendLayout()
        Me.tabTraitsAdvantage.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picRace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.tabPicsRace.SuspendLayout()
        Me.tabPicsShip.SuspendLayout()
        CType(Me.picShip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPicsFlag.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(732, 449)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 53
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'tabTraitsDisads
        '
        Me.tabTraitsDisads.Controls.Add(Me.chkDecreasedGrowth)
        Me.tabTraitsDisads.Controls.Add(Me.chkSparsePop)
        Me.tabTraitsDisads.Controls.Add(Me.chkPessimistic)
        Me.tabTraitsDisads.Controls.Add(Me.chkOffense)
        Me.tabTraitsDisads.Controls.Add(Me.chkHumane)
        Me.tabTraitsDisads.Controls.Add(Me.chkWar)
        Me.tabTraitsDisads.Controls.Add(Me.chkFragile2)
        Me.tabTraitsDisads.Controls.Add(Me.chkFragile1)
        Me.tabTraitsDisads.Controls.Add(Me.chkWarp2)
        Me.tabTraitsDisads.Controls.Add(Me.chkECM2)
        Me.tabTraitsDisads.Controls.Add(Me.chkStealth2)
        Me.tabTraitsDisads.Controls.Add(Me.chkMorale2)
        Me.tabTraitsDisads.Controls.Add(Me.chkStrong2)
        Me.tabTraitsDisads.Controls.Add(Me.chkLongLife2)
        Me.tabTraitsDisads.Controls.Add(Me.chkSpending)
        Me.tabTraitsDisads.Controls.Add(Me.chkLoyal2)
        Me.tabTraitsDisads.Controls.Add(Me.chkCapital3)
        Me.tabTraitsDisads.Controls.Add(Me.chkGravity3)
        Me.tabTraitsDisads.Controls.Add(Me.chkGrade3)
        Me.tabTraitsDisads.Controls.Add(Me.chkEspionage3)
        Me.tabTraitsDisads.Controls.Add(Me.chkIndustrial3)
        Me.tabTraitsDisads.Controls.Add(Me.chkTroop3)
        Me.tabTraitsDisads.Controls.Add(Me.chkResearch3)
        Me.tabTraitsDisads.Location = New System.Drawing.Point(4, 22)
        Me.tabTraitsDisads.Name = "tabTraitsDisads"
        Me.tabTraitsDisads.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTraitsDisads.Size = New System.Drawing.Size(696, 244)
        Me.tabTraitsDisads.TabIndex = 1
        Me.tabTraitsDisads.Text = "Disadvantages"
        Me.tabTraitsDisads.UseVisualStyleBackColor = True
        '
        'chkSparsePop
        '
        Me.chkSparsePop.AutoSize = True
        Me.chkSparsePop.Location = New System.Drawing.Point(356, 55)
        Me.chkSparsePop.Name = "chkSparsePop"
        Me.chkSparsePop.Size = New System.Drawing.Size(112, 17)
        Me.chkSparsePop.TabIndex = 21
        Me.chkSparsePop.Text = "Sparse Population"
        Me.tipRace.SetToolTip(Me.chkSparsePop, "The race uses 75% of the OI (or MI) for maximum population calculations.")
        Me.chkSparsePop.UseVisualStyleBackColor = True
        '
        'chkPessimistic
        '
        Me.chkPessimistic.AutoSize = True
        Me.chkPessimistic.Location = New System.Drawing.Point(356, 32)
        Me.chkPessimistic.Name = "chkPessimistic"
        Me.chkPessimistic.Size = New System.Drawing.Size(77, 17)
        Me.chkPessimistic.TabIndex = 20
        Me.chkPessimistic.Text = "Pessimistic"
        Me.tipRace.SetToolTip(Me.chkPessimistic, "Race suffers -10 Complacency Index")
        Me.chkPessimistic.UseVisualStyleBackColor = True
        '
        'chkOffense
        '
        Me.chkOffense.AutoSize = True
        Me.chkOffense.Location = New System.Drawing.Point(356, 9)
        Me.chkOffense.Name = "chkOffense"
        Me.chkOffense.Size = New System.Drawing.Size(85, 17)
        Me.chkOffense.TabIndex = 19
        Me.chkOffense.Text = "Offense First"
        Me.tipRace.SetToolTip(Me.chkOffense, "Defenses of the race provide 10% less protection (minimum -1 per type)")
        Me.chkOffense.UseVisualStyleBackColor = True
        '
        'chkHumane
        '
        Me.chkHumane.AutoSize = True
        Me.chkHumane.Location = New System.Drawing.Point(199, 213)
        Me.chkHumane.Name = "chkHumane"
        Me.chkHumane.Size = New System.Drawing.Size(115, 17)
        Me.chkHumane.TabIndex = 18
        Me.chkHumane.Text = "Humane Weapons"
        Me.tipRace.SetToolTip(Me.chkHumane, "Weapons of the race do -10% damage (minimum -1 per type)")
        Me.chkHumane.UseVisualStyleBackColor = True
        '
        'chkWar
        '
        Me.chkWar.AutoSize = True
        Me.chkWar.Location = New System.Drawing.Point(199, 190)
        Me.chkWar.Name = "chkWar"
        Me.chkWar.Size = New System.Drawing.Size(82, 17)
        Me.chkWar.TabIndex = 17
        Me.chkWar.Text = "Eternal War"
        Me.tipRace.SetToolTip(Me.chkWar, "Race cannot have diplomatic relations greater than War.")
        Me.chkWar.UseVisualStyleBackColor = True
        '
        'chkFragile2
        '
        Me.chkFragile2.AutoSize = True
        Me.chkFragile2.Location = New System.Drawing.Point(199, 167)
        Me.chkFragile2.Name = "chkFragile2"
        Me.chkFragile2.Size = New System.Drawing.Size(92, 17)
        Me.chkFragile2.TabIndex = 16
        Me.chkFragile2.Text = "Fragile Hulls II"
        Me.tipRace.SetToolTip(Me.chkFragile2, "Ships have 75% structure")
        Me.chkFragile2.UseVisualStyleBackColor = True
        '
        'chkFragile1
        '
        Me.chkFragile1.AutoSize = True
        Me.chkFragile1.Location = New System.Drawing.Point(199, 144)
        Me.chkFragile1.Name = "chkFragile1"
        Me.chkFragile1.Size = New System.Drawing.Size(89, 17)
        Me.chkFragile1.TabIndex = 15
        Me.chkFragile1.Text = "Fragile Hulls I"
        Me.tipRace.SetToolTip(Me.chkFragile1, "Ships have 90% structure.")
        Me.chkFragile1.UseVisualStyleBackColor = True
        '
        'chkWarp2
        '
        Me.chkWarp2.AutoSize = True
        Me.chkWarp2.Location = New System.Drawing.Point(199, 121)
        Me.chkWarp2.Name = "chkWarp2"
        Me.chkWarp2.Size = New System.Drawing.Size(108, 17)
        Me.chkWarp2.TabIndex = 14
        Me.chkWarp2.Text = "Energy Inefficient"
        Me.tipRace.SetToolTip(Me.chkWarp2, "The ships of the race generate 10% less power than normal.")
        Me.chkWarp2.UseVisualStyleBackColor = True
        '
        'chkECM2
        '
        Me.chkECM2.AutoSize = True
        Me.chkECM2.Location = New System.Drawing.Point(199, 98)
        Me.chkECM2.Name = "chkECM2"
        Me.chkECM2.Size = New System.Drawing.Size(125, 17)
        Me.chkECM2.TabIndex = 13
        Me.chkECM2.Text = "High Signature Ships"
        Me.tipRace.SetToolTip(Me.chkECM2, "The ECM on ships of the race function one level lower. If no ECM is present, the" &
        " ship’s signature is increased by 10m.")
        Me.chkECM2.UseVisualStyleBackColor = True
        '
        'chkStealth2
        '
        Me.chkStealth2.AutoSize = True
        Me.chkStealth2.Location = New System.Drawing.Point(199, 75)
        Me.chkStealth2.Name = "chkStealth2"
        Me.chkStealth2.Size = New System.Drawing.Size(52, 17)
        Me.chkStealth2.TabIndex = 12
        Me.chkStealth2.Text = "Overt"
        Me.tipRace.SetToolTip(Me.chkStealth2, "The signature of the race’s ships is increased by 10%.")
        Me.chkStealth2.UseVisualStyleBackColor = True
        '
        'chkMorale2
        '
        Me.chkMorale2.AutoSize = True
        Me.chkMorale2.Location = New System.Drawing.Point(199, 52)
        Me.chkMorale2.Name = "chkMorale2"
        Me.chkMorale2.Size = New System.Drawing.Size(81, 17)
        Me.chkMorale2.TabIndex = 11
        Me.chkMorale2.Text = "Low Morale"
        Me.tipRace.SetToolTip(Me.chkMorale2, "All ground units start at 60 Morale and have a cap of 100.")
        Me.chkMorale2.UseVisualStyleBackColor = True
        '
        'chkStrong2
        '
        Me.chkStrong2.AutoSize = True
        Me.chkStrong2.Location = New System.Drawing.Point(199, 29)
        Me.chkStrong2.Name = "chkStrong2"
        Me.chkStrong2.Size = New System.Drawing.Size(55, 17)
        Me.chkStrong2.TabIndex = 10
        Me.chkStrong2.Text = "Weak"
        Me.tipRace.SetToolTip(Me.chkStrong2, "All ground units have ¾ normal values.")
        Me.chkStrong2.UseVisualStyleBackColor = True
        '
        'chkLongLife2
        '
        Me.chkLongLife2.AutoSize = True
        Me.chkLongLife2.Location = New System.Drawing.Point(199, 8)
        Me.chkLongLife2.Name = "chkLongLife2"
        Me.chkLongLife2.Size = New System.Drawing.Size(80, 17)
        Me.chkLongLife2.TabIndex = 9
        Me.chkLongLife2.Text = "Short Lived"
        Me.tipRace.SetToolTip(Me.chkLongLife2, "Racial Personalities live for 10 years less than normal.")
        Me.chkLongLife2.UseVisualStyleBackColor = True
        '
        'chkSpending
        '
        Me.chkSpending.AutoSize = True
        Me.chkSpending.Location = New System.Drawing.Point(6, 213)
        Me.chkSpending.Name = "chkSpending"
        Me.chkSpending.Size = New System.Drawing.Size(122, 17)
        Me.chkSpending.TabIndex = 8
        Me.chkSpending.Text = "Excessive Spending"
        Me.tipRace.SetToolTip(Me.chkSpending, "The race spends 5% extra when paying for anything.")
        Me.chkSpending.UseVisualStyleBackColor = True
        '
        'chkLoyal2
        '
        Me.chkLoyal2.AutoSize = True
        Me.chkLoyal2.Location = New System.Drawing.Point(6, 190)
        Me.chkLoyal2.Name = "chkLoyal2"
        Me.chkLoyal2.Size = New System.Drawing.Size(73, 17)
        Me.chkLoyal2.TabIndex = 7
        Me.chkLoyal2.Text = "Free Spirit"
        Me.tipRace.SetToolTip(Me.chkLoyal2, "Rebellion chances increased by 10%.")
        Me.chkLoyal2.UseVisualStyleBackColor = True
        '
        'chkCapital3
        '
        Me.chkCapital3.AutoSize = True
        Me.chkCapital3.Location = New System.Drawing.Point(6, 167)
        Me.chkCapital3.Name = "chkCapital3"
        Me.chkCapital3.Size = New System.Drawing.Size(105, 17)
        Me.chkCapital3.TabIndex = 6
        Me.chkCapital3.Text = "Weak Capitalism"
        Me.tipRace.SetToolTip(Me.chkCapital3, "The race gains 5% less taxes. This does not count towards excessive taxation.")
        Me.chkCapital3.UseVisualStyleBackColor = True
        '
        'chkGravity3
        '
        Me.chkGravity3.AutoSize = True
        Me.chkGravity3.Location = New System.Drawing.Point(6, 144)
        Me.chkGravity3.Name = "chkGravity3"
        Me.chkGravity3.Size = New System.Drawing.Size(115, 17)
        Me.chkGravity3.TabIndex = 5
        Me.chkGravity3.Text = "Gravity Intolerance"
        Me.tipRace.SetToolTip(Me.chkGravity3, "The race subtracts 0.25 from OI due to gravity. Homeworld gravity OI is always 1." &
        "0.")
        Me.chkGravity3.UseVisualStyleBackColor = True
        '
        'chkGrade3
        '
        Me.chkGrade3.AutoSize = True
        Me.chkGrade3.Location = New System.Drawing.Point(6, 98)
        Me.chkGrade3.Name = "chkGrade3"
        Me.chkGrade3.Size = New System.Drawing.Size(187, 17)
        Me.chkGrade3.TabIndex = 4
        Me.chkGrade3.Text = "Decreased Base Grade (-1 Grade)"
        Me.tipRace.SetToolTip(Me.chkGrade3, ") Race’s base crew grade is Poor.")
        Me.chkGrade3.UseVisualStyleBackColor = True
        '
        'chkEspionage3
        '
        Me.chkEspionage3.AutoSize = True
        Me.chkEspionage3.Location = New System.Drawing.Point(6, 52)
        Me.chkEspionage3.Name = "chkEspionage3"
        Me.chkEspionage3.Size = New System.Drawing.Size(134, 17)
        Me.chkEspionage3.TabIndex = 3
        Me.chkEspionage3.Text = "-5% Espionage Penalty"
        Me.tipRace.SetToolTip(Me.chkEspionage3, "Race has a penalty of 5% to espionage actions.")
        Me.chkEspionage3.UseVisualStyleBackColor = True
        '
        'chkIndustrial3
        '
        Me.chkIndustrial3.AutoSize = True
        Me.chkIndustrial3.Location = New System.Drawing.Point(6, 75)
        Me.chkIndustrial3.Name = "chkIndustrial3"
        Me.chkIndustrial3.Size = New System.Drawing.Size(126, 17)
        Me.chkIndustrial3.TabIndex = 2
        Me.chkIndustrial3.Text = "-5% Industrial Penalty"
        Me.tipRace.SetToolTip(Me.chkIndustrial3, "Race has a penalty of 5% to industrial output.")
        Me.chkIndustrial3.UseVisualStyleBackColor = True
        '
        'chkTroop3
        '
        Me.chkTroop3.AutoSize = True
        Me.chkTroop3.Location = New System.Drawing.Point(6, 29)
        Me.chkTroop3.Name = "chkTroop3"
        Me.chkTroop3.Size = New System.Drawing.Size(112, 17)
        Me.chkTroop3.TabIndex = 1
        Me.chkTroop3.Text = "-5% Troop Penalty"
        Me.tipRace.SetToolTip(Me.chkTroop3, "Race has a penalty of 5% to ground combat.")
        Me.chkTroop3.UseVisualStyleBackColor = True
        '
        'chkResearch3
        '
        Me.chkResearch3.AutoSize = True
        Me.chkResearch3.Location = New System.Drawing.Point(6, 9)
        Me.chkResearch3.Name = "chkResearch3"
        Me.chkResearch3.Size = New System.Drawing.Size(130, 17)
        Me.chkResearch3.TabIndex = 0
        Me.chkResearch3.Text = "-5% Research Penalty"
        Me.tipRace.SetToolTip(Me.chkResearch3, "The race has a penalty of 5% to gained research points.")
        Me.chkResearch3.UseVisualStyleBackColor = True
        '
        'chkWarp1
        '
        Me.chkWarp1.AutoSize = True
        Me.chkWarp1.Location = New System.Drawing.Point(384, 164)
        Me.chkWarp1.Name = "chkWarp1"
        Me.chkWarp1.Size = New System.Drawing.Size(105, 17)
        Me.chkWarp1.TabIndex = 27
        Me.chkWarp1.Text = "Reactor Theorist"
        Me.tipRace.SetToolTip(Me.chkWarp1, "The ships of the race generate 10% more power than normal.")
        Me.chkWarp1.UseVisualStyleBackColor = True
        '
        'chkECM1
        '
        Me.chkECM1.AutoSize = True
        Me.chkECM1.Location = New System.Drawing.Point(384, 141)
        Me.chkECM1.Name = "chkECM1"
        Me.chkECM1.Size = New System.Drawing.Size(60, 17)
        Me.chkECM1.TabIndex = 26
        Me.chkECM1.Text = "Elusive"
        Me.tipRace.SetToolTip(Me.chkECM1, "The ships of the race have an innate ECM 1 value.")
        Me.chkECM1.UseVisualStyleBackColor = True
        '
        'chkStealth1
        '
        Me.chkStealth1.AutoSize = True
        Me.chkStealth1.Location = New System.Drawing.Point(384, 118)
        Me.chkStealth1.Name = "chkStealth1"
        Me.chkStealth1.Size = New System.Drawing.Size(94, 17)
        Me.chkStealth1.TabIndex = 25
        Me.chkStealth1.Text = "Shadow Ships"
        Me.tipRace.SetToolTip(Me.chkStealth1, "The signature of the race’s ships is reduced by 10% .")
        Me.chkStealth1.UseVisualStyleBackColor = True
        '
        'chkRace5
        '
        Me.chkRace5.AutoSize = True
        Me.chkRace5.Location = New System.Drawing.Point(384, 95)
        Me.chkRace5.Name = "chkRace5"
        Me.chkRace5.Size = New System.Drawing.Size(70, 17)
        Me.chkRace5.TabIndex = 24
        Me.chkRace5.Text = "Lithovore"
        Me.tipRace.SetToolTip(Me.chkRace5, "The race lives on minerals and uses the MI for base maximum populations instead " &
        "of OI.")
        Me.chkRace5.UseVisualStyleBackColor = True
        '
        'chkRace4
        '
        Me.chkRace4.AutoSize = True
        Me.chkRace4.Location = New System.Drawing.Point(384, 72)
        Me.chkRace4.Name = "chkRace4"
        Me.chkRace4.Size = New System.Drawing.Size(102, 17)
        Me.chkRace4.TabIndex = 23
        Me.chkRace4.Text = "Crystalline Race"
        Me.tipRace.SetToolTip(Me.chkRace4, "The race has access to the Crystalline Technology Tree.")
        Me.chkRace4.UseVisualStyleBackColor = True
        '
        'tabTraitsAdvantage
        '
        Me.tabTraitsAdvantage.AutoScroll = True
        Me.tabTraitsAdvantage.Controls.Add(Me.chkOptimistic)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkCrowd)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkOptDef)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkDeadlyWpn)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkStrongHull2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkStrongHull1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkWarp1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkECM1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkStealth1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkRace5)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkRace4)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkRace3)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkRace2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkRace1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkCapital2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkGravity2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkGrowth2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkGrade2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkLoyal1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkMorale1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkStrong1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkLongLife1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkCapitalist1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkGravity1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkGrowth1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkGrade1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkIndustrial2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkEspionage2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkTroop2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkResearch2)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkIndustrial1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkEspionage1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkTroop1)
        Me.tabTraitsAdvantage.Controls.Add(Me.chkResearch1)
        Me.tabTraitsAdvantage.Location = New System.Drawing.Point(4, 22)
        Me.tabTraitsAdvantage.Name = "tabTraitsAdvantage"
        Me.tabTraitsAdvantage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTraitsAdvantage.Size = New System.Drawing.Size(696, 244)
        Me.tabTraitsAdvantage.TabIndex = 0
        Me.tabTraitsAdvantage.Text = "Advantages"
        Me.tabTraitsAdvantage.UseVisualStyleBackColor = True
        '
        'chkOptimistic
        '
        Me.chkOptimistic.AutoSize = True
        Me.chkOptimistic.Location = New System.Drawing.Point(540, 72)
        Me.chkOptimistic.Name = "chkOptimistic"
        Me.chkOptimistic.Size = New System.Drawing.Size(71, 17)
        Me.chkOptimistic.TabIndex = 33
        Me.chkOptimistic.Text = "Optimistic"
        Me.tipRace.SetToolTip(Me.chkOptimistic, "Race gains +10 to Complacency Index.")
        Me.chkOptimistic.UseVisualStyleBackColor = True
        '
        'chkCrowd
        '
        Me.chkCrowd.AutoSize = True
        Me.chkCrowd.Location = New System.Drawing.Point(540, 49)
        Me.chkCrowd.Name = "chkCrowd"
        Me.chkCrowd.Size = New System.Drawing.Size(106, 17)
        Me.chkCrowd.TabIndex = 32
        Me.chkCrowd.Text = "Crowded Planets"
        Me.tipRace.SetToolTip(Me.chkCrowd, "Race uses 125% of OI (or MI) for population calculations.")
        Me.chkCrowd.UseVisualStyleBackColor = True
        '
        'chkOptDef
        '
        Me.chkOptDef.AutoSize = True
        Me.chkOptDef.Location = New System.Drawing.Point(540, 26)
        Me.chkOptDef.Name = "chkOptDef"
        Me.chkOptDef.Size = New System.Drawing.Size(109, 17)
        Me.chkOptDef.TabIndex = 31
        Me.chkOptDef.Text = "Optimal Defenses"
        Me.tipRace.SetToolTip(Me.chkOptDef, "Defenses are +10% (minimum +1)")
        Me.chkOptDef.UseVisualStyleBackColor = True
        '
        'chkDeadlyWpn
        '
        Me.chkDeadlyWpn.AutoSize = True
        Me.chkDeadlyWpn.Location = New System.Drawing.Point(540, 3)
        Me.chkDeadlyWpn.Name = "chkDeadlyWpn"
        Me.chkDeadlyWpn.Size = New System.Drawing.Size(108, 17)
        Me.chkDeadlyWpn.TabIndex = 30
        Me.chkDeadlyWpn.Text = "Deadly Weapons"
        Me.tipRace.SetToolTip(Me.chkDeadlyWpn, "Weapons deal 10% more damage (minimum +1).")
        Me.chkDeadlyWpn.UseVisualStyleBackColor = True
        '
        'chkStrongHull2
        '
        Me.chkStrongHull2.AutoSize = True
        Me.chkStrongHull2.Location = New System.Drawing.Point(384, 210)
        Me.chkStrongHull2.Name = "chkStrongHull2"
        Me.chkStrongHull2.Size = New System.Drawing.Size(92, 17)
        Me.chkStrongHull2.TabIndex = 29
        Me.chkStrongHull2.Text = "Strong Hulls II"
        Me.tipRace.SetToolTip(Me.chkStrongHull2, "Ships have +25% structure.")
        Me.chkStrongHull2.UseVisualStyleBackColor = True
        '
        'chkStrongHull1
        '
        Me.chkStrongHull1.AutoSize = True
        Me.chkStrongHull1.Location = New System.Drawing.Point(384, 186)
        Me.chkStrongHull1.Name = "chkStrongHull1"
        Me.chkStrongHull1.Size = New System.Drawing.Size(89, 17)
        Me.chkStrongHull1.TabIndex = 28
        Me.chkStrongHull1.Text = "Strong Hulls I"
        Me.tipRace.SetToolTip(Me.chkStrongHull1, "Ships have +10% Structure.")
        Me.chkStrongHull1.UseVisualStyleBackColor = True
        '
        'chkRace3
        '
        Me.chkRace3.AutoSize = True
        Me.chkRace3.Location = New System.Drawing.Point(384, 49)
        Me.chkRace3.Name = "chkRace3"
        Me.chkRace3.Size = New System.Drawing.Size(92, 17)
        Me.chkRace3.TabIndex = 22
        Me.chkRace3.Text = "Psychic Race"
        Me.tipRace.SetToolTip(Me.chkRace3, "The race has access to the Psychic Technology Tree.")
        Me.chkRace3.UseVisualStyleBackColor = True
        '
        'chkRace2
        '
        Me.chkRace2.AutoSize = True
        Me.chkRace2.Location = New System.Drawing.Point(384, 26)
        Me.chkRace2.Name = "chkRace2"
        Me.chkRace2.Size = New System.Drawing.Size(124, 17)
        Me.chkRace2.TabIndex = 21
        Me.chkRace2.Text = "Machine Intelligence"
        Me.tipRace.SetToolTip(Me.chkRace2, resources.GetString("chkRace2.ToolTip"))
        Me.chkRace2.UseVisualStyleBackColor = True
        '
        'chkRace1
        '
        Me.chkRace1.AutoSize = True
        Me.chkRace1.Location = New System.Drawing.Point(384, 3)
        Me.chkRace1.Name = "chkRace1"
        Me.chkRace1.Size = New System.Drawing.Size(74, 17)
        Me.chkRace1.TabIndex = 20
        Me.chkRace1.Text = "Hive Mind"
        Me.tipRace.SetToolTip(Me.chkRace1, resources.GetString("chkRace1.ToolTip"))
        Me.chkRace1.UseVisualStyleBackColor = True
        '
        'chkCapital2
        '
        Me.chkCapital2.AutoSize = True
        Me.chkCapital2.Location = New System.Drawing.Point(197, 210)
        Me.chkCapital2.Name = "chkCapital2"
        Me.chkCapital2.Size = New System.Drawing.Size(97, 17)
        Me.chkCapital2.TabIndex = 19
        Me.chkCapital2.Text = "Capitalist +10%"
        Me.tipRace.SetToolTip(Me.chkCapital2, "Race adds 10% to tax income. This bonus does not count towards excessive taxatio" &
        "n.")
        Me.chkCapital2.UseVisualStyleBackColor = True
        '
        'chkGravity2
        '
        Me.chkGravity2.AutoSize = True
        Me.chkGravity2.Location = New System.Drawing.Point(197, 186)
        Me.chkGravity2.Name = "chkGravity2"
        Me.chkGravity2.Size = New System.Drawing.Size(119, 17)
        Me.chkGravity2.TabIndex = 18
        Me.chkGravity2.Text = "Gravity Tolerance 2"
        Me.tipRace.SetToolTip(Me.chkGravity2, "The race adds 0.5 to the OI from gravity.")
        Me.chkGravity2.UseVisualStyleBackColor = True
        '
        'chkGrowth2
        '
        Me.chkGrowth2.AutoSize = True
        Me.chkGrowth2.Location = New System.Drawing.Point(197, 141)
        Me.chkGrowth2.Name = "chkGrowth2"
        Me.chkGrowth2.Size = New System.Drawing.Size(89, 17)
        Me.chkGrowth2.TabIndex = 17
        Me.chkGrowth2.Text = "+10% Growth"
        Me.tipRace.SetToolTip(Me.chkGrowth2, "Race has a bonus of +10% to racial growth.")
        Me.chkGrowth2.UseVisualStyleBackColor = True
        '
        'chkGrade2
        '
        Me.chkGrade2.AutoSize = True
        Me.chkGrade2.Location = New System.Drawing.Point(197, 163)
        Me.chkGrade2.Name = "chkGrade2"
        Me.chkGrade2.Size = New System.Drawing.Size(190, 17)
        Me.chkGrade2.TabIndex = 16
        Me.chkGrade2.Text = "Increased Base Grade (+2 Grades)"
        Me.tipRace.SetToolTip(Me.chkGrade2, "Race’s base crew grade is Crack.")
        Me.chkGrade2.UseVisualStyleBackColor = True
        '
        'chkLoyal1
        '
        Me.chkLoyal1.AutoSize = True
        Me.chkLoyal1.Location = New System.Drawing.Point(197, 118)
        Me.chkLoyal1.Name = "chkLoyal1"
        Me.chkLoyal1.Size = New System.Drawing.Size(51, 17)
        Me.chkLoyal1.TabIndex = 15
        Me.chkLoyal1.Text = "Loyal"
        Me.tipRace.SetToolTip(Me.chkLoyal1, "Rebellion chances reduced by 10%.")
        Me.chkLoyal1.UseVisualStyleBackColor = True
        '
        'chkMorale1
        '
        Me.chkMorale1.AutoSize = True
        Me.chkMorale1.Location = New System.Drawing.Point(197, 95)
        Me.chkMorale1.Name = "chkMorale1"
        Me.chkMorale1.Size = New System.Drawing.Size(83, 17)
        Me.chkMorale1.TabIndex = 14
        Me.chkMorale1.Text = "High Morale"
        Me.tipRace.SetToolTip(Me.chkMorale1, "Ground Units have a morale cap of 140.")
        Me.chkMorale1.UseVisualStyleBackColor = True
        '
        'chkStrong1
        '
        Me.chkStrong1.AutoSize = True
        Me.chkStrong1.Location = New System.Drawing.Point(197, 72)
        Me.chkStrong1.Name = "chkStrong1"
        Me.chkStrong1.Size = New System.Drawing.Size(57, 17)
        Me.chkStrong1.TabIndex = 13
        Me.chkStrong1.Text = "Strong"
        Me.tipRace.SetToolTip(Me.chkStrong1, "Ground units gain 10% bonus to combat values.")
        Me.chkStrong1.UseVisualStyleBackColor = True
        '
        'chkLongLife1
        '
        Me.chkLongLife1.AutoSize = True
        Me.chkLongLife1.Location = New System.Drawing.Point(197, 49)
        Me.chkLongLife1.Name = "chkLongLife1"
        Me.chkLongLife1.Size = New System.Drawing.Size(79, 17)
        Me.chkLongLife1.TabIndex = 12
        Me.chkLongLife1.Text = "Long-Lived"
        Me.tipRace.SetToolTip(Me.chkLongLife1, "Racial Personalities live for 10 years longer than normal.")
        Me.chkLongLife1.UseVisualStyleBackColor = True
        '
        'chkCapitalist1
        '
        Me.chkCapitalist1.AutoSize = True
        Me.chkCapitalist1.Location = New System.Drawing.Point(197, 26)
        Me.chkCapitalist1.Name = "chkCapitalist1"
        Me.chkCapitalist1.Size = New System.Drawing.Size(91, 17)
        Me.chkCapitalist1.TabIndex = 11
        Me.chkCapitalist1.Text = "Capitalist +5%"
        Me.tipRace.SetToolTip(Me.chkCapitalist1, "Race adds 5% to tax income. This bonus does not count towards excessive taxation.")
        Me.chkCapitalist1.UseVisualStyleBackColor = True
        '
        'chkGravity1
        '
        Me.chkGravity1.AutoSize = True
        Me.chkGravity1.Location = New System.Drawing.Point(197, 3)
        Me.chkGravity1.Name = "chkGravity1"
        Me.chkGravity1.Size = New System.Drawing.Size(119, 17)
        Me.chkGravity1.TabIndex = 10
        Me.chkGravity1.Text = "Gravity Tolerance 1"
        Me.tipRace.SetToolTip(Me.chkGravity1, "The race adds 0.25 to the OI from gravity.")
        Me.chkGravity1.UseVisualStyleBackColor = True
        '
        'chkGrowth1
        '
        Me.chkGrowth1.AutoSize = True
        Me.chkGrowth1.Location = New System.Drawing.Point(6, 210)
        Me.chkGrowth1.Name = "chkGrowth1"
        Me.chkGrowth1.Size = New System.Drawing.Size(109, 17)
        Me.chkGrowth1.TabIndex = 9
        Me.chkGrowth1.Text = "+5% Growth Rate"
        Me.tipRace.SetToolTip(Me.chkGrowth1, "Race has a bonus of +10% to racial growth.")
        Me.chkGrowth1.UseVisualStyleBackColor = True
        '
        'chkGrade1
        '
        Me.chkGrade1.AutoSize = True
        Me.chkGrade1.Location = New System.Drawing.Point(6, 186)
        Me.chkGrade1.Name = "chkGrade1"
        Me.chkGrade1.Size = New System.Drawing.Size(185, 17)
        Me.chkGrade1.TabIndex = 8
        Me.chkGrade1.Text = "Increased Base Grade (+1 Grade)"
        Me.tipRace.SetToolTip(Me.chkGrade1, "Race’s base crew grade is Veteran")
        Me.chkGrade1.UseVisualStyleBackColor = True
        '
        'chkIndustrial2
        '
        Me.chkIndustrial2.AutoSize = True
        Me.chkIndustrial2.Location = New System.Drawing.Point(6, 164)
        Me.chkIndustrial2.Name = "chkIndustrial2"
        Me.chkIndustrial2.Size = New System.Drawing.Size(130, 17)
        Me.chkIndustrial2.TabIndex = 7
        Me.chkIndustrial2.Text = "+10% Industrial Bonus"
        Me.tipRace.SetToolTip(Me.chkIndustrial2, "Race has a bonus of +10% to industrial output.")
        Me.chkIndustrial2.UseVisualStyleBackColor = True
        '
        'chkEspionage2
        '
        Me.chkEspionage2.AutoSize = True
        Me.chkEspionage2.Location = New System.Drawing.Point(6, 141)
        Me.chkEspionage2.Name = "chkEspionage2"
        Me.chkEspionage2.Size = New System.Drawing.Size(138, 17)
        Me.chkEspionage2.TabIndex = 6
        Me.chkEspionage2.Text = "+10% Espionage Bonus"
        Me.tipRace.SetToolTip(Me.chkEspionage2, "Race has a bonus of +10% to espionage actions.")
        Me.chkEspionage2.UseVisualStyleBackColor = True
        '
        'chkTroop2
        '
        Me.chkTroop2.AutoSize = True
        Me.chkTroop2.Location = New System.Drawing.Point(6, 118)
        Me.chkTroop2.Name = "chkTroop2"
        Me.chkTroop2.Size = New System.Drawing.Size(116, 17)
        Me.chkTroop2.TabIndex = 5
        Me.chkTroop2.Text = "+10% Troop Bonus"
        Me.tipRace.SetToolTip(Me.chkTroop2, "Race has a bonus of +10% to ground combat attack rolls.")
        Me.chkTroop2.UseVisualStyleBackColor = True
        '
        'chkResearch2
        '
        Me.chkResearch2.AutoSize = True
        Me.chkResearch2.Location = New System.Drawing.Point(6, 95)
        Me.chkResearch2.Name = "chkResearch2"
        Me.chkResearch2.Size = New System.Drawing.Size(134, 17)
        Me.chkResearch2.TabIndex = 4
        Me.chkResearch2.Text = "+10% Research Bonus"
        Me.tipRace.SetToolTip(Me.chkResearch2, "Race has a bonus of +10% to their cumulative research points gained.")
        Me.chkResearch2.UseVisualStyleBackColor = True
        '
        'chkIndustrial1
        '
        Me.chkIndustrial1.AutoSize = True
        Me.chkIndustrial1.Location = New System.Drawing.Point(6, 72)
        Me.chkIndustrial1.Name = "chkIndustrial1"
        Me.chkIndustrial1.Size = New System.Drawing.Size(124, 17)
        Me.chkIndustrial1.TabIndex = 3
        Me.chkIndustrial1.Text = "+5% Industrial Bonus"
        Me.tipRace.SetToolTip(Me.chkIndustrial1, "Race has a bonus of +5% to industrial output.")
        Me.chkIndustrial1.UseVisualStyleBackColor = True
        '
        'chkEspionage1
        '
        Me.chkEspionage1.AutoSize = True
        Me.chkEspionage1.Location = New System.Drawing.Point(6, 49)
        Me.chkEspionage1.Name = "chkEspionage1"
        Me.chkEspionage1.Size = New System.Drawing.Size(132, 17)
        Me.chkEspionage1.TabIndex = 2
        Me.chkEspionage1.Text = "+5% Espionage Bonus"
        Me.tipRace.SetToolTip(Me.chkEspionage1, "Race has a bonus of +5% to espionage actions.")
        Me.chkEspionage1.UseVisualStyleBackColor = True
        '
        'chkTroop1
        '
        Me.chkTroop1.AutoSize = True
        Me.chkTroop1.Location = New System.Drawing.Point(6, 26)
        Me.chkTroop1.Name = "chkTroop1"
        Me.chkTroop1.Size = New System.Drawing.Size(110, 17)
        Me.chkTroop1.TabIndex = 1
        Me.chkTroop1.Text = "+5% Troop Bonus"
        Me.tipRace.SetToolTip(Me.chkTroop1, "Race has a bonus of +5% to ground combat attack rolls.")
        Me.chkTroop1.UseVisualStyleBackColor = True
        '
        'chkResearch1
        '
        Me.chkResearch1.AutoSize = True
        Me.chkResearch1.Location = New System.Drawing.Point(6, 3)
        Me.chkResearch1.Name = "chkResearch1"
        Me.chkResearch1.Size = New System.Drawing.Size(128, 17)
        Me.chkResearch1.TabIndex = 0
        Me.chkResearch1.Text = "+5% Research Bonus"
        Me.tipRace.SetToolTip(Me.chkResearch1, "Race has a bonus of +5% to their cumulative research points gained.")
        Me.chkResearch1.UseVisualStyleBackColor = True
        '
        'lstTraits
        '
        Me.lstTraits.FormattingEnabled = True
        Me.lstTraits.Location = New System.Drawing.Point(249, 35)
        Me.lstTraits.Name = "lstTraits"
        Me.lstTraits.Size = New System.Drawing.Size(99, 108)
        Me.lstTraits.TabIndex = 52
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabTraitsAdvantage)
        Me.TabControl1.Controls.Add(Me.tabTraitsDisads)
        Me.TabControl1.Location = New System.Drawing.Point(269, 172)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(704, 270)
        Me.TabControl1.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(243, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Points Left"
        '
        'txtPts
        '
        Me.txtPts.Location = New System.Drawing.Point(306, 6)
        Me.txtPts.Name = "txtPts"
        Me.txtPts.ReadOnly = True
        Me.txtPts.Size = New System.Drawing.Size(42, 20)
        Me.txtPts.TabIndex = 49
        '
        'dlgPic
        '
        Me.dlgPic.CheckPathExists = False
        Me.dlgPic.DefaultExt = "jpg"
        Me.dlgPic.Filter = "JPEG Files (*.jpg)|*.jpg|PNG Files (*.png)|*.png|Bitmap Files (*.bmp)|*.bmp|SVG Fi" &
    "les (*.svg)|*.svg"
        Me.dlgPic.Title = "Select Racial Picture"
        '
        'rdoTheo
        '
        Me.rdoTheo.AutoSize = True
        Me.rdoTheo.Location = New System.Drawing.Point(6, 42)
        Me.rdoTheo.Name = "rdoTheo"
        Me.rdoTheo.Size = New System.Drawing.Size(76, 17)
        Me.rdoTheo.TabIndex = 1
        Me.rdoTheo.Text = "Theocracy"
        Me.rdoTheo.UseVisualStyleBackColor = True
        '
        'rdoRep
        '
        Me.rdoRep.AutoSize = True
        Me.rdoRep.Checked = True
        Me.rdoRep.Location = New System.Drawing.Point(6, 19)
        Me.rdoRep.Name = "rdoRep"
        Me.rdoRep.Size = New System.Drawing.Size(97, 17)
        Me.rdoRep.TabIndex = 0
        Me.rdoRep.TabStop = True
        Me.rdoRep.Text = "Representative"
        Me.rdoRep.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(626, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Ground Combat Mod"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(626, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "Intel Mod"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(626, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "Research Mod"
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(738, 110)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.ReadOnly = True
        Me.txtTax.Size = New System.Drawing.Size(38, 20)
        Me.txtTax.TabIndex = 63
        '
        'txtCombat
        '
        Me.txtCombat.Location = New System.Drawing.Point(738, 58)
        Me.txtCombat.Name = "txtCombat"
        Me.txtCombat.ReadOnly = True
        Me.txtCombat.Size = New System.Drawing.Size(38, 20)
        Me.txtCombat.TabIndex = 62
        '
        'txtIntel
        '
        Me.txtIntel.Location = New System.Drawing.Point(738, 32)
        Me.txtIntel.Name = "txtIntel"
        Me.txtIntel.ReadOnly = True
        Me.txtIntel.Size = New System.Drawing.Size(38, 20)
        Me.txtIntel.TabIndex = 61
        '
        'txtResearch
        '
        Me.txtResearch.Location = New System.Drawing.Point(738, 6)
        Me.txtResearch.Name = "txtResearch"
        Me.txtResearch.ReadOnly = True
        Me.txtResearch.Size = New System.Drawing.Size(38, 20)
        Me.txtResearch.TabIndex = 60
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(626, 87)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "Space Combat Mod"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(626, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "Tax Rate"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(354, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(266, 145)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Government Type"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdoNation)
        Me.GroupBox4.Controls.Add(Me.rdoClan)
        Me.GroupBox4.Controls.Add(Me.rdoTribe)
        Me.GroupBox4.Controls.Add(Me.rdoInd)
        Me.GroupBox4.Location = New System.Drawing.Point(141, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(117, 119)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Scope"
        '
        'rdoNation
        '
        Me.rdoNation.AutoSize = True
        Me.rdoNation.Location = New System.Drawing.Point(6, 88)
        Me.rdoNation.Name = "rdoNation"
        Me.rdoNation.Size = New System.Drawing.Size(56, 17)
        Me.rdoNation.TabIndex = 4
        Me.rdoNation.Text = "Nation"
        Me.rdoNation.UseVisualStyleBackColor = True
        '
        'rdoClan
        '
        Me.rdoClan.AutoSize = True
        Me.rdoClan.Location = New System.Drawing.Point(6, 65)
        Me.rdoClan.Name = "rdoClan"
        Me.rdoClan.Size = New System.Drawing.Size(76, 17)
        Me.rdoClan.TabIndex = 3
        Me.rdoClan.Text = "State/Clan"
        Me.rdoClan.UseVisualStyleBackColor = True
        '
        'rdoTribe
        '
        Me.rdoTribe.AutoSize = True
        Me.rdoTribe.Location = New System.Drawing.Point(6, 42)
        Me.rdoTribe.Name = "rdoTribe"
        Me.rdoTribe.Size = New System.Drawing.Size(51, 17)
        Me.rdoTribe.TabIndex = 2
        Me.rdoTribe.Text = "Tribal"
        Me.rdoTribe.UseVisualStyleBackColor = True
        '
        'rdoInd
        '
        Me.rdoInd.AutoSize = True
        Me.rdoInd.Checked = True
        Me.rdoInd.Location = New System.Drawing.Point(6, 19)
        Me.rdoInd.Name = "rdoInd"
        Me.rdoInd.Size = New System.Drawing.Size(70, 17)
        Me.rdoInd.TabIndex = 1
        Me.rdoInd.TabStop = True
        Me.rdoInd.Text = "Individual"
        Me.rdoInd.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoCon)
        Me.GroupBox3.Controls.Add(Me.rdoPers)
        Me.GroupBox3.Controls.Add(Me.rdoTheo)
        Me.GroupBox3.Controls.Add(Me.rdoRep)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(117, 119)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Modifier"
        '
        'rdoCon
        '
        Me.rdoCon.AutoSize = True
        Me.rdoCon.Location = New System.Drawing.Point(6, 88)
        Me.rdoCon.Name = "rdoCon"
        Me.rdoCon.Size = New System.Drawing.Size(96, 17)
        Me.rdoCon.TabIndex = 3
        Me.rdoCon.TabStop = True
        Me.rdoCon.Text = "Consciousness"
        Me.rdoCon.UseVisualStyleBackColor = True
        '
        'rdoPers
        '
        Me.rdoPers.AutoSize = True
        Me.rdoPers.Location = New System.Drawing.Point(6, 65)
        Me.rdoPers.Name = "rdoPers"
        Me.rdoPers.Size = New System.Drawing.Size(66, 17)
        Me.rdoPers.TabIndex = 2
        Me.rdoPers.TabStop = True
        Me.rdoPers.Text = "Personal"
        Me.rdoPers.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(23, 449)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 23)
        Me.cmdReset.TabIndex = 54
        Me.cmdReset.Text = "&Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoVacuum)
        Me.GroupBox1.Controls.Add(Me.rdoWater)
        Me.GroupBox1.Controls.Add(Me.rdoSO2)
        Me.GroupBox1.Controls.Add(Me.rdoMethane)
        Me.GroupBox1.Controls.Add(Me.rdoNitro)
        Me.GroupBox1.Controls.Add(Me.rdoCO2)
        Me.GroupBox1.Controls.Add(Me.rdoOxygen)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 253)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(219, 189)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Atmosphere"
        Me.tipRace.SetToolTip(Me.GroupBox1, "Select the type of atmosphere your race considers native.")
        '
        'rdoVacuum
        '
        Me.rdoVacuum.AutoSize = True
        Me.rdoVacuum.Location = New System.Drawing.Point(6, 157)
        Me.rdoVacuum.Name = "rdoVacuum"
        Me.rdoVacuum.Size = New System.Drawing.Size(64, 17)
        Me.rdoVacuum.TabIndex = 6
        Me.rdoVacuum.Text = "Vacuum"
        Me.rdoVacuum.UseVisualStyleBackColor = True
        '
        'rdoWater
        '
        Me.rdoWater.AutoSize = True
        Me.rdoWater.Location = New System.Drawing.Point(6, 134)
        Me.rdoWater.Name = "rdoWater"
        Me.rdoWater.Size = New System.Drawing.Size(210, 17)
        Me.rdoWater.TabIndex = 5
        Me.rdoWater.Text = "Hostile - Vaporous Dihydrous Monoxide"
        Me.rdoWater.UseVisualStyleBackColor = True
        '
        'rdoSO2
        '
        Me.rdoSO2.AutoSize = True
        Me.rdoSO2.Location = New System.Drawing.Point(6, 111)
        Me.rdoSO2.Name = "rdoSO2"
        Me.rdoSO2.Size = New System.Drawing.Size(131, 17)
        Me.rdoSO2.TabIndex = 4
        Me.rdoSO2.Text = "Hostile - Sulfur Dioxide"
        Me.rdoSO2.UseVisualStyleBackColor = True
        '
        'rdoMethane
        '
        Me.rdoMethane.AutoSize = True
        Me.rdoMethane.Location = New System.Drawing.Point(6, 88)
        Me.rdoMethane.Name = "rdoMethane"
        Me.rdoMethane.Size = New System.Drawing.Size(108, 17)
        Me.rdoMethane.TabIndex = 3
        Me.rdoMethane.Text = "Hostile - Methane"
        Me.rdoMethane.UseVisualStyleBackColor = True
        '
        'rdoNitro
        '
        Me.rdoNitro.AutoSize = True
        Me.rdoNitro.Location = New System.Drawing.Point(6, 65)
        Me.rdoNitro.Name = "rdoNitro"
        Me.rdoNitro.Size = New System.Drawing.Size(110, 17)
        Me.rdoNitro.TabIndex = 2
        Me.rdoNitro.Text = "Tainted - Nitrogen"
        Me.rdoNitro.UseVisualStyleBackColor = True
        '
        'rdoCO2
        '
        Me.rdoCO2.AutoSize = True
        Me.rdoCO2.Location = New System.Drawing.Point(6, 42)
        Me.rdoCO2.Name = "rdoCO2"
        Me.rdoCO2.Size = New System.Drawing.Size(142, 17)
        Me.rdoCO2.TabIndex = 1
        Me.rdoCO2.Text = "Tainted - Carbon Dioxide"
        Me.rdoCO2.UseVisualStyleBackColor = True
        '
        'rdoOxygen
        '
        Me.rdoOxygen.AutoSize = True
        Me.rdoOxygen.Checked = True
        Me.rdoOxygen.Location = New System.Drawing.Point(6, 19)
        Me.rdoOxygen.Name = "rdoOxygen"
        Me.rdoOxygen.Size = New System.Drawing.Size(106, 17)
        Me.rdoOxygen.TabIndex = 0
        Me.rdoOxygen.TabStop = True
        Me.rdoOxygen.Text = "Tainted - Oxygen"
        Me.rdoOxygen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(37, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Xenophobia"
        Me.tipRace.SetToolTip(Me.Label6, "This is a measure of how much a race will like or trust other races. High Xenopho" &
        "bia scores are less likely to trust others.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(45, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Willpower"
        Me.tipRace.SetToolTip(Me.Label5, "This is a measure of how stubborn a race can be. Higher Willpower races will tend" &
        " to be more stubborn.")
        '
        'txtXenophobia
        '
        Me.txtXenophobia.Location = New System.Drawing.Point(107, 201)
        Me.txtXenophobia.Name = "txtXenophobia"
        Me.txtXenophobia.ReadOnly = True
        Me.txtXenophobia.Size = New System.Drawing.Size(100, 20)
        Me.txtXenophobia.TabIndex = 44
        Me.tipRace.SetToolTip(Me.txtXenophobia, "This is a measure of how much a race will like or trust other races. High Xenopho" &
        "bia scores are less likely to trust others.")
        '
        'txtWillpower
        '
        Me.txtWillpower.Location = New System.Drawing.Point(107, 175)
        Me.txtWillpower.Name = "txtWillpower"
        Me.txtWillpower.ReadOnly = True
        Me.txtWillpower.Size = New System.Drawing.Size(100, 20)
        Me.txtWillpower.TabIndex = 43
        Me.tipRace.SetToolTip(Me.txtWillpower, "This is a measure of how stubborn a race can be. Higher Willpower races will tend" &
        " to be more stubborn.")
        '
        'txtArrogance
        '
        Me.txtArrogance.Location = New System.Drawing.Point(107, 149)
        Me.txtArrogance.Name = "txtArrogance"
        Me.txtArrogance.ReadOnly = True
        Me.txtArrogance.Size = New System.Drawing.Size(100, 20)
        Me.txtArrogance.TabIndex = 42
        Me.tipRace.SetToolTip(Me.txtArrogance, "This is how the race deals with others. Higher Arrogance scores show a tendency t" &
        "o try to dominate other races.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(45, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Arrogance"
        Me.tipRace.SetToolTip(Me.Label4, "This is how the race deals with others. Higher Arrogance scores show a tendency t" &
        "o try to dominate other races.")
        '
        'txtAggressiveness
        '
        Me.txtAggressiveness.Location = New System.Drawing.Point(107, 123)
        Me.txtAggressiveness.Name = "txtAggressiveness"
        Me.txtAggressiveness.ReadOnly = True
        Me.txtAggressiveness.Size = New System.Drawing.Size(100, 20)
        Me.txtAggressiveness.TabIndex = 40
        Me.tipRace.SetToolTip(Me.txtAggressiveness, "This is a measure of how likely a race is to initiate hostile actions. Higher sco" &
        "res are more hostile.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Aggressiveness"
        Me.tipRace.SetToolTip(Me.Label3, "This is a measure of how likely a race is to initiate hostile actions. Higher sco" &
        "res are more hostile.")
        '
        'picRace
        '
        Me.picRace.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picRace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRace.Location = New System.Drawing.Point(0, 0)
        Me.picRace.Name = "picRace"
        Me.picRace.Size = New System.Drawing.Size(153, 159)
        Me.picRace.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRace.TabIndex = 34
        Me.picRace.TabStop = False
        Me.tipRace.SetToolTip(Me.picRace, "Double-click to load image.")
        '
        'picFlag
        '
        Me.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(1, 0)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(153, 159)
        Me.picFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFlag.TabIndex = 35
        Me.picFlag.TabStop = False
        Me.tipRace.SetToolTip(Me.picFlag, "Double-click to load image.")
        '
        'cmdStats
        '
        Me.cmdStats.Location = New System.Drawing.Point(107, 230)
        Me.cmdStats.Name = "cmdStats"
        Me.cmdStats.Size = New System.Drawing.Size(100, 23)
        Me.cmdStats.TabIndex = 6
        Me.cmdStats.Tag = ""
        Me.cmdStats.Text = "Roll &Stats"
        Me.tipRace.SetToolTip(Me.cmdStats, "Randomly generate all four stats.")
        Me.cmdStats.UseVisualStyleBackColor = True
        '
        'cmdAgg
        '
        Me.cmdAgg.Location = New System.Drawing.Point(208, 120)
        Me.cmdAgg.Name = "cmdAgg"
        Me.cmdAgg.Size = New System.Drawing.Size(29, 23)
        Me.cmdAgg.TabIndex = 2
        Me.cmdAgg.Tag = ""
        Me.cmdAgg.Text = "..."
        Me.tipRace.SetToolTip(Me.cmdAgg, "Randomly generate Aggressiveness")
        Me.cmdAgg.UseVisualStyleBackColor = True
        '
        'cmdArr
        '
        Me.cmdArr.Location = New System.Drawing.Point(208, 146)
        Me.cmdArr.Name = "cmdArr"
        Me.cmdArr.Size = New System.Drawing.Size(29, 23)
        Me.cmdArr.TabIndex = 3
        Me.cmdArr.Tag = ""
        Me.cmdArr.Text = "..."
        Me.tipRace.SetToolTip(Me.cmdArr, "Randomly generate Arrogance")
        Me.cmdArr.UseVisualStyleBackColor = True
        '
        'cmdWil
        '
        Me.cmdWil.Location = New System.Drawing.Point(208, 172)
        Me.cmdWil.Name = "cmdWil"
        Me.cmdWil.Size = New System.Drawing.Size(29, 23)
        Me.cmdWil.TabIndex = 4
        Me.cmdWil.Tag = ""
        Me.cmdWil.Text = "..."
        Me.tipRace.SetToolTip(Me.cmdWil, "Randomly generate Willpower")
        Me.cmdWil.UseVisualStyleBackColor = True
        '
        'cmdXen
        '
        Me.cmdXen.Location = New System.Drawing.Point(208, 198)
        Me.cmdXen.Name = "cmdXen"
        Me.cmdXen.Size = New System.Drawing.Size(29, 23)
        Me.cmdXen.TabIndex = 5
        Me.cmdXen.Tag = ""
        Me.cmdXen.Text = "..."
        Me.tipRace.SetToolTip(Me.cmdXen, "Randomly generate Xenophobia")
        Me.cmdXen.UseVisualStyleBackColor = True
        '
        'cmdName
        '
        Me.cmdName.Location = New System.Drawing.Point(208, 6)
        Me.cmdName.Name = "cmdName"
        Me.cmdName.Size = New System.Drawing.Size(29, 23)
        Me.cmdName.TabIndex = 74
        Me.cmdName.Tag = ""
        Me.cmdName.Text = "..."
        Me.tipRace.SetToolTip(Me.cmdName, "Randomly generate racial name")
        Me.cmdName.UseVisualStyleBackColor = True
        '
        'btnPick
        '
        Me.btnPick.Location = New System.Drawing.Point(769, 139)
        Me.btnPick.Name = "btnPick"
        Me.btnPick.Size = New System.Drawing.Size(38, 23)
        Me.btnPick.TabIndex = 75
        Me.btnPick.Tag = ""
        Me.btnPick.Text = "Pick"
        Me.tipRace.SetToolTip(Me.btnPick, "Choose a color.")
        Me.btnPick.UseVisualStyleBackColor = True
        '
        'btnRandom
        '
        Me.btnRandom.Location = New System.Drawing.Point(724, 139)
        Me.btnRandom.Name = "btnRandom"
        Me.btnRandom.Size = New System.Drawing.Size(39, 23)
        Me.btnRandom.TabIndex = 78
        Me.btnRandom.Tag = ""
        Me.btnRandom.Text = "Rnd"
        Me.tipRace.SetToolTip(Me.btnRandom, "Generate a random color.")
        Me.btnRandom.UseVisualStyleBackColor = True
        '
        'txtNamePattern
        '
        Me.txtNamePattern.Location = New System.Drawing.Point(107, 84)
        Me.txtNamePattern.Name = "txtNamePattern"
        Me.txtNamePattern.Size = New System.Drawing.Size(100, 20)
        Me.txtNamePattern.TabIndex = 81
        Me.txtNamePattern.Text = "BVBLVA"
        Me.tipRace.SetToolTip(Me.txtNamePattern, "Allowed pattern elements are V (vowel), B(bilabial), L (labiodental), A (alveolar)" &
        ", P (palatal), E (velar), and G (Glottal). Spaces, hyphens, and apostrophes are " &
        "allowed. Use # for a number 0-9.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Race Plural Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Race Name"
        '
        'txtRacePlural
        '
        Me.txtRacePlural.Location = New System.Drawing.Point(107, 32)
        Me.txtRacePlural.Name = "txtRacePlural"
        Me.txtRacePlural.Size = New System.Drawing.Size(100, 20)
        Me.txtRacePlural.TabIndex = 1
        '
        'txtRacialName
        '
        Me.txtRacialName.Location = New System.Drawing.Point(107, 6)
        Me.txtRacialName.Name = "txtRacialName"
        Me.txtRacialName.Size = New System.Drawing.Size(100, 20)
        Me.txtRacialName.TabIndex = 0
        '
        'cmdCreate
        '
        Me.cmdCreate.Location = New System.Drawing.Point(894, 449)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(75, 23)
        Me.cmdCreate.TabIndex = 33
        Me.cmdCreate.Text = "&Create"
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'txtSpaceCombatMod
        '
        Me.txtSpaceCombatMod.Location = New System.Drawing.Point(738, 84)
        Me.txtSpaceCombatMod.Name = "txtSpaceCombatMod"
        Me.txtSpaceCombatMod.ReadOnly = True
        Me.txtSpaceCombatMod.Size = New System.Drawing.Size(38, 20)
        Me.txtSpaceCombatMod.TabIndex = 64
        '
        'cmdRandom
        '
        Me.cmdRandom.Location = New System.Drawing.Point(813, 449)
        Me.cmdRandom.Name = "cmdRandom"
        Me.cmdRandom.Size = New System.Drawing.Size(75, 23)
        Me.cmdRandom.TabIndex = 70
        Me.cmdRandom.Text = "R&andom"
        Me.cmdRandom.UseVisualStyleBackColor = True
        '
        'chkIsPlayer
        '
        Me.chkIsPlayer.AutoSize = True
        Me.chkIsPlayer.Checked = True
        Me.chkIsPlayer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsPlayer.Location = New System.Drawing.Point(249, 149)
        Me.chkIsPlayer.Name = "chkIsPlayer"
        Me.chkIsPlayer.Size = New System.Drawing.Size(84, 17)
        Me.chkIsPlayer.TabIndex = 71
        Me.chkIsPlayer.Text = "Player Race"
        Me.chkIsPlayer.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 13)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "Racial Adjective"
        '
        'txtRaceAdjective
        '
        Me.txtRaceAdjective.Location = New System.Drawing.Point(107, 58)
        Me.txtRaceAdjective.Name = "txtRaceAdjective"
        Me.txtRaceAdjective.Size = New System.Drawing.Size(100, 20)
        Me.txtRaceAdjective.TabIndex = 73
        '
        'txtColor
        '
        Me.txtColor.Location = New System.Drawing.Point(692, 141)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(26, 20)
        Me.txtColor.TabIndex = 76
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(626, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "Race Color"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabPicsRace)
        Me.TabControl2.Controls.Add(Me.tabPicsShip)
        Me.TabControl2.Controls.Add(Me.tabPicsFlag)
        Me.TabControl2.Location = New System.Drawing.Point(809, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(163, 185)
        Me.TabControl2.TabIndex = 79
        '
        'tabPicsRace
        '
        Me.tabPicsRace.Controls.Add(Me.picRace)
        Me.tabPicsRace.Location = New System.Drawing.Point(4, 22)
        Me.tabPicsRace.Name = "tabPicsRace"
        Me.tabPicsRace.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPicsRace.Size = New System.Drawing.Size(155, 159)
        Me.tabPicsRace.TabIndex = 0
        Me.tabPicsRace.Text = "Race Pic"
        Me.tabPicsRace.UseVisualStyleBackColor = True
        '
        'tabPicsShip
        '
        Me.tabPicsShip.Controls.Add(Me.picShip)
        Me.tabPicsShip.Location = New System.Drawing.Point(4, 22)
        Me.tabPicsShip.Name = "tabPicsShip"
        Me.tabPicsShip.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPicsShip.Size = New System.Drawing.Size(155, 159)
        Me.tabPicsShip.TabIndex = 1
        Me.tabPicsShip.Text = "Ship Pic"
        Me.tabPicsShip.UseVisualStyleBackColor = True
        '
        'picShip
        '
        Me.picShip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picShip.Location = New System.Drawing.Point(3, 3)
        Me.picShip.Name = "picShip"
        Me.picShip.Size = New System.Drawing.Size(149, 153)
        Me.picShip.TabIndex = 0
        Me.picShip.TabStop = False
        '
        'tabPicsFlag
        '
        Me.tabPicsFlag.Controls.Add(Me.picFlag)
        Me.tabPicsFlag.Location = New System.Drawing.Point(4, 22)
        Me.tabPicsFlag.Name = "tabPicsFlag"
        Me.tabPicsFlag.Size = New System.Drawing.Size(155, 159)
        Me.tabPicsFlag.TabIndex = 2
        Me.tabPicsFlag.Text = "Flag"
        Me.tabPicsFlag.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(-3, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 13)
        Me.Label15.TabIndex = 80
        Me.Label15.Text = "Race Name Pattern"
        '
        'chkDecreasedGrowth
        '
        Me.chkDecreasedGrowth.AutoSize = True
        Me.chkDecreasedGrowth.Location = New System.Drawing.Point(6, 121)
        Me.chkDecreasedGrowth.Name = "chkDecreasedGrowth"
        Me.chkDecreasedGrowth.Size = New System.Drawing.Size(135, 17)
        Me.chkDecreasedGrowth.TabIndex = 22
        Me.chkDecreasedGrowth.Text = "Decreased Growth -5%"
        Me.tipRace.SetToolTip(Me.chkDecreasedGrowth, "Population growth suffers a -5% modifier.")
        Me.chkDecreasedGrowth.UseVisualStyleBackColor = True
        '
        'frmRace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 484)
        Me.Controls.Add(Me.txtNamePattern)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.btnRandom)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.btnPick)
        Me.Controls.Add(Me.cmdName)
        Me.Controls.Add(Me.txtRaceAdjective)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.chkIsPlayer)
        Me.Controls.Add(Me.cmdRandom)
        Me.Controls.Add(Me.cmdXen)
        Me.Controls.Add(Me.cmdWil)
        Me.Controls.Add(Me.cmdArr)
        Me.Controls.Add(Me.cmdAgg)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lstTraits)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPts)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.txtCombat)
        Me.Controls.Add(Me.txtIntel)
        Me.Controls.Add(Me.txtResearch)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdStats)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtXenophobia)
        Me.Controls.Add(Me.txtWillpower)
        Me.Controls.Add(Me.txtArrogance)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAggressiveness)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRacePlural)
        Me.Controls.Add(Me.txtRacialName)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.txtSpaceCombatMod)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRace"
        Me.Text = "Form1"
        Me.tabTraitsDisads.ResumeLayout(False)
        Me.tabTraitsDisads.PerformLayout()
        Me.tabTraitsAdvantage.ResumeLayout(False)
        Me.tabTraitsAdvantage.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picRace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.tabPicsRace.ResumeLayout(False)
        Me.tabPicsShip.ResumeLayout(False)
        CType(Me.picShip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPicsFlag.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
