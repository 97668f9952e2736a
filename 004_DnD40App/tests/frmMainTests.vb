''' <summary>
''' NUnit tests, run on an STA thread, that work the main character form through the Dialogs helpers
''' and check its controls and history entries. The history entries use short prefixes such as I:,
''' D:, H: and S:. Each test starts from the My.Forms default main form. TearDown drops that form
''' and the grid form, so no edits carry into the next test.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class frmMainTests

    Private frm As DnD_4._0_App.frmMain

    <SetUp>
    Public Sub ShowMainForm()
        frm = Global.DnD_4._0_App.My.Forms.frmMain
        frm.Show()
    End Sub

    <TearDown>
    Public Sub DropMainForm()
        Global.DnD_4._0_App.My.Forms.frmMain = Nothing
        ' MultiLinkOpensTheGrid leaves the grid form open with edits, so it is dropped too.
        Global.DnD_4._0_App.My.Forms.frmMulti = Nothing
    End Sub

    Private Function LastEntry() As String
        Return frm.tbxHPHistory.Lines(0)
    End Function

    Private Function Count(ByVal entry As String) As Integer
        Return Array.FindAll(frm.tbxHPHistory.Lines, Function(l) l = entry).Length
    End Function

    <Test>
    Public Sub SetTotalHPFillsCurrentAndDerivesSurgeValue()
        Enter(frm.tbxHPTotal, "45", frm.btnHPTotSet)
        Assert.AreEqual("45", frm.tbxHPCurr.Text)
        ' The surge value is a quarter of the total rounded down: 45 / 4 = 11.25 gives 11.
        Assert.AreEqual("11", frm.tbxHPSurgesVal.Text)
        Assert.AreEqual("0", frm.tbxHPTemp.Text)
        Assert.AreEqual("I: 45", LastEntry())

        ' A new total clears any temp HP left, so damage comes off current HP.
        Enter(frm.tbxHPTemp, "5", frm.btnHPTempSet)
        Enter(frm.tbxHPTotal, "45", frm.btnHPTotSet)
        Enter(frm.tbxHPDmg, "3", frm.btnDamage)
        ' Had the 5 temp HP survived, the 3 damage would have left current HP at 45.
        Assert.AreEqual("42", frm.tbxHPCurr.Text)
    End Sub

    <Test>
    Public Sub TempHPAbsorbsDamageFirst()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxHPTemp, "10", frm.btnHPTempSet)
        Assert.AreEqual("T: +10 Temp HP", LastEntry())
        ' The 10 temp HP take all 4 damage, leaving 6 temp and current HP unchanged.
        Enter(frm.tbxHPDmg, "4", frm.btnDamage)
        Assert.AreEqual("6", frm.tbxHPTemp.Text)
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
        Assert.AreEqual(1, Count("D: Lost 4 Temp HP"))
        ' The 6 temp HP absorb 6 of the 8 damage, and 2 come off 30; the entry records the new
        ' current HP, 28.
        Enter(frm.tbxHPDmg, "8", frm.btnDamage)
        Assert.AreEqual("0", frm.tbxHPTemp.Text)
        Assert.AreEqual("28", frm.tbxHPCurr.Text)
        Assert.AreEqual(1, Count("D: Lost 6 Temp HP"))
        Assert.AreEqual("D: 28", LastEntry())
    End Sub

    <Test>
    Public Sub DamageBloodiesOnceThenSavesThenKillsAndResurrectRestores()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "3", frm.btnSurgeSet)
        ' 30 - 14 = 16 is above half, so not yet bloodied; one more point reaches 15, exactly
        ' half.
        Enter(frm.tbxHPDmg, "14", frm.btnDamage)
        Assert.IsFalse(frm.lblBloodied.Visible)
        Enter(frm.tbxHPDmg, "1", frm.btnDamage)
        Assert.IsTrue(frm.lblBloodied.Visible)
        Enter(frm.tbxHPDmg, "1", frm.btnDamage)
        Assert.AreEqual(1, Count("Bloodied!"))
        ' 14 - 28 = -14 is above minus half of 30 (-15), so the log asks for a death save and the
        ' Resurrect button stays hidden.
        Enter(frm.tbxHPDmg, "28", frm.btnDamage)
        Assert.AreEqual("-14", frm.tbxHPCurr.Text)
        Assert.AreEqual("Save vs. Death", LastEntry())
        Assert.IsFalse(frm.btnRez.Visible)
        ' Reaching -15 is death: the bloodied label hides and the Resurrect button appears.
        Enter(frm.tbxHPDmg, "1", frm.btnDamage)
        Assert.IsTrue(frm.lblDead.Visible)
        Assert.IsFalse(frm.lblBloodied.Visible)
        Assert.IsTrue(frm.btnRez.Visible)

        Enter(frm.tbxHPHeal, "1", frm.btnHeal)
        ' The Resurrect button restores full HP and all 3 surges.
        frm.btnRez.PerformClick()
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
        Assert.AreEqual("3", frm.tbxSurgesLeft.Text)
        Assert.AreEqual("Resurrected", LastEntry())
        Assert.IsFalse(frm.lblDead.Visible)
        Assert.IsFalse(frm.btnRez.Visible)
    End Sub

    <Test>
    Public Sub HealSpendsSurgesUnlessFreebieAndIsCappedAtTotal()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "1", frm.btnSurgeSet)
        Enter(frm.tbxHPDmg, "20", frm.btnDamage)
        ' Current HP is 10, and healing 5 spends the one surge; the entry records the result, 15.
        Enter(frm.tbxHPHeal, "5", frm.btnHeal)
        Assert.AreEqual("15", frm.tbxHPCurr.Text)
        Assert.AreEqual("0", frm.tbxSurgesLeft.Text)
        Assert.AreEqual("H: 15", LastEntry())
        Assert.IsTrue(frm.lblBloodied.Visible)

        ' The freebie heal spends no surge and unchecks the box; 18 is above half, so the bloodied
        ' label hides.
        frm.cbxHPFree.Checked = True
        Enter(frm.tbxHPHeal, "3", frm.btnHeal)
        Assert.AreEqual("18", frm.tbxHPCurr.Text)
        Assert.IsFalse(frm.cbxHPFree.Checked)
        Assert.AreEqual(0, Count("H: No Surges Left!"))
        Assert.IsFalse(frm.lblBloodied.Visible)

        ' With no surges left, the message is logged once, and the heal still applies, capped at
        ' 30.
        Enter(frm.tbxHPHeal, "100", frm.btnHeal)
        Assert.AreEqual(1, Count("H: No Surges Left!"))
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
    End Sub

    <Test>
    Public Sub SurgeAddsSurgeValueWhileSurgesRemain()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "1", frm.btnSurgeSet)
        Assert.AreEqual("1", frm.tbxSurgesLeft.Text)
        Enter(frm.tbxHPDmg, "20", frm.btnDamage)
        ' 10 + 7 = 17, and the last surge is used.
        frm.btnSurge.PerformClick()
        Assert.AreEqual("17", frm.tbxHPCurr.Text)
        Assert.AreEqual("0", frm.tbxSurgesLeft.Text)
        Assert.AreEqual("S: 17", LastEntry())
        frm.btnSurge.PerformClick()
        Assert.AreEqual("17", frm.tbxHPCurr.Text)
        Assert.AreEqual("S: No Surges Left!", LastEntry())
    End Sub

    <Test>
    Public Sub RestAndEndEncounter()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "4", frm.btnSurgeSet)
        Enter(frm.tbxHPDmg, "10", frm.btnDamage)
        frm.btnSurge.PerformClick()
        Enter(frm.tbxHPDmg, "15", frm.btnDamage)
        Enter(frm.tbxHPTemp, "5", frm.btnHPTempSet)
        ' Before the rest, HP is 30 - 10 + 7 - 15 = 12, with one surge spent and 5 temp HP.
        frm.btnRest.PerformClick()
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
        Assert.AreEqual("4", frm.tbxSurgesLeft.Text)
        Assert.AreEqual("0", frm.tbxHPTemp.Text)
        Assert.AreEqual("Rested", LastEntry())
        Assert.IsFalse(frm.lblBloodied.Visible)
        Enter(frm.tbxHPDmg, "45", frm.btnDamage)
        ' Resting after 45 damage, which means death at -15, still clears the dead label.
        frm.btnRest.PerformClick()
        Assert.IsFalse(frm.lblDead.Visible)

        Enter(frm.tbxHPTemp, "5", frm.btnHPTempSet)
        frm.btnEncEnd.PerformClick()
        Assert.AreEqual("0", frm.tbxHPTemp.Text)
        Assert.AreEqual("Encounter Ended", LastEntry())
        ' Ending the encounter cleared only temp HP, so the 1 damage comes straight off 30.
        Enter(frm.tbxHPDmg, "1", frm.btnDamage)
        Assert.AreEqual("29", frm.tbxHPCurr.Text)
    End Sub

    <Test>
    Public Sub MultiLinkOpensTheGrid()
        Dim link As LinkLabel = frm.llbMulti
        ' OnLinkClicked is protected, so it is called through reflection with the first link,
        ' which raises LinkClicked as a real click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        Dim multi As DnD_4._0_App.frmMulti = Global.DnD_4._0_App.My.Forms.frmMulti
        Assert.IsTrue(multi.Visible)
        Dim grid As DataGridView = multi.tblContent
        ' Leaving the total HP cell as it was, empty; a change then has no total to work from.
        grid.CurrentCell = grid(3, 0)
        grid.BeginEdit(True)
        grid.EndEdit()
        ' The total was left empty, so this change of 5 has nothing to work from.
        EditCell(grid, 4, 0, "5")
        EditCell(grid, 0, 0, "Goblin")
        EditCell(grid, 3, 0, "20")
        ' "lots" is not a number and changes nothing, so the next change works from 20: 20 - 10 =
        ' 10, exactly half, and the row is bloodied.
        EditCell(grid, 4, 0, "lots")
        EditCell(grid, 4, 0, "10")
        Assert.AreEqual("10", grid(2, 0).Value)
        Assert.AreEqual("Bloodied!", grid(5, 0).Value)
        ' A change of -5 heals the row to 15, above half, and the status clears.
        EditCell(grid, 4, 0, "-5")
        Assert.AreEqual("15", grid(2, 0).Value)
        Assert.IsNull(grid(5, 0).Value)
    End Sub

    <Test>
    Public Sub ExportThenImportLoadsTheCharacter()
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".xml")
        frm.tbxName.Text = "Aria"
        Enter(frm.tbxHPTotal, "31", frm.btnHPTotSet)
        Enter(frm.tbxHPDmg, "10", frm.btnDamage)
        Enter(frm.tbxSurgesTotal, "4", frm.btnSurgeSet)
        frm.btnSurge.PerformClick()
        Enter(frm.tbxHPTemp, "2", frm.btnHPTempSet)
        AnswerDialogs(ChooseFile(sFile))
        frm.btnExport.PerformClick()
        ' The history at export time is kept to compare with what the import brings back.
        Dim sHistory As String() = frm.tbxHPHistory.Lines

        DropMainForm()
        ShowMainForm()
        ' Import here answers only the file dialog and opens no character selector.
        AnswerDialogs(ChooseFile(sFile))
        frm.btnImport.PerformClick()
        IO.File.Delete(sFile)
        Assert.AreEqual(New String() {"Aria", "31", "28", "2", "4", "7", "3"}, New String() {frm.tbxName.Text, frm.tbxHPTotal.Text, _
            frm.tbxHPCurr.Text, frm.tbxHPTemp.Text, frm.tbxSurgesTotal.Text, frm.tbxHPSurgesVal.Text, frm.tbxSurgesLeft.Text})
        Assert.AreEqual(sHistory, frm.tbxHPHistory.Lines)
        ' The 2 temp HP absorb 2 of the 17 damage and 15 come off 28, leaving 13, which is below
        ' half of 31.
        Enter(frm.tbxHPDmg, "17", frm.btnDamage)
        Assert.AreEqual("13", frm.tbxHPCurr.Text)
        Assert.IsTrue(frm.lblBloodied.Visible)
        ' Healing 1 spends a surge (14, with 2 left), then the surge adds 7 for 21 and leaves 1.
        Enter(frm.tbxHPHeal, "1", frm.btnHeal)
        frm.btnSurge.PerformClick()
        Assert.AreEqual("21", frm.tbxHPCurr.Text)
        Assert.AreEqual("1", frm.tbxSurgesLeft.Text)
    End Sub

    <Test>
    Public Sub ImportShowsTheFirstOfSeveralCharacters()
        Dim sFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(sFile, "<Characters>" & _
            "<Character Name=""Aria""><HP Total=""20"" Current=""5"" Temp=""0"" /><HealingSurges Total=""6"" HealVal=""5"" Remaining=""1"" /><History>a</History></Character>" & _
            "<Character Name=""Bren""><HP Total=""40"" Current=""33"" Temp=""3"" /><HealingSurges Total=""9"" HealVal=""10"" Remaining=""8"" /><History>b</History></Character>" & _
            "</Characters>")
        ' Import is called directly with the path, with no dialog, and fills the shown form from
        ' the first character.
        DnD_4._0_App.SingleXML.Import(sFile)
        IO.File.Delete(sFile)
        Assert.AreEqual(New String() {"Aria", "20", "5", "0", "6", "5", "1", "a"}, New String() {frm.tbxName.Text, frm.tbxHPTotal.Text, _
            frm.tbxHPCurr.Text, frm.tbxHPTemp.Text, frm.tbxSurgesTotal.Text, frm.tbxHPSurgesVal.Text, frm.tbxSurgesLeft.Text, frm.tbxHPHistory.Text})
    End Sub

    <Test>
    Public Sub ImportReportsOnlyAFileItCannotRead()
        Dim sFile As String = IO.Path.GetTempFileName()
        Dim shown As New List(Of String)
        Dim closeBox As Action(Of Form) = Sub(dlg)
                                             shown.Add(dlg.Text)
                                             dlg.Close()
                                         End Sub
        ' As Export writes a character whose surges were never set.
        IO.File.WriteAllText(sFile, "<Characters><Character Name=""Aria""><HP Total=""20"" Current=""20"" Temp=""0"" />" & _
            "<HealingSurges Total="""" HealVal=""5"" Remaining="""" /><History /></Character></Characters>")
        ' The timer is stopped after the click, so the spare closing answer cannot catch a later
        ' dialog if no box opened.
        Dim tmr As Timer = AnswerDialogs(ChooseFile(sFile), closeBox)
        frm.btnImport.PerformClick()
        tmr.Stop()
        ' Empty surge attributes load with no message box, and the name is filled in.
        Assert.IsEmpty(shown)
        Assert.AreEqual("Aria", frm.tbxName.Text)

        ' Import has let go of the file, so it can be written again.
        IO.File.WriteAllText(sFile, "<Characters />")
        ' A root with no characters shows one XML Error box.
        AnswerDialogs(ChooseFile(sFile), closeBox)
        frm.btnImport.PerformClick()
        IO.File.Delete(sFile)
        Assert.AreEqual(New String() {"XML Error"}, shown.ToArray)
    End Sub

End Class
