Imports Infragistics.Win.UltraWinGrid
Imports SimulationHost

Public Class PipeResTests

    ''' <summary>
    ''' A fresh instance per Fact gives each test its own pipe.sim.
    ''' </summary>
    Private ReadOnly document As SimDocument = Load("pipe.sim")
    Private ReadOnly block As Object = document.Block

    Private Function OpenForm() As ADPChangers.PipeRes
        Return Harness.Open(document, "ADPChangers38_0.PipeRes")
    End Function

    ''' <summary>
    ''' Collects one column's cell texts, units row first, so that whole columns can be compared as
    ''' arrays.
    ''' </summary>
    Private Shared Function Column(ByVal grid As UltraGrid, ByVal index As Integer) As String()
        Return grid.Rows.Select(Function(r) r.Cells(index).Text).ToArray()
    End Function

    <Fact>
    Public Sub OpensWithAProfileRowAPoint()
        Dim form = OpenForm()
        Assert.Equal("Pipe Results : Pipe1", form.FindForm().Text)
        ' Row 0 carries units, and the point rows run Inlet, 1 to 3, then Outlet.
        Assert.Equal({"", "Inlet", "1", "2", "3", "Outlet"}, Column(form.UltraGrid_General, 0))
        Assert.Equal({"bar", "10.000", "9.750", "9.500", "9.250", "9.000"}, Column(form.UltraGrid_General, 1))
        Assert.Equal("0.1886", form.UltraGrid_General.Rows(1).Cells(4).Text)
        Assert.Equal("0.90000", form.UltraGrid_General.Rows(1).Cells(5).Text)
        ' In this form, slip has its own tab apart from velocity.
        Assert.Equal({"General", "Velocity", "Slip", "Properties"}, form.tabPipRes.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        Assert.Equal({"Variables", "Liquid Velocity", "Vapor Velocity", "Slip"}, Captions(form.UltraGrid_Slip))
        Assert.Equal("1.5000", form.UltraGrid_Slip.Rows(1).Cells(3).Text)
        Assert.Equal({"Variables", "Mixed Density", "Liquid Density", "Vapor Density", "Liquid Viscosity", "Surface Tension"}, Captions(form.UltraGrid_Properties))
    End Sub

    <Fact>
    Public Sub OutsideIntegrateTheMessageShows()
        ' Any method other than Integrate hides FrmMain and shows a fixed message instead of the
        ' grids.
        block.pipmeth.value = "Const-dp-dl"
        Dim form = OpenForm()
        Assert.False(form.FrmMain.Visible)
        Assert.True(form.RichTextBox1.Visible)
        Assert.Equal("Profiles are only available when using the Integrate solution method", form.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub UnitPickerRereadsItsColumn()
        Dim form = OpenForm()
        ' Picking a unit converts the column, so 10 bar shows as about 145.038 psi. It also writes
        ' the unit to the block's pressure variables: p_(4), the last of the five points, now
        ' reads psi.
        Pick(form.UltraGrid_General, 0, 1, "psi")
        Assert.Equal("145.038", form.UltraGrid_General.Rows(1).Cells(1).Text)
        Assert.Equal("psi", block.pint(1).p_(4).Units)
        Pick(form.UltraGrid_Properties, 0, 1, "lb/ft3")
        Assert.Equal("4.9942", form.UltraGrid_Properties.Rows(1).Cells(1).Text)
    End Sub

    <Fact>
    Public Sub StepPauseAndRewindRefreshTheGrids()
        Dim conf As ADPChangers.Pipeconf = Harness.Open(document, "ADPChangers38_0.PipeConf")
        Dim form = OpenForm()
        block.pint(1).p_(0).value("bar") = 12
        ' Each hook refreshes the grids from the block: a run step, a pause, and a rewind or copy
        ' of values.
        document.Application.Simulation.Run(True)
        Assert.Equal("12.000", form.UltraGrid_General.Rows(1).Cells(1).Text)
        block.pint(1).T_(0).value("C") = 60
        form.OnRunPaused()
        Assert.Equal("60.0", form.UltraGrid_General.Rows(1).Cells(2).Text)
        block.pint(1).vell_(0).value("m/s") = 3
        form.OnRewindorCopyValues()
        Assert.Equal("3.00", form.UltraGrid_Velocity.Rows(1).Cells(1).Text)
        ' With NPTS at 6, a run rebuilds the grid to eight rows, with interior points numbered 1
        ' to 5 and Outlet in row 7.
        block.NPTS.value = 6
        document.Application.Simulation.Run(True)
        Assert.Equal({"5", "Outlet"}, Column(form.UltraGrid_General, 0).Skip(6))
        Assert.Equal("9.000", form.UltraGrid_General.Rows(7).Cells(1).Text)
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectedCellsOnTheClipboard()
        Dim form = OpenForm()
        Dim grid = form.UltraGrid_General
        ' Clicking cell 0,0 selects every cell, checked here at the last one, 5,5. The right-click
        ' then keeps that selection for the Copy item.
        ClickCell(grid, 0, 0)
        Assert.True(grid.Rows(5).Cells(5).Selected)
        ClickCell(grid, 3, 2, MouseButtons.Right)
        form.CopyToolStripMenuItem.PerformClick()
        Dim lines = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(6, lines.Length)
        Assert.Equal("Inlet" & vbTab & "10.000" & vbTab & "50.0" & vbTab & "2.00" & vbTab & "0.1886" & vbTab & "0.90000", lines(1))
    End Sub

    <Fact>
    Public Sub ColumnsFollowThePhasesAndSlipFollowsMomcalc()
        Dim form = OpenForm()
        ' OnStepComplete rereads momcalc. Homogeneous removes the Slip page, and Separated
        ' restores the same page object at index 2.
        block.momcalc.value = "Homogeneous"
        form.OnStepComplete()
        Assert.DoesNotContain(form._tabPipRes_TabPage2, form.tabPipRes.TabPages.Cast(Of TabPage))
        block.momcalc.value = "Separated"
        form.OnStepComplete()
        Assert.Same(form._tabPipRes_TabPage2, form.tabPipRes.TabPages(2))

        Dim vapour As SimDocument = Load("pipe.sim")
        CObj(vapour.Block).ValidPhases.value = "Vapor-Only"
        CObj(vapour.Block).momcalc.value = "Homogeneous"
        ' Vapor-Only combined with Homogeneous leaves one velocity column and one density column.
        form = Harness.Open(vapour, "ADPChangers38_0.PipeRes")
        Assert.Equal({"Variables", "Mixed Density"}, Captions(form.UltraGrid_Properties))
        Assert.Equal({"Variables", "Velocity"}, Captions(form.UltraGrid_Velocity))
        Assert.Equal("5.00", form.UltraGrid_Velocity.Rows(1).Cells(1).Text)

        Dim liquid As SimDocument = Load("pipe.sim")
        CObj(liquid.Block).ValidPhases.value = "Liquid-Only"
        ' Liquid-Only shows a single velocity in m/s and drops both the liquid and vapour density
        ' columns, so liquid viscosity moves to column 2.
        form = Harness.Open(liquid, "ADPChangers38_0.PipeRes")
        Assert.Equal({"Variables", "Velocity"}, Captions(form.UltraGrid_Velocity))
        Assert.Equal({"m/s", "5.00"}, {form.UltraGrid_Velocity.Rows(0).Cells(1).Text, form.UltraGrid_Velocity.Rows(1).Cells(1).Text})
        Assert.Equal({"Variables", "Mixed Density", "Liquid Viscosity", "Surface Tension"}, Captions(form.UltraGrid_Properties))
        Assert.Equal("0.5500", form.UltraGrid_Properties.Rows(1).Cells(2).Text)

        Dim homogeneous As SimDocument = Load("pipe.sim")
        ' The form is opened under Homogeneous, then momcalc is switched and a run is made. The
        ' velocity grid regains separate liquid and vapour columns and the Slip grid is filled.
        CObj(homogeneous.Block).momcalc.value = "Homogeneous"
        form = Harness.Open(homogeneous, "ADPChangers38_0.PipeRes")
        CObj(homogeneous.Block).momcalc.value = "Separated"
        homogeneous.Application.Simulation.Run(True)
        Assert.Equal({"Variables", "Liquid Velocity", "Vapor Velocity"}, Captions(form.UltraGrid_Velocity))
        Assert.Equal("1.5000", form.UltraGrid_Slip.Rows(1).Cells(3).Text)
    End Sub

End Class
