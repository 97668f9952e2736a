''' <summary>
''' NUnit tests of the typed encounter data set. One test writes an encounter and two combatant rows
''' to a temporary XML file, reads them into a new set and finds each row again by its ID. The other
''' checks how a row without a name behaves.
''' </summary>
<TestFixture>
Public Class DnD4e_DMDataSetTests

    <Test>
    Public Sub XmlRoundTripKeepsRowsFoundByID()
        Dim dsOut As New DnD4e_DMDataSet
        Dim enc As DnD4e_DMDataSet.tblEncountersRow = dsOut.tblEncounters.AddtblEncountersRow("Ambush", #1/2/2026#, #1/3/2026#, #1/4/2026#)
        Dim goblin As DnD4e_DMDataSet.tblEncounter1Row = dsOut.tblEncounter1.AddtblEncounter1Row("Goblin", False, "", 20, 20, 0, 0, 12)
        Dim ogre As DnD4e_DMDataSet.tblEncounter1Row = dsOut.tblEncounter1.AddtblEncounter1Row("Ogre", True, "Bloodied!", 10, 40, 30, 1, 7.5)
        Dim sFile As String = IO.Path.GetTempFileName()
        dsOut.WriteXml(sFile)

        Dim dsIn As New DnD4e_DMDataSet
        dsIn.ReadXml(sFile)
        IO.File.Delete(sFile)
        ' The IDs are taken from the rows written, so finding them after the read shows the keys
        ' survive the file.
        Assert.AreEqual("Ambush", dsIn.tblEncounters.FindByID(enc.ID).TableName)
        Assert.AreEqual(#1/4/2026#, dsIn.tblEncounters.FindByID(enc.ID).LastModified)
        Assert.AreEqual("Goblin", dsIn.tblEncounter1.FindByID(goblin.ID).colName)
        Dim ogreIn As DnD4e_DMDataSet.tblEncounter1Row = dsIn.tblEncounter1.FindByID(ogre.ID)
        Assert.AreEqual(New Object() {"Ogre", True, "Bloodied!", 10, 40, 30, 1, 7.5}, _
            New Object() {ogreIn.colName, ogreIn.colTurn, ogreIn.colStatus, ogreIn.colHPCurr, ogreIn.colHPTot, ogreIn.colHPChange, ogreIn.colEffects, ogreIn.colInit})
    End Sub

    <Test>
    Public Sub NullNameIsReportedAndThrowsOnRead()
        Dim ds As New DnD4e_DMDataSet
        Dim row As DnD4e_DMDataSet.tblEncounter1Row = ds.tblEncounter1.NewtblEncounter1Row()
        ds.tblEncounter1.AddtblEncounter1Row(row)
        Assert.IsTrue(row.IscolNameNull())
        ' A typed property throws StrongTypingException when its column is null, so callers check
        ' IscolNameNull first.
        Assert.Throws(Of Data.StrongTypingException)(Sub()
                                                           Dim s As String = row.colName
                                                       End Sub)
    End Sub

End Class
