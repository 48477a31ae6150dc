Imports Infragistics.Win.UltraWinGrid
Imports SimulationHost

Public Class PipeRes3Tests

    ''' <summary>
    ''' xUnit builds a fresh instance for each Fact, so each test works on its own copy of
    ''' pipe3.sim.
    ''' </summary>
    Private ReadOnly document As SimDocument = Load("pipe3.sim")
    Private ReadOnly block As Object = document.Block

    Private Function OpenForm() As ADPChangers.PipeRes3
        Return Harness.Open(document, "ADPChangers38_0.PipeRes3")
    End Function

    ''' <summary>
    ''' Pumps the message loop while sleeping in 20 ms slices, so the form's timer ticks can run on
    ''' this thread during the wait.
    ''' </summary>
    Private Shared Sub Wait(ByVal seconds As Double)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub OpensWithAProfileRowAPoint()
        Dim form = OpenForm()
        Assert.Equal("Pipe Results : Pipe3", form.FindForm().Text)
        Dim general = form.UltraGrid_General
        ' Row 0 holds units and the other rows are points from Inlet to Outlet. Pressure falls by
        ' 0.25 bar per row, from 10 to 9.
        Assert.Equal({"", "Inlet", "1", "2", "3", "Outlet"}, general.Rows.Select(Function(r) r.Cells(0).Text))
        Assert.Equal({"bar", "10.000", "9.750", "9.500", "9.250", "9.000"}, general.Rows.Select(Function(r) r.Cells(1).Text))
        Assert.Equal({"C", "50.0"}, {general.Rows(0).Cells(2).Text, general.Rows(1).Cells(2).Text})
        Assert.Equal({"Variables", "Liquid Velocity", "Vapor Velocity", "Slip"}, Captions(form.UltraGrid_Velocity))
        Assert.Equal("1.5000", form.UltraGrid_Velocity.Rows(1).Cells(3).Text)
        Dim velocity As DataGridView = form.UltraGrid_Velocity
        ' No velocity cell needs more width than its column has, so every value fits without
        ' clipping.
        For Each row As DataGridViewRow In velocity.Rows
            Assert.All(row.Cells.Cast(Of DataGridViewCell), Sub(cell) Assert.InRange(cell.PreferredSize.Width, 0, cell.OwningColumn.Width))
        Next
        Assert.Equal({"Variables", "Mixed Density", "Liquid Density", "Vapor Density", "Liquid Viscosity", "Surface Tension"}, Captions(form.UltraGrid_Properties))
        Assert.Equal("0.5500", form.UltraGrid_Properties.Rows(1).Cells(4).Text)
    End Sub

    <Fact>
    Public Sub ColumnsFollowTheFlowTypeAndPhases()
        ' In this form the velocity layout follows flowtyp, and Homogeneous leaves a single
        ' Velocity column.
        block.flowtyp.value = "Homogeneous"
        Dim form = OpenForm()
        Assert.Equal({"Variables", "Velocity"}, Captions(form.UltraGrid_Velocity))
        Assert.Equal("5.00", form.UltraGrid_Velocity.Rows(1).Cells(1).Text)

        Dim vapour As SimDocument = Load("pipe3.sim")
        ' Vapor-Only trims both grids to one value column. Liquid-Only keeps liquid viscosity and
        ' surface tension beside mixed density.
        CObj(vapour.Block).ValidPhases.value = "Vapor-Only"
        form = Harness.Open(vapour, "ADPChangers38_0.PipeRes3")
        Assert.Equal({"Variables", "Velocity"}, Captions(form.UltraGrid_Velocity))
        Assert.Equal({"Variables", "Mixed Density"}, Captions(form.UltraGrid_Properties))

        Dim liquid As SimDocument = Load("pipe3.sim")
        CObj(liquid.Block).ValidPhases.value = "Liquid-Only"
        form = Harness.Open(liquid, "ADPChangers38_0.PipeRes3")
        Assert.Equal({"Variables", "Mixed Density", "Liquid Viscosity", "Surface Tension"}, Captions(form.UltraGrid_Properties))

        Dim other As SimDocument = Load("pipe3.sim")
        ' Outside Integrate the tabs are hidden and the message box is shown instead.
        CObj(other.Block).pipmeth.value = "Const-dp-dl"
        form = Harness.Open(other, "ADPChangers38_0.PipeRes3")
        Assert.False(form.TabMain.Visible)
        Assert.True(form.RichTextBox1.Visible)
    End Sub

    <Fact>
    Public Sub UnitPickerChoiceOutlastsTheNextRefresh()
        Dim form = OpenForm()
        ' 10 bar is about 145.038 psi. The next timer tick keeps both the chosen unit and the
        ' converted values.
        Pick(form.UltraGrid_General, 0, 1, "psi")
        Assert.Equal("145.038", form.UltraGrid_General.Rows(1).Cells(1).Text)
        Tick(form.tmrResult)
        Assert.Equal({"psi", "145.038"}, {form.UltraGrid_General.Rows(0).Cells(1).Text, form.UltraGrid_General.Rows(1).Cells(1).Text})
    End Sub

    <Fact>
    Public Sub RefreshesEvery5SecondsUnlessAListIsOpenOrTheFormHidden()
        Dim form = OpenForm()
        Assert.True(form.tmrResult.Enabled)
        ' The timer stops while a grid drop-down is open and restarts when the list closes,
        ' whether with Esc or with Enter.
        Dim list = DropDown(form.UltraGrid_General, 0, 2)
        Assert.False(form.tmrResult.Enabled, "list open")
        Key(list, Keys.Escape)
        Assert.True(form.tmrResult.Enabled, "list closed with Esc")
        list = DropDown(form.UltraGrid_General, 0, 2)
        Key(list, Keys.Enter)
        Assert.True(form.tmrResult.Enabled, "list closed with Enter")
        ' Waiting 6.5 s covers at least one 5-second refresh, which picks up the new inlet
        ' temperature.
        block.pint(1).T(0).value("C") = 70
        Wait(6.5)
        Assert.Equal("70.0", form.UltraGrid_General.Rows(1).Cells(2).Text)

        ' Hiding the form stops the timer.
        form.Hide()
        Assert.False(form.tmrResult.Enabled, "hidden")

        ' NPTS is rewritten to 5 so the grids can't be built. A failed tick leaves the timer
        ' running, and once NPTS is back to 4 the next tick fills row 5, the Outlet.
        Dim unreadable As SimDocument = Load("pipe3.sim", "Pipe3.NPTS | 4", "Pipe3.NPTS | 5")
        form = Harness.Open(unreadable, "ADPChangers38_0.PipeRes3")
        Tick(form.tmrResult)
        Assert.True(form.tmrResult.Enabled, "builds failed")
        CObj(unreadable.Block).NPTS.value = 4
        Tick(form.tmrResult)
        Assert.Equal("0.5500", form.UltraGrid_Properties.Rows(5).Cells(4).Text)
    End Sub

    <Fact>
    Public Sub CopyAndSelectAll()
        Dim form = OpenForm()
        form.TabMain.SelectedIndex = 1
        Dim grid = form.UltraGrid_Velocity
        ' Clicking cell 0,0 and then right-clicking inside the grid leaves every row selected for
        ' Copy.
        ClickCell(grid, 0, 0)
        ClickCell(grid, 3, 2, MouseButtons.Right)
        form.CopyToolStripMenuItem.PerformClick()
        Dim lines = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
        ' The clipboard holds one tab-separated line per row with no trailing break. The Outlet
        ' slip of 1.4000 is 7.00 / 5.00.
        Assert.Equal(6, lines.Length)
        Assert.Equal("Outlet" & vbTab & "5.00" & vbTab & "7.00" & vbTab & "1.4000", lines(5))
    End Sub

End Class
