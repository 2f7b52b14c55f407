' Handles the race-creation form's choices: resetting them, filling them at random, generating
' names, and picking pictures and colour. Choice controls share the point budget _iPoints. The
' hostile atmosphere buttons shown here charge and refund it in their change handlers, and the
' budget loop relies on each trait box's handler doing the same. So any code that checks or clears
' a box also moves the budget. cmdRandom_Click resets first, then rolls personality, race,
' advantages, atmosphere, filler traits, picture, names and government in that order, each step
' spending from what the earlier ones left. The government and atmosphere handlers copy the chosen
' value into uRace.
Imports System.IO
Imports AICore_General
Imports AICore_Race.aiRaceGeneration
Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

#Region "Buttons"
    ''' <summary>
    ''' Starts the choices over: every trait, race, atmosphere and government box is cleared
    ''' (their handlers refund what they charged), and the budget and modifiers return to their
    ''' starting values. The stats, names and pictures stay.
    ''' </summary>
    Private Sub cmdReset_Click(sender As Object, e As System.EventArgs) Handles cmdReset.Click
        ' Clearing runs before the fields are set, so each handler's refund lands on the old
        ' budget and is then overwritten. Whatever the refunds summed to, the budget ends at
        ' exactly 6 and the five modifiers at 0. Setting the fields first would let the refunds
        ' push them past these values.
        ResetChoices(Me)
        _iPoints = 6
        _iRm = 0
        _iIm = 0
        _iGcm = 0
        _iScm = 0
        _iTax = 0
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, so boxes inside group boxes and panels are reached too.
    ''' chkIsPlayer is skipped, so the player flag survives a reset. Clearing radio buttons this way
    ''' leaves a whole group with nothing selected, a state a user click cannot produce.
    ''' </summary>
    Private Sub ResetChoices(oParent As Control)
        For Each oControl As Control In oParent.Controls
            If TypeOf oControl Is CheckBox AndAlso oControl IsNot chkIsPlayer Then
                CType(oControl, CheckBox).Checked = False
            ElseIf TypeOf oControl Is RadioButton Then
                CType(oControl, RadioButton).Checked = False
            End If
            ' Recurses into every control, not only containers; a control with no children returns
            ' at once.
            ResetChoices(oControl)
        Next
    End Sub

    ''' <summary>
    ''' Leaves without saving the race.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a whole random race on top of a reset. The race, the level-three advantages, the
    ''' atmosphere and the filler traits all spend from the same _iPoints, so earlier picks shrink
    ''' what later ones can afford.
    ''' </summary>
    Private Sub cmdRandom_Click(sender As Object, e As System.EventArgs) Handles cmdRandom.Click
        Dim iPrevAdv1 As Integer = Nothing
        Dim objDiceSet As New aiDice
        ' bPin stays False unless the race-2 result sets it; it decides whether the atmosphere
        ' roll is applied.
        Dim bPin As Boolean = False

        ' Set before the reset and before every box change that follows, so it is already True
        ' while they run.
        _bRandom = True

        ' Reuses the reset button's handler, so the run starts at budget 6 with no trait, race,
        ' atmosphere or government box checked (chkIsPlayer aside).
        Call cmdReset_Click(sender, e)

        txtColor.BackColor = RandomColor()

        ' Four personality values come from oD100 and are echoed into their text boxes as plain
        ' numbers.
        _iAgg = oD100.Roll
        _iArr = oD100.Roll
        _iWil = oD100.Roll
        _iXen = oD100.Roll

        txtAggressiveness.Text = _iAgg.ToString
        txtArrogance.Text = _iArr.ToString
        txtWillpower.Text = _iWil.ToString
        txtXenophobia.Text = _iXen.ToString

        ' pick race
        objDiceSet.DieSides = 10
        objDiceSet.NumberDice = 1
        ' Results 1 to 5 leave every race box unchecked; 6 to 10 each check one race box, which
        ' charges through its own handler. Only the result 7 sets bPin.
        Select Case objDiceSet.Roll
            Case 1 To 5
                'random - no ajustment
            Case 6
                chkRace1.Checked = True 'Harmony
                bPin = False
            Case 7
                chkRace2.Checked = True 'Physical
                bPin = True
            Case 8
                chkRace3.Checked = True 'Rational
                bPin = False
            Case 9
                chkRace4.Checked = True 'Militant
                bPin = False
            Case 10
                chkRace5.Checked = True 'Spiritual
                bPin = False
        End Select

        ' pick initial advantage(s)
        objDiceSet.DieSides = 3
        objDiceSet.NumberDice = 1
        ' iAdv is how many level-three advantages the loop below must take. For example, a roll of
        ' 2 means two boxes get checked.
        Dim iAdv As Integer = objDiceSet.Roll
        Dim i As Integer

        ' Level three advantage
        objDiceSet.DieSides = 22
        Dim iAdv3Roll As Integer
        ' The block runs only while some budget remains after the race pick.
        If _iPoints > 0 Then
            For i = 1 To iAdv
                iAdv3Roll = objDiceSet.Roll
                'avoid double roll
                If iAdv3Roll = iPrevAdv1 Then
                    Do Until iAdv3Roll <> iPrevAdv1
                        iAdv3Roll = objDiceSet.Roll
                    Loop
                End If

                'Attempt to choose the consecutive advantage.  If it is already 
                'checked, attempt a reroll by decreasing 'i' here.
                Select Case iAdv3Roll
                    ' Each case checks its box only if it is unchecked and enabled. Otherwise i is
                    ' decremented, so the For loop repeats this pass and the number of boxes taken
                    ' still reaches iAdv. Example: with iAdv = 2, the first pass takes box 4. The
                    ' second pass hits a disabled box, so i drops to 1, Next raises it back to 2
                    ' and another roll is made.
                    Case 1
                        If chkResearch3.Checked = False And chkResearch3.Enabled = True Then
                            chkResearch3.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 2
                        If chkTroop3.Checked = False And chkTroop3.Enabled = True Then
                            chkTroop3.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 3
                        If chkEspionage3.Checked = False And chkEspionage3.Enabled = True Then
                            chkEspionage3.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 4
                        If chkIndustrial3.Checked = False And chkIndustrial3.Enabled = True Then
                            chkIndustrial3.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 5
                        If chkGrade3.Checked = False And chkGrade3.Enabled = True Then
                            chkGrade3.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 6
                        If chkGravity3.Checked = False And chkGravity3.Enabled = True Then
                            chkGravity3.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 7
                        If chkCapital3.Checked = False And chkCapital3.Enabled = True Then
                            chkCapital3.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 8
                        ' Cases 8 to 22 move on to level-two and single-level boxes under the same
                        ' rule: take the box if it is free, else retry the pass.
                        If chkLoyal2.Checked = False And chkLoyal2.Enabled = True Then
                            chkLoyal2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 9
                        If chkSpending.Checked = False And chkSpending.Enabled = True Then
                            chkSpending.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 10
                        If chkLongLife2.Checked = False And chkLongLife2.Enabled = True Then
                            chkLongLife2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 11
                        If chkStrong2.Checked = False And chkStrong2.Enabled = True Then
                            chkStrong2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 12
                        If chkMorale2.Checked = False And chkMorale2.Enabled = True Then
                            chkMorale2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 13
                        If chkStealth2.Checked = False And chkStealth2.Enabled = True Then
                            chkStealth2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 14
                        If chkECM2.Checked = False And chkECM2.Enabled = True Then
                            chkECM2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 15
                        If chkWarp2.Checked = False And chkWarp2.Enabled = True Then
                            chkWarp2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 16
                        If chkFragile1.Checked = False And chkFragile1.Enabled = True Then
                            chkFragile1.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 17
                        If chkFragile2.Checked = False And chkFragile2.Enabled = True Then
                            chkFragile2.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 18
                        If chkWar.Checked = False And chkWar.Enabled = True Then
                            chkWar.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 19
                        If chkHumane.Checked = False And chkHumane.Enabled = True Then
                            chkHumane.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 20
                        If chkOffense.Checked = False And chkOffense.Enabled = True Then
                            chkOffense.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 21
                        If chkPessimistic.Checked = False And chkPessimistic.Enabled = True Then
                            chkPessimistic.Checked = True
                        Else
                            i -= 1
                        End If
                    Case 22
                        If chkSparsePop.Checked = False And chkSparsePop.Enabled = True Then
                            chkSparsePop.Checked = True
                        Else
                            i -= 1
                        End If
                End Select

                ' Recorded after both taken and refused results, so a box that was just refused is
                ' not tried again on the very next pass.
                iPrevAdv1 = iAdv3Roll
            Next i
        End If

        ' Select atmospheric preferences
        Dim iAtmRoll As Integer = oD100.Roll
        ' When bPin is True, every atmosphere button stays unchecked, even though the d100 above
        ' was still rolled.
        If bPin = False Then
            ' Of the 100 possible results, 50 pick oxygen, 20 pick CO2, 20 pick nitrogen, 3 each
            ' pick methane, SO2 and water, and 1 picks vacuum. SO2 and water charge 4 points
            ' through their handlers before the filler loop starts.
            Select Case iAtmRoll
                Case 1 To 50
                    rdoOxygen.Checked = True
                Case 51 To 70
                    rdoCO2.Checked = True
                Case 71 To 90
                    rdoNitro.Checked = True
                Case 91 To 93
                    rdoMethane.Checked = True
                Case 94 To 96
                    rdoSO2.Checked = True
                Case 97 To 99
                    rdoWater.Checked = True
                Case 100
                    rdoVacuum.Checked = True
            End Select
        End If

        ' Twenty-nine sides, one for each case in the loop below.
        objDiceSet.DieSides = 29

        ' Each box checked here charges its cost through its own handler. Each case checks its box
        ' only when the remaining budget covers that case's threshold. The loop ends when _iPoints
        ' is 0 or, through the check at the bottom, 1 or less, or when no box is left to take.
        Dim iMisses As Integer = 0
        Do Until _iPoints = 0
            ' iBefore lets the check at the bottom tell a roll that took a box from one that
            ' changed nothing.
            Dim iBefore As Integer = _iPoints

            ' Cases 1 to 4, 24 and 29 need 2 points. Most others need 4, case 18 needs 6, cases 17
            ' and 19 to 22 need 8, and case 23 needs 10. With 3 points left, only cases 1 to 4, 24
            ' and 29 can take anything; every other result counts as a miss.
            Select Case objDiceSet.Roll
                Case 1  'Advanced Research- Free
                    If chkResearch1.Checked = False And chkResearch1.Enabled = True And _iPoints >= 2 Then
                        chkResearch1.Checked = True
                    Else : Exit Select
                    End If
                Case 2  'Boot Camp - Free
                    If chkTroop1.Checked = False And chkTroop1.Enabled = True And _iPoints >= 2 Then
                        chkTroop1.Checked = True
                    Else : Exit Select
                    End If
                Case 3  'Dirty Tricks - Free
                    If chkEspionage1.Checked = False And chkEspionage1.Enabled = True And _iPoints >= 2 Then
                        chkEspionage1.Checked = True
                    Else : Exit Select
                    End If
                Case 4  'Intensive Training - Free
                    If chkIndustrial1.Checked = False And chkIndustrial1.Enabled = True And _iPoints >= 2 Then
                        chkIndustrial1.Checked = True
                    Else : Exit Select
                    End If
                Case 5  'Advanced Research II - Cost 4
                    If chkResearch2.Checked = False And chkResearch2.Enabled = True And _iPoints >= 4 Then
                        chkResearch2.Checked = True
                    Else : Exit Select
                    End If
                Case 6  'Military Academy - Cost 4
                    If chkTroop2.Checked = False And chkTroop2.Enabled = True And _iPoints >= 4 Then
                        chkTroop2.Checked = True
                    Else : Exit Select
                    End If
                Case 7  'Hidden Infiltrators - Cost 4
                    If chkEspionage2.Checked = False And chkEspionage2.Enabled = True And _iPoints >= 4 Then
                        chkEspionage2.Checked = True
                    Else : Exit Select
                    End If
                Case 8  'Logistics - Cost 4
                    If chkIndustrial2.Checked = False And chkIndustrial2.Enabled = True And _iPoints >= 4 Then
                        chkIndustrial2.Checked = True
                    Else : Exit Select
                    End If
                Case 9  'Genetically Engineered - Cost 4
                    If chkGrade1.Enabled = True And chkGrade1.Checked = False And _iPoints >= 4 Then
                        chkGrade1.Checked = True
                    Else : Exit Select
                    End If
                Case 10 'Rapid Breeders - Cost 4
                    If chkGrowth1.Enabled = True And chkGrowth1.Checked = False And _iPoints >= 4 Then
                        chkGrowth1.Checked = True
                    Else : Exit Select
                    End If
                Case 11 'Low Gravity - Cost 4
                    If chkGravity1.Enabled = True And chkGravity1.Checked = False And _iPoints >= 4 Then
                        chkGravity1.Checked = True
                    Else : Exit Select
                    End If
                Case 12 'Skunkworks - Cost 4
                    If chkCapitalist1.Enabled = True And chkCapitalist1.Checked = False And _iPoints >= 4 Then
                        chkCapitalist1.Checked = True
                    Else : Exit Select
                    End If
                Case 13 'Long Life - Cost 4
                    If chkLongLife1.Enabled = True And chkLongLife1.Checked = False And _iPoints >= 4 Then
                        chkLongLife1.Checked = True
                    Else : Exit Select
                    End If
                Case 14 'Strong Constitution I - Cost 4
                    If chkStrong1.Enabled = True And chkStrong1.Checked = False And _iPoints >= 4 Then
                        chkStrong1.Checked = True
                    Else : Exit Select
                    End If
                Case 15 'Good Morale - Cost 4
                    If chkMorale1.Enabled = True And chkMorale1.Checked = False And _iPoints >= 4 Then
                        chkMorale1.Checked = True
                    Else : Exit Select
                    End If
                Case 16 'Low Loyalty - Cost 4
                    If chkLoyal1.Enabled = True And chkLoyal1.Checked = False And _iPoints >= 4 Then
                        chkLoyal1.Checked = True
                    Else : Exit Select
                    End If
                Case 17 'Gene Tailoring - Cost 8
                    If chkGrade2.Checked = False And chkGrade2.Enabled = True And _iPoints >= 8 Then
                        chkGrade2.Checked = True
                    Else : Exit Select
                    End If
                Case 18 'Lightning Breeding - cost 6
                    If chkGrowth2.Checked = False And chkGrowth2.Enabled = True And _iPoints >= 6 Then
                        chkGrowth2.Checked = True
                    Else : Exit Select
                    End If
                Case 19 'Minimum Gravity - cost 8
                    If chkGravity2.Checked = False And chkGravity2.Enabled = True And _iPoints >= 8 Then
                        chkGravity2.Checked = True
                    Else : Exit Select
                    End If
                Case 20 'Financiers - cost 8
                    If chkCapital2.Checked = False And chkCapital2.Enabled = True And _iPoints >= 8 Then
                        chkCapital2.Checked = True
                    Else : Exit Select
                    End If
                Case 21 'Sensor Stealth - cost 8
                    If chkStealth1.Checked = False And chkStealth1.Enabled = True And _iPoints >= 8 Then
                        chkStealth1.Checked = True
                    Else : Exit Select
                    End If
                Case 22 'Improved Sensor Range
                    If chkECM1.Checked = False And chkECM1.Enabled = True And _iPoints >= 8 Then
                        chkECM1.Checked = True
                    Else : Exit Select
                    End If
                Case 23 'Warp Communications - Cost 10
                    If chkWarp1.Checked = False And chkWarp1.Enabled = True And _iPoints >= 10 Then
                        chkWarp1.Checked = True
                    Else : Exit Select
                    End If
                ' Tries the same chkStrong1 box as case 14, but with a threshold of 2, so it can
                ' still be taken when only 2 or 3 points remain.
                Case 24 'Strong Constitution
                    If chkStrong1.Checked = False And chkStrong1.Enabled = True And _iPoints >= 2 Then
                        chkStrong1.Checked = True
                    Else : Exit Select
                    End If
                Case 25 'Very Strong Constitution-Cost 4
                    If chkStrong2.Checked = False And chkStrong2.Enabled = True And _iPoints >= 4 Then
                        chkStrong2.Checked = True
                    Else : Exit Select
                    End If
                Case 26 'Deadly Weapons - Cost 4
                    If chkDeadlyWpn.Checked = False And chkDeadlyWpn.Enabled = True And _iPoints >= 4 Then
                        chkDeadlyWpn.Checked = True
                    Else : Exit Select
                    End If
                Case 27 'Optimistic Defaults - Cost 4
                    If chkOptDef.Checked = False And chkOptDef.Enabled = True And _iPoints >= 4 Then
                        chkOptDef.Checked = True
                    Else : Exit Select
                    End If
                Case 28 'Over Crowding - Cost 4
                    If chkCrowd.Checked = False And chkCrowd.Enabled = True And _iPoints >= 4 Then
                        chkCrowd.Checked = True
                    Else : Exit Select
                    End If
                Case 29 'Optimistic - Cost 2
                    If chkOptimistic.Checked = False And chkOptimistic.Enabled = True And _iPoints >= 2 Then
                        chkOptimistic.Checked = True
                    Else : Exit Select
                    End If
                Case Else
                    ' Zeroing the budget ends the loop through both its Do Until test and the
                    ' check at the bottom.
                    _iPoints = 0
            End Select
            ' Every case below needs at least 2 points, so no roll can succeed with 1 left.
            ' Leaving here stops Do Until _iPoints = 0 from rolling forever over a leftover point,
            ' as a thousand rolls in a row that take nothing stop it over a budget no box left fits.
            If _iPoints = iBefore Then iMisses += 1 Else iMisses = 0
            If _iPoints <= 1 Or iMisses = 1000 Then Exit Do
        Loop

        'choose a default racial picture
        Dim iRaceQty As Integer = Directory.EnumerateFileSystemEntries((Application.StartupPath & "/Graphics/RacePics")).Count()

        ' EnumerateFileSystemEntries counts subfolders as well as files. The count less one
        ' becomes the die size. With 10 entries, the die has 9 sides. The "000" format pads the
        ' roll to three digits, so a roll of 7 names Race007.bmp.
        Dim iRaceCnt As Integer = iRaceQty - 1
        objDiceSet.NumberDice = 1
        objDiceSet.DieSides = iRaceCnt
        Dim iRace As Integer = objDiceSet.Roll
        Dim sPic As String = "Race" + iRace.ToString("000") + ".bmp"
        picRace.ImageLocation = Application.StartupPath & "/Graphics/RacePics/" + sPic

        ' Generate Racial Names
        Dim sName As String = GenerateRaceName()
        ' Lower-cases the generated name, then upper-cases its first character and rejoins the
        ' rest. For example, "ZORNAX" becomes "Zornax". Mid with start 2 returns everything after
        ' the first character.
        sName = sName.ToLower
        Dim sFirst As String = sName.First
        sFirst = sFirst.ToUpper
        sName = Mid(sName, 2)
        sName = sFirst & sName
        txtRacialName.Text = sName
        Dim sChar As String = sName.Last.ToString
        Dim sPlural As String

        ' The plural depends on the name's last letter. S, T or X always add "i". D, K or F add
        ' "i" or "s" on a 2-sided roll. Any other letter adds "s". For example, Zornax becomes
        ' Zornaxi.
        Select Case sChar.ToUpper
            Case "S", "T", "X"
                sPlural = sName & "i"
            Case "D", "K", "F"
                objDiceSet.DieSides = 2
                Select Case objDiceSet.Roll
                    Case 1
                        sPlural = (sName & "i")
                    Case Else
                        sPlural = (sName & "s")
                End Select
            Case Else
                sPlural = (sName & "s")
        End Select
        txtRacePlural.Text = sPlural

        ' After the step above, every plural ends in s or i, so one of the two cases below always
        ' applies.
        sChar = sPlural.Last.ToString
        Dim sAdjective As String = ""

        ' An "s" ending gets "ian", "an" or "ite" on a 3-sided roll; an "i" ending gets "an" or
        ' "te" on a 2-sided roll. For example, Zornaxi becomes Zornaxian or Zornaxite.
        Select Case sChar.ToUpper
            Case "S"
                objDiceSet.DieSides = 3
                Select Case objDiceSet.Roll
                    Case 1
                        sAdjective = sPlural & "ian"
                    Case 2
                        sAdjective = sPlural & "an"
                    Case 3
                        sAdjective = sPlural & "ite"
                End Select
            Case "I"
                objDiceSet.DieSides = 2
                Select Case objDiceSet.Roll
                    Case 1
                        sAdjective = sPlural & "an"
                    Case 2
                        sAdjective = sPlural & "te"
                End Select
        End Select
        txtRaceAdjective.Text = sAdjective

        ' Choose Governing Preference
        objDiceSet.DieSides = 4
        Dim iDice As Integer
        ' A checked race-1 box forces the Controlled government. Otherwise a 4-sided roll picks
        ' one of the four.
        If chkRace1.Checked Then
            iDice = 1
        Else
            iDice = objDiceSet.Roll
        End If

        Select Case iDice
            Case 1
                ' uRace is set directly, and the matching radio button is also checked; its
                ' handler then writes the same value again.
                uRace.govtMod = govtModifier.Controlled
                rdoCon.Checked = True
            Case 2
                uRace.govtMod = govtModifier.Personalist
                rdoPers.Checked = True
            Case 3
                uRace.govtMod = govtModifier.Representative
                rdoRep.Checked = True
            Case 4
                uRace.govtMod = govtModifier.Theocratic
                rdoTheo.Checked = True
        End Select

        ' Scope uses a fresh roll of the same 4-sided die and is never forced by the race choice.
        Select Case objDiceSet.Roll
            Case 1
                uRace.govtScope = govtScope.Individual
                rdoInd.Checked = True
            Case 2
                uRace.govtScope = govtScope.Nation
                rdoNation.Checked = True
            Case 3
                uRace.govtScope = govtScope.Clan
                rdoClan.Checked = True
            Case 4
                uRace.govtScope = govtScope.Tribe
                rdoTribe.Checked = True
        End Select
    End Sub
#End Region

#Region "Atmosphere Radio Button Change Events"
    ''' <summary>
    ''' Tainted atmospheres cost no points, so these three handlers only record the name. They do
    ''' not test Checked, so a tainted button being cleared also writes its own name.
    ''' </summary>
    Private Sub rdoOxygen_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoOxygen.CheckedChanged
        uRace.atmosphere = "Tainted - Oxygen"
    End Sub

    Private Sub rdoCO2_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoCO2.CheckedChanged
        uRace.atmosphere = "Tainted - Carbon Dioxide"
    End Sub

    Private Sub rdoNitro_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoNitro.CheckedChanged
        uRace.atmosphere = "Tainted - Nitrogen"
    End Sub

    ''' <summary>
    ''' The hostile atmospheres are priced as rdoMethane_CheckedChanged prices methane: 4 points on
    ''' check, refunded on uncheck.
    ''' </summary>
    Private Sub rdoSO2_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoSO2.CheckedChanged
        If rdoSO2.Checked = True Then
            _iPoints -= 4
            uRace.atmosphere = "Hostile - Sulfur Dioxide"
        Else
            ' The refund on uncheck keeps the budget balanced when ResetChoices or another choice
            ' clears this button. uRace.atmosphere is left unchanged on uncheck.
            _iPoints += 4
        End If
    End Sub

    Private Sub rdoWater_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoWater.CheckedChanged
        If rdoWater.Checked = True Then
            _iPoints -= 4
            uRace.atmosphere = "Hostile - Vaporous Dihydrous Monoxide"
        Else
            _iPoints += 4
        End If
    End Sub
#End Region

#Region "Government Radio Button Change Events"
    ''' <summary>
    ''' The government handlers act only on check, so clearing a button never changes uRace. After
    ''' ResetChoices, uRace keeps its last government values even though no button shows them.
    ''' </summary>
    Private Sub rdoRep_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoRep.CheckedChanged
        If rdoRep.Checked = True Then uRace.govtMod = govtModifier.Representative
    End Sub

    Private Sub rdoTheo_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoTheo.CheckedChanged
        If rdoTheo.Checked = True Then uRace.govtMod = govtModifier.Theocratic
    End Sub

    Private Sub rdoPers_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoPers.CheckedChanged
        If rdoPers.Checked = True Then uRace.govtMod = govtModifier.Personalist
    End Sub

    Private Sub rdoCon_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoCon.CheckedChanged
        If rdoCon.Checked = True Then uRace.govtMod = govtModifier.Controlled
    End Sub

    Private Sub rdoInd_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoInd.CheckedChanged
        If rdoInd.Checked = True Then uRace.govtScope = govtScope.Individual
    End Sub

    Private Sub rdoTribe_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoTribe.CheckedChanged
        If rdoTribe.Checked = True Then uRace.govtScope = govtScope.Tribe
    End Sub

    Private Sub rdoClan_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoClan.CheckedChanged
        If rdoClan.Checked = True Then uRace.govtScope = govtScope.Clan
    End Sub

    Private Sub rdoNation_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoNation.CheckedChanged
        If rdoNation.Checked = True Then uRace.govtScope = govtScope.Nation
    End Sub
#End Region

#Region "Picture Change Events"
    ''' <summary>
    ''' Opens the picture dialog in the race-picture folder and points picRace at the returned path,
    ''' so the image loads from that file.
    ''' </summary>
    Private Sub picRace_Click(sender As System.Object, e As System.EventArgs) Handles picRace.Click
        dlgPic.InitialDirectory = Application.StartupPath & "/Graphics/RacePics"
        dlgPic.ShowDialog(Me)
        dlgPic.Title = "Select Racial Pic"
        picRace.ImageLocation = dlgPic.FileName
    End Sub

    Private Sub picShip_Click(sender As System.Object, e As System.EventArgs) Handles picShip.Click
        dlgPic.InitialDirectory = Application.StartupPath & "/Graphics/ShipPics"
        dlgPic.ShowDialog(Me)
        dlgPic.Title = "Select Ship Pic"
    End Sub
#End Region

#Region "Random Generators"
    ''' <summary>
    ''' Rerolls only the name, plural and adjective, using the same rules as the random generator;
    ''' traits, budget and pictures are untouched. Each roll here first sets DieSides to 2 or 3,
    ''' whatever the constructor gave.
    ''' </summary>
    Private Sub cmdName_Click(sender As System.Object, e As System.EventArgs) Handles cmdName.Click
        Dim objDice As New aiDice(100, 1, 0)

        ' Generate Racial Names
        Dim sName As String = GenerateRaceName()
        sName = sName.ToLower
        Dim sFirst As String = sName.First
        sFirst = sFirst.ToUpper
        sName = Mid(sName, 2)
        sName = sFirst & sName
        txtRacialName.Text = sName
        Dim sChar As String = sName.Last.ToString
        Dim sPlural As String

        Select Case sChar.ToUpper
            Case "S", "T", "X"
                sPlural = sName & "i"
            Case "D", "K", "F"
                objDice.DieSides = 2
                Select Case objDice.Roll
                    Case 1
                        sPlural = (sName & "i")
                    Case Else
                        sPlural = (sName & "s")
                End Select
            Case Else
                sPlural = (sName & "s")
        End Select
        txtRacePlural.Text = sPlural

        sChar = sPlural.Last.ToString
        Dim sAdjective As String = ""

        Select Case sChar.ToUpper
            Case "S"
                objDice.DieSides = 3
                Select Case objDice.Roll
                    Case 1
                        sAdjective = sPlural & "ian"
                    Case 2
                        sAdjective = sPlural & "an"
                    Case 3
                        sAdjective = sPlural & "ite"
                End Select
            Case "I"
                objDice.DieSides = 2
                Select Case objDice.Roll
                    Case 1
                        sAdjective = sPlural & "an"
                    Case 2
                        sAdjective = sPlural & "te"
                End Select
        End Select
        txtRaceAdjective.Text = sAdjective
    End Sub
#End Region

#Region "Color Management"
    Private Sub btnPick_Click(sender As System.Object, e As System.EventArgs) Handles btnPick.Click
        ' AllowFullOpen lets the dialog's custom-colour section be opened, so any colour can be
        ' chosen.
        dlgColor.AllowFullOpen = True
        dlgColor.ShowDialog()
        txtColor.BackColor = dlgColor.Color
    End Sub

    Private Sub btnRandom_Click(sender As System.Object, e As System.EventArgs) Handles btnRandom.Click
        ' Uses the same RandomColor that the random race generator applies.
        txtColor.BackColor = RandomColor()
    End Sub
#End Region

End Class
