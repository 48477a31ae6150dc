Imports System.Reflection
Imports SimulationHost

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens a form as the runner does and drives it as a user would: keys, focus leaving, picks in a
''' grid's unit row, and answers to the dialogs it shows.
''' </summary>
Public Module Harness

    ''' <summary>
    ''' The document of that name, each line that equals changes(i) replaced by changes(i + 1).
    ''' </summary>
    Public Function Load(ByVal name As String, ParamArray changes() As String) As SimDocument
        Dim lines = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name)).ToList()
        For i As Integer = 0 To changes.Length - 1 Step 2
            lines = lines.Select(Function(l) If(l = changes(i), changes(i + 1), l)).ToList()
        Next
        Return SimDocument.Parse(lines)
    End Function

    ''' <summary>
    ''' The form of that ProgId, shown in its window with the document's block.
    ''' </summary>
    Public Function Open(ByVal document As SimDocument, ByVal progId As String) As Object
        Return Runner.Show(document, progId).Controls(0)
    End Function

    Private Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Hands the control a window message, as the message loop does.
    ''' </summary>
    Private Sub Send(ByVal target As Control, ByVal windowMessage As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
        Dim m As Message = Message.Create(target.Handle, windowMessage, New IntPtr(wParam), New IntPtr(lParam))
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {m})
    End Sub

    ''' <summary>
    ''' A key pressed and released on the control.
    ''' </summary>
    Public Sub Key(ByVal target As Control, ByVal pressed As Keys)
        Deliver(target, &H100, pressed)
        If Not target.IsDisposed Then Send(target, &H101, pressed, 0)
    End Sub

    ''' <summary>
    ''' A keyboard message as the message loop delivers it: the control and its parents may take
    ''' it first, else its window procedure gets it.
    ''' </summary>
    Private Sub Deliver(ByVal target As Control, ByVal windowMessage As Integer, ByVal wParam As Integer)
        Dim m As Message = Message.Create(target.Handle, windowMessage, New IntPtr(wParam), IntPtr.Zero)
        If target.PreProcessControlMessage(m) <> PreProcessControlState.MessageProcessed Then Send(target, windowMessage, wParam, 0)
    End Sub

    ''' <summary>
    ''' Brings the control into view as a user does, by clicking the tab that holds it.
    ''' </summary>
    Private Sub Reach(ByVal target As Control)
        Dim holder As Control = target.Parent
        While holder IsNot Nothing
            Dim page = TryCast(holder, TabPage)
            If page IsNot Nothing AndAlso page.Parent IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = page
            holder = holder.Parent
        End While
    End Sub

    ''' <summary>
    ''' Puts the focus in the box, on its tab.
    ''' </summary>
    Private Sub Focus(ByVal box As Control)
        Reach(box)
        Assert.True(box.Focus(), box.Name & " takes the focus")
    End Sub

    ''' <summary>
    ''' Clicks into the box, selects what it holds and types over it; a key that the box's handler
    ''' refuses is not written.
    ''' </summary>
    Public Sub Type(ByVal box As TextBox, ByVal keys As String)
        Focus(box)
        box.SelectAll()
        For Each key As Char In keys
            Deliver(box, &H102, AscW(key))
        Next
    End Sub

    ''' <summary>
    ''' Moves the focus out of the box to the next control, as Tab does.
    ''' </summary>
    Public Sub Leave(ByVal box As Control)
        Focus(box)
        box.FindForm().SelectNextControl(box, True, True, True, True)
        Assert.False(box.Focused)
    End Sub

    Public Sub DoubleClick(ByVal target As Control)
        Raise(target, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Opens the drop-down list of a grid cell with the mouse: one click makes the cell current, the
    ''' next edits it, and a click on the editor drops its list.
    ''' </summary>
    Public Function DropDown(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer) As ComboBox
        ClickCell(grid, row, column)
        If Not grid.IsCurrentCellInEditMode Then ClickCell(grid, row, column)
        Dim list = DirectCast(grid.EditingControl, ComboBox)
        Press(list, New Drawing.Point(list.Width - 5, list.Height \ 2))
        Assert.True(list.DroppedDown)
        Return list
    End Function

    ''' <summary>
    ''' Picks a value in the drop-down of a grid cell as a user does: the list opened, the arrow
    ''' keys to the value, Enter.
    ''' </summary>
    Public Sub Pick(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer, ByVal value As String)
        Dim list = DropDown(grid, row, column)
        Dim wanted As Integer = list.Items.IndexOf(value)
        Assert.InRange(wanted, 0, list.Items.Count - 1)
        For i As Integer = 1 To list.Items.Count
            If list.SelectedIndex = wanted Then Exit For
            Key(list, If(list.SelectedIndex < wanted, Keys.Down, Keys.Up))
        Next
        Key(list, Keys.Enter)
    End Sub

    ''' <summary>
    ''' Runs the action and answers every dialog it shows with answer(dialog); returns the texts shown.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal answer As Func(Of Form, DialogResult)) As List(Of String)
        Dim texts As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If known.Contains(dialog) OrElse Not dialog.Visible Then Continue For
                        known.Add(dialog)
                        texts.Add(DialogText(dialog))
                        Try
                            dialog.DialogResult = answer(dialog)
                        Catch ex As Exception
                            ' A failed check closes the dialog and fails the test once the action ends.
                            failure = If(failure, Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex))
                            dialog.DialogResult = DialogResult.Cancel
                        End Try
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        failure?.Throw()
        Return texts
    End Function

    ''' <summary>
    ''' A message box's text, or a dialog's caption.
    ''' </summary>
    Private Function DialogText(ByVal dialog As Form) As String
        Dim text = dialog.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).
            Where(Function(f) f.FieldType Is GetType(String) AndAlso f.Name.Contains("text")).
            Select(Function(f) CStr(f.GetValue(dialog))).FirstOrDefault()
        Return If(text, dialog.Text)
    End Function

    ''' <summary>
    ''' Everything written through Application.msg while the action runs.
    ''' </summary>
    Public Function Messages(ByVal action As Action) As String
        Dim previous = Console.Out
        Using writer As New IO.StringWriter
            Console.SetOut(writer)
            Try
                action()
            Finally
                Console.SetOut(previous)
            End Try
            Return writer.ToString()
        End Using
    End Function

    ''' <summary>
    ''' A click of the mouse on the control: a check box or option button toggles as it does for a user.
    ''' </summary>
    Public Sub Click(ByVal target As Control)
        Reach(target)
        Press(target, New Drawing.Point(target.Width \ 2, target.Height \ 2))
    End Sub

    ''' <summary>
    ''' A click on the up arrow of the box's spinner.
    ''' </summary>
    Public Sub ClickUpArrow(ByVal box As NumericUpDown)
        Reach(box)
        Dim spinner As Control = box.Controls.Cast(Of Control)().Single(Function(c) Not TypeOf c Is TextBox)
        Press(spinner, New Drawing.Point(spinner.Width \ 2, spinner.Height \ 4))
    End Sub

    ''' <summary>
    ''' A press and release of the mouse button at that point of the control.
    ''' </summary>
    Public Sub Press(ByVal target As Control, ByVal at As Drawing.Point, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim down As Integer = If(button = MouseButtons.Right, &H204, &H201)
        Dim position As Integer = (at.Y << 16) Or at.X
        Send(target, down, If(button = MouseButtons.Right, 2, 1), position)
        Send(target, down + 1, 0, position)
    End Sub

    ''' <summary>
    ''' A click in the middle of a cell of the grid; the right button opens the grid's context menu.
    ''' </summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(column, row, False)
        Press(grid, New Drawing.Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2), button)
    End Sub

    ''' <summary>
    ''' The timer's interval passes.
    ''' </summary>
    Public Sub Tick(ByVal timer As Timer)
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(timer, {EventArgs.Empty})
    End Sub

    Public Function Captions(ByVal grid As Infragistics.Win.UltraWinGrid.UltraGrid) As String()
        Return grid.DisplayLayout.Bands(0).Columns.Select(Function(c) c.Header.Caption).ToArray()
    End Function
End Module
