''' <summary>
''' Tracks combatants in a grid whose columns are name, initiative, current HP, total HP, HP change
''' and status. Editing total HP copies that value into current HP. Entering an HP change subtracts
''' it from current HP. Status then reads "Bloodied!" at or below half the total rounded down,
''' "Dead!" at zero or less, and is cleared otherwise. For example, a total of 25 gives a threshold
''' of 12, so 20 current minus 9 leaves 11, which is Bloodied!. A negative change heals.
''' </summary>
Public Class frmMulti

    'Note, status changes on damage enter
    Private Sub tblContent_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblContent.CellEndEdit
        Dim intRow, intCol As Integer
        intRow = e.RowIndex
        intCol = e.ColumnIndex
        With tblContent
            If intCol = 0 Then 'Name
            ElseIf intCol = 1 Then 'Init

            ElseIf intCol = 2 Then 'CurrHP
            ElseIf intCol = 3 Then 'TotHP
                .Item(2, intRow).Value = .Item(intCol, intRow).Value
            ElseIf intCol = 4 Then 'HPChange
                ' A change that is not a number, or a row with no total HP, changes nothing.
                If Not IsNumeric(.Item(intCol, intRow).Value) Or Not IsNumeric(.Item(3, intRow).Value) Then Exit Sub
                Dim decHPTot, decBlood As Decimal, intHPChange, intCHP As Integer
                decHPTot = CDec(.Item(3, intRow).Value.ToString)
                decBlood = Math.Floor(decHPTot / 2)
                intHPChange = CInt(.Item(intCol, intRow).Value.ToString)
                intCHP = CInt(.Item(2, intRow).Value.ToString)
                intCHP = intCHP - intHPChange
                If intCHP <= Convert.ToInt32(decBlood) Then
                    .Item(5, intRow).Value = "Bloodied!"
                Else
                    .Item(5, intRow).Value = Nothing
                End If
                If intCHP <= 0 Then
                    .Item(5, intRow).Value = "Dead!"
                End If
                .Item(2, intRow).Value = intCHP.ToString
            End If
        End With
    End Sub
End Class
