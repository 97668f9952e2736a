''' <summary>
''' Tracks one character's hit points, temporary HP and healing surges on a form. Each action
''' updates a Decimal field and its text box together and prepends a line to the history box.
''' Buttons, Enter key presses and menu items reach the same handlers. Setter methods keep field and
''' box in step and log only when not importing. Import fills the shared aCharDetails table, then
''' CharSelect lists the named rows and GetAndSetCharData loads the chosen one through the setters.
''' Setting total HP derives the bloodied threshold and surge value and pushes the old total on undo
''' stacks that Undo and Redo pop in pairs.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Bounds are inclusive, so this holds 21 rows of 8 columns. GetAndSetCharData reads the
    ''' columns as name, total HP, current HP, temp HP, surge total, surge value, surges left and
    ''' history. Being Shared, it is reachable without a form instance.
    ''' </summary>
    Public Shared aCharDetails(20, 7) As String
    Dim sName As String = String.Empty
    ''' <summary>
    ''' Nothing assigned to a Decimal gives 0, so every HP and surge field starts at zero.
    ''' </summary>
    Dim dTotalHP As Decimal = Nothing
    Dim dPrevHP As Decimal = Nothing
    Dim dCurrHP As Decimal = Nothing
    Dim dBloodiedHP As Decimal = Nothing
    Dim dTempHP As Decimal = Nothing
    Dim dSurgeVal As Decimal = Nothing
    Dim dSurgeTotal As Decimal = Nothing
    Dim dSurgeLeft As Decimal = Nothing
    Dim sHistory As String = String.Empty
    ''' <summary>
    ''' Name and value stacks move in pairs: each push or pop touches both, so the top name always
    ''' belongs to the top value. Only HPTotalSet pushes onto the undo pair, and only Undo pushes
    ''' onto the redo pair.
    ''' </summary>
    Dim coUndoVarStack As New Stack
    Dim coUndoValStack As New Stack
    Dim coRedoVarStack As New Stack
    Dim coRedoValStack As New Stack
#Region "Actions"
    Private Sub btnDamage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDamage.Click
        Dim dTakenDmg As Decimal = Nothing
        ' Nothing happens until the total HP box holds text, which keeps damage from running
        ' before a character is set up.
        If tbxHPTotal.Text = "" Then
            Exit Sub
        End If

        If IsNumeric(tbxHPDmg.Text) Then
            ' An empty box, or text that is not a number, does nothing.
            dTakenDmg = CDec(tbxHPDmg.Text)
            ' Temp HP soaks damage first. With temp 10 and damage 4, temp becomes 6 and 0 reaches
            ' current HP, still logged as "took 0 damage". With temp 5 and damage 8, temp is
            ' cleared and 3 reaches current HP.
            If dTempHP > 0 Then
                ' The comparison is strict, so damage equal to temp HP goes to the Else branch,
                ' where HPTempSet clears it and logs "Temp HP set to +0."
                If dTempHP > dTakenDmg Then
                    dTempHP -= dTakenDmg
                    HistoryAdd("You lost " & dTakenDmg.ToString & " temp HP", False, False)
                    tbxHPTemp.Text = dTempHP.ToString
                    dTakenDmg = 0
                Else
                    dTakenDmg -= dTempHP
                    HistoryAdd("You lost " & dTempHP.ToString & " temp HP", False, False)
                    HPTempSet(0, False, False)
                End If
            End If
            dPrevHP = dCurrHP
            dCurrHP -= dTakenDmg
            tbxHPCurr.Text = dCurrHP.ToString
            HistoryAdd("You took " & dTakenDmg.ToString & " damage", False, False)

            ' The Visible checks make "Bloodied" log only once, on crossing the threshold, and not
            ' again once dead.
            If dCurrHP <= dBloodiedHP And lblBloodied.Visible = False And lblDead.Visible = False Then
                lblBloodied.Visible = True
                HistoryAdd("You are Bloodied!", False, False)
            End If

            ' Death needs negative HP whose size reaches the bloodied threshold. With total 30 and
            ' bloodied 15, current -15 is dead, hides Bloodied and enables Resurrect, while -10
            ' only logs a death save.
            If dCurrHP <= 0 Then
                If Math.Abs(dCurrHP) >= dBloodiedHP Then
                    lblBloodied.Visible = False
                    lblDead.Visible = True
                    ResurrectToolStripMenuItem.Enabled = True
                Else
                    HistoryAdd("Save vs. Death", False, False)
                End If
            End If
            tbxHPDmg.Text = ""
        End If
    End Sub

    Private Sub btnHeal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeal.Click
        If tbxHPTotal.Text = "" Or Not IsNumeric(tbxHPHeal.Text) Then
            Exit Sub
        End If

        ' Only a heal with a number in the amount box counts a surge. A heal still applies when no
        ' surges are left. Freebie covers one heal only and then clears.
        If Not cbxHPFree.Checked Then
            If dSurgeLeft > 0 Then
                dSurgeLeft -= 1
                tbxSurgesLeft.Text = dSurgeLeft.ToString
            Else
                HistoryAdd("You have no surges left!", False, False)
            End If
        Else
            cbxHPFree.Checked = False
        End If

        ' A heal from below zero counts up from 0. With current -4 and a heal of 6, the result is
        ' 6, not 2.
        If dCurrHP < 0 Then
            dCurrHP = Nothing
        End If
        dPrevHP = dCurrHP
        dCurrHP += CDbl(tbxHPHeal.Text)
        ' Healing never goes past the total: with total 30, current 27 and a heal of 8, current
        ' becomes 30.
        If dCurrHP > dTotalHP Then
            dCurrHP = dTotalHP
        End If
        tbxHPCurr.Text = dCurrHP.ToString
        HistoryAdd("You heal " & tbxHPHeal.Text & " HP", False, False)

        ' The Bloodied label is set both ways here without a history line, so a heal can also turn
        ' it off.
        If dCurrHP <= dBloodiedHP Then
            lblBloodied.Visible = True
        Else
            lblBloodied.Visible = False
        End If

        tbxHPHeal.Text = String.Empty
    End Sub

    Private Sub btnSurge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurge.Click
        If tbxHPTotal.Text = "" Then
            Exit Sub
        End If

        ' Only a surge that is left both heals and is spent. With surge value 7, current 20
        ' becomes 27; with current 26 and total 30, it is capped at 30.
        If dSurgeLeft > 0 Then
            If dCurrHP < 0 Then
                dCurrHP = Nothing
            End If
            dPrevHP = dCurrHP
            dCurrHP += dSurgeVal
            If dCurrHP > dTotalHP Then
                dCurrHP = dTotalHP
            End If
            tbxHPCurr.Text = dCurrHP.ToString
            HistoryAdd("Surge healed " & dSurgeVal.ToString & " HP", False, False)

            If dCurrHP <= dBloodiedHP Then
                lblBloodied.Visible = True
            Else
                lblBloodied.Visible = False
            End If

            dSurgeLeft -= 1
            tbxSurgesLeft.Text = dSurgeLeft.ToString
        Else
            HistoryAdd("You have no surges left!", False, False)
        End If
    End Sub

    Private Sub btnSurgeSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurgeSet.Click
        If IsNumeric(tbxSurgesTotal.Text) Then
            SurgeTotalSet(CDec(tbxSurgesTotal.Text), False, False)
            ' Surges left is reset to the new total, so changing the total refills the character.
            SurgeLeftSet(dSurgeTotal, False, False)
        End If
    End Sub

    Private Sub btnHPTotSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHPTotSet.Click
        If Not IsNumeric(tbxHPTotal.Text) Then
            Exit Sub
        End If
        HPTotalSet(CDec(tbxHPTotal.Text), False, False)
    End Sub

    ''' <summary>
    ''' Full rest: HP and surges return to their maximums and the Bloodied and Dead labels clear.
    ''' Temp HP is zeroed directly, so no temp HP line is logged.
    ''' </summary>
    Private Sub btnRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRest.Click
        dPrevHP = dCurrHP
        dCurrHP = dTotalHP
        tbxHPCurr.Text = dCurrHP.ToString
        dSurgeLeft = dSurgeTotal
        tbxSurgesLeft.Text = dSurgeLeft.ToString
        HistoryAdd("Rested", False, False)
        dTempHP = 0
        tbxHPTemp.Text = "0"
        lblBloodied.Visible = False
        lblDead.Visible = False
    End Sub

    Private Sub btnHPTempSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHPTempSet.Click
        If IsNumeric(tbxHPTemp.Text) Then
            HPTempSet(CDec(tbxHPTemp.Text), False, False)
            Exit Sub
        End If
    End Sub

    Private Sub btnEncEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncEnd.Click
        HistoryAdd("Encounter Ended", False, False)
        ' If temp HP is already 0, HPTempSet returns early, so only the "Encounter Ended" line is
        ' logged.
        HPTempSet(0, False, False)
    End Sub

    Private Sub CharSelect()
        Dim coCharList As New Collection
        Dim iID As Integer = 0
        ' Rows 0 to 20 are scanned, and the loop stops at 21, one past the array's upper bound.
        ' Each name is keyed by its row number, which keeps the Collection keys unique.
        Do
            If aCharDetails(iID, 0) <> "" Then
                coCharList.Add(aCharDetails(iID, 0), iID.ToString)
            End If
            iID += 1
        Loop Until iID = 21
        ' When no row has a name, an error box shows and the current character stays as it is.
        If coCharList.Count = 0 Then
            MsgBox("Failed to import any data", MsgBoxStyle.Critical, "Error")
        Else
            frmCharSelect.cmbCharSelect.DataSource = coCharList
            ' SelectedIndex counts only the non-empty rows. It matches the array row only when the
            ' filled rows start at 0 with no gaps. Cancel loads nothing.
            If frmCharSelect.ShowDialog() = DialogResult.OK Then
                GetAndSetCharData(frmCharSelect.cmbCharSelect.SelectedIndex)
            End If
        End If
    End Sub

    Private Sub GetAndSetCharData(ByVal iID As Integer)
        ' HistoryAdd prepends, so the marker line ends up above the loaded history, and later
        ' entries stack above the marker.
        HistoryAdd(aCharDetails(iID, 7), False, True)
        HistoryAdd("---OLD HISTORY---", False, True)
        CharNameSet(aCharDetails(iID, 0), False, True)
        ' Val reads an empty value, as Export writes for a box never set, as 0.
        HPTotalSet(Val(aCharDetails(iID, 1)), False, True)
        ' Order matters. HPTotalSet resets current HP to the total and derives a surge value, so
        ' the saved current HP and the saved surge value must be set after it to win. Passing
        ' import as True keeps these setters from logging.
        HPCurrSet(Val(aCharDetails(iID, 2)), False, True)
        HPTempSet(Val(aCharDetails(iID, 3)), False, True)
        SurgeTotalSet(Val(aCharDetails(iID, 4)), False, True)
        SurgeValueSet(Val(aCharDetails(iID, 5)), False, True)
        SurgeLeftSet(Val(aCharDetails(iID, 6)), False, True)
    End Sub
#End Region

#Region "Setting"
    Private Sub CharNameSet(ByVal value As String, ByVal undo As Boolean, ByVal import As Boolean)
        sName = value
        tbxName.Text = value
        If Not import Then
            ' The import flag is passed on as given; the line only runs when it is False.
            HistoryAdd("Character name: " & sName, undo, import)
        End If
    End Sub


    Private Sub HPTotalSet(ByVal value As Decimal, ByVal undo As Boolean, ByVal import As Boolean)
        ' The undo path records nothing. Both paths reset current HP to the total.
        If undo Then
            dTotalHP = value
            tbxHPTotal.Text = value.ToString
            HPBloodiedSet(Math.Floor(value / 2), False, import)
            SurgeValueSet(Math.Floor(dBloodiedHP / 2), False, import)
            HPCurrSet(dTotalHP, False, import)
            Exit Sub
        End If
        ' The old total is pushed before it is overwritten, and this also happens during an
        ' import, which then leaves an undo entry.
        UndoPush("dTotalHP", dTotalHP)
        dTotalHP = value
        tbxHPTotal.Text = value.ToString
        ' Bloodied must be set first, because the surge value reads dBloodiedHP. With total 31,
        ' bloodied is Floor(15.5) = 15, the surge value is Floor(7.5) = 7, and current HP becomes
        ' 31.
        HPBloodiedSet(Math.Floor(value / 2), False, import)
        dPrevHP = Nothing
        SurgeValueSet(Math.Floor(dBloodiedHP / 2), False, import)
        HPCurrSet(dTotalHP, False, import)
        If Not import Then
            HistoryAdd("Total HP set to " & dTotalHP.ToString & ".", False, import)
        End If
    End Sub

    Private Sub HPCurrSet(ByVal value As Decimal, ByVal undo As Boolean, ByVal import As Boolean)
        dCurrHP = value
        tbxHPCurr.Text = value.ToString
    End Sub

    Private Sub HPTempSet(ByVal value As Decimal, ByVal undo As Boolean, ByVal import As Boolean)
        ' Setting 0 over 0 is skipped, so ending an encounter without temp HP adds no line. Any
        ' other value, even a repeat of the same nonzero amount, is stored and logged.
        If dTempHP = 0 And value = 0 Then
            Exit Sub
        End If

        dTempHP = value
        tbxHPTemp.Text = value.ToString

        If Not import Then
            HistoryAdd("Temp HP set to +" & value.ToString & ".", undo, import)
        End If
    End Sub

    Private Sub HPBloodiedSet(ByVal value As Decimal, ByVal undo As Boolean, ByVal import As Boolean)
        ' Bloodied has no text box; only the field that Damage, Heal and Surge compare against
        ' changes.
        dBloodiedHP = value
    End Sub

    Private Sub SurgeTotalSet(ByVal value As Decimal, ByVal undo As Boolean, ByVal import As Boolean)
        dSurgeTotal = value
        tbxSurgesTotal.Text = value.ToString
        If Not import Then
            HistoryAdd("Total number of surges set to " & value.ToString & ".", undo, import)
        End If
    End Sub

    Private Sub SurgeValueSet(ByVal value As Decimal, ByVal undo As Boolean, ByVal import As Boolean)
        dSurgeVal = value
        tbxHPSurgesVal.Text = value.ToString
    End Sub

    Private Sub SurgeLeftSet(ByVal value As Decimal, ByVal undo As Boolean, ByVal import As Boolean)
        dSurgeLeft = value
        tbxSurgesLeft.Text = value.ToString
    End Sub

    Private Sub HistoryAdd(ByVal value As String, ByVal undo As Boolean, ByVal import As Boolean)
        ' Prepending puts the newest line at the top of the box, each followed by CRLF.
        tbxHPHistory.Text = value & vbCrLf & tbxHPHistory.Text
    End Sub

    Private Sub UndoPush(ByVal sVar As String, ByVal oVal As Object)
        ' The name is pushed first and the value second, matching the order in which Undo pops the
        ' two stacks.
        coUndoVarStack.Push(sVar)
        coUndoValStack.Push(oVal)
    End Sub

    Private Sub Undo()
        Dim sVar As String = coUndoVarStack.Pop
        Dim oVal As Object = coUndoValStack.Pop
        Select Case sVar
            Case "dTotalHP"
                ' The current total goes to the redo pair before the old one is restored. The undo
                ' branch of HPTotalSet pushes nothing, so this entry is not pushed back onto the
                ' undo stack. After totals of 30 and then 40, Undo saves 40 for redo and restores
                ' 30, with current HP also set to 30.
                RedoPush(sVar, dTotalHP)
                HPTotalSet(oVal, True, False)
                tbxHPTotal.Text = oVal.ToString
            Case "dCurrHP"
                RedoPush(sVar, dCurrHP)
            Case "dBloodiedHP"
            Case "dTempHP"
            Case "dSurgeVal"
            Case "dSurgeTotal"
            Case "dSurgeLeft"
        End Select
    End Sub

    Private Sub Redo()
        ' Pops the name and value pair that Undo saved, in the same order.
        Dim sVar As String = coRedoVarStack.Pop
        Dim oVal As Object = coRedoValStack.Pop
        Select Case sVar
            Case "dTotalHP"
                ' Set again the normal way, which pushes the value back on the undo stack.
                HPTotalSet(oVal, False, False)
        End Select
    End Sub

    Private Sub RedoPush(ByVal sVar As String, ByVal oVal As Object)
        coRedoVarStack.Push(sVar)
        coRedoValStack.Push(oVal)
    End Sub
#End Region

#Region "Key Down"
    Private Sub tbxHPDmg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPDmg.KeyDown
        ' Enter runs the same handler as the button. Setting Handled stops the key from being
        ' processed any further by the box.
        If e.KeyCode = Keys.Enter Then
            btnDamage.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub tbxHPHeal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPHeal.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnHeal.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub tbxHPTemp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPTemp.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnHPTempSet.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub tbxHPTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxHPTotal.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnHPTotSet.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub tbxSurgesTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxSurgesTotal.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSurgeSet.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub cbxHPFree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxHPFree.KeyDown
        ' Enter on the freebie checkbox heals at once, using the amount already in the heal box.
        If e.KeyCode = Keys.Enter Then
            btnHeal.PerformClick()
            e.Handled = True
        End If

    End Sub
#End Region

#Region "Menu Click"
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        ' Cancel does nothing. After an import, CharSelect reads whatever aCharDetails then holds.
        If diaOpenFileDialog.ShowDialog = DialogResult.OK Then
            SingleXML.Import(diaOpenFileDialog.FileName)
            CharSelect()
        End If
    End Sub

    Private Sub ExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolStripMenuItem.Click
        If diaSaveFileDialog.ShowDialog = DialogResult.OK Then
            SingleXML.Export(diaSaveFileDialog.FileName)
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub EncEndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncEndToolStripMenuItem.Click
        ' The same two steps as btnEncEnd_Click.
        HistoryAdd("Encounter Ended", False, False)
        HPTempSet(0, False, False)

    End Sub

    Private Sub RestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestToolStripMenuItem.Click
        ' Repeats btnRest_Click step for step, so the two only stay alike if both are edited.
        dPrevHP = dCurrHP
        dCurrHP = dTotalHP
        tbxHPCurr.Text = dCurrHP.ToString
        dSurgeLeft = dSurgeTotal
        tbxSurgesLeft.Text = dSurgeLeft.ToString
        HistoryAdd("Rested", False, False)
        dTempHP = 0
        tbxHPTemp.Text = "0"
        lblBloodied.Visible = False
        lblDead.Visible = False
    End Sub

    Private Sub ResurrectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResurrectToolStripMenuItem.Click
        ' Unlike Rest, temp HP and the Bloodied label are left as they are, and the menu item
        ' disables itself until the next death enables it again.
        dPrevHP = dCurrHP
        dCurrHP = dTotalHP
        tbxHPCurr.Text = dCurrHP.ToString
        dSurgeLeft = dSurgeTotal
        tbxSurgesLeft.Text = dSurgeLeft.ToString
        HistoryAdd("Resurrected", False, False)
        lblDead.Visible = False
        ResurrectToolStripMenuItem.Enabled = False
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        ' Callers check Count first, since Stack.Pop on an empty stack throws
        ' InvalidOperationException.
        If coUndoVarStack.Count > 0 Then
            Undo()
        End If
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        ' The redo pair is only filled by Undo, so Redo has nothing to do until an undo has run.
        If coRedoVarStack.Count > 0 Then
            Redo()
        End If
    End Sub
#End Region
End Class
