''' <summary>
''' Example of the encounter data set: writes an encounter with two combatants to the XML file
''' named by the first argument, reads it back into a new data set and prints the combatants.
''' </summary>
Module Program

    Sub Main(ByVal args As String())
        Dim sFile As String = If(args.Length > 0, args(0), "encounter.xml")

        Dim dsOut As New DnD4_DM_App.DnD4e_DMDataSet
        dsOut.tblEncounters.AddtblEncountersRow("Goblin Ambush", Date.Now, Date.Now, Date.Now)
        dsOut.tblEncounter1.AddtblEncounter1Row("Goblin Cutter", False, "", 1, 1, 0, 0, 14)
        dsOut.tblEncounter1.AddtblEncounter1Row("Hobgoblin Warcaster", True, "Bloodied!", 30, 61, 31, 0, 18)
        dsOut.WriteXml(sFile)

        Dim dsIn As New DnD4_DM_App.DnD4e_DMDataSet
        dsIn.ReadXml(sFile)
        For Each row As DnD4_DM_App.DnD4e_DMDataSet.tblEncounter1Row In dsIn.tblEncounter1
            Console.WriteLine(row.colName & ": " & row.colHPCurr & "/" & row.colHPTot & " HP, status: " & row.colStatus)
        Next
    End Sub

End Module
