''' <summary>
''' Tests of frmMain that hold for both 002 and 004, whose frmMain has the same name and controls.
''' The rest of the class is in each part's frmMainTests.vb; 004's test project links this file.
''' </summary>
Partial Public Class frmMainTests

    <Test>
    Public Sub HealAndSurgeCountFromZeroWhenNegative()
        ' Each test uses frm, which ShowMainForm in frmMainTests.vb shows fresh before it runs.
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "2", frm.btnSurgeSet)
        Enter(frm.tbxHPDmg, "37", frm.btnDamage)
        ' Current HP is 30 - 37 = -7 here, so healing 10 gives 10, not 3: a heal starts from zero
        ' when current HP is negative.
        Enter(frm.tbxHPHeal, "10", frm.btnHeal)
        Assert.AreEqual("10", frm.tbxHPCurr.Text)
        Enter(frm.tbxHPDmg, "12", frm.btnDamage)
        ' Current HP is 10 - 12 = -2, so the surge of 7 (a quarter of 30, rounded down) also
        ' starts from zero.
        frm.btnSurge.PerformClick()
        Assert.AreEqual("7", frm.tbxHPCurr.Text)
    End Sub

    <Test>
    Public Sub TextThatIsNotANumberOrAnEmptyHealChangesNothing()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "2", frm.btnSurgeSet)
        Enter(frm.tbxHPDmg, "x", frm.btnDamage)
        Enter(frm.tbxHPHeal, "x", frm.btnHeal)
        Enter(frm.tbxHPHeal, "", frm.btnHeal)
        frm.cbxHPFree.Checked = True
        ' An empty heal does not use up the freebie, so the box stays checked.
        Enter(frm.tbxHPHeal, "", frm.btnHeal)
        Assert.IsTrue(frm.cbxHPFree.Checked)
        Enter(frm.tbxHPTemp, "x", frm.btnHPTempSet)
        Enter(frm.tbxSurgesTotal, "x", frm.btnSurgeSet)
        Enter(frm.tbxHPTotal, "x", frm.btnHPTotSet)
        ' The 30 and 2 set at the start survive every bad entry.
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
        Assert.AreEqual("2", frm.tbxSurgesLeft.Text)
    End Sub

    <Test>
    Public Sub EnterInEachBoxRunsItsButton()
        frm.tbxHPTotal.Text = "20"
        ' PressEnter raises OnKeyDown through reflection, so each box's own Enter handling is what
        ' runs.
        PressEnter(frm.tbxHPTotal)
        Assert.AreEqual("20", frm.tbxHPCurr.Text)
        frm.tbxHPTemp.Text = "4"
        PressEnter(frm.tbxHPTemp)
        frm.tbxHPDmg.Text = "6"
        PressEnter(frm.tbxHPDmg)
        Assert.AreEqual("0", frm.tbxHPTemp.Text)
        ' The 4 temp HP absorb 4 of the 6 damage, and the other 2 come off 20.
        Assert.AreEqual("18", frm.tbxHPCurr.Text)
        frm.tbxSurgesTotal.Text = "2"
        PressEnter(frm.tbxSurgesTotal)
        frm.tbxHPHeal.Text = "1"
        PressEnter(frm.tbxHPHeal)
        ' Healing 1 without the freebie spends one of the 2 surges.
        Assert.AreEqual("19", frm.tbxHPCurr.Text)
        Assert.AreEqual("1", frm.tbxSurgesLeft.Text)
        frm.cbxHPFree.Checked = True
        frm.tbxHPHeal.Text = "1"
        ' Enter in the checkbox runs the heal too, and because the box is checked no surge is
        ' spent.
        PressEnter(frm.cbxHPFree)
        Assert.AreEqual("20", frm.tbxHPCurr.Text)
        Assert.AreEqual("1", frm.tbxSurgesLeft.Text)
    End Sub

End Class
