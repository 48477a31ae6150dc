Imports SimulationHost

''' <summary>
''' xUnit builds a new instance for each test, so every test gets a freshly loaded pipe3.sim
''' document and its own block.
''' </summary>
Public Class PipeConf3Tests

    Private ReadOnly document As SimDocument = Load("pipe3.sim")
    Private ReadOnly block As Object = document.Block

    Private Function OpenForm() As ADPChangers.Pipeconf3
        Return Harness.Open(document, "ADPChangers38_0.PipeConf3")
    End Function

    <Fact>
    Public Sub OpensWithTheBlocksValuesInTheirUnits()
        Dim form = OpenForm()
        ' The window caption carries the block name, and each box shows the block's value
        ' formatted in its unit.
        Assert.Equal("Pipe Configure : Pipe3", form.FindForm().Text)
        Assert.Equal("100.0", form.txtLength.Text)
        Assert.Equal({"mm", "5.0"}, {form.cboDiaPartUOM.Text, form.txtDiaPart.Text})
        Assert.Equal("0.4", form.txtVoidage.Text)
        Assert.Equal("25.0", form.txtT_amb_in.Text)
        Assert.Equal({"Separated", "Dynamic", "UBFD2", "Thermal"}, {form.cboflowtyp.Text, form.cbomomtype.Text, form.cboDiscMeth.Text, form.cboHeatOpt.Text})
        Assert.Equal(0, form.sstabconfigure.SelectedIndex)
        Assert.False(form.chkPackedBed.Checked)

        ' A document whose pipmeth is Other makes the form report the unknown model when it opens.
        ' It reports it again when the second tab is clicked, yet that tab is still selected.
        Dim other = Load("pipe3.sim", "Pipe3.pipmeth | Integrate | | | Integrate;Const-dp-dl", "Pipe3.pipmeth | Other | | | Integrate;Const-dp-dl;Other")
        Assert.Contains("Unknown pipe model: Other", Answering(Sub() form = Harness.Open(other, "ADPChangers38_0.PipeConf3"), Function(d) DialogResult.OK))
        Dim sizing As Drawing.Rectangle = form.sstabconfigure.GetTabRect(1)
        Assert.Equal({"Unknown pipe model: Other"}, Answering(Sub() Press(form.sstabconfigure, New Drawing.Point(sizing.X + sizing.Width \ 2, sizing.Y + sizing.Height \ 2)), Function(d) DialogResult.OK))
        Assert.Equal(1, form.sstabconfigure.SelectedIndex)
    End Sub

    <Fact>
    Public Sub FillingTheFormWritesNoFrictionTypeBack()
        ' Ergun is set without PackedBed. Opening the form must show it as it is, with no refusal
        ' dialog and no write back to the block.
        block.Frictyp.value = "Ergun"
        Dim form As ADPChangers.Pipeconf3 = Nothing
        Assert.Empty(Answering(Sub() form = OpenForm(), Function(d) DialogResult.OK))
        Assert.Equal("Ergun", block.Frictyp.value)
        Assert.Equal("Ergun", form.cbofrictyp.Text)
    End Sub

    <Fact>
    Public Sub OptionCombosWriteTheBlockAndTheTabsFollow()
        Dim form = OpenForm()
        block.FlashInitRequired.value = "No"
        ' Choosing Const-dp-dl also sets FlashInitRequired to Yes and takes the fifth tab out.
        ' Choosing Integrate puts that same page back at index 4.
        form.cboPipMeth.SelectedItem = "Const-dp-dl"
        Assert.Equal({"Const-dp-dl", "Yes"}, {block.pipmeth.value, block.FlashInitRequired.value})
        Assert.DoesNotContain(form._sstabconfigure_TabPage4, form.sstabconfigure.TabPages.Cast(Of TabPage))
        Assert.False(form.Txtnpts.Enabled)
        Assert.False(form.chkChokingCalc.Enabled)
        Assert.True(form.ChkPFReffect.Enabled)
        form.cboPipMeth.SelectedItem = "Integrate"
        Assert.Same(form._sstabconfigure_TabPage4, form.sstabconfigure.TabPages(4))
        Assert.True(form.cbohldtyp.Enabled)
        ' Homogeneous flow disables the holdup choice, and Liquid-Only disables the flow type.
        form.cboflowtyp.SelectedItem = "Homogeneous"
        Assert.Equal("Homogeneous", block.flowtyp.value)
        Assert.False(form.cbohldtyp.Enabled)
        form.cboValidPhases.SelectedItem = "Liquid-Only"
        Assert.Equal("Liquid-Only", block.ValidPhases.value)
        Assert.False(form.cboflowtyp.Enabled)
        ' These combos are set while disabled, and their writes must survive the component-list
        ' change that follows.
        form.cbomomtype.SelectedItem = "Static"
        form.cbohldtyp.SelectedItem = "Hughmark"
        form.cboComponentList.SelectedItem = "Type1"
        Assert.Equal({"Static", "Hughmark"}, {block.momtyp.value, block.hldtyp.value})
    End Sub

    <Fact>
    Public Sub HeatTabShowsAndGreysByTheHeatOption()
        Dim form = OpenForm()
        ' The heat tab sits at index 3. The heat-flux box stays grey until QFluxSpec becomes Yes,
        ' and equipment heat capacity hides the overall coefficient box.
        form.sstabconfigure.SelectedIndex = 3
        Assert.True(form.txtuht.Enabled)
        Assert.False(form.txtQ_Flux_l.Enabled)
        Click(form.chkHeatFlux)
        Assert.Equal("Yes", block.QFluxSpec.value)
        Assert.True(form.txtQ_Flux_l.Enabled)
        Click(form.chkEHT)
        Assert.Equal("Yes", block.EqHeatCap.value)
        Assert.True(form.txtMass_eqp.Enabled)
        Assert.False(form.txtuht.Visible)
        ' Adiabatic disables both the ambient temperature and the equipment mass.
        form.cboHeatOpt.SelectedItem = "Adiabatic"
        Assert.Equal("Adiabatic", block.HeatOpt.value)
        Assert.False(form.txtT_amb_in.Enabled)
        Assert.False(form.txtMass_eqp.Enabled)
    End Sub

    <Fact>
    Public Sub UnitCombosShowTheValueInTheChosenUnit()
        Dim form = OpenForm()
        ' Switching a unit combo re-renders the same stored value. For example, 5 mm becomes 5 /
        ' 25.4 = 0.1968504 in, and 68.0 F corresponds to 20 C. The final check shows the stored
        ' value is unchanged.
        form.cboDiaPartUOM.SelectedItem = "in"
        Assert.Equal("0.1968504", form.txtDiaPart.Text)
        form.cboT_amb_outuom.SelectedItem = "F"
        Assert.Equal("68.0", form.txtT_amb_out.Text)
        form.cboQ_Flux_luom.SelectedItem = "kW/m2"
        Assert.Equal("0.1", form.txtQ_Flux_l.Text)
        form.cboWallHTC.SelectedItem = "kW/m2/K"
        Assert.Equal("0.05", form.txtWallHTC.Text)
        Assert.Equal(5.0, block.dia_part.value("mm"))
    End Sub

    <Fact>
    Public Sub NumberBoxesStoreInTheShownUnitAndRefuseLetters()
        Dim form = OpenForm()
        ' Packed bed enables the particle diameter. The q is refused and Enter commits 0.8 cm,
        ' which is 8 mm.
        Click(form.chkPackedBed)
        form.cboDiaPartUOM.SelectedItem = "cm"
        Type(form.txtDiaPart, "0.8q" & vbCr)
        Assert.Equal(8.0, CDbl(block.dia_part.value("mm")), 6)
        ' Escape discards the typed 7 and puts back the committed text.
        Type(form.txtDiaPart, "7" & ChrW(27))
        Assert.Equal("0.8", form.txtDiaPart.Text)
        Type(form.txtVoidage, "0.35")
        Leave(form.txtVoidage)
        Assert.Equal(0.35, block.Voidage.value)
        ' A results form opened on the same document shows the new point count only after its
        ' timer ticks. Eight segments give a spacing preference of 1/8 = 0.125, and the last two
        ' rows are "7" and "Outlet".
        Dim results As ADPChangers.PipeRes3 = Harness.Open(document, "ADPChangers38_0.PipeRes3")
        Type(form.Txtnpts, "8")
        Leave(form.Txtnpts)
        Assert.Equal(8.0, block.NPTS.value)
        Assert.Equal(0.125, block.pint(1).XLen.SpacingPreference.value)
        Tick(results.tmrResult)
        Assert.Equal({"7", "Outlet"}, results.UltraGrid_General.Rows.Skip(8).Select(Function(r) r.Cells(0).Text))
        Assert.Equal("9.000", results.UltraGrid_General.Rows(9).Cells(1).Text)
        ' Leaving the box after only a unit change must keep the stored roughness at 0.05 mm to 12
        ' decimals.
        form.cboruffuom.SelectedItem = "in"
        Leave(form.txtruff)
        Assert.Equal(0.05, CDbl(block.roughness.value("mm")), 12)
    End Sub

    <Fact>
    Public Sub YesNoBoxesFittingsAndConnection()
        Dim form = OpenForm()
        ' Each click toggles a Yes/No variable from its loaded state. Here chkdiamconst and
        ' ChkAmbQ start at Yes.
        Click(form.chkChokingCalc)
        Assert.Equal("Yes", block.ChokingCalc.value)
        Click(form.chkdiamconst)
        Assert.Equal("No", block.DiameterConstant.value)
        Click(form.ChkAmbQ)
        Assert.Equal("No", block.htspec.value)
        Click(form.chkVapVisc)
        Assert.Equal("Yes", block.pint(1).propuser_Vapvisc.value)
        Click(form.ChkPFReffect)
        Assert.Equal("Yes", block.pcdp(1).PFReffect.value)
        ' One up-arrow click on each spinner gives 2 branch tees and 1 straight tee.
        ClickUpArrow(form.cbobtee)
        ClickUpArrow(form.cbostee)
        Assert.Equal({2.0, 1.0}, {block.brchteeno.value, block.strteeno.value})
        Click(form.optscrewed)
        Assert.Equal("Screwed", block.Fitconnect.value)
        ' The fittings tab is at index 2. Turning FitCalc off greys the fitting counts.
        form.sstabconfigure.SelectedIndex = 2
        Click(form.chkFitCalc)
        Assert.Equal("No", block.FitCalc.value)
        Assert.False(form.cboelbow.Enabled)
    End Sub

    <Fact>
    Public Sub PackedBedTakesErgunAndErgunNeedsPackedBed()
        Dim form = OpenForm()
        Assert.False(form.txtVoidage.Enabled)
        ' Checking Packed Bed forces Ergun and locks the friction combo. Unchecking it falls back
        ' to Beggs-Brill.
        Click(form.chkPackedBed)
        Assert.Equal({"Yes", "Ergun"}, {block.PackedBed.value, block.Frictyp.value})
        Assert.True(form.txtVoidage.Enabled)
        Assert.True(form.cboDiaPartUOM.Enabled)
        Assert.False(form.cbofrictyp.Enabled)
        Assert.Equal("Ergun", form.cbofrictyp.Text)
        Click(form.chkPackedBed)
        Assert.Equal({"No", "Beggs-Brill"}, {block.PackedBed.value, block.Frictyp.value})
        Assert.True(form.cbofrictyp.Enabled)

        ' Picking Ergun without a packed bed is refused with a dialog. The combo and the block
        ' both keep Beggs-Brill, while Darcy is accepted.
        Dim texts = Answering(Sub() form.cbofrictyp.SelectedItem = "Ergun", Function(d) DialogResult.OK)
        Assert.Equal({"Ergun equation cannot be used unless Packed Bed is checked"}, texts)
        Assert.Equal("Beggs-Brill", form.cbofrictyp.Text)
        Assert.Equal("Beggs-Brill", block.Frictyp.value)
        form.cbofrictyp.SelectedItem = "Darcy"
        Assert.Equal("Darcy", block.Frictyp.value)
    End Sub

    <Fact>
    Public Sub UBFD4OnlyForMultiplesOf4Points()
        Dim form = OpenForm()
        ' UBFD4 needs a segment count divisible by 4, so 10 is refused and 12 is allowed. CFD2 has
        ' no such check.
        block.NPTS.value = 10
        Dim texts = Answering(Sub() form.cboDiscMeth.SelectedItem = "UBFD4", Function(d) DialogResult.OK)
        Assert.Equal({"UBFD4 is not allowed unless the number of segments is a multiple of 4"}, texts)
        Assert.Equal({"UBFD2", "UBFD2"}, {block.DiscMeth.value, form.cboDiscMeth.Text})
        block.NPTS.value = 12
        form.cboDiscMeth.SelectedItem = "UBFD4"
        Assert.Equal("UBFD4", block.DiscMeth.value)
        form.cboDiscMeth.SelectedItem = "CFD2"
        Assert.Equal("CFD2", block.DiscMeth.value)
    End Sub

    <Fact>
    Public Sub HelpDoubleClickReloadAndShutdown()
        Dim form = OpenForm()
        form.cmdhelp.PerformClick()
        block.Voidage.value = 0.5
        ' A double-click on the main frame reloads the boxes from the block, so a Voidage of 0.5
        ' set directly on the block appears.
        DoubleClick(form.FrmMain)
        Assert.Equal("0.5", form.txtVoidage.Text)
        ' The private Utils object is read through reflection so that its tab can be checked after
        ' the window closes.
        Dim utils As DynamicsShared.VBUtils_class = form.GetType().GetField("Utils", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
        form.FindForm().Close()
        Assert.Null(utils.MyTab)
    End Sub

    <Fact>
    Public Sub InitializeRunsWithFlashInitialization()
        Dim form = OpenForm()
        ' Pipeconf3 initializes in a single run rather than in stages, and it sets
        ' FlashInitRequired back to Yes.
        block.FlashInitRequired.value = "No"
        Dim output = Messages(Sub() form.cmdInitial.PerformClick())
        Assert.Contains("Pipe Pipe3 initialization:", output)
        Assert.Equal("Initialization run succeeded", form.lblrunstat.Text)
        Assert.Equal("Yes", block.FlashInitRequired.value)
        Assert.Equal("Initialization", document.Application.Simulation.RunMode)
        Assert.Equal(1, document.Application.Simulation.Runs)
    End Sub

    <Fact>
    Public Sub InitializeRefusals()
        Dim form = OpenForm()
        Dim simulation = document.Application.Simulation
        ' A non-square simulation is shown in yellow and a failed run in red. A non-Momentum
        ' method is refused by dialog; only the failed attempt counts as a run, so Runs ends at 1.
        simulation.Degrees = 1
        Dim output = Messages(Sub() form.cmdInitial.PerformClick())
        Assert.Equal("Simulation not square", form.lblrunstat.Text)
        Assert.Equal(Drawing.Color.Yellow, form.lblrunstat.ForeColor)
        Assert.Contains("Simulation not square", output)

        simulation.Degrees = 0
        simulation.Successful = 0
        output = Messages(Sub() form.cmdInitial.PerformClick())
        Assert.Equal("Initialization run failed", form.lblrunstat.Text)
        Assert.Equal(Drawing.Color.Red, form.lblrunstat.ForeColor)

        block.pipmeth.value = "Const-dp-dl"
        Dim texts = Answering(Sub() form.cmdInitial.PerformClick(), Function(d) DialogResult.OK)
        Assert.Equal({"Can only initialize pipe with Solution method Momentum"}, texts)
        Assert.Equal(1, simulation.Runs)
    End Sub

End Class
