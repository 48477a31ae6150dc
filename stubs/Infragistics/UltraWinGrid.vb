' Stand-in for the commercial grid (Infragistics.Win.UltraWinGrid), drawn on the framework's
' DataGridView: the columns and rows of the bound UltraDataSource are really shown, captions,
' colours and alignment applied; a DropDownList cell offers its ValueList, NoEdit and Disabled
' cells can't be edited, a fixed row stays on top, and CellChange, ClickCell and the drop-down
' events fire. Only the members that the pipe forms and DynamicsShared use are here.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDataSource

Namespace Infragistics.Win.UltraWinGrid

    Public Enum Activation
        AllowEdit
        NoEdit
        Disabled
    End Enum

    Public Enum ColumnStyle
        [Default]
        DropDownList
    End Enum

    Public Enum ColumnAutoSizeMode
        None
        VisibleRows
        AllRowsInBand
    End Enum

    Public Enum SelectType
        [Single]
        Extended
    End Enum

    Public Class UltraGrid
        Inherits DataGridView

        Public Event InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs)
        Public Event CellChange(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event ClickCell(ByVal sender As Object, ByVal e As ClickCellEventArgs)
        Public Event BeforeCellListDropDown(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event AfterCellListCloseUp(ByVal sender As Object, ByVal e As CellEventArgs)

        Private m_dataSource As Object
        Private m_listEditor As ComboBox

        Public ReadOnly Property DisplayLayout As UltraGridLayout
        Public Shadows ReadOnly Property Rows As RowsCollection

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            EnableHeadersVisualStyles = False
            SelectionMode = DataGridViewSelectionMode.CellSelect
            DisplayLayout = New UltraGridLayout(Me)
            Rows = New RowsCollection()
        End Sub

        ''' <summary>
        ''' Binding builds one column a column of the source's band and as many rows as it holds,
        ''' then raises InitializeLayout.
        ''' </summary>
        Public Shadows Property DataSource As Object
            Get
                Return m_dataSource
            End Get
            Set(ByVal value As Object)
                m_dataSource = value
                ' Made now: made later, when an editor opens, the binding context would end the edit.
                If BindingContext Is Nothing Then Return
                MyBase.Rows.Clear()
                MyBase.Columns.Clear()
                Rows.Clear()
                Dim band As UltraGridBand = DisplayLayout.Bands(0)
                band.Columns.Clear()
                Dim source As UltraDataSource = TryCast(value, UltraDataSource)
                If source Is Nothing Then Return
                For Each dataColumn As UltraDataColumn In source.Band.Columns
                    Dim column As New DataGridViewTextBoxColumn With {.Name = dataColumn.Key, .HeaderText = dataColumn.Key, .SortMode = DataGridViewColumnSortMode.NotSortable}
                    MyBase.Columns.Add(column)
                    band.Columns.Add(New UltraGridColumn(column))
                Next
                If MyBase.Columns.Count > 0 AndAlso source.Rows.Count > 0 Then MyBase.Rows.Add(source.Rows.Count)
                For i As Integer = 0 To MyBase.Rows.Count - 1
                    Rows.Add(New UltraGridRow(Me, i))
                Next
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(DisplayLayout))
            End Set
        End Property

        Private Function CurrentCellArgs() As CellEventArgs
            Return New CellEventArgs(Rows(CurrentCell.RowIndex).Cells(CurrentCell.ColumnIndex))
        End Function

        Friend Function InnerRow(ByVal index As Integer) As DataGridViewRow
            Return MyBase.Rows(index)
        End Function

        ''' <summary>
        ''' A right click opens the context menu and leaves the selection as it is.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Right Then MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>
        ''' ClickCell fires when the button is released, after the grid has selected the clicked
        ''' cell, so that a handler's own selection stands.
        ''' </summary>
        Protected Overrides Sub OnCellMouseUp(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseUp(e)
            If e.Button = MouseButtons.Left AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                RaiseEvent ClickCell(Me, New ClickCellEventArgs(Rows(e.RowIndex).Cells(e.ColumnIndex)))
            End If
        End Sub

        ''' <summary>
        ''' Columns that size themselves fit each value as it is filled in.
        ''' </summary>
        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.ColumnIndex >= 0 AndAlso AutoSizeColumnsMode <> DataGridViewAutoSizeColumnsMode.None Then
                AutoResizeColumn(e.ColumnIndex, CType(AutoSizeColumnsMode, DataGridViewAutoSizeColumnMode))
            End If
        End Sub

        ''' <summary>
        ''' A pick in a drop-down list is committed at once, so the cell holds it when CellChange
        ''' fires; typed text stays in the editor, where the cell's Text reads it.
        ''' </summary>
        Protected Overrides Sub OnCurrentCellDirtyStateChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If IsCurrentCellDirty AndAlso Not TypeOf CurrentCell Is DataGridViewComboBoxCell Then
                RaiseEvent CellChange(Me, CurrentCellArgs())
            End If
        End Sub

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            If m_listEditor IsNot Nothing Then
                RemoveHandler m_listEditor.DropDown, AddressOf ListDropDown
                RemoveHandler m_listEditor.DropDownClosed, AddressOf ListCloseUp
                RemoveHandler m_listEditor.SelectedIndexChanged, AddressOf ListPick
                RemoveHandler m_listEditor.ParentChanged, AddressOf ListEditorRemoved
            End If
            m_listEditor = TryCast(e.Control, ComboBox)
            If m_listEditor IsNot Nothing Then
                AddHandler m_listEditor.DropDown, AddressOf ListDropDown
                AddHandler m_listEditor.DropDownClosed, AddressOf ListCloseUp
                AddHandler m_listEditor.SelectedIndexChanged, AddressOf ListPick
                AddHandler m_listEditor.ParentChanged, AddressOf ListEditorRemoved
            End If
        End Sub

        ''' <summary>
        ''' A pick in a drop-down list is stored at once, so the cell holds it when CellChange fires.
        ''' </summary>
        Private Sub ListPick(ByVal sender As Object, ByVal e As EventArgs)
            If Not IsCurrentCellInEditMode Then Return
            CurrentCell.Value = m_listEditor.SelectedItem
            RaiseEvent CellChange(Me, CurrentCellArgs())
        End Sub

        Private Sub ListDropDown(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent BeforeCellListDropDown(Me, CurrentCellArgs())
        End Sub

        ''' <summary>
        ''' Enter or Esc ends the edit with the list still open: the list is closed with it, so
        ''' that AfterCellListCloseUp fires however the list closes.
        ''' </summary>
        Private Sub ListEditorRemoved(ByVal sender As Object, ByVal e As EventArgs)
            If m_listEditor.Parent Is Nothing AndAlso m_listEditor.DroppedDown Then m_listEditor.DroppedDown = False
        End Sub

        Private Sub ListCloseUp(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent AfterCellListCloseUp(Me, CurrentCellArgs())
        End Sub

        ''' <summary>
        ''' Disabled cells show in the column's disabled colour, grey when it has none.
        ''' </summary>
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= Rows.Count Then Return
            Dim cell As UltraGridCell = Rows(e.RowIndex).Cells(e.ColumnIndex)
            If cell.Activation = Activation.Disabled Then
                Dim disabled As Color = cell.Column.CellAppearance.ForeColorDisabled
                e.CellStyle.ForeColor = If(disabled.IsEmpty, SystemColors.GrayText, disabled)
            End If
        End Sub

        ''' <summary>
        ''' A value that a drop-down's list lacks is shown as it is rather than raising.
        ''' </summary>
        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub
    End Class

    Public Class UltraGridLayout
        Public ReadOnly Property Bands As New List(Of UltraGridBand) From {New UltraGridBand}
        Public ReadOnly Property Override As UltraGridOverride

        Friend Sub New(ByVal grid As UltraGrid)
            Override = New UltraGridOverride(grid)
        End Sub
    End Class

    Public Class UltraGridOverride
        Private ReadOnly grid As UltraGrid
        Private m_autoSize As ColumnAutoSizeMode

        Friend Sub New(ByVal grid As UltraGrid)
            Me.grid = grid
        End Sub

        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode
            Get
                Return m_autoSize
            End Get
            Set(ByVal value As ColumnAutoSizeMode)
                m_autoSize = value
                Select Case value
                    Case ColumnAutoSizeMode.AllRowsInBand : grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    Case ColumnAutoSizeMode.VisibleRows : grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
                    Case Else : grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Extended lets many cells be selected at once; Single one at a time.
        ''' </summary>
        Public Property SelectTypeCell As SelectType
            Get
                Return If(grid.MultiSelect, SelectType.Extended, SelectType.Single)
            End Get
            Set(ByVal value As SelectType)
                grid.MultiSelect = (value = SelectType.Extended)
            End Set
        End Property
    End Class

    Public Class UltraGridBand
        Public ReadOnly Property Columns As New List(Of UltraGridColumn)
    End Class

    Public Class UltraGridColumn
        Private ReadOnly inner As DataGridViewColumn
        Private m_activation As Activation

        Public ReadOnly Property Header As ColumnHeader
        Public ReadOnly Property CellAppearance As Appearance

        Friend Sub New(ByVal column As DataGridViewColumn)
            inner = column
            Header = New ColumnHeader(column)
            CellAppearance = New Appearance(column.DefaultCellStyle)
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return inner.Index
            End Get
        End Property

        Public Property Width As Integer
            Get
                Return inner.Width
            End Get
            Set(ByVal value As Integer)
                inner.Width = value
            End Set
        End Property

        Public Property CellActivation As Activation
            Get
                Return m_activation
            End Get
            Set(ByVal value As Activation)
                m_activation = value
                inner.ReadOnly = (value <> Activation.AllowEdit)
            End Set
        End Property
    End Class

    Public Class ColumnHeader
        Private ReadOnly inner As DataGridViewColumn
        Public ReadOnly Property Appearance As Appearance

        Friend Sub New(ByVal column As DataGridViewColumn)
            inner = column
            Appearance = New Appearance(column.HeaderCell.Style)
        End Sub

        Public Property Caption As String
            Get
                Return inner.HeaderText
            End Get
            Set(ByVal value As String)
                inner.HeaderText = value
            End Set
        End Property
    End Class

    Public Class RowsCollection
        Inherits List(Of UltraGridRow)

        Public ReadOnly Property FixedRows As New FixedRowsCollection
    End Class

    Public Class FixedRowsCollection
        ''' <summary>
        ''' A fixed row is frozen at the top of the grid while the others scroll.
        ''' </summary>
        Public Sub Add(ByVal row As UltraGridRow)
            row.Fixed = True
        End Sub
    End Class

    Public Class UltraGridRow
        Private ReadOnly grid As UltraGrid
        Public ReadOnly Property Index As Integer
        Public ReadOnly Property Cells As New List(Of UltraGridCell)

        Friend Sub New(ByVal grid As UltraGrid, ByVal index As Integer)
            Me.grid = grid
            Me.Index = index
            For Each column As UltraGridColumn In grid.DisplayLayout.Bands(0).Columns
                Cells.Add(New UltraGridCell(grid, Me, column))
            Next
        End Sub

        Public Property Fixed As Boolean
            Get
                Return grid.InnerRow(Index).Frozen
            End Get
            Set(ByVal value As Boolean)
                grid.InnerRow(Index).Frozen = value
            End Set
        End Property
    End Class

    Public Class UltraGridCell
        Private ReadOnly grid As UltraGrid
        Private m_valueList As ValueList
        Private m_style As ColumnStyle
        Private m_activation As Activation?

        Public ReadOnly Property Row As UltraGridRow
        Public ReadOnly Property Column As UltraGridColumn

        Friend Sub New(ByVal grid As UltraGrid, ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            Me.grid = grid
            Me.Row = row
            Me.Column = column
        End Sub

        Private Function Inner() As DataGridViewCell
            Return grid.InnerRow(Row.Index).Cells(Column.Index)
        End Function

        Public Property Value As Object
            Get
                Return Inner().Value
            End Get
            Set(ByVal value As Object)
                Inner().Value = value
            End Set
        End Property

        ''' <summary>
        ''' The text shown, or the editor's text while the cell is being edited.
        ''' </summary>
        Public ReadOnly Property Text As String
            Get
                If grid.IsCurrentCellInEditMode AndAlso grid.CurrentCell Is Inner() AndAlso grid.EditingControl IsNot Nothing Then
                    Return grid.EditingControl.Text
                End If
                Return Convert.ToString(Value)
            End Get
        End Property

        Public ReadOnly Property Appearance As Appearance
            Get
                Return New Appearance(Inner().Style)
            End Get
        End Property

        ''' <summary>
        ''' The colours of the cell while it is the active one.
        ''' </summary>
        Public ReadOnly Property ActiveAppearance As Appearance
            Get
                Return New Appearance(Inner().Style, True)
            End Get
        End Property

        Public Property Selected As Boolean
            Get
                Return Inner().Selected
            End Get
            Set(ByVal value As Boolean)
                Inner().Selected = value
            End Set
        End Property

        Public Property Activation As Activation
            Get
                Return If(m_activation, Column.CellActivation)
            End Get
            Set(ByVal value As Activation)
                m_activation = value
                Inner().ReadOnly = (value <> Activation.AllowEdit)
            End Set
        End Property

        Public Property ValueList As ValueList
            Get
                Return m_valueList
            End Get
            Set(ByVal value As ValueList)
                m_valueList = value
                ApplyStyle()
            End Set
        End Property

        Public Property Style As ColumnStyle
            Get
                Return m_style
            End Get
            Set(ByVal value As ColumnStyle)
                m_style = value
                ApplyStyle()
            End Set
        End Property

        ''' <summary>
        ''' A DropDownList cell with a value list becomes a drop-down of its items; any other
        ''' cell is plain text.
        ''' </summary>
        Private Sub ApplyStyle()
            Dim old As DataGridViewCell = Inner()
            Dim replacement As DataGridViewCell
            If m_style = ColumnStyle.DropDownList AndAlso m_valueList IsNot Nothing Then
                Dim list As DataGridViewComboBoxCell = TryCast(old, DataGridViewComboBoxCell)
                If list Is Nothing Then list = New DataGridViewComboBoxCell
                list.Items.Clear()
                For Each item As ValueListItem In m_valueList.ValueListItems
                    list.Items.Add(item.DisplayText)
                Next
                If list Is old Then Return
                replacement = list
            ElseIf TypeOf old Is DataGridViewComboBoxCell Then
                replacement = New DataGridViewTextBoxCell
            Else
                Return
            End If
            Dim value As Object = old.Value
            Dim style As DataGridViewCellStyle = old.Style
            Dim locked As Boolean = old.ReadOnly
            Dim cells As DataGridViewCellCollection = grid.InnerRow(Row.Index).Cells
            cells(Column.Index) = replacement
            ' Mono inserts the new cell rather than replacing the old one, which then goes.
            If cells.Count > grid.ColumnCount Then cells.Remove(old)
            replacement.Value = value
            replacement.Style = style
            replacement.ReadOnly = locked
        End Sub
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Public ReadOnly Property Layout As UltraGridLayout

        Public Sub New(ByVal layout As UltraGridLayout)
            Me.Layout = layout
        End Sub
    End Class

    Public Class CellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Cell As UltraGridCell

        Public Sub New(ByVal cell As UltraGridCell)
            Me.Cell = cell
        End Sub
    End Class

    Public Class ClickCellEventArgs
        Inherits CellEventArgs

        Public Sub New(ByVal cell As UltraGridCell)
            MyBase.New(cell)
        End Sub
    End Class

End Namespace
