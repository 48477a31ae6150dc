' Shows pipe calculation results as three read-only grids (general values, velocities and fluid
' properties), with one row per point along the pipe under a row of unit selectors.
' UserControl_Show prepares the helper and sets the window title once, then calls UpdateValue,
' which on every tmrResult tick runs Predefine_table. Predefine_table reads the phase mode, point
' count and method from ControlContext into fields. Only in "Integrate" mode does it rebuild each
' grid through its init method, which lays out columns and the unit row and then calls the
' matching Bind method to fill values. Each Bind method writes the chosen unit back into the
' points of ControlContext.pint(1), and the next rebuild reads the header unit from point 1 of
' that object. The timer is paused while a unit list is open or the control is hidden, so a
' rebuild does not reset a grid under the user.
Imports DynamicsShared
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

''' <summary>
''' Registers the class under this ProgId so COM clients can create it by that name.
''' </summary>
<System.Runtime.InteropServices.ProgId("ADPChangers38_0.PipeRes3")> _
Public Class PipeRes3
    Inherits DynamicsShared.UserControlBase
    ''' <summary>
    ''' Helper created in UserControl_Show; here it is used to find the window whose title is set
    ''' and to hold a number format.
    ''' </summary>
    Dim Utils As DynamicsShared.VBUtils_class
    ''' <summary>
    ''' Set after the window title is written, so the title is written only once per control
    ''' instance even though UserControl_Show can run many times.
    ''' </summary>
    Dim blSized As Boolean
#Region "Control context object"
    Public Event ControlContextChange()
    ''' <summary>
    ''' The setter stores the value in the base class first, so handlers of ControlContextChange
    ''' already see the new context.
    ''' </summary>
    Public Overrides Property ControlContext() As Object
        Get
            Return MyBase.ControlContext
        End Get
        Set(ByVal value As Object)
            MyBase.ControlContext = value
            RaiseEvent ControlContextChange()
        End Set
    End Property
#End Region
#Region "pipe results"
    ''' <summary>
    ''' Builds nothing when there is no context or its path is empty; in those cases UpdateValue is
    ''' not called from here and no refresh cycle begins.
    ''' </summary>
    Protected Overrides Sub UserControl_Show()
        If ControlContext Is Nothing Then
            Exit Sub
        End If
        If Not ControlContext.GetPath = "" Then
            ' From here on, any error is skipped and execution resumes at the next statement.
            ' UpdateValue drops the errors of the table builders it calls itself.
            On Error Resume Next
            ' The helper is given the same context as the control before any of its members are
            ' used.
            Utils = New DynamicsShared.VBUtils_class
            Utils.ControlContext = Me.ControlContext
            Utils = New DynamicsShared.VBUtils_class
            Utils.ControlContext = Me.ControlContext
            ' The title is the text "Pipe Results : " followed by the context name, set on the
            ' window that Utils.GetOCXWhWnd returns for this control's handle.
            If Not blSized Then
                VBConstants.SetWindowText(Utils.GetOCXWhWnd(CInt(Me.Handle)), "Pipe Results : " + ControlContext.name)
                blSized = True
            End If
            Utils.numform = "#0.0######"
            UpdateValue()
        End If
    End Sub
    ''' <summary>
    ''' Grid row count, equal to NPTS + 2: row 0 holds the units, and row i shows point i - 1. For
    ''' example NPTS = 3 gives 5 rows: units, Inlet (point 0), 1, 2, and Outlet (point 3).
    ''' </summary>
    Dim iNumPoints As Integer
    ''' <summary>
    ''' Exactly one of twophase, liqonly and vaponly is True after Predefine_table. homo is set
    ''' apart from these, and only in "Integrate" mode.
    ''' </summary>
    Dim twophase As Boolean
    Dim liqonly As Boolean
    Dim vaponly As Boolean
    Dim homo As Boolean
    ''' <summary>
    ''' Late-bound result object, taken from ControlContext.pint(1); the General and Velocity Bind
    ''' methods read their values from it.
    ''' </summary>
    Dim cpipe
    Private Sub Predefine_table()
        ' Only the exact texts "Vapor-Only" and "Liquid-Only" select a single phase; any other
        ' value, including an empty one, is treated as two-phase.
        Select Case ControlContext.ValidPhases.value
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

        ' NPTS is converted to Short before the 2 is added, so an NPTS value outside the Short
        ' range fails here instead of giving a row count.
        iNumPoints = CShort(ControlContext.NPTS.value) + 2
        ' In any other method the tabs are hidden and the grids, cpipe and homo keep whatever the
        ' last "Integrate" rebuild left.
        If (ControlContext.pipmeth.value = "Integrate") Then
            TabMain.Visible = True
            cpipe = ControlContext.pint(1)
            ' Case-sensitive comparison; any flow type other than exactly "Homogeneous" counts as
            ' non-homogeneous, which makes initVelocity show separate liquid and vapor velocities
            ' for two-phase flow.
            homo = ControlContext.flowtyp.value.Equals("Homogeneous")
            ' The three builders depend only on the fields set above, not on each other. All three
            ' run on every tick, so the grids are rebuilt from scratch each time.
            initGeneral()
            initVelocity()
            initProperties()
        Else
            TabMain.Visible = False
        End If
    End Sub
#End Region
  
#Region "general results"
    Private Sub UltraGrid_General_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_General.InitializeLayout
        ' Each grid takes its shared layout settings from the helper when the grid binds to a data
        ' source.
        VBUtils_class.Set_GridCopy_Layout(e.Layout)
    End Sub
    ''' <summary>
    ''' One data source per grid, kept for the life of the control. Reset at the start of
    ''' initGeneral clears its old columns and rows before each rebuild.
    ''' </summary>
    Dim ultraDataSource_General As UltraDataSource = New UltraDataSource
   
    ''' <summary>
    ''' All six columns hold text, so numbers are formatted before they are stored and the unit
    ''' names in row 0 fit the same columns.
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
            .Rows.SetCount(iNumPoints)
        End With
        With UltraGrid_General
            ' Clearing the source first makes the next assignment a real change, even though the
            ' same UltraDataSource instance is assigned on every rebuild, so the grid picks up the
            ' new columns and rows.
            .DataSource = Nothing
            .DataSource = ultraDataSource_General
            ' Leaves the grid bound but unformatted if the band came out empty, for example when
            ' NPTS + 2 gave no rows.
            If UltraGrid_General.DisplayLayout.Bands(0).Columns.Count = 0 OrElse .Rows.Count = 0 Then
                Exit Sub
            End If
            If .Rows(0).Cells.Count = 0 Then
                Exit Sub
            End If
            .DisplayLayout.Bands(0).Columns(0).Header.Caption = "Variables"
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(1).Header.Caption = "Pressure"
            .DisplayLayout.Bands(0).Columns(1).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(1).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(2).Header.Caption = "Temperature"
            .DisplayLayout.Bands(0).Columns(2).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(2).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(2).CellAppearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(3).Header.Caption = "Flow"
            .DisplayLayout.Bands(0).Columns(3).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(3).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(3).CellAppearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(4).Header.Caption = "Vapor Fraction"
            .DisplayLayout.Bands(0).Columns(4).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(4).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(4).CellAppearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(5).Header.Caption = "Void Fraction"
            .DisplayLayout.Bands(0).Columns(5).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(5).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(5).CellAppearance.TextHAlign = HAlign.Center

            ' The label column cannot be edited. ForeColorDisabled keeps its text black.
            .DisplayLayout.Bands(0).Columns(0).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = Color.Black
            .DisplayLayout.Override.ColumnAutoSizeMode = ColumnAutoSizeMode.VisibleRows
            Dim i As Int32
            ' Labels rows 1 to iNumPoints - 2. Row 1 is "Inlet" and the rest show their point
            ' number, so with iNumPoints = 5 the rows read Inlet, 1, 2.
            For i = 0 To iNumPoints - 3
                If i = 0 Then
                    .Rows(i + 1).Cells(0).Value = "Inlet"
                Else
                    .Rows(i + 1).Cells(0).Value = i
                End If
            Next i
            ' Paints the whole unit row in the control color so it looks like part of the header.
            For i = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                .Rows(0).Cells(i).Appearance.BackColor = SystemColors.Control
            Next
            .Rows(iNumPoints - 1).Cells(0).Value = "Outlet"
            ' Row 0 of each numeric column is a drop-down of units, built from point 1's quantity
            ' and set to its current unit. Picking a unit fires CellChange, which calls
            ' Bind_General to redo the values in that unit.
            .Rows(0).Cells(1).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).p(1))
            .Rows(0).Cells(1).Value = ControlContext.pint(1).p(1).Units("CurrentUnits")
            .Rows(0).Cells(1).Style = ColumnStyle.DropDownList
            .Rows(0).Cells(1).Appearance.BackColor = SystemColors.Control
            .Rows(0).Cells(2).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).T(1))
            .Rows(0).Cells(2).Style = ColumnStyle.DropDownList
            .Rows(0).Cells(2).Value = ControlContext.pint(1).T(1).Units("CurrentUnits")
            .Rows(0).Cells(2).Appearance.BackColor = SystemColors.Control
            .Rows(0).Cells(3).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).Fm(1))
            .Rows(0).Cells(3).Style = ColumnStyle.DropDownList
            .Rows(0).Cells(3).Value = ControlContext.pint(1).Fm(1).Units("CurrentUnits")
            .Rows(0).Cells(3).Appearance.BackColor = SystemColors.Control
            ' The vapor fraction and void fraction columns have no unit choice. Their header cells
            ' show fixed text and cannot be edited.
            .Rows(0).Cells(4).Style = ColumnStyle.Default
            .Rows(0).Cells(4).Value = "(mass)"
            .Rows(0).Cells(4).Appearance.BackColor = SystemColors.Control
            .Rows(0).Cells(4).Activation = Activation.NoEdit
            .Rows(0).Cells(5).Value = "-"
            .Rows(0).Cells(5).Style = ColumnStyle.Default
            .Rows(0).Cells(5).Appearance.BackColor = SystemColors.Control
            .Rows(0).Cells(5).Activation = Activation.NoEdit

            ' A fixed row stays at the top while the data rows scroll.
            .Rows.FixedRows.Add(.Rows(0))
            .Rows(0).Fixed = True
        End With

        Bind_General()
    End Sub
    ''' <summary>
    ''' For data row i it reads point i - 1 of cpipe, asks for the value in the unit named in row 0,
    ''' formats it and stores the text. It then sets that point's Units in ControlContext.pint(1) to
    ''' the same unit name.
    ''' </summary>
    Sub Bind_General()
        With UltraGrid_General
            Dim i As Int32
            For i = 1 To iNumPoints - 1

                .Rows(i).Cells(1).Style = ColumnStyle.Default
                ' Each column has its own number format: pressure 3 decimals, temperature 1 and
                ' flow 2.
                .Rows(i).Cells(1).Value = VBUtils_class.FormatAsString(cpipe.p(i - 1).value(.Rows(0).Cells(1).Text), "#0.000")
                .Rows(i).Cells(1).Activation = Activation.NoEdit
                ControlContext.pint(1).p(i - 1).Units = .Rows(0).Cells(1).Text
                .Rows(i).Cells(2).Style = ColumnStyle.Default
                .Rows(i).Cells(2).Value = VBUtils_class.FormatAsString(cpipe.T(i - 1).value(.Rows(0).Cells(2).Text), "#0.0")
                .Rows(i).Cells(2).Activation = Activation.NoEdit
                ControlContext.pint(1).T(i - 1).Units = .Rows(0).Cells(2).Text
                .Rows(i).Cells(3).Style = ColumnStyle.Default
                .Rows(i).Cells(3).Value = VBUtils_class.FormatAsString(cpipe.Fm(i - 1).value(.Rows(0).Cells(3).Text), "#0.00")
                .Rows(i).Cells(3).Activation = Activation.NoEdit
                ControlContext.pint(1).Fm(i - 1).Units = .Rows(0).Cells(3).Text
                .Rows(i).Cells(4).Style = ColumnStyle.Default
                ' Shown as vf × mwv / mw. For example vf = 0.5, mwv = 20 and mw = 40 gives 0.2500,
                ' which matches the "(mass)" label in row 0.
                .Rows(i).Cells(4).Value = VBUtils_class.FormatAsString(cpipe.vf(i - 1).value * cpipe.mwv(i - 1).value / cpipe.mw(i - 1).value, "#0.0000")
                .Rows(i).Cells(4).Activation = Activation.NoEdit
                .Rows(i).Cells(5).Style = ColumnStyle.Default
                ' Void fraction is 1 minus lfvol. For example lfvol = 0.3 is shown as 0.70000.
                .Rows(i).Cells(5).Value = VBUtils_class.FormatAsString(1 - cpipe.lfvol(i - 1).value, "0.00000")
                .Rows(i).Cells(5).Activation = Activation.NoEdit
            Next i
        End With
    End Sub
#End Region

#Region "velocty results"
    Private Sub UltraGrid_Velocity_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Velocity.InitializeLayout
        VBUtils_class.Set_GridCopy_Layout(e.Layout)
    End Sub
    Dim ultraDataSource_Velocity As UltraDataSource = New UltraDataSource
    ''' <summary>
    ''' A single velocity column is used when the flow is homogeneous or single-phase. Otherwise
    ''' there are three: liquid velocity, vapor velocity and slip. The band therefore has 2 or 4
    ''' columns, and every later index depends on this choice.
    ''' </summary>
    Sub initVelocity()
        Dim nonslip As Boolean = homo OrElse liqonly OrElse vaponly
        With ultraDataSource_Velocity
            .Reset()
            .Band.Columns.Add("Variables", GetType(String))
            If (nonslip = True) Then
                .Band.Columns.Add("Velocity", GetType(String))
            Else
                .Band.Columns.Add("Liquid Velocity", GetType(String))
                .Band.Columns.Add("Vapor Velocity", GetType(String))
                .Band.Columns.Add("Slip", GetType(String))
            End If
            .Rows.SetCount(iNumPoints)
        End With
        With UltraGrid_Velocity
            .DataSource = Nothing
            .DataSource = ultraDataSource_Velocity
            If UltraGrid_Velocity.DisplayLayout.Bands(0).Columns.Count = 0 OrElse .Rows.Count = 0 Then
                Exit Sub
            End If
            If .Rows(0).Cells.Count = 0 Then
                Exit Sub
            End If
            .DisplayLayout.Bands(0).Columns(0).Header.Caption = "Variables"
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.TextHAlign = HAlign.Center
            If (nonslip = True) Then
                .DisplayLayout.Bands(0).Columns(1).Header.Caption = "Velocity"
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = HAlign.Center
            Else
                .DisplayLayout.Bands(0).Columns(1).Header.Caption = "Liquid Velocity"
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(1).Header.Appearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = HAlign.Center
                ' Column 1 setup is the same as in the non-slip case apart from the caption.
                .DisplayLayout.Bands(0).Columns(1).CellAppearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(2).Header.Caption = "Vapor Velocity"
                .DisplayLayout.Bands(0).Columns(2).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(2).Header.Appearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(2).CellAppearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(3).Header.Caption = "Slip"
                .DisplayLayout.Bands(0).Columns(3).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(3).Header.Appearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(3).CellAppearance.TextHAlign = HAlign.Center
            End If

            .DisplayLayout.Bands(0).Columns(0).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = Color.Black
            .DisplayLayout.Override.ColumnAutoSizeMode = ColumnAutoSizeMode.VisibleRows
            Dim i As Int32
            For i = 0 To iNumPoints - 3
                If i = 0 Then
                    .Rows(i + 1).Cells(0).Value = "Inlet"
                Else
                    .Rows(i + 1).Cells(0).Value = i
                End If
            Next i
            .Rows(iNumPoints - 1).Cells(0).Value = "Outlet"

            If nonslip = True Then
                .Rows(0).Cells(1).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).vel(1))
                .Rows(0).Cells(1).Value = ControlContext.pint(1).vel(1).Units("CurrentUnits")
                .Rows(0).Cells(1).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(1).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(1).Appearance.TextHAlign = HAlign.Center
            Else
                .Rows(0).Cells(1).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).vell(1))
                .Rows(0).Cells(1).Value = ControlContext.pint(1).vell(1).Units("CurrentUnits")
                .Rows(0).Cells(1).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(1).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(1).Appearance.TextHAlign = HAlign.Center

                .Rows(0).Cells(2).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).velv(1))
                .Rows(0).Cells(2).Value = ControlContext.pint(1).velv(1).Units("CurrentUnits")
                .Rows(0).Cells(2).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(2).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(2).Appearance.TextHAlign = HAlign.Center

                ' The slip column has no unit list: its header is blank, and although its style is
                ' drop-down, no ValueList is given.
                .Rows(0).Cells(3).Value = ""
                .Rows(0).Cells(3).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(3).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(3).Appearance.TextHAlign = HAlign.Center
            End If
            .Rows.FixedRows.Add(.Rows(0))
            .Rows(0).Fixed = True
            ' Runs after the row is fixed, so every cell of the unit row ends up in the control
            ' color, including the blank slip header.
            For i = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                .Rows(0).Cells(i).Appearance.BackColor = SystemColors.Control
            Next
        End With

        Bind_Velocity()
    End Sub
    ''' <summary>
    ''' Recomputes nonslip from the same fields as initVelocity, so the columns it fills match the
    ''' ones built there, as long as those fields are only changed by Predefine_table before the
    ''' rebuild.
    ''' </summary>
    Private Sub Bind_Velocity()
        With UltraGrid_Velocity
            Dim nonslip As Boolean = homo OrElse liqonly OrElse vaponly
            Dim i As Int32
            For i = 1 To iNumPoints - 1
                If (nonslip = True) Then
                    .Rows(i).Cells(1).Style = ColumnStyle.Default
                    .Rows(i).Cells(1).Value = VBUtils_class.FormatAsString(cpipe.vel(i - 1).value(.Rows(0).Cells(1).Text), "#0.00")
                    .Rows(i).Cells(1).Activation = Activation.NoEdit
                    ControlContext.pint(1).vel(i - 1).Units = .Rows(0).Cells(1).Text
                Else
                    .Rows(i).Cells(1).Style = ColumnStyle.Default
                    .Rows(i).Cells(1).Value = VBUtils_class.FormatAsString(cpipe.vell(i - 1).value(.Rows(0).Cells(1).Text), "#0.00")
                    .Rows(i).Cells(1).Activation = Activation.NoEdit
                    ControlContext.pint(1).vell(i - 1).Units = .Rows(0).Cells(1).Text

                    .Rows(i).Cells(2).Style = ColumnStyle.Default
                    .Rows(i).Cells(2).Value = VBUtils_class.FormatAsString(cpipe.velv(i - 1).value(.Rows(0).Cells(2).Text), "#0.00")
                    .Rows(i).Cells(2).Activation = Activation.NoEdit
                    ControlContext.pint(1).velv(i - 1).Units = .Rows(0).Cells(2).Text

                    .Rows(i).Cells(3).Style = ColumnStyle.Default
                    ' Slip is formatted as a plain number with no unit conversion, to four
                    ' decimals.
                    .Rows(i).Cells(3).Value = VBUtils_class.FormatAsString(cpipe.Slip(i - 1).value, "0.0000")
                    .Rows(i).Cells(3).Activation = Activation.NoEdit
                    ControlContext.pint(1).slip(i - 1).Units = .Rows(0).Cells(3).Text
                End If
            Next i
        End With
    End Sub
#End Region

#Region "properties results"
    Private Sub UltraGrid_Properties_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Properties.InitializeLayout
        VBUtils_class.Set_GridCopy_Layout(e.Layout)
    End Sub
    Dim ultraDataSource_Properties As New UltraDataSource
    ''' <summary>
    ''' Mixed density is always shown. Liquid and vapor density are added only for two-phase flow,
    ''' and liquid viscosity and surface tension unless the flow is vapor-only. That gives 6 columns
    ''' for two-phase, 4 for liquid-only and 2 for vapor-only.
    ''' </summary>
    Sub initProperties()
        With ultraDataSource_Properties
            .Reset()

            .Band.Columns.Add("Variables", GetType(String))
            .Band.Columns.Add("Mixed Density", GetType(String))
            If twophase Then
                .Band.Columns.Add("Liquid Density", GetType(String))
                .Band.Columns.Add("Vapor Density", GetType(String))
            End If
            If Not vaponly Then
                .Band.Columns.Add("Liquid Viscosity", GetType(String))
                .Band.Columns.Add("Surface Tension", GetType(String))
            End If
            .Rows.SetCount(iNumPoints)
        End With

        With UltraGrid_Properties
            .DataSource = Nothing
            .DataSource = ultraDataSource_Properties
            If UltraGrid_Properties.DisplayLayout.Bands(0).Columns.Count = 0 OrElse .Rows.Count = 0 Then
                Exit Sub
            End If
            If .Rows(0).Cells.Count = 0 Then
                Exit Sub
            End If
            ' ncount walks the columns in the order they were added above, so a column's index
            ' depends on which groups are present. For example, Liquid Viscosity is column 4 in
            ' two-phase flow but column 2 in liquid-only flow.
            Dim ncount As Integer = 0
            .DisplayLayout.Bands(0).Columns(ncount).Header.Caption = "Variables"
            .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(ncount).CellAppearance.TextHAlign = HAlign.Center
            ncount = ncount + 1
            .DisplayLayout.Bands(0).Columns(ncount).Header.Caption = "Mixed Density"
            .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.TextHAlign = HAlign.Center
            .DisplayLayout.Bands(0).Columns(ncount).CellAppearance.TextHAlign = HAlign.Center
            If twophase Then
                ncount = ncount + 1
                .DisplayLayout.Bands(0).Columns(ncount).Header.Caption = "Liquid Density"
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(ncount).CellAppearance.TextHAlign = HAlign.Center
                ncount = ncount + 1
                .DisplayLayout.Bands(0).Columns(ncount).Header.Caption = "Vapor Density"
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(ncount).CellAppearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.TextHAlign = HAlign.Center
            End If
            If Not vaponly Then
                ncount = ncount + 1
                .DisplayLayout.Bands(0).Columns(ncount).Header.Caption = "Liquid Viscosity"
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(ncount).CellAppearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.TextHAlign = HAlign.Center
                ncount = ncount + 1
                .DisplayLayout.Bands(0).Columns(ncount).Header.Caption = "Surface Tension"
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.BackColor = SystemColors.Control
                .DisplayLayout.Bands(0).Columns(ncount).CellAppearance.TextHAlign = HAlign.Center
                .DisplayLayout.Bands(0).Columns(ncount).Header.Appearance.TextHAlign = HAlign.Center
            End If


            .DisplayLayout.Bands(0).Columns(0).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = Color.Black
            .DisplayLayout.Override.ColumnAutoSizeMode = ColumnAutoSizeMode.VisibleRows
            Dim i As Int32

            For i = 0 To iNumPoints - 3
                If i = 0 Then
                    .Rows(i + 1).Cells(0).Value = "Inlet"
                Else
                    .Rows(i + 1).Cells(0).Value = i
                End If
            Next i
            .Rows(iNumPoints - 1).Cells(0).Value = "Outlet"
            ' Starts again at the first data column for the unit row. The conditions must match
            ' the ones used when adding the columns, or units would land in the wrong column.
            ncount = 1
            .Rows(0).Cells(ncount).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).rhom(1))
            .Rows(0).Cells(ncount).Value = ControlContext.pint(1).rhom(1).Units("CurrentUnits")
            .Rows(0).Cells(ncount).Style = ColumnStyle.DropDownList
            .Rows(0).Cells(ncount).Appearance.BackColor = SystemColors.Control
            .Rows(0).Cells(ncount).Appearance.TextHAlign = HAlign.Center
            If twophase Then
                ncount = ncount + 1
                .Rows(0).Cells(ncount).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).rhoml(1))
                .Rows(0).Cells(ncount).Value = ControlContext.pint(1).rhoml(1).Units("CurrentUnits")
                .Rows(0).Cells(ncount).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(ncount).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(ncount).Appearance.TextHAlign = HAlign.Center
                ncount = ncount + 1
                .Rows(0).Cells(ncount).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).rhomv(1))
                .Rows(0).Cells(ncount).Value = ControlContext.pint(1).rhomv(1).Units("CurrentUnits")
                .Rows(0).Cells(ncount).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(ncount).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(ncount).Appearance.TextHAlign = HAlign.Center
            End If
            If Not vaponly Then
                ncount = ncount + 1
                .Rows(0).Cells(ncount).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).viscl(1))
                .Rows(0).Cells(ncount).Value = ControlContext.pint(1).viscl(1).Units("CurrentUnits")
                .Rows(0).Cells(ncount).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(ncount).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(ncount).Appearance.TextHAlign = HAlign.Center
                ncount = ncount + 1
                .Rows(0).Cells(ncount).ValueList = DynamicsShared.VBUtils_class.SetDropdownList(ControlContext.pint(1).SurfT(1))
                .Rows(0).Cells(ncount).Value = ControlContext.pint(1).SurfT(1).Units("CurrentUnits")
                .Rows(0).Cells(ncount).Style = ColumnStyle.DropDownList
                .Rows(0).Cells(ncount).Appearance.BackColor = SystemColors.Control
                .Rows(0).Cells(ncount).Appearance.TextHAlign = HAlign.Center
            End If
            .Rows.FixedRows.Add(.Rows(0))
            .Rows(0).Fixed = True
            For i = 0 To .DisplayLayout.Bands(0).Columns.Count - 1
                .Rows(0).Cells(i).Appearance.BackColor = SystemColors.Control
            Next
        End With
        Bind_Properties()
    End Sub
    ''' <summary>
    ''' Reads each value straight from ControlContext.pint(1) instead of from cpipe, with the same i
    ''' - 1 point mapping and four-decimal format for every column.
    ''' </summary>
    Private Sub Bind_Properties()
        With UltraGrid_Properties
            Dim i As Int32
            For i = 1 To iNumPoints - 1
                ' Reset for each row; the column walk repeats the conditions used in
                ' initProperties.
                Dim ncount As Integer = 1
                .Rows(i).Cells(ncount).Style = ColumnStyle.Default
                .Rows(i).Cells(ncount).Value = VBUtils_class.FormatAsString(ControlContext.pint(1).rhom(i - 1).value(.Rows(0).Cells(ncount).Text), "#0.0000")
                .Rows(i).Cells(ncount).Activation = Activation.NoEdit

                ControlContext.pint(1).rhom(i - 1).Units = .Rows(0).Cells(ncount).Text
                If twophase Then
                    ncount = ncount + 1
                    .Rows(i).Cells(ncount).Style = ColumnStyle.Default
                    .Rows(i).Cells(ncount).Value = VBUtils_class.FormatAsString(ControlContext.pint(1).rhoml(i - 1).value(.Rows(0).Cells(ncount).Text), "#0.0000")
                    .Rows(i).Cells(ncount).Activation = Activation.NoEdit
                    ControlContext.pint(1).rhoml(i - 1).Units = .Rows(0).Cells(ncount).Text
                    ncount = ncount + 1
                    .Rows(i).Cells(ncount).Style = ColumnStyle.Default
                    .Rows(i).Cells(ncount).Value = VBUtils_class.FormatAsString(ControlContext.pint(1).rhomv(i - 1).value(.Rows(0).Cells(ncount).Text), "#0.0000")
                    .Rows(i).Cells(ncount).Activation = Activation.NoEdit
                    ControlContext.pint(1).rhomv(i - 1).Units = .Rows(0).Cells(ncount).Text
                End If
                If Not vaponly Then
                    ncount = ncount + 1
                    .Rows(i).Cells(ncount).Style = ColumnStyle.Default
                    .Rows(i).Cells(ncount).Value = VBUtils_class.FormatAsString(ControlContext.pint(1).viscl(i - 1).value(.Rows(0).Cells(ncount).Text), "#0.0000")
                    .Rows(i).Cells(ncount).Activation = Activation.NoEdit
                    ControlContext.pint(1).viscl(i - 1).Units = .Rows(0).Cells(ncount).Text
                    ncount = ncount + 1
                    .Rows(i).Cells(ncount).Style = ColumnStyle.Default
                    .Rows(i).Cells(ncount).Value = VBUtils_class.FormatAsString(ControlContext.pint(1).SurfT(i - 1).value(.Rows(0).Cells(ncount).Text), "#0.0000")
                    .Rows(i).Cells(ncount).Activation = Activation.NoEdit
                    ControlContext.pint(1).SurfT(i - 1).Units = .Rows(0).Cells(ncount).Text
                End If
            Next i
        End With
    End Sub
#End Region

#Region "Other Functions"
    ''' <summary>
    ''' A change in an editable cell, which here means a unit in row 0, rebinds the grid at once
    ''' instead of waiting for the timer.
    ''' </summary>
    Private Sub UltraGrid_General_CellChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_General.CellChange
        Bind_General()
    End Sub
    Private Sub UltraGrid_Velocity_CellChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Velocity.CellChange
        ' Same instant rebind for the velocity grid; only values change, and the columns stay as
        ' initVelocity built them.
        Bind_Velocity()
    End Sub
    Private Sub UltraGrid_Properties_CellChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Properties.CellChange
        ' Same for the properties grid, whose column walk in Bind_Properties depends on the
        ' current phase flags.
        Bind_Properties()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' SourceControl is the grid the menu was opened over, so this one handler copies from
        ' whichever grid the menu is attached to.
        Dim clickedItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim menu As ContextMenuStrip = clickedItem.Owner
        Dim grid As UltraGrid = CType(menu.SourceControl, UltraGrid)
        VBUtils_class.Grid_CopyHander(grid)
    End Sub
    Private Sub UltraGrid_General_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_General.ClickCell
        ' A click on the top-left cell, the "Variables" label of the unit row, selects every cell
        ' of the grid, for example before copying.
        If e.Cell.Row.Index = 0 And e.Cell.Column.Index = 0 Then
            PipeRes.Grid_SelectAllCells(UltraGrid_General)
        End If
    End Sub
    Private Sub UltraGrid_Velocity_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_Velocity.ClickCell
        If e.Cell.Row.Index = 0 And e.Cell.Column.Index = 0 Then
            PipeRes.Grid_SelectAllCells(UltraGrid_Velocity)
        End If
    End Sub
    Private Sub UltraGrid_Properties_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_Properties.ClickCell
        ' For the properties grid the timer is paused during the selection and then restarted,
        ' which also pushes the next rebuild 5 s after the click.
        tmrResult.Stop()
        If e.Cell.Row.Index = 0 And e.Cell.Column.Index = 0 Then
            PipeRes.Grid_SelectAllCells(UltraGrid_Properties)
        End If
        tmrResult.Start()

    End Sub
    ''' <summary>
    ''' This is also the first refresh, called from UserControl_Show. tmrResult is not enabled in
    ''' the designer, so this call is what starts the 5 s cycle. Stopping before the rebuild and
    ''' starting after it makes the next tick fall 5 s after the rebuild ends. An error in the
    ''' rebuild is dropped, as in UserControl_Show, so the timer still starts and the next tick
    ''' builds the tables again.
    ''' </summary>
    Private Sub UpdateValue() Handles tmrResult.Tick
        On Error Resume Next
        tmrResult.Stop()
        Predefine_table()
        tmrResult.Start()

    End Sub
    Private Sub Grid_BeforeCellListDropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_General.BeforeCellListDropDown, UltraGrid_Velocity.BeforeCellListDropDown, UltraGrid_Properties.BeforeCellListDropDown
        ' While a unit list is open the timer is stopped, so a tick cannot rebuild the grid and
        ' reset the data source under the open list. The close-up handler below starts it again.
        tmrResult.Stop()
    End Sub
    Private Sub Grid_AfterCellListCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_General.AfterCellListCloseUp, UltraGrid_Velocity.AfterCellListCloseUp, UltraGrid_Properties.AfterCellListCloseUp
        tmrResult.Start()
    End Sub
    ''' <summary>
    ''' Stops the refresh cycle when the control is hidden. Becoming visible again does not restart
    ''' the timer in this handler.
    ''' </summary>
    Private Sub Frm_Close() Handles Me.VisibleChanged
        If Me.Visible = False Then
            tmrResult.Stop()
        End If
    End Sub


#End Region

End Class
