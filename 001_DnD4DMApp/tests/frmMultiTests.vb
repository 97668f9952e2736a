''' <summary>
''' NUnit tests, run on an STA thread, that drive the default frmMulti grid through the EditCell
''' helper and check its current HP and status cells. Column 3 takes a total HP, which is copied
''' into current HP in column 2. Column 4 takes a change, which is taken off the current value.
''' Column 5 shows the resulting status.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class frmMultiTests

    <Test>
    Public Sub TotalFillsCurrentAndDamageSetsStatus()
        Dim frm As DnD4_DM_App.frmMulti = Global.DnD4_DM_App.My.Forms.frmMulti
        frm.Show()
        Dim grid As DataGridView = frm.tblContent
        EditCell(grid, 0, 0, "Goblin")
        EditCell(grid, 0, 1, "Ogre")
        ' Setting a total copies it into that row's current HP cell, as the next two asserts
        ' check.
        EditCell(grid, 3, 0, "15")
        EditCell(grid, 3, 1, "40")
        Assert.AreEqual("15", grid(2, 0).Value)
        Assert.AreEqual("40", grid(2, 1).Value)

        ' 15 total: 8 left is above 7 (half rounded down), 7 is bloodied, 0 is dead.
        EditCell(grid, 4, 0, "7")
        Assert.AreEqual("8", grid(2, 0).Value)
        Assert.IsNull(grid(5, 0).Value)
        EditCell(grid, 4, 0, "1")
        Assert.AreEqual("Bloodied!", grid(5, 0).Value)
        ' Row 1 is 40 - 45 = -5, below zero, so it reads Dead!.
        EditCell(grid, 4, 1, "45")
        Assert.AreEqual("-5", grid(2, 1).Value)
        Assert.AreEqual("Dead!", grid(5, 1).Value)
        ' Changes work from the current value, not the total: 7 - 7 = 0.
        EditCell(grid, 4, 0, "7")
        Assert.AreEqual("0", grid(2, 0).Value)
        Assert.AreEqual("Dead!", grid(5, 0).Value)
        ' A negative change heals: 8 is above 7, so the status clears.
        EditCell(grid, 4, 0, "-8")
        Assert.AreEqual("8", grid(2, 0).Value)
        Assert.IsNull(grid(5, 0).Value)
        frm.Close()
    End Sub

    <Test>
    Public Sub EmptyOrTextCellsChangeNothing()
        Dim frm As DnD4_DM_App.frmMulti = Global.DnD4_DM_App.My.Forms.frmMulti
        frm.Show()
        Dim grid As DataGridView = frm.tblContent
        ' Leaving the total HP cell as it was, empty.
        grid.CurrentCell = grid(3, 0)
        grid.BeginEdit(True)
        grid.EndEdit()
        ' With no total to work from, a change of 5 sets no status.
        EditCell(grid, 4, 0, "5")
        Assert.IsNull(grid(5, 0).Value)
        EditCell(grid, 3, 0, "20")
        ' Neither a word nor an empty change alters the 20 copied from the total.
        EditCell(grid, 4, 0, "lots")
        EditCell(grid, 4, 0, "")
        Assert.AreEqual("20", grid(2, 0).Value)
        frm.Close()
    End Sub

End Class
