' Shows per-point results of a pipe calculation in four Infragistics grids on a tab control:
' general state, velocities, fluid properties and, for a non-homogeneous momentum method, liquid
' and vapor slip. Showing the control and each run hook (step complete, pause, rewind or copy)
' call UpdateValue, which calls Predefine_table. Predefine_table reads the point count, valid
' phases and momentum method from ControlContext, then either rebuilds each grid through its init
' routine or only refreshes values through its Bind routine. In each grid, row 0 holds unit
' pickers and the following rows hold Inlet, numbered points and Outlet. Changing a picker fires
' CellChange, which reruns that grid's Bind routine, and the Bind routines write the picked unit
' back to the model variables. Option Strict Off lets ControlContext and cpipe members be reached
' by late binding.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinDataSource

''' <summary>
''' User control exposed to COM under the ProgId shown. It inherits ControlContext, the show hook
''' and the run-event hooks from UserControlWithEvents and overrides them below.
''' </summary>
<System.Runtime.InteropServices.ProgId("ADPChangers38_0.PipeRes")> Public Class PipeRes
    Inherits DynamicsShared.UserControlWithEvents
    ''' <summary>
    ''' Helper created in UserControl_Show and given the current ControlContext. It supplies the
    ''' host window handle for the title and holds a number format.
    ''' </summary>
    Dim Utils As DynamicsShared.VBUtils_class
    ''' <summary>
    ''' Set once the window title has been written, so later Show calls leave the title alone.
    ''' </summary>
    Dim blSized As Boolean
    ''' <summary>
    ''' Grid row count, equal to NPTS from the model plus 2. Row 0 holds unit pickers, row 1 Inlet
    ''' and the last row Outlet, and the rows between are numbered. With NPTS = 5 there are 7 rows,
    ''' and data rows 1 to 6 read model indices 0 to 5.
    ''' </summary>
    Dim iNumPoints As Integer
    ''' <summary>
    ''' True when the model's momentum method text is Homogeneous. The slip tab is then hidden and
    ''' the velocity grid shows a single column.
    ''' </summary>
    Dim homo As Boolean
    ''' <summary>
    ''' Model object taken again from ControlContext.pint(1) on every Integrate pass and read by the
    ''' Bind routines. It is declared Object, so its members are reached by late binding.
    ''' </summary>
    Dim cpipe As Object
    ''' <summary>
    ''' Phase flags set together in Predefine_table, and exactly one of the three is True after it
    ''' runs. They decide which columns the velocity and property grids get.
    ''' </summary>
    Dim twophase As Boolean
    Dim vaponly As Boolean
    Dim liqonly As Boolean
    ''' <summary>
    ''' False means the next Integrate pass must rebuild every grid's columns, labels and pickers.
    ''' It becomes True at the end of that pass and is cleared again whenever sLayout changes.
    ''' </summary>
    Dim UpdateFlag As Boolean = False
    ''' <summary>
    ''' Concatenated text of every setting that shapes the grids, compared on each pass to detect a
    ''' layout change. For 7 rows, a two-phase pipe and a non-homogeneous method it reads
    ''' 7TrueFalseFalseFalse.
    ''' </summary>
    Dim sLayout As String
    ''' <summary>
    ''' One unbound data source per grid. Each init routine resets its source, adds string columns
    ''' and sets the row count, so the grid's shape comes from here while cell values are written
    ''' directly on the grid rows.
    ''' </summary>
    Dim ultraDataSource_General As New Infragistics.Win.UltraWinDataSource.UltraDataSource()
    Dim ultraDataSource_Velocity As New Infragistics.Win.UltraWinDataSource.UltraDataSource()
    Dim ultraDataSource_Properties As New Infragistics.Win.UltraWinDataSource.UltraDataSource()
    Dim ultraDataSource_Slip As New Infragistics.Win.UltraWinDataSource.UltraDataSource()

    ''' <summary>
    ''' Raised after every assignment to ControlContext, so a host can react to a new model context.
    ''' </summary>
    Public Event ControlContextChange()

    ''' <summary>
    ''' Stores the context in the base class, and the setter also raises ControlContextChange.
    ''' Setting it does not redraw the grids; that waits for Show or a run hook.
    ''' </summary>
    Public Overrides Property ControlContext() As Object
        Get

            ControlContext = MyBase.ControlContext
        End Get
        Set(ByVal value As Object)

            MyBase.ControlContext = value

            'Optional - Raise the ControlContextChange Event
            RaiseEvent ControlContextChange()
        End Set
    End Property

    '28/SEP/99 - The next few events are required by all user controls
    Protected Overrides Sub UserControl_Show()
        'Check the pointer back to the dynamics core. This should
        'only fail if this form is being used with a model.
        If ControlContext Is Nothing Then Exit Sub
        If Me.ControlContext.GetPath() = "" Then Exit Sub

        ' From here on, a failing statement is skipped and the next one runs. An error raised
        ' inside UpdateValue and not handled there ends that call, and execution resumes after it
        ' here. The three run-hook overrides below call UpdateValue without such a handler.
        On Error Resume Next


        'If my own form is the local contorl then sizing is irrelevant
        Utils = New DynamicsShared.VBUtils_class

        Utils.ControlContext = ControlContext


        'We have to do this since the ControlContext is called
        'before the form has been sited
        Utils = New DynamicsShared.VBUtils_class
        Utils.ControlContext = ControlContext

        ' Only the first successful Show writes the title. The title is built from the fixed
        ' prefix and the context's name and is set on the host window found from this control's
        ' handle.
        If Not Me.blSized Then 'CHANGE name of this form if you want the generic sizing to work
            DynamicsShared.VBConstants.SetWindowText(Utils.GetOCXWhWnd(Me.Handle.ToInt32), "Pipe Results : " + ControlContext.name)
            blSized = True
        End If


        Utils.numform = "#0.0######" 'Change this to your required format


        ' Fills the grids at once so the control shows current results as soon as it is displayed.
        UpdateValue()

    End Sub

    ''' <summary>
    ''' Base-class run hook called after each step. It refreshes through the same path as Show, and
    ''' with an unchanged layout this only rebinds values.
    ''' </summary>
    Public Overrides Sub OnStepComplete()
        UpdateValue()
    End Sub
    ''' <summary>
    ''' Refreshes when the run pauses, through the same path as the other hooks.
    ''' </summary>
    Public Overrides Sub OnRunPaused()
        UpdateValue()
    End Sub

    ''' <summary>
    ''' Rereads all grids after a rewind or value copy, through the same path as the other hooks.
    ''' </summary>
    Public Overrides Sub OnRewindorCopyValues()
        UpdateValue()
    End Sub


    ''' <summary>
    ''' Decides from the model settings whether each grid must be rebuilt or only rebound, and shows
    ''' or hides the results frame and the slip tab. Under any method other than Integrate the frame
    ''' is hidden and no grid is touched. UpdateFlag and sLayout then keep their values, although
    ''' iNumPoints and the phase flags are still updated first.
    ''' </summary>
    Private Sub Predefine_table()

        ' The 2 extra rows are the unit row and one more data row, since data rows read indices 0
        ' to NPTS. With NPTS = 0 there are 2 rows: the unit row and Outlet, because the label
        ' loops then do not run. An NPTS outside the Int16 range makes CShort throw.
        iNumPoints = CShort(ControlContext.NPTS.value) + 2

        ' Only the two exact strings select a single phase. Any other ValidPhases text falls to
        ' Case Else and is treated as two-phase.
        Select Case CStr(ControlContext.ValidPhases.value)
            Case "Vapor-Only"
                twophase = False
                vaponly = True
                liqonly = False
            Case "Liquid-Only"
                twophase = False
                vaponly = False
                liqonly = True
            Case Else
                twophase = True
                vaponly = False
                liqonly = False
        End Select

        ' Any other method text takes the Else branch, which hides FrmMain.
        If ControlContext.pipmeth.value = "Integrate" Then
            FrmMain.Visible = True

            ' Read fresh on every pass, so the Bind routines below always read from the current
            ' pint(1).
            cpipe = ControlContext.pint(1)

            ' Equals compares the setting text with Homogeneous exactly. Any other value means
            ' separate phase velocities and a visible slip tab.
            homo = ControlContext.momcalc.value.Equals("Homogeneous")
            ' A new point count, phase setting or momentum method needs other rows and columns, so
            ' the grids are built again as on the first pass.
            If sLayout <> iNumPoints & twophase & vaponly & liqonly & homo Then UpdateFlag = False
            ' Stored after the comparison, so the next pass compares against this pass's settings.
            ' The first pass compares against an unset string, which cannot equal the built key,
            ' so UpdateFlag stays False.
            sLayout = iNumPoints & twophase & vaponly & liqonly & homo

            ' The slip tab is handled before the other grids. Because homo is part of sLayout, any
            ' switch back from homogeneous has already cleared UpdateFlag, so initSlip rebuilds
            ' the slip grid rather than binding into an old schema.
            If homo Then
                HideTab(Me.tabPipRes, "_tabPipRes_TabPage2")
            Else
                ' ShowTab returns at once when the page is already present, so calling it on every
                ' pass never adds a second copy.
                ShowTab(Me.tabPipRes, "_tabPipRes_TabPage2", 2)

                If UpdateFlag Then
                    Bind_Slip()
                Else
                    initSlip()
                End If
            End If


            ' The first Integrate pass builds columns, captions and unit pickers. Later passes
            ' with the same layout only rebind values.
            If UpdateFlag Then
                Bind_General()
                Bind_Properties()
                Bind_Velocity()
            Else
                ' Each init routine ends by calling its own Bind routine, so no separate bind is
                ' needed on this branch.
                initGeneral()
                initVelocity()
                initProperties()
            End If
            ' Set only after all grids are built, so the next pass with the same sLayout takes the
            ' Bind branch.
            UpdateFlag = True
        Else
            ' For methods other than Integrate, the frame is hidden and the grids keep whatever
            ' they last showed.
            FrmMain.Visible = False

        End If


    End Sub


#Region "General"
    ''' <summary>
    ''' Applies the shared copy layout whenever this grid lays out a newly assigned data source.
    ''' </summary>
    Private Sub UltraGrid_General_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_General.InitializeLayout
        DynamicsShared.VBUtils_class.Set_GridCopy_Layout(e.Layout)
    End Sub
    ''' <summary>
    ''' Rebuilds the General grid with six string columns, centered headers, point labels in column
    ''' 0 and unit pickers for pressure, temperature and flow in row 0. It then calls Bind_General
    ''' so the data rows are filled in the picked units.
    ''' </summary>
    Sub initGeneral()
        With ultraDataSource_General
            .Reset()
            .Band.Columns.Add("Variables", GetType(String))
            .Band.Columns.Add("Pressure", GetType(String))
            .Band.Columns.Add("Temperature", GetType(String))
            .Band.Columns.Add("Flow", GetType(String))
            .Band.Columns.Add("Vapor Fraction", GetType(String))
            .Band.Columns.Add("Void Fraction", GetType(String))

            ' One row per point plus the unit row, as counted in iNumPoints.
            .Rows.SetCount(iNumPoints)
        End With

        With UltraGrid_General
            ' Clearing and then setting DataSource makes the grid read the reset schema again
            ' instead of keeping the old columns.
            .DataSource = Nothing
            .DataSource = ultraDataSource_General

            ' If the grid has no columns or rows, or row 0 has no cells, the routine returns
            ' without captions, labels or binding, because there would be no row to index.
            If .DisplayLayout.Bands(0).Columns.Count = 0 OrElse .Rows.Count = 0 Then
                Return
            End If

            If .Rows(0).Cells.Count = 0 Then
                Return
            End If

            .DisplayLayout.Bands(0).Columns(0).Header.Caption = "Variables"
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .DisplayLayout.Bands(0).Columns(1).Header.Caption = "Pressure"
            .DisplayLayout.Bands(0).Columns(1).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(1).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .DisplayLayout.Bands(0).Columns(2).Header.Caption = "Temperature"
            .DisplayLayout.Bands(0).Columns(2).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(2).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .DisplayLayout.Bands(0).Columns(3).Header.Caption = "Flow"
            .DisplayLayout.Bands(0).Columns(3).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(3).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .DisplayLayout.Bands(0).Columns(4).Header.Caption = "Vapor Fraction"
            .DisplayLayout.Bands(0).Columns(4).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(4).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .DisplayLayout.Bands(0).Columns(5).Header.Caption = "Void Fraction"
            .DisplayLayout.Bands(0).Columns(5).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(5).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' Column 0 holds only labels, so it is disabled, and the disabled fore color keeps its
            ' text black.
            .DisplayLayout.Bands(0).Columns(0).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = System.Drawing.Color.Black
            ' Column widths are fitted to the rows currently visible.
            .DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows

            .DisplayLayout.Bands(0).Columns(0).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(2).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(3).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(4).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(5).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            Dim i As Integer
            ' Labels rows 1 to iNumPoints - 2. Row 1 is Inlet and each following row shows its
            ' loop number. With 7 rows, rows 2 to 5 show 1 to 4, and row 6 is set to Outlet next.
            For i = 0 To iNumPoints - 3
                If i = 0 Then
                    .Rows(i + 1).Cells(0).Value = "Inlet"
                Else
                    .Rows(i + 1).Cells(0).Value = i
                End If
            Next i
            .Rows(iNumPoints - 1).Cells(0).Value = "Outlet"

            ' Each picker lists the units of the variable at model index 1 and starts on that
            ' variable's current unit. Bind_General reads this cell's Text as the unit for every
            ' data row of the column.
            .Rows(0).Cells(1).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).p_(1))
            .Rows(0).Cells(1).Value = ControlContext.pint(1).p_(1).Units("CurrentUnits")
            .Rows(0).Cells(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

            .Rows(0).Cells(1).Appearance.BackColor = System.Drawing.SystemColors.Control
            .Rows(0).Cells(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .Rows(0).Cells(2).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).T_(1))
            .Rows(0).Cells(2).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Rows(0).Cells(2).Value = ControlContext.pint(1).T_(1).Units("CurrentUnits")

            .Rows(0).Cells(2).Appearance.BackColor = System.Drawing.SystemColors.Control
            .Rows(0).Cells(2).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .Rows(0).Cells(3).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).Fm_(1))
            .Rows(0).Cells(3).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Rows(0).Cells(3).Value = ControlContext.pint(1).Fm_(1).Units("CurrentUnits")

            .Rows(0).Cells(3).Appearance.BackColor = System.Drawing.SystemColors.Control
            .Rows(0).Cells(3).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' Vapor and void fraction get no unit picker. Their row-0 cells are disabled text,
            ' marking vapor fraction as mass based and void fraction as having no unit.
            .Rows(0).Cells(4).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
            .Rows(0).Cells(4).Value = "(mass)"

            .Rows(0).Cells(4).Appearance.BackColor = System.Drawing.SystemColors.Control
            .Rows(0).Cells(4).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .Rows(0).Cells(4).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .Rows(0).Cells(5).Value = "-"
            .Rows(0).Cells(5).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
            .Rows(0).Cells(5).Appearance.BackColor = System.Drawing.SystemColors.Control
            .Rows(0).Cells(5).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .Rows(0).Cells(5).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' Gives every row-0 cell the control color, so the unit row looks like part of the
            ' header.
            For i = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                .Rows(0).Cells(i).Appearance.BackColor = System.Drawing.SystemColors.Control
            Next i
        End With

        ' Values are filled only after the pickers exist, since Bind_General reads the units from
        ' row 0.
        Bind_General()
    End Sub

    ''' <summary>
    ''' Writes each point's values into rows 1 to iNumPoints - 1, reading model index j - 1 in the
    ''' unit shown in row 0 of the column, then stores that unit on the model variable. Each call
    ''' also resets every cell's style, alignment and disabled state, so it can run on its own after
    ''' a unit change.
    ''' </summary>
    Sub Bind_General()
        With UltraGrid_General
            Dim j As Integer
            For j = 1 To iNumPoints - 1
                .Rows(j).Cells(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                ' value is called with the picked unit's text and formatted to three decimals. Row
                ' 3, for example, reads p_(2).
                .Rows(j).Cells(1).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.p_(j - 1).value(.Rows(0).Cells(1).Text), "#0.000")
                .Rows(j).Cells(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .Rows(j).Cells(1).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ' Sets the Units of the same index in ControlContext.pint(1) to the picked text,
                ' so each model variable carries the unit shown.
                ControlContext.pint(1).p_(j - 1).Units = .Rows(0).Cells(1).Text

                .Rows(j).Cells(2).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                ' Temperature is read and written back like pressure and shown with one decimal.
                ' Flow below uses two decimals.
                .Rows(j).Cells(2).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.T_(j - 1).value(.Rows(0).Cells(2).Text), "#0.0")
                .Rows(j).Cells(2).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .Rows(j).Cells(2).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ControlContext.pint(1).T_(j - 1).Units = .Rows(0).Cells(2).Text

                .Rows(j).Cells(3).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                .Rows(j).Cells(3).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.Fm_(j - 1).value(.Rows(0).Cells(3).Text), "#0.00")
                .Rows(j).Cells(3).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Rows(j).Cells(3).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                ControlContext.pint(1).Fm_(j - 1).Units = .Rows(0).Cells(3).Text

                .Rows(j).Cells(4).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                ' Vapor fraction is vf scaled by mwv over mw. With vf 0.5, mwv 20 and mw 25 the
                ' cell shows 0.4000. No unit is passed, matching the fixed (mass) label.
                .Rows(j).Cells(4).Value = DynamicsShared.VBUtils_class.FormatAsString((cpipe.vf_(j - 1).value * cpipe.mwv_(j - 1).value) / cpipe.mw_(j - 1).value, "#0.0000")
                .Rows(j).Cells(4).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Rows(j).Cells(4).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

                .Rows(j).Cells(5).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                ' Void fraction is 1 minus lfvol, so an lfvol of 0.25 shows as 0.75000. The format
                ' forces a leading digit and five decimals.
                .Rows(j).Cells(5).Value = DynamicsShared.VBUtils_class.FormatAsString(1 - cpipe.lfvol_(j - 1).value, "0.00000")
                .Rows(j).Cells(5).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Rows(j).Cells(5).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            Next j

        End With

    End Sub
#End Region

#Region "Velocity"
    ''' <summary>
    ''' Applies the same copy layout to the velocity grid.
    ''' </summary>
    Private Sub UltraGrid_Velocity_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Velocity.InitializeLayout
        DynamicsShared.VBUtils_class.Set_GridCopy_Layout(e.Layout)
    End Sub
    ''' <summary>
    ''' Rebuilds the velocity grid with either one velocity column or separate liquid and vapor
    ''' columns, then fills it through Bind_Velocity.
    ''' </summary>
    Sub initVelocity()
        ' This reduces to homo OrElse liqonly OrElse vaponly. A homogeneous, liquid-only or
        ' vapor-only pipe gets one Velocity column; otherwise there are separate liquid and vapor
        ' columns.
        Dim blsinglephase As Boolean = Not (homo = False AndAlso liqonly = False) OrElse vaponly = True

        ' The columns added here decide how many captions and pickers below exist, so the same
        ' blsinglephase test guards each of them.
        With ultraDataSource_Velocity
            .Reset()
            .Band.Columns.Add("Variables", GetType(String))
            If blsinglephase = True Then
                .Band.Columns.Add("Velocity", GetType(String))
            Else
                .Band.Columns.Add("Liquid Velocity", GetType(String))
                .Band.Columns.Add("Vapor Velocity", GetType(String))
            End If

            .Rows.SetCount(iNumPoints)
        End With

        With UltraGrid_Velocity
            .DataSource = Nothing
            .DataSource = ultraDataSource_Velocity

            If .DisplayLayout.Bands(0).Columns.Count = 0 OrElse .Rows.Count = 0 Then
                Return
            End If

            If .Rows(0).Cells.Count = 0 Then
                Return
            End If

            .DisplayLayout.Bands(0).Columns(0).Header.Caption = "Variables"
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' Captions follow the same single or split choice, so column 2 is touched only when it
            ' was added.
            If blsinglephase = True Then
                .DisplayLayout.Bands(0).Columns(1).Header.Caption = "Velocity"
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            Else
                .DisplayLayout.Bands(0).Columns(1).Header.Caption = "Liquid Velocity"
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

                .DisplayLayout.Bands(0).Columns(2).Header.Caption = "Vapor Velocity"
                .DisplayLayout.Bands(0).Columns(2).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
                .DisplayLayout.Bands(0).Columns(2).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .DisplayLayout.Bands(0).Columns(2).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            End If

            .DisplayLayout.Bands(0).Columns(0).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = Color.FromKnownColor(KnownColor.Control)
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = Color.Black
            .DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows


            ' Point labels are laid out as in initGeneral: Inlet, numbered points, then Outlet in
            ' the last row.
            Dim i As Integer
            For i = 0 To iNumPoints - 3
                If i = 0 Then
                    .Rows(i + 1).Cells(0).Value = "Inlet"
                Else
                    .Rows(i + 1).Cells(0).Value = i
                End If
            Next i
            .Rows(iNumPoints - 1).Cells(0).Value = "Outlet"


            If blsinglephase = True Then
                ' A single-phase or homogeneous pipe gets one picker built from vel_(1).
                ' Otherwise there are separate pickers from vell_(1) and velv_(1).
                .Rows(0).Cells(1).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).vel_(1))
                .Rows(0).Cells(1).Value = ControlContext.pint(1).vel_(1).Units("CurrentUnits")
                .Rows(0).Cells(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

                .Rows(0).Cells(1).Appearance.BackColor = System.Drawing.SystemColors.Control
                .Rows(0).Cells(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            Else
                .Rows(0).Cells(1).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).vell_(1))
                .Rows(0).Cells(1).Value = ControlContext.pint(1).vell_(1).Units("CurrentUnits")
                .Rows(0).Cells(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

                .Rows(0).Cells(1).Appearance.BackColor = System.Drawing.SystemColors.Control
                .Rows(0).Cells(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

                .Rows(0).Cells(2).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).velv_(1))
                .Rows(0).Cells(2).Value = ControlContext.pint(1).velv_(1).Units("CurrentUnits")
                .Rows(0).Cells(2).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

                .Rows(0).Cells(2).Appearance.BackColor = System.Drawing.SystemColors.Control
                .Rows(0).Cells(2).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            End If

            ' Row 0 is pinned as a fixed row, so the unit pickers stay in view while the point
            ' rows scroll.
            .Rows.FixedRows.Add(.Rows(0))
            .Rows(0).Fixed = True
            For i = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                .Rows(0).Cells(i).Appearance.BackColor = System.Drawing.SystemColors.Control
            Next i
        End With

        ' Values are bound after the pickers, because Bind_Velocity reads its units from row 0.
        Bind_Velocity()
    End Sub

    ''' <summary>
    ''' Rereads every point's velocity in the row-0 unit and writes that unit back to the model. The
    ''' single-phase test is recomputed with the same expression as in initVelocity and must stay
    ''' identical, so that this routine addresses the columns initVelocity built.
    ''' </summary>
    Private Sub Bind_Velocity()
        With UltraGrid_Velocity
            ' homo, liqonly and vaponly change only together with sLayout, which forces
            ' initVelocity to run first, so the two routines agree. For a two-phase,
            ' non-homogeneous pipe the test is False: column 1 reads vell_ and column 2 reads
            ' velv_.
            Dim blsinglephase As Boolean = Not (homo = False AndAlso liqonly = False) OrElse vaponly = True

            Dim j As Integer
            For j = 1 To iNumPoints - 1
                If blsinglephase = True Then
                    .Rows(j).Cells(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                    .Rows(j).Cells(1).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.vel_(j - 1).value(.Rows(0).Cells(1).Text), "#0.00")
                    .Rows(j).Cells(1).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    .Rows(j).Cells(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    ControlContext.pint(1).vel_(j - 1).Units = .Rows(0).Cells(1).Text
                Else

                    .Rows(j).Cells(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                    .Rows(j).Cells(1).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.vell_(j - 1).value(.Rows(0).Cells(1).Text), "#0.00")
                    .Rows(j).Cells(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    .Rows(j).Cells(1).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    ControlContext.pint(1).vell_(j - 1).Units = .Rows(0).Cells(1).Text

                    .Rows(j).Cells(2).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                    .Rows(j).Cells(2).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.velv_(j - 1).value(.Rows(0).Cells(2).Text), "#0.00")
                    .Rows(j).Cells(2).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    .Rows(j).Cells(2).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    ControlContext.pint(1).velv_(j - 1).Units = .Rows(0).Cells(2).Text

                End If
            Next j
        End With
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Applies the same copy layout to the property grid.
    ''' </summary>
    Private Sub UltraGrid_Properties_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Properties.InitializeLayout
        DynamicsShared.VBUtils_class.Set_GridCopy_Layout(e.Layout)
    End Sub

    ''' <summary>
    ''' Rebuilds the property grid. A two-phase pipe adds liquid and vapor density, and any pipe
    ''' that is not vapor-only adds liquid viscosity and surface tension. That gives 6 columns for a
    ''' two-phase pipe, 4 for liquid-only and 2 for vapor-only.
    ''' </summary>
    Sub initProperties()

        With ultraDataSource_Properties
            .Reset()
            .Band.Columns.Add("Variables", GetType(String))
            .Band.Columns.Add("Mixed Density", GetType(String))
            If twophase = True Then
                .Band.Columns.Add("Liquid Density", GetType(String))
                .Band.Columns.Add("Vapor Density", GetType(String))
            End If

            ' vaponly being False covers both the two-phase and the liquid-only cases.
            If vaponly = False Then
                .Band.Columns.Add("Liquid Viscosity", GetType(String))
                .Band.Columns.Add("Surface Tension", GetType(String))
            End If

            .Rows.SetCount(iNumPoints)

        End With

        With UltraGrid_Properties
            .DataSource = Nothing
            .DataSource = ultraDataSource_Properties

            If .DisplayLayout.Bands(0).Columns.Count = 0 OrElse .Rows.Count = 0 Then
                Return
            End If

            If .Rows(0).Cells.Count = 0 Then
                Return
            End If

            ' index walks the columns in the order they were added above. Each optional block must
            ' advance it exactly as the matching Add calls did.
            Dim index As Int32 = 0

            .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Variables"
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center


            index = index + 1
            .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Mixed Density"
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            If twophase = True Then
                index = index + 1
                .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Liquid Density"
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

                index = index + 1
                .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Vapor Density"
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            End If

            If vaponly = False Then
                index = index + 1
                .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Liquid Viscosity"
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

                index = index + 1
                .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Surface Tension"
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
                .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            End If

            .DisplayLayout.Bands(0).Columns(0).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows

            Dim i As Integer
            For i = 0 To iNumPoints - 3
                If i = 0 Then
                    .Rows(i + 1).Cells(0).Value = "Inlet"
                Else
                    .Rows(i + 1).Cells(0).Value = i
                End If
            Next i
            .Rows(iNumPoints - 1).Cells(0).Value = "Outlet"

            ' Restarts at column 1 for the unit pickers. The Mixed Density picker is always
            ' present, and the others appear under the same conditions as their columns.
            index = 1
            .Rows(0).Cells(index).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).rhom_(1))

            .Rows(0).Cells(index).Value = ControlContext.pint(1).rhom_(1).Units("CurrentUnits")
            .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

            .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control
            .Rows(0).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            If twophase = True Then
                index = index + 1
                .Rows(0).Cells(index).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).rhoml_(1))
                .Rows(0).Cells(index).Value = ControlContext.pint(1).rhoml_(1).Units("CurrentUnits")
                .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

                .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control
                .Rows(0).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

                index = index + 1
                .Rows(0).Cells(index).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).rhomv_(1))
                .Rows(0).Cells(index).Value = ControlContext.pint(1).rhomv_(1).Units("CurrentUnits")
                .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

                .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control
                .Rows(0).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            End If

            If vaponly = False Then
                index = index + 1
                .Rows(0).Cells(index).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).visl_(1))
                .Rows(0).Cells(index).Value = ControlContext.pint(1).visl_(1).Units("CurrentUnits")
                .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

                .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control
                .Rows(0).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

                index = index + 1
                .Rows(0).Cells(index).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).sigma1_(1))
                .Rows(0).Cells(index).Value = ControlContext.pint(1).sigma1_(1).Units("CurrentUnits")
                .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList

                .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control
                .Rows(0).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            End If

            ' Pins row 0 so the unit pickers stay in view while scrolling.
            .Rows.FixedRows.Add(.Rows(0))
            .Rows(0).Fixed = True
            Dim j As Int32
            For j = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                .Rows(0).Cells(j).Appearance.BackColor = System.Drawing.SystemColors.Control
            Next j
        End With

        ' Fills values only after the pickers exist, since Bind_Properties reads the units from
        ' row 0.
        Bind_Properties()
    End Sub

    ''' <summary>
    ''' Reads each point's property values from ControlContext.pint(1) rather than cpipe, in the
    ''' unit shown in row 0 of each column. It then stores that unit back on the same model index.
    ''' </summary>
    Private Sub Bind_Properties()
        With UltraGrid_Properties
            Dim j As Integer
            For j = 1 To iNumPoints - 1
                ' Restarts at column 1 for every row. The increments below must mirror
                ' initProperties column for column.
                Dim index As Int32 = 1
                .Rows(j).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                ' Mixed density always occupies column 1. For a vapor-only pipe this is the only
                ' value column: both If blocks are skipped and index stays 1.
                .Rows(j).Cells(index).Value = DynamicsShared.VBUtils_class.FormatAsString(ControlContext.pint(1).rhom_(j - 1).value(.Rows(0).Cells(index).Text), "#0.0000")
                .Rows(j).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                .Rows(j).Cells(index).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ControlContext.pint(1).rhom_(j - 1).Units = .Rows(0).Cells(index).Text

                ' The density pair is filled only for a two-phase pipe, in columns 2 and 3.
                If twophase = True Then
                    index = index + 1
                    .Rows(j).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                    .Rows(j).Cells(index).Value = DynamicsShared.VBUtils_class.FormatAsString(ControlContext.pint(1).rhoml_(j - 1).value(.Rows(0).Cells(index).Text), "#0.0000")
                    .Rows(j).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    .Rows(j).Cells(index).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    ControlContext.pint(1).rhoml_(j - 1).Units = .Rows(0).Cells(index).Text

                    index = index + 1
                    .Rows(j).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                    .Rows(j).Cells(index).Value = DynamicsShared.VBUtils_class.FormatAsString(ControlContext.pint(1).rhomv_(j - 1).value(.Rows(0).Cells(index).Text), "#0.0000")
                    .Rows(j).Cells(index).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    .Rows(j).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    ControlContext.pint(1).rhomv_(j - 1).Units = .Rows(0).Cells(index).Text
                End If

                ' For liquid-only the density block is skipped, so viscosity goes to column 2 and
                ' surface tension to column 3. For two-phase they go to columns 4 and 5.
                If vaponly = False Then
                    index = index + 1
                    .Rows(j).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                    .Rows(j).Cells(index).Value = DynamicsShared.VBUtils_class.FormatAsString(ControlContext.pint(1).visl_(j - 1).value(.Rows(0).Cells(index).Text), "#0.0000")
                    .Rows(j).Cells(index).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    .Rows(j).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    ControlContext.pint(1).visl_(j - 1).Units = .Rows(0).Cells(index).Text

                    index = index + 1
                    .Rows(j).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                    .Rows(j).Cells(index).Value = DynamicsShared.VBUtils_class.FormatAsString(ControlContext.pint(1).sigma1_(j - 1).value(.Rows(0).Cells(index).Text), "#0.0000")
                    .Rows(j).Cells(index).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    .Rows(j).Cells(index).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    ControlContext.pint(1).sigma1_(j - 1).Units = .Rows(0).Cells(index).Text

                End If
            Next j

        End With
    End Sub

#End Region

#Region "Slip-Velocity"
    ''' <summary>
    ''' Applies the same copy layout to the slip grid.
    ''' </summary>
    Private Sub UltraGrid_Slip_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Slip.InitializeLayout
        DynamicsShared.VBUtils_class.Set_GridCopy_Layout(e.Layout)
    End Sub

    ''' <summary>
    ''' Builds the slip grid with four fixed columns: point label, liquid velocity, vapor velocity
    ''' and slip. Predefine_table calls it only when homo is False, before it handles the other
    ''' grids.
    ''' </summary>
    Sub initSlip()

        With ultraDataSource_Slip
            .Reset()
            .Band.Columns.Add("Variables", GetType(String))
            .Band.Columns.Add("Liquid Velocity", GetType(String))
            .Band.Columns.Add("Vapor Velocity", GetType(String))
            .Band.Columns.Add("Slip", GetType(String))

            .Rows.SetCount(iNumPoints)
        End With

        With UltraGrid_Slip
            .DataSource = Nothing
            .DataSource = ultraDataSource_Slip

            If .DisplayLayout.Bands(0).Columns.Count = 0 OrElse .Rows.Count = 0 Then
                Return
            End If

            If .Rows(0).Cells.Count = 0 Then
                Return
            End If

            Dim index As Int32 = 0

            .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Variables"
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            index = index + 1

            .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Liquid Velocity"
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            index = index + 1
            .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Vapor Velocity"
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            index = index + 1
            .DisplayLayout.Bands(0).Columns(index).Header.Caption = "Slip"
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(index).Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(index).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            .DisplayLayout.Bands(0).Columns(0).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = System.Drawing.SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = Color.Black
            .DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows

            Dim i As Integer
            For i = 0 To iNumPoints - 3
                If i = 0 Then
                    .Rows(i + 1).Cells(0).Value = "Inlet"
                Else
                    .Rows(i + 1).Cells(0).Value = i
                End If
            Next i
            .Rows(iNumPoints - 1).Cells(0).Value = "Outlet"

            index = 1
            .Rows(0).Cells(index).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).vell_(1))
            .Rows(0).Cells(index).Value = ControlContext.pint(1).vell_(1).Units("CurrentUnits")
            .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control

            index = index + 1
            .Rows(0).Cells(index).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).velv_(1))
            .Rows(0).Cells(index).Value = ControlContext.pint(1).velv_(1).Units("CurrentUnits")
            .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control

            index = index + 1
            ' The slip column gets no picker. Its row-0 cell stays plain text with no value list.
            .Rows(0).Cells(index).Value = ""
            .Rows(0).Cells(index).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
            .Rows(0).Cells(index).Appearance.BackColor = System.Drawing.SystemColors.Control

            ' Pins row 0 so the unit pickers stay in view while scrolling.
            .Rows.FixedRows.Add(.Rows(0))
            .Rows(0).Fixed = True
            Dim j As Integer

            For j = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                .Rows(0).Cells(j).Appearance.BackColor = System.Drawing.SystemColors.Control
            Next j
        End With

        Bind_Slip()
    End Sub
    ''' <summary>
    ''' Fills liquid velocity, vapor velocity and slip for every point. Columns 1 and 2 use the
    ''' picked units as in the velocity grid, but with four decimals instead of two. Column 3 passes
    ''' its row-0 text the same way, and the slip Units are written through cpipe.
    ''' </summary>
    Private Sub Bind_Slip()
        With UltraGrid_Slip
            Dim j As Integer
            For j = 1 To iNumPoints - 1

                .Rows(j).Cells(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                .Rows(j).Cells(1).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.vell_(j - 1).value(.Rows(0).Cells(1).Text), "#0.0000")
                .Rows(j).Cells(1).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Rows(j).Cells(1).Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                ControlContext.pint(1).vell_(j - 1).Units = .Rows(0).Cells(1).Text

                .Rows(j).Cells(2).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                .Rows(j).Cells(2).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.velv_(j - 1).value(.Rows(0).Cells(2).Text), "#0.0000")
                .Rows(j).Cells(2).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ControlContext.pint(1).velv_(j - 1).Units = .Rows(0).Cells(2).Text
                .Rows(j).Cells(2).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

                .Rows(j).Cells(3).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
                ' The slip format keeps a mandatory leading digit and four decimals.
                .Rows(j).Cells(3).Value = DynamicsShared.VBUtils_class.FormatAsString(cpipe.slip_(j - 1).value(.Rows(0).Cells(3).Text), "0.0000")
                .Rows(j).Cells(3).Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                cpipe.slip_(j - 1).Units = .Rows(0).Cells(3).Text
                .Rows(j).Cells(3).Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            Next j
        End With
    End Sub


#End Region

    ''' <summary>
    ''' Data cells and column 0 are disabled, so the change comes from a row-0 cell, and the whole
    ''' grid is reread in the newly picked unit. The Bind routines read the cell's Text, not its
    ''' Value, so the pick takes effect while the cell is still in edit mode.
    ''' </summary>
    Private Sub UltraGrid_General_CellChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_General.CellChange
        Bind_General()
    End Sub

    ''' <summary>
    ''' A picker change in the velocity grid reruns Bind_Velocity, as the General grid's handler
    ''' does.
    ''' </summary>
    Private Sub UltraGrid_Velocity_CellChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Velocity.CellChange
        Bind_Velocity()
    End Sub

    ''' <summary>
    ''' A picker change in the property grid reruns Bind_Properties, which recomputes column
    ''' positions from the phase flags on every call.
    ''' </summary>
    Private Sub UltraGrid_Properties_CellChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Properties.CellChange
        Bind_Properties()
    End Sub

    ''' <summary>
    ''' A picker change in the slip grid reruns Bind_Slip, which rereads all three value columns.
    ''' </summary>
    Private Sub UltraGrid_Slip_CellChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Slip.CellChange
        Bind_Slip()
    End Sub
    ''' <summary>
    ''' Removes the first page whose Name matches the trimmed pageName. An absent page leaves the
    ''' tab control unchanged, so hiding twice does nothing more. The page can be put back later
    ''' because its field on this control still refers to it.
    ''' </summary>
    Private Sub HideTab(ByVal tab As TabControl, ByVal pageName As String)
        For Each page As TabPage In tab.TabPages
            If page.Name.Equals(pageName.Trim()) Then
                ' Exit For follows the removal at once, so the loop does not continue over the
                ' collection it has just changed.
                tab.TabPages.Remove(page)
                Exit For
            End If
        Next page
    End Sub

    ''' <summary>
    ''' Puts a hidden page back into the tab control at the given position. If a page with that name
    ''' is already present, the routine returns, so repeated calls never add it twice.
    ''' </summary>
    Private Sub ShowTab(ByVal tab As TabControl, ByVal pageName As String, ByVal index As Int16)
        For Each page As TabPage In tab.TabPages
            If page.Name = pageName Then
                Return
            End If
        Next page
        ' The candidates are this control's four page fields. A pageName that matches none of them
        ' adds nothing.
        Dim tabpage_list As New List(Of TabPage)
        tabpage_list.Add(Me._tabPipRes_TabPage0)
        tabpage_list.Add(Me._tabPipRes_TabPage1)
        tabpage_list.Add(Me._tabPipRes_TabPage2)
        tabpage_list.Add(Me._tabPipRes_TabPage3)
        For Each pag As TabPage In tabpage_list
            If pag.Name.Equals(pageName.Trim()) Then
                ' Insert accepts positions from 0 to Count, and a larger index falls back to
                ' appending. With three pages present, index 2 places the page third. With one
                ' page present, it is appended at position 1.
                If index <= tab.TabPages.Count Then
                    tab.TabPages.Insert(index, pag)
                Else
                    tab.TabPages.Insert(tab.TabPages.Count, pag)
                End If
                Exit For
            End If
        Next pag
    End Sub

    ''' <summary>
    ''' Handles the Copy command of the grid context menu. The menu's SourceControl is the control
    ''' that opened it, so this one handler copies from whichever grid was right-clicked. DirectCast
    ''' throws if that control is not an UltraGrid.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        Dim clickedItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim menu As ContextMenuStrip = DirectCast(clickedItem.Owner, ContextMenuStrip)
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(menu.SourceControl, Infragistics.Win.UltraWinGrid.UltraGrid)

        DynamicsShared.VBUtils_class.Grid_CopyHander(grid)

    End Sub

    Private Sub UltraGrid_General_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_General.ClickCell
        ' Clicking the top-left cell, in the unit row's label column, selects every cell of the
        ' grid.
        If e.Cell.Row.Index = 0 And e.Cell.Column.Index = 0 Then
            Grid_SelectAllCells(UltraGrid_General)
        End If
    End Sub

    ''' <summary>
    ''' Same select-all corner for the velocity grid.
    ''' </summary>
    Private Sub UltraGrid_Velocity_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_Velocity.ClickCell
        If e.Cell.Row.Index = 0 And e.Cell.Column.Index = 0 Then
            Grid_SelectAllCells(UltraGrid_Velocity)
        End If
    End Sub

    ''' <summary>
    ''' Same select-all corner for the slip grid.
    ''' </summary>
    Private Sub UltraGrid_Slip_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_Slip.ClickCell
        If e.Cell.Row.Index = 0 And e.Cell.Column.Index = 0 Then
            Grid_SelectAllCells(UltraGrid_Slip)
        End If
    End Sub

    ''' <summary>
    ''' Same select-all corner for the property grid.
    ''' </summary>
    Private Sub UltraGrid_Properties_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_Properties.ClickCell
        If e.Cell.Row.Index = 0 And e.Cell.Column.Index = 0 Then
            Grid_SelectAllCells(UltraGrid_Properties)
        End If
    End Sub
    ''' <summary>
    ''' Marks every cell in every row of band 0 as selected, including the unit row. Because it is
    ''' Public and Shared, it works on any grid passed in. Any exception is caught and dropped, so
    ''' selection can stop partway without an error reaching the caller.
    ''' </summary>
    Public Shared Sub Grid_SelectAllCells(ByVal UltraGrid As Infragistics.Win.UltraWinGrid.UltraGrid)
        Try
            With UltraGrid
                Dim i, j As Integer
                For j = 0 To .Rows.Count - 1
                    For i = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                        .Rows(j).Cells(i).Selected = True
                    Next i
                Next j
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Single refresh entry used by Show and the three run hooks. All of the work happens in
    ''' Predefine_table.
    ''' </summary>
    Private Sub UpdateValue()
        Predefine_table()
    End Sub
End Class
