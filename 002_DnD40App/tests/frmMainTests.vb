''' <summary>
''' NUnit tests, run on an STA thread, that work the main character form as a user would and then
''' check the HP, surge and status controls and the history box. They type into boxes and click
''' buttons or menu items through the Dialogs helpers. SetUp empties both character-detail arrays
''' and shows the My.Forms default instance. TearDown sets that instance to Nothing, so each test
''' gets a new form. File and selector dialogs opened by Export and Import are answered, in order,
''' by timers queued before the click.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class frmMainTests

    ''' <summary>
    ''' The form under test, replaced in each SetUp; the tests in frmMainSharedTests.vb use it as
    ''' well.
    ''' </summary>
    Private frm As DnD_4._0_App.frmMain

    <SetUp>
    Public Sub ShowMainForm()
        ' Both detail arrays are emptied first, so no character data from an earlier test reaches
        ' this one.
        Array.Clear(DnD_4._0_App.frmMain.aCharDetails, 0, DnD_4._0_App.frmMain.aCharDetails.Length)
        Array.Clear(DnD_4._0_App.SingleXML.CharacterDetails, 0, DnD_4._0_App.SingleXML.CharacterDetails.Length)
        ' My.Forms returns its default instance and creates a new one after TearDown has set it to
        ' Nothing.
        frm = Global.DnD_4._0_App.My.Forms.frmMain
        frm.Show()
    End Sub

    <TearDown>
    Public Sub DropMainForm()
        ' Assigning Nothing to a My.Forms property disposes that default form, so the next access
        ' builds one with empty boxes and history.
        Global.DnD_4._0_App.My.Forms.frmMain = Nothing
    End Sub

    Private Function LastEntry() As String
        Return frm.tbxHPHistory.Lines(0)
    End Function

    Private Function Count(ByVal entry As String) As Integer
        ' Counts exact matches, so a test can check that a message was logged once and not again.
        Return Array.FindAll(frm.tbxHPHistory.Lines, Function(l) l = entry).Length
    End Function

    ''' <summary>
    ''' Exports to sFile, opens a new main form and imports the file's character there.
    ''' </summary>
    Private Sub ExportAndImportInANewForm(ByVal sFile As String)
        AnswerDialogs(ChooseFile(sFile))
        frm.ExportToolStripMenuItem.PerformClick()
        ' Dropping and reshowing the form means the checks after import see only what came from
        ' the file.
        DropMainForm()
        ShowMainForm()
        ' Import opens a file dialog and then the character selector; the second answer accepts
        ' the selector as it stands.
        AnswerDialogs(ChooseFile(sFile), Sub(dlg) CType(dlg, DnD_4._0_App.frmCharSelect).OK_Button.PerformClick())
        frm.ImportToolStripMenuItem.PerformClick()
        IO.File.Delete(sFile)
    End Sub

    <Test>
    Public Sub SetTotalHPDerivesSurgeValueAndFillsCurrentHP()
        ' The surge value is a quarter of the total rounded down: 31 / 4 = 7.75 gives 7.
        Enter(frm.tbxHPTotal, "31", frm.btnHPTotSet)
        Assert.AreEqual("7", frm.tbxHPSurgesVal.Text)
        Assert.AreEqual("31", frm.tbxHPCurr.Text)
        Assert.AreEqual("Total HP set to 31.", LastEntry())
    End Sub

    <Test>
    Public Sub TempHPAbsorbsDamageFirst()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxHPTemp, "5", frm.btnHPTempSet)
        Assert.AreEqual("Temp HP set to +5.", LastEntry())
        ' The 5 temp HP absorb the first 5 of the 8 damage, and the other 3 come off 30, leaving
        ' 27.
        Enter(frm.tbxHPDmg, "8", frm.btnDamage)
        Assert.AreEqual("0", frm.tbxHPTemp.Text)
        Assert.AreEqual("27", frm.tbxHPCurr.Text)
        Assert.AreEqual(1, Count("You lost 5 temp HP"))
        Assert.AreEqual("You took 3 damage", LastEntry())
        Enter(frm.tbxHPTemp, "10", frm.btnHPTempSet)
        ' This time the 10 temp HP cover all 4 damage, leaving 6 temp and current HP unchanged.
        Enter(frm.tbxHPDmg, "4", frm.btnDamage)
        Assert.AreEqual("6", frm.tbxHPTemp.Text)
        Assert.AreEqual("27", frm.tbxHPCurr.Text)
    End Sub

    <Test>
    Public Sub DamageBloodiesOnceThenSavesThenKillsAndResurrectRestores()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "3", frm.btnSurgeSet)
        ' 15 of 30 is exactly half, and that already counts as bloodied.
        Enter(frm.tbxHPDmg, "15", frm.btnDamage)
        Assert.IsTrue(frm.lblBloodied.Visible)
        ' A further hit while bloodied does not log the message again.
        Enter(frm.tbxHPDmg, "1", frm.btnDamage)
        Assert.AreEqual(1, Count("You are Bloodied!"))
        ' 14 - 28 = -14 is still above minus half of 30 (-15), so the log asks for a death save
        ' and Resurrect stays disabled.
        Enter(frm.tbxHPDmg, "28", frm.btnDamage)
        Assert.AreEqual("-14", frm.tbxHPCurr.Text)
        Assert.AreEqual("Save vs. Death", LastEntry())
        Assert.IsFalse(frm.lblDead.Visible)
        Assert.IsFalse(frm.ResurrectToolStripMenuItem.Enabled)
        ' One more point reaches -15: dead, the bloodied label hides and Resurrect is enabled.
        Enter(frm.tbxHPDmg, "1", frm.btnDamage)
        Assert.IsTrue(frm.lblDead.Visible)
        Assert.IsFalse(frm.lblBloodied.Visible)
        Assert.IsTrue(frm.ResurrectToolStripMenuItem.Enabled)

        Enter(frm.tbxHPHeal, "1", frm.btnHeal)
        ' Resurrect sets current HP back to the total of 30 and surges left back to the total of
        ' 3.
        frm.ResurrectToolStripMenuItem.PerformClick()
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
        Assert.AreEqual("3", frm.tbxSurgesLeft.Text)
        Assert.AreEqual("Resurrected", LastEntry())
        Assert.IsFalse(frm.lblDead.Visible)
        Assert.IsFalse(frm.ResurrectToolStripMenuItem.Enabled)
    End Sub

    <Test>
    Public Sub HealSpendsSurgesUnlessFreebieAndIsCappedAtTotal()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "1", frm.btnSurgeSet)
        Enter(frm.tbxHPDmg, "20", frm.btnDamage)
        ' Current HP is 10, and healing 5 spends the only surge, giving 15, which is still half
        ' and so bloodied.
        Enter(frm.tbxHPHeal, "5", frm.btnHeal)
        Assert.AreEqual("15", frm.tbxHPCurr.Text)
        Assert.AreEqual("0", frm.tbxSurgesLeft.Text)
        Assert.AreEqual("You heal 5 HP", LastEntry())
        Assert.IsTrue(frm.lblBloodied.Visible)

        ' The freebie heal spends no surge and unchecks the box after one use; 18 is above 15, so
        ' the bloodied label goes.
        frm.cbxHPFree.Checked = True
        Enter(frm.tbxHPHeal, "3", frm.btnHeal)
        Assert.AreEqual("18", frm.tbxHPCurr.Text)
        Assert.IsFalse(frm.cbxHPFree.Checked)
        Assert.AreEqual(0, Count("You have no surges left!"))
        Assert.IsFalse(frm.lblBloodied.Visible)

        ' With no surges and no freebie, the message is logged once, yet the heal still applies
        ' and is capped at the total of 30.
        Enter(frm.tbxHPHeal, "100", frm.btnHeal)
        Assert.AreEqual(1, Count("You have no surges left!"))
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
        Assert.AreEqual("0", frm.tbxSurgesLeft.Text)
    End Sub

    <Test>
    Public Sub SurgeAddsSurgeValueWhileSurgesRemain()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "1", frm.btnSurgeSet)
        Assert.AreEqual("Total number of surges set to 1.", LastEntry())
        Enter(frm.tbxHPDmg, "20", frm.btnDamage)
        ' 10 + 7 = 17, and the one surge is used.
        frm.btnSurge.PerformClick()
        Assert.AreEqual("17", frm.tbxHPCurr.Text)
        Assert.AreEqual("0", frm.tbxSurgesLeft.Text)
        Assert.AreEqual("Surge healed 7 HP", LastEntry())
        ' With no surges left the surge is refused and HP stays at 17.
        frm.btnSurge.PerformClick()
        Assert.AreEqual("17", frm.tbxHPCurr.Text)
        Assert.AreEqual("You have no surges left!", LastEntry())
    End Sub

    <Test>
    Public Sub RestAndEndEncounterFromButtonsAndMenu()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxSurgesTotal, "4", frm.btnSurgeSet)
        ' Each pass runs the same steps through the button and then through the matching menu
        ' item, so both paths must behave alike.
        For Each rest As Action In New Action() {AddressOf frm.btnRest.PerformClick, AddressOf frm.RestToolStripMenuItem.PerformClick}
            Enter(frm.tbxHPDmg, "10", frm.btnDamage)
            frm.btnSurge.PerformClick()
            ' Before the rest, HP is 30 - 10 + 7 - 15 = 12 (bloodied), one surge is spent and
            ' there are 5 temp HP.
            Enter(frm.tbxHPDmg, "15", frm.btnDamage)
            Enter(frm.tbxHPTemp, "5", frm.btnHPTempSet)
            rest()
            Assert.AreEqual("30", frm.tbxHPCurr.Text)
            Assert.AreEqual("4", frm.tbxSurgesLeft.Text)
            Assert.AreEqual("0", frm.tbxHPTemp.Text)
            Assert.AreEqual("Rested", LastEntry())
            Assert.IsFalse(frm.lblBloodied.Visible)
            ' 45 damage takes 30 to -15, which is dead; resting afterwards still clears the dead
            ' label.
            Enter(frm.tbxHPDmg, "45", frm.btnDamage)
            rest()
            Assert.IsFalse(frm.lblDead.Visible)
        Next
        ' Ending an encounter clears only temp HP, so the 1 damage then comes straight off 30.
        For Each endEnc As Action In New Action() {AddressOf frm.btnEncEnd.PerformClick, AddressOf frm.EncEndToolStripMenuItem.PerformClick}
            Enter(frm.tbxHPTemp, "5", frm.btnHPTempSet)
            endEnc()
            Assert.AreEqual("0", frm.tbxHPTemp.Text)
            Enter(frm.tbxHPDmg, "1", frm.btnDamage)
            Assert.AreEqual("29", frm.tbxHPCurr.Text)
            ' The rest resets HP to 30, so the second pass starts from full HP.
            frm.btnRest.PerformClick()
        Next
    End Sub

    <Test>
    Public Sub ExportThenImportLoadsTheCharacter()
        ' A unique name in the temp folder gives the save dialog a path that does not exist yet.
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".xml")
        frm.tbxName.Text = "Aria"
        Enter(frm.tbxHPTotal, "31", frm.btnHPTotSet)
        Enter(frm.tbxHPDmg, "10", frm.btnDamage)
        Enter(frm.tbxSurgesTotal, "4", frm.btnSurgeSet)
        frm.btnSurge.PerformClick()
        Enter(frm.tbxHPTemp, "2", frm.btnHPTempSet)
        ExportAndImportInANewForm(sFile)
        ' The expected current HP is 31 - 10 + 7 = 28, with 4 surges less the one spent leaving 3.
        Assert.AreEqual(New String() {"Aria", "31", "28", "2", "4", "7", "3"}, New String() {frm.tbxName.Text, frm.tbxHPTotal.Text, _
            frm.tbxHPCurr.Text, frm.tbxHPTemp.Text, frm.tbxSurgesTotal.Text, frm.tbxHPSurgesVal.Text, frm.tbxSurgesLeft.Text})
        Dim lines As String() = frm.tbxHPHistory.Lines
        ' Imported history begins with a marker line and a DATE line, followed by the old entries,
        ' newest first.
        Assert.AreEqual("---OLD HISTORY---", lines(0))
        StringAssert.StartsWith("DATE: ", lines(1))
        Assert.AreEqual("Temp HP set to +2.", lines(2))
        ' The imported 2 temp HP absorb part of the 5 damage: 28 - 3 = 25.
        Enter(frm.tbxHPDmg, "5", frm.btnDamage)
        Assert.AreEqual("25", frm.tbxHPCurr.Text)
    End Sub

    <Test>
    Public Sub ExportBeforeTempHPAndSurgesAreSetImportsThemAsZero()
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".xml")
        frm.tbxName.Text = "Aria"
        ' Only a total is set before export, and the import is expected to show 0 total and 0
        ' remaining surges.
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        ExportAndImportInANewForm(sFile)
        Assert.AreEqual(New String() {"30", "0", "0"}, New String() {frm.tbxHPCurr.Text, frm.tbxSurgesTotal.Text, frm.tbxSurgesLeft.Text})
    End Sub

    <Test>
    Public Sub ImportLoadsTheChosenOfSeveralCharacters()
        Dim sFile As String = IO.Path.GetTempFileName()
        ' The file holds two characters; the selector is expected to list both names in file
        ' order.
        IO.File.WriteAllText(sFile, "<Characters>" & _
            "<Character Name=""Aria""><HP Total=""20"" Current=""5"" Temp=""0"" /><HealingSurges Total=""6"" HealVal=""5"" Remaining=""1"" /><History>a</History></Character>" & _
            "<Character Name=""Bren""><HP Total=""40"" Current=""33"" Temp=""3"" /><HealingSurges Total=""9"" HealVal=""10"" Remaining=""8"" /><History>b</History></Character>" & _
            "</Characters>")
        Dim names As New List(Of String)
        AnswerDialogs(ChooseFile(sFile), Sub(dlg)
                                             Dim sel As DnD_4._0_App.frmCharSelect = CType(dlg, DnD_4._0_App.frmCharSelect)
                                             For Each item As Object In sel.cmbCharSelect.Items
                                                 names.Add(item.ToString)
                                             Next
                                             ' Choosing index 1 loads Bren's values, with the
                                             ' stored history right after the marker line.
                                             sel.cmbCharSelect.SelectedIndex = 1
                                             sel.OK_Button.PerformClick()
                                         End Sub)
        frm.ImportToolStripMenuItem.PerformClick()
        Assert.AreEqual(New String() {"Aria", "Bren"}, names.ToArray)
        Assert.AreEqual(New String() {"Bren", "40", "33", "3", "9", "10", "8"}, New String() {frm.tbxName.Text, frm.tbxHPTotal.Text, _
            frm.tbxHPCurr.Text, frm.tbxHPTemp.Text, frm.tbxSurgesTotal.Text, frm.tbxHPSurgesVal.Text, frm.tbxSurgesLeft.Text})
        Assert.AreEqual(New String() {"---OLD HISTORY---", "b"}, frm.tbxHPHistory.Lines.Take(2).ToArray)

        ' A file of one character after a file of two lists only its own; Cancel loads nothing.
        IO.File.WriteAllText(sFile, "<Characters><Character Name=""Cara""><HP Total=""9"" Current=""9"" Temp=""0"" />" & _
            "<HealingSurges Total=""1"" HealVal=""2"" Remaining=""1"" /><History>c</History></Character></Characters>")
        names.Clear()
        ' The selector is filled again on each import, and Cancel leaves Bren loaded.
        AnswerDialogs(ChooseFile(sFile), Sub(dlg)
                                             Dim sel As DnD_4._0_App.frmCharSelect = CType(dlg, DnD_4._0_App.frmCharSelect)
                                             For Each item As Object In sel.cmbCharSelect.Items
                                                 names.Add(item.ToString)
                                             Next
                                             sel.Cancel_Button.PerformClick()
                                         End Sub)
        frm.ImportToolStripMenuItem.PerformClick()
        IO.File.Delete(sFile)
        Assert.AreEqual(New String() {"Cara"}, names.ToArray)
        Assert.AreEqual("Bren", frm.tbxName.Text)
    End Sub

    ''' <summary>
    ''' An empty root shows one Error box; broken XML shows an XML Error box and then an Error box.
    ''' </summary>
    <TestCase("<Characters />", New String() {"Error"})>
    <TestCase("<Characters><Character", New String() {"XML Error", "Error"})>
    Public Sub ImportOfAFileWithoutCharactersReportsIt(ByVal xml As String, ByVal captions As String())
        Dim sFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(sFile, xml)
        Dim shown As New List(Of String)
        Dim closeBox As Action(Of Form) = Sub(dlg)
                                             shown.Add(dlg.Text)
                                             dlg.Close()
                                         End Sub
        ' The file dialog's answer comes first, then one closing answer for each expected box, in
        ' order.
        AnswerDialogs(New Action(Of Form)() {ChooseFile(sFile)}.Concat(Enumerable.Repeat(closeBox, captions.Length)).ToArray)
        frm.ImportToolStripMenuItem.PerformClick()
        IO.File.Delete(sFile)
        Assert.AreEqual(captions, shown.ToArray)
        ' No character is loaded in either case.
        Assert.AreEqual("", frm.tbxName.Text)
    End Sub

    <Test>
    Public Sub UndoAndRedoTheTotalHP()
        ' Redo before any undo comes first, and the checks that follow show it changed nothing.
        frm.RedoToolStripMenuItem.PerformClick()
        Enter(frm.tbxHPTotal, "30", frm.btnHPTotSet)
        Enter(frm.tbxHPTotal, "40", frm.btnHPTotSet)
        ' Undo restores 30 as the total and recomputes current HP and the surge value (7) from it.
        frm.UndoToolStripMenuItem.PerformClick()
        Assert.AreEqual("30", frm.tbxHPTotal.Text)
        Assert.AreEqual("30", frm.tbxHPCurr.Text)
        Assert.AreEqual("7", frm.tbxHPSurgesVal.Text)
        frm.RedoToolStripMenuItem.PerformClick()
        Assert.AreEqual("40", frm.tbxHPTotal.Text)
        Assert.AreEqual("40", frm.tbxHPCurr.Text)
        Assert.AreEqual("Total HP set to 40.", LastEntry())
        ' Two undos go back past 30 to the starting total of 0, and a third finds nothing left and
        ' keeps 0.
        frm.UndoToolStripMenuItem.PerformClick()
        frm.UndoToolStripMenuItem.PerformClick()
        Assert.AreEqual("0", frm.tbxHPTotal.Text)
        frm.UndoToolStripMenuItem.PerformClick()
        Assert.AreEqual("0", frm.tbxHPTotal.Text)
    End Sub

    <Test>
    Public Sub AboutOpensTheDialogAndExitCloses()
        ' About shows the dialog without blocking, so its label can be read and its OK clicked
        ' directly.
        frm.AboutToolStripMenuItem.PerformClick()
        Dim about As DnD_4._0_App.AboutBox1 = Global.DnD_4._0_App.My.Forms.AboutBox1
        Assert.IsTrue(about.Visible)
        StringAssert.StartsWith("Version ", about.lblVersion.Text)
        about.OKButton.PerformClick()
        Assert.IsFalse(about.Visible)
        frm.ExitToolStripMenuItem.PerformClick()
        Assert.IsTrue(frm.IsDisposed)
    End Sub

End Class
