Imports AICore_General
Imports AICore_General.aiGlobals

Partial Public Class frmRace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checking this refunds 2 points, lowers _iTax by 5, and locks chkCapitalist1 and chkCapital2.
    ''' Disabling a box does not uncheck it, so a box that is already checked stays checked.
    ''' </summary>
    Private Sub chkCapital3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCapital3.CheckedChanged
        ' CheckedChanged fires after the state has changed, so Checked here is the new value: True
        ' means the box was just ticked and its refund is applied, False means it was just cleared
        ' and the same amounts are reversed.
        If chkCapital3.Checked = True Then
            chkCapitalist1.Enabled = False
            chkCapital2.Enabled = False
            _iPoints += 2
            ' Holding chkCapital2 instead of this box moves _iTax by 15 (+10 against -5) and the
            ' point balance by 10 (8 spent against 2 refunded).
            _iTax -= 5
        Else
            ' Clearing reverses both amounts exactly, so a tick followed by a clear leaves
            ' _iPoints and _iTax where they started.
            chkCapitalist1.Enabled = True
            chkCapital2.Enabled = True
            _iPoints -= 2
            _iTax += 5
        End If
    End Sub

    ''' <summary>
    ''' The trait pairs below share one pattern. The "1" box costs points, the "2" box refunds
    ''' fewer, and each disables its counterpart so only one can be held. LongLife costs 4 and
    ''' refunds 2.
    ''' </summary>
    Private Sub chkLongLife1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLongLife1.CheckedChanged
        If chkLongLife1.Checked = True Then
            chkLongLife2.Enabled = False
            _iPoints -= 4
        Else
            ' chkRace2 also writes this Enabled flag. It disables both long-life boxes when
            ' chkRace1 is already checked, and it re-enables both when chkRace2 is cleared.
            chkLongLife2.Enabled = True
            _iPoints += 4
        End If
    End Sub

    ''' <summary>
    ''' This is the refund half of the LongLife pair. Swapping chkLongLife1 for this box moves the
    ''' balance by 6: 4 comes back from clearing chkLongLife1 and 2 is gained here.
    ''' </summary>
    Private Sub chkLongLife2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLongLife2.CheckedChanged
        If chkLongLife2.Checked = True Then
            chkLongLife1.Enabled = False
            _iPoints += 2
        Else
            chkLongLife1.Enabled = True
            _iPoints -= 2
        End If
    End Sub

    ''' <summary>
    ''' Costs 4 points and adds 5 to _iGcm. chkStrong2 refunds 2 and subtracts 5, so holding one
    ''' instead of the other shifts _iGcm by 10 and the balance by 6.
    ''' </summary>
    Private Sub chkStrong1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStrong1.CheckedChanged
        If chkStrong1.Checked = True Then
            chkStrong2.Enabled = False
            _iPoints -= 4
            ' _iGcm is shared with the Troop boxes further down, so its final value is the sum of
            ' this pair's ±5 and whatever TraitCost returns for the Troop group.
            _iGcm += 5
        Else
            chkStrong2.Enabled = True
            _iPoints += 4
            _iGcm -= 5
        End If
    End Sub

    ''' <summary>
    ''' Morale has the same 4-cost, 2-refund shape as LongLife but no modifier field, so only
    ''' _iPoints and the partner's Enabled flag change.
    ''' </summary>
    Private Sub chkMorale1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMorale1.CheckedChanged
        If chkMorale1.Checked = True Then
            chkMorale2.Enabled = False
            _iPoints -= 4
        Else
            chkMorale2.Enabled = True
            _iPoints += 4
        End If
    End Sub

    ''' <summary>
    ''' This mirrors chkStrong1 with every sign reversed, so ticking and then clearing this box
    ''' returns _iPoints and _iGcm to their earlier values.
    ''' </summary>
    Private Sub chkStrong2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStrong2.CheckedChanged
        If chkStrong2.Checked = True Then
            chkStrong1.Enabled = False
            _iPoints += 2
            _iGcm -= 5
        Else
            chkStrong1.Enabled = True
            _iPoints -= 2
            _iGcm += 5
        End If
    End Sub

    Private Sub chkMorale2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMorale2.CheckedChanged
        If chkMorale2.Checked = True Then
            chkMorale1.Enabled = False
            _iPoints += 2
        Else
            chkMorale1.Enabled = True
            _iPoints -= 2
        End If
    End Sub

    ''' <summary>
    ''' Loyal uses the Morale numbers. Its refund half, chkLoyal2, is the handler placed after the
    ''' Warp pair.
    ''' </summary>
    Private Sub chkLoyal1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoyal1.CheckedChanged
        If chkLoyal1.Checked = True Then
            chkLoyal2.Enabled = False
            _iPoints -= 4
        Else
            chkLoyal2.Enabled = True
            _iPoints += 4
        End If
    End Sub

    ''' <summary>
    ''' Costs 8, or 2 when chkRace2 is checked; see chkRace2_CheckedChanged for the combined total.
    ''' </summary>
    Private Sub chkRace1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRace1.CheckedChanged
        ' The discount depends on chkRace2's state when this box changes, so each step can differ
        ' while the total stays balanced. For example, tick this alone (-8), then chkRace2 (-2),
        ' then clear this (+2), then clear chkRace2 (+8), which returns exactly the 10 spent.
        If chkRace1.Checked = True Then
            If chkRace2.Checked = True Then
                _iPoints -= 2
            Else
                _iPoints -= 8
            End If
            ' force Continental
            rdoCon.Checked = True
            ' rdoCon stays forced and locked while this box is checked. Unchecking re-enables the
            ' controls but leaves the current selection unchanged.
            GroupBox3.Enabled = False
            rdoInd.Enabled = False
        Else
            If chkRace2.Checked = True Then
                _iPoints += 2
            Else
                _iPoints += 8
            End If
            GroupBox3.Enabled = True
            rdoInd.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking this charges 8 points, or 2 if chkRace1 is already checked. chkRace1 uses the same
    ''' rule, so holding both costs 10 in either order: for example, chkRace1 first (8), then this
    ''' one (2). Unchecking refunds the amount that matches the other box's current state, which
    ''' keeps the pair balanced.
    ''' </summary>
    Private Sub chkRace2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRace2.CheckedChanged
        ' Ticking this box starts a chain of other handlers. rdoVacuum's handler runs first, then
        ' the handlers of the bonus boxes chosen below, each adjusting _iPoints itself before this
        ' method takes its single extra point.
        If chkRace2.Checked = True Then
            ' With chkRace1 already checked, both long-life traits are locked at their current
            ' state; the unchecked branch below re-enables them.
            If chkRace1.Checked = True Then
                _iPoints -= 2
                chkLongLife1.Enabled = False
                chkLongLife2.Enabled = False
            Else
                _iPoints -= 8
            End If
            ' Force Vacuum
            rdoVacuum.Checked = True
            ' Setting rdoVacuum above raises rdoVacuum_CheckedChanged only if vacuum was not
            ' already selected, so its charge is applied at most once. With chkRace1 and chkRace5
            ' clear, this box plus vacuum costs 8 + 8 = 16 before the bonus.
            GroupBox1.Enabled = False
            ' bMore is read only by the retry loop below, and the random branch never consults it.
            Dim bMore As Boolean = False
            ' _bRandom chooses the path. False prompts the user, and True rolls for the bonus, so
            ' a random build shows no dialog here.
            If _bRandom = False Then
                Dim sMsg As String
                ' vbTab and vbCrLf lay the four options out two per line. The answer must equal
                ' one of the digit strings exactly, so input such as " 1" or "1." is treated as
                ' invalid.
                sMsg = "Please select the number of the bonus advantage - " + vbCrLf
                sMsg += "1 - +5% Research Bonus " + vbTab
                sMsg += "2 - +5% Troop Bonus" + vbCrLf
                sMsg += "3 - +5% Industrial Bonus " + vbTab
                sMsg += "4 - +5% Espionage Bonus"
                ' Each valid answer checks the "1" box for the chosen bonus and the "3" boxes of
                ' the other three, then takes 1 more point. Those boxes raise their own
                ' CheckedChanged handlers, but setting a box that is already checked raises
                ' nothing.
                Dim s As String = InputBox(sMsg)
                ' This Select handles the first answer. Only an invalid first answer reaches the
                ' loop under Case Else, which repeats the same four cases.
                Select Case s
                    Case "1"
                        ' Worked case, starting with all eight bonus boxes clear: chkResearch1
                        ' costs 2, adds 5 to _iRm and locks the other research boxes. The three
                        ' penalty boxes each refund 2, with chkTroop3 and chkEspionage3 taking 5
                        ' from _iGcm and _iIm. chkIndustrial3 changes no modifier. With the extra
                        ' point below, the net change to _iPoints is +3.
                        chkResearch1.Checked = True
                        chkTroop3.Checked = True
                        chkEspionage3.Checked = True
                        chkIndustrial3.Checked = True
                        ' The extra point is taken after the box handlers have run, and it is the
                        ' only amount this method itself charges for the bonus.
                        _iPoints -= 1
                        bMore = True
                    ' Options 2 to 4 give the same net +3 points as option 1 from a clear start,
                    ' because each pairs one 2-point bonus with three 2-point refunds. Only the
                    ' modifier fields differ: option 2 gives _iGcm +5, _iRm -5 and _iIm -5.
                    Case "2"
                        chkTroop1.Checked = True
                        chkResearch3.Checked = True
                        chkEspionage3.Checked = True
                        chkIndustrial3.Checked = True
                        _iPoints -= 1
                        bMore = True
                    ' Option 3 raises no modifier, because chkIndustrial1 carries 0, so _iRm,
                    ' _iGcm and _iIm each drop by 5.
                    Case "3"
                        chkIndustrial1.Checked = True
                        chkTroop3.Checked = True
                        chkResearch3.Checked = True
                        chkEspionage3.Checked = True
                        _iPoints -= 1
                        bMore = True
                    Case "4"
                        chkEspionage1.Checked = True
                        chkResearch3.Checked = True
                        chkIndustrial3.Checked = True
                        chkTroop3.Checked = True
                        _iPoints -= 1
                        bMore = True
                    ' Any answer other than "1" to "4" brings the prompt back until a valid one is
                    ' given. Cancel returns an empty string, so it counts as invalid and the
                    ' dialog reappears.
                    Case Else
                        MsgBox("Invalid response.")
                        While bMore = False
                            ' Each pass shows the same message again. The Case Else below only
                            ' reports the error, and the While test then repeats the prompt.
                            s = InputBox(sMsg)
                            Select Case s
                                Case "1"
                                    chkResearch1.Checked = True
                                    chkTroop3.Checked = True
                                    chkEspionage3.Checked = True
                                    chkIndustrial3.Checked = True
                                    _iPoints -= 1
                                    bMore = True
                                Case "2"
                                    chkTroop1.Checked = True
                                    chkResearch3.Checked = True
                                    chkEspionage3.Checked = True
                                    chkIndustrial3.Checked = True
                                    _iPoints -= 1
                                    bMore = True
                                Case "3"
                                    chkIndustrial1.Checked = True
                                    chkTroop3.Checked = True
                                    chkResearch3.Checked = True
                                    chkEspionage3.Checked = True
                                    _iPoints -= 1
                                    bMore = True
                                Case "4"
                                    chkEspionage1.Checked = True
                                    chkResearch3.Checked = True
                                    chkIndustrial3.Checked = True
                                    chkTroop3.Checked = True
                                    _iPoints -= 1
                                    bMore = True
                                Case Else
                                    MsgBox("Invalid response.")
                            End Select
                        End While
                End Select
            Else
                ' random
                Dim oDrand As New aiDice With {.NumberDice = 1,
                    .DieSides = 4}
                ' The four cases mirror the menu options above, with the same boxes and the same
                ' 1-point charge.
                Select Case oDrand.Roll
                    ' A single roll decides the bonus, so this branch needs no retry loop and no
                    ' bMore flag.
                    Case 1
                        chkResearch1.Checked = True
                        chkTroop3.Checked = True
                        chkEspionage3.Checked = True
                        chkIndustrial3.Checked = True
                        _iPoints -= 1
                    Case 2
                        chkTroop1.Checked = True
                        chkResearch3.Checked = True
                        chkEspionage3.Checked = True
                        chkIndustrial3.Checked = True
                        _iPoints -= 1
                    Case 3
                        chkIndustrial1.Checked = True
                        chkTroop3.Checked = True
                        chkResearch3.Checked = True
                        chkEspionage3.Checked = True
                        _iPoints -= 1
                    Case 4
                        chkEspionage1.Checked = True
                        chkResearch3.Checked = True
                        chkIndustrial3.Checked = True
                        chkTroop3.Checked = True
                        _iPoints -= 1
                End Select
            End If
        Else
            ' The refund reads chkRace1's current state, which is the same discount rule used when
            ' either box is ticked.
            If chkRace1.Checked = True Then
                _iPoints += 2
            Else
                _iPoints += 8
            End If
            ' The point taken for the bonus advantage comes back too.
            _iPoints += 1
            ' Switching back to oxygen unchecks rdoVacuum, which raises its refund. All eight
            ' bonus boxes are cleared here, whichever option was chosen.
            rdoOxygen.Checked = True
            GroupBox1.Enabled = True
            ' Clearing a box raises its handler only if it was ticked, and each handler reverses
            ' what it applied. After option 1 this takes back 4 points (2 returned for
            ' chkResearch1, 6 removed for the three penalties), and with the point returned above,
            ' the bonus nets to 0.
            chkResearch1.Checked = False
            chkResearch3.Checked = False
            chkTroop1.Checked = False
            chkTroop3.Checked = False
            chkEspionage1.Checked = False
            chkEspionage3.Checked = False
            chkIndustrial1.Checked = False
            chkIndustrial3.Checked = False
            ' Both long-life boxes are re-enabled here, whatever chkRace1's state was when this
            ' box was ticked.
            chkLongLife1.Enabled = True
            chkLongLife2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A flat 10 points, independent of every other choice.
    ''' </summary>
    Private Sub chkRace3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRace3.CheckedChanged
        If chkRace3.Checked = True Then
            _iPoints -= 10
        Else
            _iPoints += 10
        End If
    End Sub

    ''' <summary>
    ''' This has the same flat 10-point cost as chkRace3 and reads no other control.
    ''' </summary>
    Private Sub chkRace4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRace4.CheckedChanged
        If chkRace4.Checked = True Then
            _iPoints -= 10
        Else
            _iPoints += 10
        End If
    End Sub

    ''' <summary>
    ''' Priced together with rdoVacuum; see rdoVacuum_CheckedChanged for the combined 12-point cost.
    ''' </summary>
    Private Sub chkRace5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRace5.CheckedChanged
        If chkRace5.Checked = True Then
            If rdoVacuum.Checked = True Then
                _iPoints -= 4
            Else
                _iPoints -= 10
            End If
        Else
            If rdoVacuum.Checked = True Then
                _iPoints += 4
            Else
                _iPoints += 10
            End If
        End If
    End Sub

    ''' <summary>
    ''' Vacuum and chkRace5 are priced as a pair. Alone they cost 8 and 10; together they cost 12 in
    ''' either order (vacuum 8 then chkRace5 4, or chkRace5 10 then vacuum 2). The unchecked branch
    ''' refunds by the same rule, so both handlers must change together.
    ''' </summary>
    Private Sub rdoVacuum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVacuum.CheckedChanged
        If rdoVacuum.Checked = True Then
            If chkRace5.Checked = True Then
                _iPoints -= 2
            Else
                _iPoints -= 8
            End If
            uRace.atmosphere = "Vacuum"
        Else
            If chkRace5.Checked = True Then
                _iPoints += 2
            Else
                _iPoints += 8
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stealth and ECM cost 8 and refund 6; Warp costs 10 and refunds 8.
    ''' </summary>
    Private Sub chkStealth1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStealth1.CheckedChanged
        If chkStealth1.Checked = True Then
            chkStealth2.Enabled = False
            _iPoints -= 8
        Else
            chkStealth2.Enabled = True
            _iPoints += 8
        End If
    End Sub

    ''' <summary>
    ''' Swapping chkStealth1 for this box moves the balance by 14: 8 comes back from clearing
    ''' chkStealth1 and 6 is gained here. The ECM pair uses the same numbers.
    ''' </summary>
    Private Sub chkStealth2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStealth2.CheckedChanged
        If chkStealth2.Checked = True Then
            chkStealth1.Enabled = False
            _iPoints += 6
        Else
            chkStealth1.Enabled = True
            _iPoints -= 6
        End If
    End Sub

    Private Sub chkECM1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkECM1.CheckedChanged
        If chkECM1.Checked = True Then
            chkECM2.Enabled = False
            _iPoints -= 8
        Else
            chkECM2.Enabled = True
            _iPoints += 8
        End If
    End Sub

    Private Sub chkECM2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkECM2.CheckedChanged
        If chkECM2.Checked = True Then
            chkECM1.Enabled = False
            _iPoints += 6
        Else
            chkECM1.Enabled = True
            _iPoints -= 6
        End If
    End Sub

    Private Sub chkWarp1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWarp1.CheckedChanged
        If chkWarp1.Checked = True Then
            chkWarp2.Enabled = False
            _iPoints -= 10
        Else
            chkWarp2.Enabled = True
            _iPoints += 10
        End If
    End Sub

    ''' <summary>
    ''' Swapping chkWarp1 for this box moves the balance by 18: 10 comes back from clearing chkWarp1
    ''' and 8 is gained here.
    ''' </summary>
    Private Sub chkWarp2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWarp2.CheckedChanged
        If chkWarp2.Checked = True Then
            chkWarp1.Enabled = False
            _iPoints += 8
        Else
            chkWarp1.Enabled = True
            _iPoints -= 8
        End If
    End Sub

    ''' <summary>
    ''' This is the refund half of the Loyal pair. It unlocks chkLoyal1 only when it is cleared.
    ''' </summary>
    Private Sub chkLoyal2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoyal2.CheckedChanged
        If chkLoyal2.Checked = True Then
            chkLoyal1.Enabled = False
            _iPoints += 2
        Else
            chkLoyal1.Enabled = True
            _iPoints -= 2
        End If
    End Sub

    ''' <summary>
    ''' Rolls all four personality scores at once, and the buttons below reroll one score each. The
    ''' fields hold the values; the text boxes only display them.
    ''' </summary>
    Private Sub cmdStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStats.Click
        ' Each score gets its own Roll call on the shared oD100 object, so the four are drawn
        ' separately. No roll button changes _iPoints, so rerolling costs nothing.
        _iAgg = oD100.Roll
        _iArr = oD100.Roll
        _iWil = oD100.Roll
        _iXen = oD100.Roll
        txtAggressiveness.Text = _iAgg.ToString
        txtArrogance.Text = _iArr.ToString
        txtWillpower.Text = _iWil.ToString
        txtXenophobia.Text = _iXen.ToString
    End Sub

    ''' <summary>
    ''' Only _iAgg and its text box change, and the other three scores keep their values. The same
    ''' holds for each single-score button below.
    ''' </summary>
    Private Sub cmdAgg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgg.Click
        _iAgg = oD100.Roll
        txtAggressiveness.Text = _iAgg.ToString
    End Sub

    Private Sub cmdArr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdArr.Click
        _iArr = oD100.Roll
        txtArrogance.Text = _iArr.ToString
    End Sub

    Private Sub cmdWil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWil.Click
        _iWil = oD100.Roll
        txtWillpower.Text = _iWil.ToString
    End Sub

    Private Sub cmdXen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXen.Click
        _iXen = oD100.Roll
        txtXenophobia.Text = _iXen.ToString
    End Sub

    ''' <summary>
    ''' Shared by the trait boxes below. Checking charges iCost (a negative cost is a refund) and
    ''' locks the counterparts; unchecking undoes both. The result is the change to the box's
    ''' modifier: +iModifier on check and -iModifier on uncheck. Costs are those cmdRandom_Click
    ''' budgets for each box; a penalty refunds 2 less than its counterpart costs, and at least 2.
    ''' </summary>
    Private Function TraitCost(box As CheckBox, iCost As Integer, iModifier As Integer, ParamArray counterparts() As CheckBox) As Integer
        ' box.Checked already holds the new state, so iSign is 1 on a tick and -1 on a clear. For
        ' chkResearch3 (cost -2, modifier -5), a tick runs _iPoints -= 1 * -2, a gain of 2, and
        ' returns -5. A clear takes the 2 back and returns +5.
        Dim iSign As Integer = If(box.Checked, 1, -1)
        _iPoints -= iSign * iCost
        For Each oOther As CheckBox In counterparts
            ' Every counterpart gets the same flag, so a ticked box locks all of them and clearing
            ' it unlocks all of them. With an empty ParamArray, as for chkSpending and chkWar, the
            ' loop does nothing.
            oOther.Enabled = Not box.Checked
        Next
        ' Callers add this result to their modifier field, so a tick and a clear cancel out.
        ' Callers that pass modifier 0 ignore it.
        Return iSign * iModifier
    End Function

    ''' <summary>
    ''' The research boxes feed _iRm, which chkRace2's bonus options also move by ticking
    ''' chkResearch1 or chkResearch3.
    ''' </summary>
    Private Sub chkResearch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResearch1.CheckedChanged
        _iRm += TraitCost(chkResearch1, 2, 5, chkResearch2, chkResearch3)
    End Sub

    Private Sub chkResearch2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResearch2.CheckedChanged
        _iRm += TraitCost(chkResearch2, 4, 10, chkResearch1, chkResearch3)
    End Sub

    Private Sub chkResearch3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResearch3.CheckedChanged
        _iRm += TraitCost(chkResearch3, -2, -5, chkResearch1, chkResearch2)
    End Sub

    ''' <summary>
    ''' The Troop result adds to the ±5 from the chkStrong pair. For example, chkTroop2 plus
    ''' chkStrong1 raise _iGcm by 15 for 8 points.
    ''' </summary>
    Private Sub chkTroop1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTroop1.CheckedChanged
        _iGcm += TraitCost(chkTroop1, 2, 5, chkTroop2, chkTroop3)
    End Sub

    Private Sub chkTroop2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTroop2.CheckedChanged
        _iGcm += TraitCost(chkTroop2, 4, 10, chkTroop1, chkTroop3)
    End Sub

    Private Sub chkTroop3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTroop3.CheckedChanged
        _iGcm += TraitCost(chkTroop3, -2, -5, chkTroop1, chkTroop2)
    End Sub

    ''' <summary>
    ''' The espionage boxes feed _iIm. chkRace2's bonus options tick chkEspionage1 or chkEspionage3.
    ''' </summary>
    Private Sub chkEspionage1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEspionage1.CheckedChanged
        _iIm += TraitCost(chkEspionage1, 2, 5, chkEspionage2, chkEspionage3)
    End Sub

    Private Sub chkEspionage2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEspionage2.CheckedChanged
        _iIm += TraitCost(chkEspionage2, 4, 10, chkEspionage1, chkEspionage3)
    End Sub

    Private Sub chkEspionage3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEspionage3.CheckedChanged
        _iIm += TraitCost(chkEspionage3, -2, -5, chkEspionage1, chkEspionage2)
    End Sub

    ''' <summary>
    ''' The industrial, growth and gravity boxes pass a modifier of 0 and ignore the result, so they
    ''' only move _iPoints and lock their counterparts.
    ''' </summary>
    Private Sub chkIndustrial1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIndustrial1.CheckedChanged
        TraitCost(chkIndustrial1, 2, 0, chkIndustrial2, chkIndustrial3)
    End Sub

    Private Sub chkIndustrial2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIndustrial2.CheckedChanged
        TraitCost(chkIndustrial2, 4, 0, chkIndustrial1, chkIndustrial3)
    End Sub

    Private Sub chkIndustrial3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIndustrial3.CheckedChanged
        TraitCost(chkIndustrial3, -2, 0, chkIndustrial1, chkIndustrial2)
    End Sub

    ''' <summary>
    ''' The grade boxes move _iScm in steps of 1 and 2 instead of 5 and 10, at twice the research
    ''' point costs.
    ''' </summary>
    Private Sub chkGrade1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGrade1.CheckedChanged
        _iScm += TraitCost(chkGrade1, 4, 1, chkGrade2, chkGrade3)
    End Sub

    Private Sub chkGrade2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGrade2.CheckedChanged
        _iScm += TraitCost(chkGrade2, 8, 2, chkGrade1, chkGrade3)
    End Sub

    Private Sub chkGrade3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGrade3.CheckedChanged
        _iScm += TraitCost(chkGrade3, -2, -1, chkGrade1, chkGrade2)
    End Sub

    Private Sub chkGrowth1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGrowth1.CheckedChanged
        TraitCost(chkGrowth1, 4, 0, chkGrowth2, chkDecreasedGrowth)
    End Sub

    Private Sub chkGrowth2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGrowth2.CheckedChanged
        TraitCost(chkGrowth2, 6, 0, chkGrowth1, chkDecreasedGrowth)
    End Sub

    Private Sub chkDecreasedGrowth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDecreasedGrowth.CheckedChanged
        TraitCost(chkDecreasedGrowth, -2, 0, chkGrowth1, chkGrowth2)
    End Sub

    Private Sub chkGravity1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGravity1.CheckedChanged
        TraitCost(chkGravity1, 4, 0, chkGravity2, chkGravity3)
    End Sub

    Private Sub chkGravity2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGravity2.CheckedChanged
        TraitCost(chkGravity2, 8, 0, chkGravity1, chkGravity3)
    End Sub

    Private Sub chkGravity3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGravity3.CheckedChanged
        TraitCost(chkGravity3, -2, 0, chkGravity1, chkGravity2)
    End Sub

    ''' <summary>
    ''' chkCapital3's own handler above completes this trio. It uses the same -2 and -5 amounts that
    ''' TraitCost would apply for a refund box.
    ''' </summary>
    Private Sub chkCapitalist1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCapitalist1.CheckedChanged
        _iTax += TraitCost(chkCapitalist1, 4, 5, chkCapital2, chkCapital3)
    End Sub

    Private Sub chkCapital2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCapital2.CheckedChanged
        _iTax += TraitCost(chkCapital2, 8, 10, chkCapitalist1, chkCapital3)
    End Sub

    Private Sub chkSpending_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpending.CheckedChanged
        ' No counterparts are passed, so this box locks nothing and only adds 2 points while it is
        ' ticked.
        TraitCost(chkSpending, -2, 0)
    End Sub

    ''' <summary>
    ''' The hull boxes pair one to one. Each tier has a single fragile counterpart, and tier 2 sets
    ''' a cost of 8 against a 6-point refund.
    ''' </summary>
    Private Sub chkStrongHull1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStrongHull1.CheckedChanged
        TraitCost(chkStrongHull1, 4, 0, chkFragile1)
    End Sub

    Private Sub chkFragile1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFragile1.CheckedChanged
        TraitCost(chkFragile1, -2, 0, chkStrongHull1)
    End Sub

    Private Sub chkStrongHull2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStrongHull2.CheckedChanged
        TraitCost(chkStrongHull2, 8, 0, chkFragile2)
    End Sub

    Private Sub chkFragile2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFragile2.CheckedChanged
        TraitCost(chkFragile2, -6, 0, chkStrongHull2)
    End Sub

    Private Sub chkDeadlyWpn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeadlyWpn.CheckedChanged
        TraitCost(chkDeadlyWpn, 4, 0, chkHumane)
    End Sub

    Private Sub chkHumane_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHumane.CheckedChanged
        TraitCost(chkHumane, -2, 0, chkDeadlyWpn)
    End Sub

    ''' <summary>
    ''' While ticked, this box locks chkOffense at a cost of 4.
    ''' </summary>
    Private Sub chkOptDef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOptDef.CheckedChanged
        TraitCost(chkOptDef, 4, 0, chkOffense)
    End Sub

    Private Sub chkCrowd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCrowd.CheckedChanged
        TraitCost(chkCrowd, 4, 0, chkSparsePop)
    End Sub

    Private Sub chkSparsePop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSparsePop.CheckedChanged
        TraitCost(chkSparsePop, -2, 0, chkCrowd)
    End Sub

    ''' <summary>
    ''' The Optimistic pair is even, 2 spent against 2 refunded, so swapping one for the other moves
    ''' the balance by 4.
    ''' </summary>
    Private Sub chkOptimistic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOptimistic.CheckedChanged
        TraitCost(chkOptimistic, 2, 0, chkPessimistic)
    End Sub

    Private Sub chkPessimistic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPessimistic.CheckedChanged
        TraitCost(chkPessimistic, -2, 0, chkOptimistic)
    End Sub

    ''' <summary>
    ''' Like chkSpending, this box has no counterparts and only refunds 2 while it is ticked.
    ''' </summary>
    Private Sub chkWar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWar.CheckedChanged
        TraitCost(chkWar, -2, 0)
    End Sub

End Class
