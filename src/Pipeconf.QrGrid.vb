' Shows the heat duty at each point in a two-column grid and lets the user pick the display unit
' from a drop-down in a pinned first row. Picking a unit refills the rows in that unit, so
' init_grdQr must run before Bind_grdQr. The control also changes the vapour viscosity unit,
' passes tab selection on to sstabconfigure_Click, clears shared Utils references at shutdown, and
' puts removed tab pages back into a tab control.
Imports DynamicsShared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDataSource
Imports System.Runtime.InteropServices.Marshal
Imports Infragistics.Win
Imports System.Linq
''' <summary>
''' UserControl which accompanies the pipe configuration dialog for accessing heat transfer and non-equilibrium data
''' </summary>
Partial Public Class Pipeconf
    Inherits DynamicsShared.UserControlBase

    Public Delegate Sub ControlContextChangeEventHandler()

    ''' <summary>
    ''' Rebuilds the data source with NPTS+1 string rows: row 0 holds the unit selector and rows 1
    ''' to NPTS hold duties, so NPTS=4 gives 5 rows. Setting DataSource to Nothing before rebinding
    ''' makes the grid take up the newly added columns.
    ''' </summary>
    Sub init_grdQr()
        Dim i As Integer

        i = ControlContext.NPTS.value

        ultraDataSourcegrdQr.Reset()
        ultraDataSourcegrdQr.Band.Columns.Add("N", GetType(String))
        ultraDataSourcegrdQr.Band.Columns.Add("Duty", GetType(String))
        ultraDataSourcegrdQr.Rows.SetCount(i + 1)

        With grdQr
            .DataSource = Nothing
            .DataSource = ultraDataSourcegrdQr

            ' If binding produced no columns, rows or cells, the method returns before styling, so
            ' Bind_grdQr is skipped and the duties stay blank.
            If grdQr.DisplayLayout.Bands(0).Columns.Count = 0 Or grdQr.Rows.Count = 0 Then Exit Sub
            If grdQr.Rows(0).Cells.Count = 0 Then Exit Sub

            .DisplayLayout.Bands(0).Columns(0).Header.Caption = "N"
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(0).Width = 60

            .DisplayLayout.Bands(0).Columns(1).Width = 70

            .DisplayLayout.Bands(0).Columns(1).Header.Caption = "Duty"
            .DisplayLayout.Bands(0).Columns(1).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(1).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = HAlign.Center


            ' The N column is read-only for every row. In row 0 only the Duty cell, the unit
            ' drop-down, can be edited.
            .DisplayLayout.Bands(0).Columns(0).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = Drawing.Color.Black

            .DisplayLayout.Override.ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand

            .Rows(0).Cells(1).ValueList = VBUtils_class.SetDropdownList(pipesub.qr_(1))
            .Rows(0).Cells(1).Value = pipesub.qr_(1).Units("CurrentUnits")
            .Rows(0).Cells(1).Style = ColumnStyle.DropDownList
            .Rows(0).Cells(1).ActiveAppearance.BackColor = SystemColors.Control
            .Rows(0).Cells(1).Appearance.BackColor = SystemColors.Control

            ' Pinning row 0 keeps the unit selector in view while the point rows scroll.
            .Rows.FixedRows.Add(grdQr.Rows(0))
            .Rows(0).Fixed = True

        End With

        Bind_grdQr()
    End Sub
    ''' <summary>
    ''' Fills rows 1 to NPTS, with row j showing point j-1, so point 0 appears in row 1. The grid
    ''' must already have NPTS+1 rows from init_grdQr.
    ''' </summary>
    Sub Bind_grdQr()
        Dim i As Integer

        i = ControlContext.NPTS.value

        With grdQr

            For j As Integer = 1 To i
                .Rows(j).Cells(0).Style = ColumnStyle.Default
                .Rows(j).Cells(0).Value = j
                .Rows(j).Cells(0).Activation = Activation.NoEdit
                .Rows(j).Cells(0).Appearance.TextHAlign = HAlign.Center


                .Rows(j).Cells(1).Style = ColumnStyle.Default
                ' Each duty is read in the unit currently selected in row 0, and that unit is
                ' stored on the point, so a rebuild of the grid starts from it.
                .Rows(j).Cells(1).Value = Utils.FormatAsString(pipesub.qr_(j - 1).value(
                                            .Rows(0).Cells(1).Text), Utils.numform)
                .Rows(j).Cells(1).Activation = Activation.NoEdit
                .Rows(j).Cells(1).Appearance.TextHAlign = HAlign.Center
                pipesub.qr_(j - 1).Units = .Rows(0).Cells(1).Text

            Next

        End With

    End Sub

    ''' <summary>
    ''' Close the dialog.
    ''' </summary>
    Function UserShutdownControl()
        ' Clears the tab and component references held on Utils, then returns the same Utils
        ' object to the caller.
        Utils.MyTab = Nothing
        Utils.compset = Nothing
        Return (Utils)
    End Function


    Private Sub sstabconfigure_SelectedIndexChanged(sender As Object, e As EventArgs) Handles sstabconfigure.SelectedIndexChanged
        sstabconfigure_Click(sstabconfigure.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Stores the selected unit on the vapour viscosity and shows its value converted into that
    ''' unit.
    ''' </summary>
    Private Sub cboVapViscUOM_Click() Handles cboVapViscUOM.SelectedIndexChanged
        pipesub.vapvisc.Units = cboVapViscUOM.Text
        txtVapVisc.Text = Utils.FormatAsString(pipesub.vapvisc.value("CurrentUnits"), Utils.numform)
    End Sub
    ''' <summary>
    ''' Any cell edit rebinds the whole grid. The row 0 unit cell is the only editable one, so a new
    ''' unit choice converts every duty to that unit.
    ''' </summary>
    Private Sub grdQr_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdQr.CellChange

        Bind_grdQr()

    End Sub
    ''' <summary>
    ''' Does nothing if a page with that name is already shown. Otherwise it finds the matching page
    ''' among the five by trimmed name and inserts it at index, or at the end when index exceeds the
    ''' page count. For example, with 3 pages and index 5 the page goes in at position 3. An unknown
    ''' name adds nothing.
    ''' </summary>
    Public Sub ShowTab(tab As TabControl, pageName As String, index As Short)
        For Each p As TabPage In tab.TabPages
            If p.Name = pageName Then Return
        Next
        Dim list As New List(Of TabPage)

        list.Add(_sstabconfigure_TabPage0)
        list.Add(_sstabconfigure_TabPage1)
        list.Add(_sstabconfigure_TabPage2)
        list.Add(_sstabconfigure_TabPage3)
        list.Add(_sstabconfigure_TabPage4)
        For Each ptemp As TabPage In list
            If ptemp.Name.Equals(pageName.Trim()) Then
                If index > tab.TabPages.Count Then
                    tab.TabPages.Insert(tab.TabPages.Count, ptemp)
                Else
                    tab.TabPages.Insert(index, ptemp)
                End If
                Exit For
            End If
        Next
    End Sub

End Class
