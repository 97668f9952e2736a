''' <summary>
''' When a grid edit ends, a total HP entered in column 3 becomes the current HP in column 2, and an
''' amount entered in column 4 is subtracted from current HP, with column 5 set to Bloodied, Dead or
''' cleared.
''' </summary>
Public Class frmMulti

    Private Sub tblContent_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblContent.CellEndEdit
        Dim RowNum As Integer = e.RowIndex
        Dim ColNum As Integer = e.ColumnIndex
        Select Case ColNum
            Case 0
            Case 1
            Case 2

            Case 3
                tblContent(2, RowNum).Value = tblContent(ColNum, RowNum).Value
            Case 4
                ' A change that is not a number, or a row with no total HP, changes nothing.
                If Not IsNumeric(tblContent(ColNum, RowNum).Value) Or Not IsNumeric(tblContent(3, RowNum).Value) Then Exit Sub
                Dim HPTot As Decimal = CDec(tblContent(3, RowNum).Value.ToString)
                ' This is half of total HP rounded down, so a total of 25 gives 12, and current HP
                ' of 12 or less marks the row Bloodied.
                Dim HPDiv As Decimal = Math.Floor(HPTot / 2)

                Dim HPChange As Integer = CInt(tblContent(ColNum, RowNum).Value.ToString)
                Dim CurHP As Integer = CInt(tblContent(2, RowNum).Value.ToString)
                CurHP -= HPChange
                If CurHP <= Convert.ToInt32(HPDiv) Then
                    tblContent(5, RowNum).Value = "Bloodied!"
                Else
                    tblContent(5, RowNum).Value = Nothing
                End If
                ' This test runs after the Bloodied test, so Dead replaces it.
                If CurHP <= 0 Then
                    tblContent(5, RowNum).Value = "Dead!"
                End If
                tblContent(2, RowNum).Value = CurHP.ToString
        End Select
    End Sub
End Class
