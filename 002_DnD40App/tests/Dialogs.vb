''' <summary>
''' Test helpers that act as the user on the programs' forms, shared by the test projects. A modal
''' window blocks the calling thread, so it is answered from a timer started before the call.
''' </summary>
Friend Module Dialogs

    ''' <summary>
    ''' Hands each modal window, in the order they open, to the next answer, which must close it.
    ''' Returns the timer, so a test can stop answering windows that should not have opened.
    ''' </summary>
    Friend Function AnswerDialogs(ByVal ParamArray answers As Action(Of Form)()) As Timer
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim answered As New List(Of Form)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each dlg As Form In Application.OpenForms
                                     If dlg.Modal AndAlso dlg.Visible AndAlso Not answered.Contains(dlg) Then
                                         answered.Add(dlg)
                                         If queue.Count = 1 Then tmr.Stop()
                                         queue.Dequeue()(dlg)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>
    ''' Answers an open or save file dialog: types the path as the file name and accepts.
    ''' </summary>
    Friend Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dlg As Form)
                   For Each ctl As Control In dlg.Controls
                       If TypeOf ctl Is ComboBox AndAlso ctl.Text = "" Then ctl.Text = path
                   Next
                   dlg.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Types a value into a box and clicks the button beside it.
    ''' </summary>
    Friend Sub Enter(ByVal box As TextBox, ByVal text As String, ByVal button As Button)
        box.Text = text
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Types a value into a grid cell and ends the edit, as a user does by leaving the cell.
    ''' </summary>
    Friend Sub EditCell(ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer, ByVal text As String)
        grid.CurrentCell = grid(col, row)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.NotifyCurrentCellDirty(True)
        grid.EndEdit()
    End Sub

    ''' <summary>
    ''' Presses Enter in a control, as a user does with the keyboard.
    ''' </summary>
    Friend Sub PressEnter(ByVal ctl As Control)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, New Object() {New KeyEventArgs(Keys.Enter)})
    End Sub

End Module
