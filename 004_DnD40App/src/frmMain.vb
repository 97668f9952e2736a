''' <summary>
''' Holds one character's HP state in Decimal fields and mirrors each value into a text box after
''' every change. Every history entry is prepended, so the log reads newest first.
''' </summary>
Public Class frmMain

    Dim dTotalHP As Decimal = 0      ' The characters total Hit Points
    Dim dPrevHP As Decimal = 0       ' The characters last total Hit Points
    Dim dCurrHP As Decimal = 0       ' Characters current Hit Points
    Dim dBloodiedHP As Decimal = 0   ' Character is Bloodied if >= CurrHP
    Dim dTempHP As Decimal = 0       ' Removed First and original is returned at encounter end
    Dim dSurgeVal As Decimal = 0     ' Number of hit points a surge is worth (Bloodied / 2)
    Dim dSurgeTotal As Decimal = 0   ' Total number of surges available in a day
    Dim dSurgeLeft As Decimal = 0    ' Number of surges left this day

    'Damage Click
    '----------------------------------------------------------------------------------------------
    Private Sub btnDamage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDamage.Click

        Dim dDamage As Decimal                              ' Temp variable for calculations

        If tbxHPTotal.Text = "" Then                        ' If hp total textbox is nothing
            ' Do nothing

        ElseIf IsNumeric(tbxHPDmg.Text) Then                ' If damage textbox holds a number

            ' The damage text is converted to Decimal implicitly, so it has to hold a number.
            dDamage = tbxHPDmg.Text                         ' Move damage text to temp var

            If dTempHP > 0 Then                             ' If Temp HP > 0
                If dTempHP > dDamage Then                   ' take from temp HP first
                    dTempHP = dTempHP - dDamage
                    tbxHPHistory.Text = "D: Lost " + _
                        dDamage.ToString + " Temp HP" + vbNewLine + tbxHPHistory.Text
                    tbxHPTemp.Text = dTempHP.ToString
                    dDamage = 0                             ' temp HP took it all
                Else                                        ' If damage is more than temp hp
                    ' Example: 5 temp HP and 8 damage leaves 3 to come off current HP, and temp
                    ' drops to 0. Damage equal to the temp HP also lands here and leaves no damage
                    ' for current HP.
                    dDamage = dDamage - dTempHP
                    tbxHPHistory.Text = "D: Lost " + _
                        dTempHP.ToString + " Temp HP" + vbNewLine + tbxHPHistory.Text
                    dTempHP = 0
                    tbxHPTemp.Text = "0"
                End If
            End If

            ' Previous HP is captured after the temp HP is used up but before current HP changes.
            dPrevHP = dCurrHP                               ' Move last recorded HP to previous field
            dCurrHP = dCurrHP - dDamage                     ' Take damage from current hp
            tbxHPCurr.Text = dCurrHP.ToString               ' Update current hp textbox
            tbxHPHistory.Text = "D: " + dCurrHP.ToString + vbNewLine + tbxHPHistory.Text
            ' The label checks mean "Bloodied!" is logged only once per crossing, not on every
            ' later hit while still bloodied or dead.
            If dCurrHP <= dBloodiedHP And Not lblBloodied.Visible And Not lblDead.Visible Then ' if currhp <= bloodied
                lblBloodied.Visible = True              ' Set bloodied label to visible
                tbxHPHistory.Text = "Bloodied!" + vbNewLine + tbxHPHistory.Text
            End If
            If dCurrHP <= 0 Then                        ' if currhp <= 0
                ' Death needs the negative HP to reach the bloodied value. With Bloodied 22,
                ' current HP of -22 is dead, while -21 only calls for a death save.
                If Math.Abs(dCurrHP) >= dBloodiedHP Then    ' Math.abs(currhp) >= bled
                    ' Bloodied is hidden so that only the dead label shows.
                    lblBloodied.Visible = False         ' Hide bloodied label
                    lblDead.Visible = True              ' Show dead label
                    btnRez.Visible = True               ' Show resurrected button
                Else                                    ' If math.abs(currhp) < bled
                    tbxHPHistory.Text = "Save vs. Death" + vbNewLine + tbxHPHistory.Text
                End If
            End If
            tbxHPDmg.Text = ""                          ' Clear out the damage text

        End If

    End Sub

    'Heal Click
    '----------------------------------------------------------------------------------------------
    Private Sub btnHeal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeal.Click

        If tbxHPTotal.Text = "" Or Not IsNumeric(tbxHPHeal.Text) Then ' If hp total textbox is nothing or no heal amount
            ' Do nothing
        Else
            If Not cbxHPFree.Checked Then                       ' If the heal option is not the freebie check box
                If dSurgeLeft > 0 Then                          ' if surgeleft > 0
                    dSurgeLeft = dSurgeLeft - 1                 ' take 1 away from surgeleft
                    tbxSurgesLeft.Text = dSurgeLeft.ToString   ' update textbox
                Else
                    ' Only a message is logged here. The heal below still goes ahead.
                    tbxHPHistory.Text = "H: No Surges Left!" + vbNewLine + tbxHPHistory.Text
                End If
            Else                                                ' If freebie check box is checked, uncheck it.
                ' The freebie box clears after one use, so each free heal has to be checked again.
                cbxHPFree.Checked = False
            End If

            ' Negative HP is raised to 0 before healing, so the heal counts from zero. For
            ' example, -7 healed by 10 gives 10, not 3.
            If dCurrHP < 0 Then dCurrHP = 0                 ' bring current value to zero
            dPrevHP = dCurrHP                               ' transfer last hp into previous hp
            dCurrHP = dCurrHP + tbxHPHeal.Text              ' take the heal value and add it to the current hp
            If dCurrHP > dTotalHP Then                      ' If currHP > totalHP, set currhp = totalhp
                dCurrHP = dTotalHP
            End If
            tbxHPCurr.Text = dCurrHP.ToString               ' Update current HP textbox
            tbxHPHistory.Text = "H: " + dCurrHP.ToString + vbNewLine + tbxHPHistory.Text
            ' The label is set both ways, so healing above the bloodied value clears it.
            If dCurrHP <= dBloodiedHP Then                  ' If currhp <= bled
                lblBloodied.Visible = True                  ' Show bloodied label
            Else                                            ' if currhp > bled (pushing the case)
                lblBloodied.Visible = False                 ' Hide bloodied label
            End If
            tbxHPHeal.Text = String.Empty                   ' Clear out text in heal textbox

        End If

    End Sub

    'Spent Surge
    '---------------------------------------------------------------------------------------------
    Private Sub btnSurge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurge.Click
        If tbxHPTotal.Text = "" Then
            ' Do Nothing
        Else
            If dSurgeLeft <= 0 Then                         ' If surgeleft < 1 then error
                tbxHPHistory.Text = _
                    "S: No Surges Left!" + vbNewLine + tbxHPHistory.Text
            Else                                            ' If surges left > 0

                ' As with a normal heal, a surge counts from zero when HP is negative.
                If dCurrHP < 0 Then dCurrHP = 0
                dPrevHP = dCurrHP                                   ' store current hp into previous hp var
                dCurrHP = dCurrHP + dSurgeVal                       ' add surge val to current hp #
                ' Healing from a surge is capped at the total HP.
                If dCurrHP > dTotalHP Then dCurrHP = dTotalHP       ' if current hp > total, currhp = totalhp
                tbxHPCurr.Text = dCurrHP.ToString                   ' update currhp textbox
                tbxHPHistory.Text = _
                    "S: " + dCurrHP.ToString + vbNewLine + tbxHPHistory.Text
                If dCurrHP <= dBloodiedHP Then lblBloodied.Visible = True Else lblBloodied.Visible = False
                ' A surge is only taken off after the HP gain, and only when at least one surge
                ' was left.
                dSurgeLeft = dSurgeLeft - 1                         ' take one away from surges left
                tbxSurgesLeft.Text = dSurgeLeft.ToString           ' update surge left textbox
            End If
        End If
    End Sub

    'Set Surges
    '---------------------------------------------------------------------------------------------
    Private Sub btnSurgeSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurgeSet.Click
        If Not IsNumeric(tbxSurgesTotal.Text) Then              ' If surge total is not a number
            ' do nothing
        Else
            dSurgeTotal = tbxSurgesTotal.Text                   ' Move surge total to var
            ' Setting the total also refills the surges left for the day.
            dSurgeLeft = dSurgeTotal                            ' set surgeleft to max # at start of day
            tbxSurgesLeft.Text = dSurgeLeft.ToString            ' Update textbox
        End If
    End Sub

    'Set Total HP
    '---------------------------------------------------------------------------------------------
    Private Sub btnHPTotSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHPTotSet.Click
        If Not IsNumeric(tbxHPTotal.Text) Then              ' If HP Total is not a number, do nothing
            ' do nothing
        Else
            dTotalHP = tbxHPTotal.Text                      ' move total hp text into total hp variable
            ' Setting the total heals the character fully and starts the previous HP over.
            dCurrHP = dTotalHP                              ' set currhp = totalhp
            dPrevHP = 0                                     ' reset prevhp
            ' Both values round down. For example, a total of 45 gives Bloodied 22 (45 / 2 = 22.5)
            ' and a surge value of 11 (22 / 2).
            dBloodiedHP = Math.Floor(dTotalHP / 2)          ' set bloodied to half the total
            dSurgeVal = Math.Floor(dBloodiedHP / 2)         ' set surgeval to bloodied / 2
            tbxHPCurr.Text = CStr(dCurrHP)                  ' Update textbox
            dTempHP = 0                                     ' Clear temp hp
            tbxHPTemp.Text = "0"                            ' Set temp textbox back to 0
            tbxHPSurgesVal.Text = dSurgeVal.ToString        ' Update surgeval textbox
            tbxHPHistory.Text = "I: " + dTotalHP.ToString + vbNewLine + tbxHPHistory.Text
        End If
    End Sub

    'Rest Click
    '-------------------------------------
    Private Sub btnRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRest.Click
        dPrevHP = dCurrHP
        ' A rest restores full HP, refills surges and clears temp HP and the Bloodied and Dead labels.
        dCurrHP = dTotalHP
        tbxHPCurr.Text = dCurrHP.ToString
        dSurgeLeft = dSurgeTotal
        tbxSurgesLeft.Text = dSurgeLeft.ToString
        tbxHPHistory.Text = "Rested" + vbNewLine + tbxHPHistory.Text
        dTempHP = 0
        tbxHPTemp.Text = "0"
        lblBloodied.Visible = False
        lblDead.Visible = False
    End Sub

    Private Sub btnRez_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRez.Click
        dPrevHP = dCurrHP
        ' Resurrecting restores full HP and refills the surge count, then hides the dead state.
        dCurrHP = dTotalHP
        tbxHPCurr.Text = dCurrHP.ToString
        dSurgeLeft = dSurgeTotal
        tbxSurgesLeft.Text = dSurgeLeft.ToString
        tbxHPHistory.Text = "Resurrected" + vbNewLine + tbxHPHistory.Text
        lblDead.Visible = False
        btnRez.Visible = False
    End Sub

    Private Sub btnHPTempSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHPTempSet.Click
        If IsNumeric(tbxHPTemp.Text) Then
            ' The entered value replaces any remaining temp HP rather than adding to it.
            dTempHP = tbxHPTemp.Text
            tbxHPHistory.Text = "T: +" + dTempHP.ToString + " Temp HP" + vbNewLine + tbxHPHistory.Text
        Else

        End If
    End Sub

    'Set Imported Character
    '-------------------------------------------------------------------------
    Friend Sub CharacterSet(ByVal alChar As ArrayList)
        ' Values come in the order Export writes them: Name, HP Total, Current, Temp, surge Total,
        ' HealVal, Remaining, History.
        tbxName.Text = alChar(0)
        tbxHPTotal.Text = alChar(1)
        tbxHPCurr.Text = alChar(2)
        tbxHPTemp.Text = alChar(3)
        tbxSurgesTotal.Text = alChar(4)
        tbxHPSurgesVal.Text = alChar(5)
        tbxSurgesLeft.Text = alChar(6)
        tbxHPHistory.Text = alChar(7)
        ' Val reads an empty value, as Export writes for a box never set, as 0.
        dTotalHP = Val(tbxHPTotal.Text)
        dBloodiedHP = Math.Floor(dTotalHP / 2)          ' bloodied is derived as Set does
        dCurrHP = Val(tbxHPCurr.Text)
        dTempHP = Val(tbxHPTemp.Text)
        dSurgeTotal = Val(tbxSurgesTotal.Text)
        dSurgeVal = Val(tbxHPSurgesVal.Text)
        dSurgeLeft = Val(tbxSurgesLeft.Text)
    End Sub

    'Menu Click End Enc
    '-------------------------------------------------------------------------
    Private Sub btnEncEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncEnd.Click
        tbxHPHistory.Text = "Encounter Ended" + vbNewLine + tbxHPHistory.Text
        ' Temp HP only lasts for the encounter, so it is cleared here.
        dTempHP = 0
        tbxHPTemp.Text = 0
    End Sub

    'Keydown = Damage
    '-------------------------------------------------------------------------
    Private Sub tbxHPDmg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPDmg.KeyDown
        ' Pressing Enter in the damage box acts as the Update button.
        If e.KeyCode = Keys.Enter Then
            btnDamage.PerformClick()
            e.Handled = True
        End If
    End Sub

    'Keydown = Heal
    '-------------------------------------------------------------------------
    Private Sub tbxHPHeal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPHeal.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnHeal.PerformClick()
            e.Handled = True
        End If
    End Sub

    'KeyDown = Temp HP
    '-------------------------------------------------------------------------
    Private Sub tbxHPTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPTemp.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnHPTempSet.PerformClick()
            e.Handled = True
        End If
    End Sub

    'Keydown = Total HP
    '-------------------------------------------------------------------------
    Private Sub tbxHPTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPTotal.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnHPTotSet.PerformClick()
            e.Handled = True
        End If
    End Sub

    'Keydown Surge total
    '-------------------------------------------------------------------------
    Private Sub tbxSurgesTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxSurgesTotal.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSurgeSet.PerformClick()
            e.Handled = True
        End If
    End Sub

    'Keydown free heal
    '-------------------------------------------------------------------------
    Private Sub cbxHPFree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxHPFree.KeyDown
        ' Pressing Enter on the freebie box applies the heal, using the current state of the check
        ' box.
        If e.KeyCode = Keys.Enter Then
            btnHeal.PerformClick()
            e.Handled = True
        End If
    End Sub

    'Click link
    '-------------------------------------------------------------------------
    Private Sub llbMulti_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbMulti.LinkClicked
        ' Show opens the window modelessly, so this form stays usable while it is open.
        frmMulti.Show()
    End Sub

    'Export Button
    '-------------------------------------------------------------------------
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Export only runs when the user confirms a file name.
        If diaSaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SingleXML.Export(diaSaveFileDialog.FileName)
        End If
    End Sub

    'Import Button
    '-------------------------------------------------------------------------
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Import only runs when the user picks a file.
        If diaOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SingleXML.Import(diaOpenFileDialog.FileName)
        End If
    End Sub

End Class
