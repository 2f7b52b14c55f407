' Builds a new race from the creation form and saves it through the AICore_Data classes. On load
' the form rolls four personality values, picks a colour, opens the data layer, localizes its
' captions, sets six unspent points and starts a timer. Each tick rebuilds the trait list from the
' checked boxes, refreshes the displayed numbers and enables Create only when the point balance is
' zero, while the methane option spends or refunds points and records its atmosphere name. On
' Create the required text and the name pattern are checked and faulty fields are highlighted. If
' all checks pass, the _i fields and form state are copied into uRace, the atmosphere ID is looked
' up, the race row is written, and its new ID is used for one trait record per listed trait.
Imports AICore_General
Imports AICore_General.aiGlobals
Imports AICore_General.aiUtilities

Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

#Region "  Methods  "
    ''' <summary>
    ''' Fills each label, group box and tab caption from _locRm by bracketed key, and sets
    ''' _msgBoxTitle, which titles both message boxes shown by cmdCreate_Click.
    ''' </summary>
    Private Sub Localize()
        Me.Text = _locRm.GetString("[TITLE]")
        _msgBoxTitle = _locRm.GetString("[CREATE_RACE]")

        Label1.Text = _locRm.GetString("[RACE_NAME]")
        Label2.Text = _locRm.GetString("[RACE_PLURAL_NAME]")
        Label13.Text = _locRm.GetString("[RACIAL_ADJ]")

        Label3.Text = _locRm.GetString("[AGGRESSIVENESS]")
        Label4.Text = _locRm.GetString("[ARROGANCE]")
        Label5.Text = _locRm.GetString("[WILLPOWER]")
        Label6.Text = _locRm.GetString("[XENOPHOBIA]")
        Label7.Text = _locRm.GetString("[POINTS]")

        GroupBox1.Text = _locRm.GetString("[ATMOSPHERE]")
        GroupBox2.Text = _locRm.GetString("[GOVERN_TYPE]")
        tabTraitsAdvantage.Text = _locRm.GetString("[ADVANTAGES]")
        tabTraitsDisads.Text = _locRm.GetString("[DISADVANTAGES]")

        Label8.Text = _locRm.GetString("[RESEARCH_MOD]")
        Label9.Text = _locRm.GetString("[INTEL_MOD]")
        Label10.Text = _locRm.GetString("[GC_MOD]")
        Label12.Text = _locRm.GetString("[SPACE_MOD]")
        Label11.Text = _locRm.GetString("[TAX_RATE]")
        Label14.Text = _locRm.GetString("[RACE_COLOR]")
    End Sub

    Private Sub cmdCreate_Click(sender As System.Object,
                                e As System.EventArgs) _
        Handles cmdCreate.Click

        ' Any failed check clears bContinue, and each one overwrites sMsg, so the last failure in
        ' this order decides the message. A blank pattern also fails ValidatePattern, but the
        ' later blank check replaces [INVALID] with [HILIT], and unspent points override
        ' everything with [ZERO].
        Dim bContinue As Boolean = True
        Dim sMsg As String = String.Empty

        ' Is much data missing?
        If txtRacePlural.Text = String.Empty Then
            ' Name is missing
            bContinue = False
            ' The yellow marks the field for the user; the TextChanged handlers below turn it
            ' white again once the name or plural is edited.
            txtRacePlural.BackColor = Color.Yellow
            sMsg = _locRm.GetString("[HILIT]")
        End If

        ' Is the name pattern valid?
        If Not ValidatePattern(txtNamePattern.Text) Then
            ' Name pattern is invalid
            bContinue = False
            txtNamePattern.BackColor = Color.Yellow
            sMsg = _locRm.GetString("[INVALID]")
        End If

        ' Is the name pattern blank?
        If Me.txtNamePattern.Text = String.Empty Then
            ' Name Pattern is missing
            bContinue = False
            txtNamePattern.BackColor = Color.Yellow
            sMsg = _locRm.GetString("[HILIT]")
        End If

        If Me.txtRacialName.Text = String.Empty Then
            ' Name is missing
            bContinue = False
            txtRacialName.BackColor = Color.Yellow
            sMsg = _locRm.GetString("[HILIT]")
        End If

        If Me.txtRaceAdjective.Text = String.Empty Then
            ' Racial Adjective is missing
            bContinue = False
            txtRaceAdjective.BackColor = Color.Yellow
            sMsg = _locRm.GetString("[HILIT]")
        End If

        ' tmrRace_Tick already disables Create while points remain, and this repeats the same rule
        ' when the click happens.
        If _iPoints <> 0 Then
            ' Other data is invalid
            bContinue = False
            sMsg = _locRm.GetString("[ZERO]")
        End If

        ' Should we continue?
        If bContinue = True Then
            ' Yes
            Try
                ' Build structure
                With uRace
                    .aggressiveness = _iAgg
                    .arrogance = _iArr
                    .willpower = _iWil
                    .xenophobia = _iXen
                    .intelMod = _iIm
                    .groundCombatMod = _iGcm
                    .researchMod = _iRm
                    ' VB's / is floating-point division, so a tax setting of 15 becomes 0.15.
                    .taxRate = (_iTax / 100)
                    .spaceCombatMod = _iScm

                    ' If no option in a group is checked, govtMod, and govtScope below, keep
                    ' whatever value uRace already held.
                    If rdoRep.Checked = True Then
                        .govtMod = aiGlobals.govtModifier.Representative
                    ElseIf rdoTheo.Checked = True Then
                        .govtMod = aiGlobals.govtModifier.Theocratic
                    ElseIf rdoPers.Checked = True Then
                        .govtMod = aiGlobals.govtModifier.Personalist
                    ElseIf rdoCon.Checked = True Then
                        .govtMod = aiGlobals.govtModifier.Controlled
                    End If

                    If rdoInd.Checked = True Then
                        .govtScope = aiGlobals.govtScope.Individual
                    ElseIf rdoTribe.Checked = True Then
                        .govtScope = aiGlobals.govtScope.Tribe
                    ElseIf rdoClan.Checked = True Then
                        .govtScope = aiGlobals.govtScope.Clan
                    ElseIf rdoNation.Checked = True Then
                        .govtScope = aiGlobals.govtScope.Nation
                    End If

                    .raceName = txtRacialName.Text
                    .racePlural = txtRacePlural.Text
                    .raceAdjective = txtRaceAdjective.Text
                    .isPlayer = chkIsPlayer.Checked
                    ' Color.Name gives the known-colour name, or an eight-digit hex ARGB string
                    ' for a colour that has no name.
                    .RGB = txtColor.BackColor.Name
                    .namePattern = txtNamePattern.Text
                End With

                Dim oAtmosphere As AICore_Data.crudAtmosphere = New AICore_Data.crudAtmosphere()
                ' Single quotes in the name are doubled so it stays one SQL string literal;
                ' rdoMethane_CheckedChanged is where the methane name is set.
                oAtmosphere.ReadAtmosphere(AICore_Data.queryType.WhereClause,
                                           "AtmoName = '" & Replace(uRace.atmosphere, "'", "''") & "'")

                Dim iCount As Integer = oAtmosphere.RowCount
                ' The ID of the last returned row is used, so if several rows share the name the
                ' final one wins.
                Dim iAtmosID As Integer = oAtmosphere.AtmosphereID(iCount - 1)

                Dim oRace As AICore_Data.crudRaces = New AICore_Data.crudRaces

                With oRace
                    ' Now build the structure for the database
                    .RaceName.Add(0, uRace.raceName)
                    .RacePlural.Add(0, uRace.racePlural)
                    .RaceAdjective.Add(0, uRace.raceAdjective)
                    .Willpower.Add(0, uRace.willpower)
                    .Arrogance.Add(0, uRace.arrogance)
                    .Aggressiveness.Add(0, uRace.aggressiveness)
                    .Xenophobia.Add(0, uRace.xenophobia)
                    .Atmosphere.Add(0, iAtmosID)
                    .ImageName.Add(0, picRace.ImageLocation)
                    .GovtScope.Add(0, uRace.govtScope)
                    .GovtMod.Add(0, uRace.govtMod)
                    ' The flag name is always the fixed text "Flagname", not a value from the
                    ' form.
                    .FlagName.Add(0, "Flagname")
                    .IntelMod.Add(0, uRace.intelMod)
                    .GroundMod.Add(0, uRace.groundCombatMod)
                    .SpaceMod.Add(0, uRace.spaceCombatMod)
                    .ResearchMod.Add(0, uRace.researchMod)
                    .TaxRate.Add(0, uRace.taxRate)
                    ' The Boolean is stored as 1 or 0.
                    If uRace.isPlayer = True Then
                        .IsPlayer.Add(0, 1)
                    Else
                        .IsPlayer.Add(0, 0)
                    End If
                    .RaceColor.Add(0, uRace.RGB)
                    .NamePattern.Add(0, uRace.namePattern)

                    ' Do the database work
                    .CreateRaces()
                End With ' oRace

                ' Put the ID of the created record back into our structure
                Dim iRaceID As Integer = oRace.RaceID(0)
                ' The ID read from RaceID(0) after CreateRaces is what links each trait record
                ' below to the new race.
                uRace.raceID = iRaceID

                ' Create the traits for the race
                Dim oTraits As AICore_Data.crudRacialTraits =
                    New AICore_Data.crudRacialTraits

                ' lstTraits is rebuilt by tmrRace_Tick from the checked trait boxes, so it
                ' reflects the checkboxes as of the last tick. One record is created per listed
                ' trait.
                For iIndex As Integer = 0 To lstTraits.Items.Count - 1
                    With oTraits
                        .RaceID.Add(0, iRaceID)
                        .Trait.Add(0, lstTraits.Items.Item(iIndex).ToString)
                        .CreateRacialTraits()
                        ' Clear empties the columns after each insert, so the next trait's entries
                        ' again sit alone under 0 instead of adding to the previous trait's.
                        .Clear()
                    End With
                Next iIndex
            Catch ex As Exception
                WriteLog("Module: AICore_Race, " _
                         & "Function: cmdCreate_Click" & vbNewLine _
                         & ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error)
                ' A failed save is told to the user, and the form stays open with the race.
                bContinue = False
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, _msgBoxTitle)
            Finally
                ' The form closes once the save succeeded.
                If bContinue Then Me.Close()
            End Try
        Else
            ' No, show the error
            MsgBox(sMsg, MsgBoxStyle.OkOnly, _msgBoxTitle)
        End If
    End Sub

    ''' <summary>
    ''' Checks the pattern case-sensitively against the characters B V L A P E G X C, space, hyphen,
    ''' apostrophe and #, stopping at the first other character. "BV-A" passes, while "Bv" fails at
    ''' index 1 because lowercase v is not listed. An empty string returns False because the loop
    ''' never runs and bValid starts False.
    ''' </summary>
    Private Function ValidatePattern(sPattern As String) As Boolean
        Dim iIndex As Integer = 0
        Dim bValid As Boolean = False

        For iIndex = 0 To sPattern.Length - 1
            ' Get each character
            Dim s = sPattern.Substring(iIndex, 1)

            ' Validate character
            Select Case s
                Case "B"
                    bValid = True
                Case "V"
                    bValid = True
                Case "L"
                    bValid = True
                Case "A"
                    bValid = True
                Case "P"
                    bValid = True
                Case "E"
                    bValid = True
                Case "G"
                    bValid = True
                Case " "
                    bValid = True
                Case "-"
                    bValid = True
                Case "'"
                    bValid = True
                Case "#"
                    bValid = True
                Case "X"
                    bValid = True
                Case "C"
                    bValid = True
                Case Else
                    ' Invalid character
                    bValid = False
            End Select

            If bValid = False Then
                ' We got an invalid character
                ' No need to search further
                Exit For
            End If
        Next iIndex

        Return bValid
    End Function

    Private Sub frmRace_Load(sender As System.Object,
                             e As System.EventArgs) _
        Handles MyBase.Load

        ' Get initial dice values
        _iAgg = oD100.Roll
        ' Each trait gets its own Roll call, and the results stay in the _i fields that
        ' cmdCreate_Click later copies into uRace.
        _iArr = oD100.Roll
        _iWil = oD100.Roll
        _iXen = oD100.Roll

        ' Randomly populate main color
        txtColor.BackColor = RandomColor()

        ' Now populate form values
        txtAggressiveness.Text = _iAgg
        ' Assigning an Integer to Text relies on VB's implicit conversion to string.
        txtArrogance.Text = _iArr
        txtWillpower.Text = _iWil
        txtXenophobia.Text = _iXen

        ' The player checkbox can only be changed when bSMMode is True.
        chkIsPlayer.Enabled = bSMMode

        ' Start data layer
        aiRaceGeneration.oData = New AICore_Data.aiDBFunctions(sConnString)

        ' Localize the form
        Localize()

        ' Populate locals
        _iPoints = 6
        ' Six points start unspent, and Create stays disabled until choices bring the balance to
        ' exactly 0; methane, for example, costs 4 of them.
        txtPts.Text = _iPoints

        ' start the timer
        tmrRace.Start()
    End Sub

    Private Sub txtRacialName_TextChanged(sender As System.Object,
                                          e As System.EventArgs) _
        Handles txtRacialName.TextChanged

        ' Only the yellow error highlight set by cmdCreate_Click is reset; any other background
        ' colour is left alone.
        If txtRacialName.BackColor = Color.Yellow Then
            txtRacialName.BackColor = Color.White
        End If
    End Sub

    Private Sub txtRacePlural_TextChanged(sender As System.Object,
                                          e As System.EventArgs) _
        Handles txtRacePlural.TextChanged

        If txtRacePlural.BackColor = Color.Yellow Then
            txtRacePlural.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Fires repeatedly once frmRace_Load starts the timer, so the list, number boxes and Create
    ''' button follow the checkboxes and point balance without a handler per control.
    ''' </summary>
    Private Sub tmrRace_Tick(sender As System.Object,
                             e As System.EventArgs) Handles tmrRace.Tick
        ' Populate the list box with trait names
        ' This allows the user to add traits by checkbox
        ' Also populate point total and other numbers

        lstTraits.Items.Clear()

        Dim oCBControl As Control
        Dim oCbTrait As CheckBox

        ' Only direct children of the tab page are scanned, and TypeName skips labels and any
        ' other control that is not a CheckBox.
        For Each oCBControl In tabTraitsAdvantage.Controls
            If TypeName(oCBControl) = "CheckBox" Then
                oCbTrait = CType(oCBControl, CheckBox)
                If oCbTrait.Checked = True Then
                    lstTraits.Items.Add(oCbTrait.Text)
                End If
            End If
        Next oCBControl

        For Each oCBControl In tabTraitsDisads.Controls
            If TypeName(oCBControl) = "CheckBox" Then
                Dim oCbtraits = CType(oCBControl, CheckBox)
                If oCbtraits.Checked = True Then
                    lstTraits.Items.Add(oCbtraits.Text)
                End If
            End If
        Next oCBControl

        txtPts.Text = _iPoints
        txtCombat.Text = _iGcm.ToString()
        txtIntel.Text = _iIm.ToString()
        txtResearch.Text = _iRm.ToString()
        ' Tax is displayed as a whole percent, so 15 shows as "15%", while cmdCreate_Click stores
        ' it as 0.15.
        txtTax.Text = _iTax.ToString() & "%"
        txtSpaceCombatMod.Text = _iScm.ToString()

        ' Allow creation if there are no unassigned points
        If _iPoints <> 0 Then
            ' Any nonzero balance, positive or negative, disables Create.
            cmdCreate.Enabled = False
        Else
            cmdCreate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A radio button raises CheckedChanged both when it is selected and when it is deselected.
    ''' Choosing methane therefore spends 4 points and choosing another option refunds them: from 6,
    ''' methane gives 2, and switching away returns the balance to 6.
    ''' </summary>
    Private Sub rdoMethane_CheckedChanged(sender As System.Object,
                                          e As System.EventArgs) _
        Handles rdoMethane.CheckedChanged

        If rdoMethane.Checked = True Then
            _iPoints -= 4
            ' cmdCreate_Click looks this name up in the atmosphere table, and deselecting methane
            ' leaves it in place.
            uRace.atmosphere = "Hostile - Methane"
        Else
            _iPoints += 4
        End If
    End Sub

#End Region
End Class
