Imports System.Reflection
Imports SimulationHost

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens a form as the runner does and drives it as a user would: keys, focus leaving, picks in a
''' grid's unit row, and answers to the dialogs it shows.
''' </summary>
Public Module Harness

    Public Function Load(ByVal name As String) As SimDocument
        Return SimDocument.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name))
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
    ''' Types the keys into the box; a key that the box's handler refuses is not written.
    ''' </summary>
    Public Sub Type(ByVal box As TextBox, ByVal keys As String)
        For Each key As Char In keys
            Dim e As New KeyPressEventArgs(key)
            Raise(box, "OnKeyPress", e)
            If Not e.Handled AndAlso key >= " "c Then box.Text &= key
        Next
    End Sub

    Public Sub Leave(ByVal box As Control)
        Raise(box, "OnLostFocus", EventArgs.Empty)
    End Sub

    Public Sub DoubleClick(ByVal target As Control)
        Raise(target, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Picks a value in the drop-down of a grid cell, as a user would.
    ''' </summary>
    Public Sub Pick(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer, ByVal value As String)
        grid.CurrentCell = grid(column, row)
        grid.BeginEdit(False)
        DirectCast(grid.EditingControl, ComboBox).SelectedItem = value
        grid.EndEdit()
    End Sub

    ''' <summary>
    ''' Runs the action and answers every dialog it shows with answer(dialog); returns the texts shown.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal answer As Func(Of Form, DialogResult)) As List(Of String)
        Dim texts As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If known.Contains(dialog) OrElse Not dialog.Visible Then Continue For
                        known.Add(dialog)
                        texts.Add(DialogText(dialog))
                        dialog.DialogResult = answer(dialog)
                    Next
                End Sub
            timer.Start()
            action()
        End Using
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
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Opens the control's context menu as a right click on it does.
    ''' </summary>
    Public Sub RightClick(ByVal target As Control)
        Dim menu As ContextMenuStrip = target.ContextMenuStrip
        menu.GetType().GetMethod("SetSourceControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {target})
        menu.Show(target, New Drawing.Point(5, 5))
    End Sub

    ''' <summary>
    ''' A click on a cell of the grid.
    ''' </summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    Public Function Captions(ByVal grid As Infragistics.Win.UltraWinGrid.UltraGrid) As String()
        Return grid.DisplayLayout.Bands(0).Columns.Select(Function(c) c.Header.Caption).ToArray()
    End Function
End Module
