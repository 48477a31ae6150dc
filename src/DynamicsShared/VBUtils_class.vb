Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The helpers that a form shares with the block it shows: unit and option combos, number boxes,
''' greying, grid layout and copy, and the initialization of flashes. The block and its variables
''' are late bound.
''' </summary>
Public Class VBUtils_class

    Public Property ControlContext As Object
    Public Property MyTab As TabControl
    Public Property IsTabbed As Boolean
    ''' <summary>
    ''' True while a number box holds typed text that is not stored yet.
    ''' </summary>
    Public Property Editing As Boolean
    ''' <summary>
    ''' The format of the numbers that number boxes show.
    ''' </summary>
    Public Property numform As String
    ''' <summary>
    ''' The components of the block's component list, over which Init_Flash copies compositions.
    ''' </summary>
    Public Property compset As Object

    Public Sub GrayOut(ByVal control As Control, ByVal gray As Boolean)
        control.Enabled = Not gray
    End Sub

    ''' <summary>
    ''' Fills the combo with the variable's units and selects the current one.
    ''' </summary>
    Public Sub InitCboUOM(ByVal combo As ComboBox, ByVal variable As Object)
        combo.Items.Clear()
        For Each unitName As String In variable.UnitList
            combo.Items.Add(unitName)
        Next
        combo.SelectedIndex = combo.Items.IndexOf(variable.Units("CurrentUnits"))
    End Sub

    ''' <summary>
    ''' Fills the combo with the parameter's choices and selects its value.
    ''' </summary>
    Public Sub InitCbo(ByVal combo As ComboBox, ByVal parameter As Object)
        combo.Items.Clear()
        For Each choice As String In parameter.Choices
            combo.Items.Add(choice)
        Next
        combo.SelectedIndex = combo.Items.IndexOf(CStr(parameter.value))
    End Sub

    ''' <summary>
    ''' Lets only what a number is written with into the box. Enter stores the number in the given
    ''' units; Esc puts the block's value back.
    ''' </summary>
    Public Sub Numbox_key(ByVal box As TextBox, ByVal variable As Object, ByVal e As KeyPressEventArgs, ByVal units As String)
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                Numbox_CheckandSet(box, variable, units)
                e.Handled = True
            Case ChrW(Keys.Escape)
                box.Text = FormatAsString(variable.value(units), numform)
                Editing = False
                e.Handled = True
            Case ChrW(Keys.Back), "0"c To "9"c, "."c, "-"c, "+"c, "e"c, "E"c
                Editing = True
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Stores the typed number in the given units; when nothing was typed, or what was typed is
    ''' no number, the box shows the block's value again.
    ''' </summary>
    Public Sub Numbox_CheckandSet(ByVal box As TextBox, ByVal variable As Object, ByVal units As String)
        If Editing AndAlso IsNumeric(box.Text) Then variable.value(units) = CDbl(box.Text)
        box.Text = FormatAsString(variable.value(units), numform)
        Editing = False
    End Sub

    ''' <summary>
    ''' The handle of the top-level window that holds the control with handle hwnd.
    ''' </summary>
    Public Function GetOCXWhWnd(ByVal hwnd As Integer) As Integer
        Dim control As Control = Control.FromHandle(New IntPtr(hwnd))
        If control Is Nothing OrElse control.TopLevelControl Is Nothing Then Return hwnd
        Return control.TopLevelControl.Handle.ToInt32()
    End Function

    ''' <summary>
    ''' Starts the target flash from the source: temperature and pressure, read in the target's
    ''' units, and the phase compositions of every component. A two-phase flash holds x and y, a
    ''' three-phase one x1, x2 and y; a three-phase target fed from a two-phase source starts both
    ''' liquids from its liquid.
    ''' </summary>
    Public Sub Init_Flash(ByVal target As Object, ByVal source As Object, ByVal threePhase As Boolean, ByVal sourceThreePhase As Boolean)
        target.T.value = source.T.value(target.T.Units)
        target.P.value = source.P.value(target.P.Units)
        For Each component As String In compset
            target.y(component).value = source.y(component).value
            Dim liquid As Object = If(sourceThreePhase, source.x1(component).value, source.x(component).value)
            If threePhase Then
                target.x1(component).value = liquid
                target.x2(component).value = If(sourceThreePhase, source.x2(component).value, liquid)
            Else
                target.x(component).value = liquid
            End If
        Next
    End Sub

    ''' <summary>
    ''' An input grid: one cell selected at a time.
    ''' </summary>
    Public Sub Set_Grid_Layout(ByVal layout As UltraGridLayout)
        layout.Override.SelectTypeCell = SelectType.Single
    End Sub

    Public Shared Function FormatAsString(ByVal value As Object, ByVal format As String) As String
        If Not IsNumeric(value) OrElse String.IsNullOrEmpty(format) Then Return CStr(value)
        Return CDbl(value).ToString(format)
    End Function

    Public Shared Function ADMsgBox(ByVal text As String, Optional ByVal style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As Object = Nothing) As MsgBoxResult
        Return MsgBox(text, style, title)
    End Function

    ''' <summary>
    ''' The variable's units, as the choices of a grid cell.
    ''' </summary>
    Public Shared Function SetDropdownList(ByVal variable As Object) As ValueList
        Dim list As New ValueList
        For Each unitName As String In variable.UnitList
            list.ValueListItems.Add(unitName, unitName)
        Next
        Return list
    End Function

    ''' <summary>
    ''' A results grid: many cells can be selected at once, for Copy.
    ''' </summary>
    Public Shared Sub Set_GridCopy_Layout(ByVal layout As UltraGridLayout)
        layout.Override.SelectTypeCell = SelectType.Extended
    End Sub

    ''' <summary>
    ''' Puts the grid's selected cells on the clipboard, a line a row and a tab between cells.
    ''' </summary>
    Public Shared Sub Grid_CopyHander(ByVal grid As UltraGrid)
        Dim lines As New List(Of String)
        For Each row As UltraGridRow In grid.Rows
            Dim cells = row.Cells.Where(Function(cell) cell.Selected).Select(Function(cell) cell.Text).ToList()
            If cells.Count > 0 Then lines.Add(String.Join(vbTab, cells))
        Next
        Dim text As String = String.Join(vbCrLf, lines)
        If text <> "" Then Clipboard.SetText(text)
    End Sub

End Class
