Imports SimulationHost

Public Class PipeConfTests

    ''' <summary>
    ''' xUnit creates a new instance of the class for each Fact, so every test gets its own freshly
    ''' loaded pipe.sim and can change the block without affecting the other tests.
    ''' </summary>
    Private ReadOnly document As SimDocument = Load("pipe.sim")
    ''' <summary>
    ''' Typed as Object so that variables such as htopt or pint(1).viscA are reached by late
    ''' binding. Tests that set them before OpenForm control what the form reads when it loads.
    ''' </summary>
    Private ReadOnly block As Object = document.Block

    Private Function OpenForm() As ADPChangers.Pipeconf
        ' Opens the configure form by its registered name against this class's document, so edits
        ' made through the form land on the same block that the asserts read.
        Return Harness.Open(document, "ADPChangers38_0.PipeConf")
    End Function

    <Fact>
    Public Sub OpensWithTheBlocksValuesInTheirUnits()
        Dim form = OpenForm()
        Assert.Equal("Pipe Configure : Pipe1", form.FindForm().Text)
        Assert.Equal("100.0", form.txtLength.Text)
        Assert.Equal("m", form.cbolengthuom.Text)
        Assert.Contains("ft", form.cbolengthuom.Items.Cast(Of String))
        Assert.Equal("0.05", form.txtruff.Text)
        Assert.Equal({"Integrate", "Const-dp-dl"}, form.cboPipMeth.Items.Cast(Of String))
        Assert.Equal("Two Phase", form.cbomomcalc.Text)
        Assert.Equal({"Adiabatic", "Thermal"}, form.cbohtopt.Items.Cast(Of String))
        Assert.Equal(0, form.sstabconfigure.SelectedIndex)

        ' Loads a second copy of pipe.sim in which pipmeth is Other, a method outside the form's
        ' list. Answering replies OK to each dialog and returns the texts of the messages it
        ' answered.
        Dim other = Load("pipe.sim", "Pipe1.pipmeth | Integrate | | | Integrate;Const-dp-dl", "Pipe1.pipmeth | Other | | | Integrate;Const-dp-dl;Other")
        Assert.Contains("Unknown pipe model: Other", Answering(Sub() form = Harness.Open(other, "ADPChangers38_0.PipeConf"), Function(d) DialogResult.OK))
        ' The click point is the centre of tab 1, found by halving its rectangle with integer
        ' division, so Press lands on the tab header.
        Dim sizing As Drawing.Rectangle = form.sstabconfigure.GetTabRect(1)
        ' Selecting the tab shows the unknown-model message exactly once and still moves to tab 1.
        Assert.Equal({"Unknown pipe model: Other"}, Answering(Sub() Press(form.sstabconfigure, New Drawing.Point(sizing.X + sizing.Width \ 2, sizing.Y + sizing.Height \ 2)), Function(d) DialogResult.OK))
        Assert.Equal(1, form.sstabconfigure.SelectedIndex)
    End Sub

    <Fact>
    Public Sub HeatOptionComboOffersTheBlocksTemperatureProfile()
        ' A heat option that is not among the fixed entries is appended to the combo and shown as
        ' its current text.
        block.htopt.value = "Linear temperature profile"
        Dim form = OpenForm()
        Assert.Equal({"Adiabatic", "Thermal", "Linear temperature profile"}, form.cbohtopt.Items.Cast(Of String))
        Assert.Equal("Linear temperature profile", form.cbohtopt.Text)
    End Sub

    <Fact>
    Public Sub OptionCombosWriteTheBlockAndTabPage4FollowsTheMethod()
        block.pipmeth.value = "Const-dp-dl"
        Dim form = OpenForm()
        ' Under Const-dp-dl the fifth tab page is taken out, the point count is greyed and the PFR
        ' box stays enabled. Picking Integrate writes the block and puts the same page object back
        ' at index 4.
        Assert.DoesNotContain(form._sstabconfigure_TabPage4, form.sstabconfigure.TabPages.Cast(Of TabPage))
        Assert.False(form.Txtnpts.Enabled)
        Assert.True(form.ChkPFReffect.Enabled)
        form.cboPipMeth.SelectedItem = "Integrate"
        Assert.Equal("Integrate", block.pipmeth.value)
        Assert.Same(form._sstabconfigure_TabPage4, form.sstabconfigure.TabPages(4))
        ' The user liquid viscosity box is ticked before typing, and Enter commits the A
        ' coefficient to pint(1).viscA.
        Click(form.chkLiqVisc)
        Type(form.txtVisA, "2.5" & vbCr)
        Assert.Equal(2.5, block.pint(1).viscA.value)
        ' The combos that follow sit on tab 0, so the test switches back to it before using them.
        form.sstabconfigure.SelectedIndex = 0
        form.cbomomcalc.SelectedItem = "Separated"
        Assert.Equal("Separated", block.momcalc.value)
        ' Separated enables the holdup combo, while Vapor-Only phases grey the momentum combo.
        Assert.True(form.cbohldtyp.Enabled)
        form.cboValidPhases.SelectedItem = "Vapor-Only"
        Assert.Equal("Vapor-Only", block.ValidPhases.value)
        Assert.False(form.cbomomcalc.Enabled)
        form.cbofrictyp.SelectedItem = "Darcy"
        form.cbomomtype.SelectedItem = "Static"
        form.cbohldtyp.SelectedItem = "Hughmark"
        Assert.Equal({"Darcy", "Static", "Hughmark"}, {block.Frictyp.value, block.momtype.value, block.hldtyp.value})
    End Sub

    <Fact>
    Public Sub HeatTabShowsAndGreysByTheHeatOption()
        Dim form = OpenForm()
        form.sstabconfigure.SelectedIndex = 3
        Assert.True(form.txtuht.Visible)
        Assert.True(form.txtuht.Enabled)
        Assert.False(form.txtEnvHTC.Visible)
        ' Ticking chkEHT writes Yes to EqHeatCap and swaps txtuht for txtEnvHTC. Adiabatic then
        ' leaves the ambient temperature visible but disabled and greys the heat-flux box.
        Click(form.chkEHT)
        Assert.Equal("Yes", block.EqHeatCap.value)
        Assert.False(form.txtuht.Visible)
        Assert.True(form.txtEnvHTC.Enabled)
        form.cbohtopt.SelectedItem = "Adiabatic"
        Assert.Equal("Adiabatic", block.htopt.value)
        Assert.True(form.txttambin.Visible)
        Assert.False(form.txttambin.Enabled)
        Assert.False(form.chkHeatFlux.Enabled)
    End Sub

    <Fact>
    Public Sub UnitCombosShowTheValueInTheChosenUnit()
        Dim form = OpenForm()
        form.cbolengthuom.SelectedItem = "ft"
        ' 100 m shown in ft is 100 / 0.3048 = 328.0839895.
        Assert.Equal("328.0839895", form.txtLength.Text)
        form.cbotambinuom.SelectedItem = "K"
        Assert.Equal("298.15", form.txttambin.Text)
        form.sstabconfigure.SelectedIndex = 4
        ' The block holds 0.012 cP, which shows as 0.000012 in Pa.s.
        form.cboVapViscUOM.SelectedItem = "Pa.s"
        Assert.Equal("0.000012", form.txtVapVisc.Text)
        ' Unit choices only change what is displayed; the stored length stays 100 m.
        Assert.Equal(100.0, block.l.value("m"))
    End Sub

    <Fact>
    Public Sub ViscosityTabShowsTheVapourViscosity()
        Dim form = OpenForm()
        form.sstabconfigure.SelectedIndex = 4
        Assert.Equal("0.012", form.txtVapVisc.Text)
        Assert.Equal("1.2", form.txtVisA.Text)
    End Sub

    <Fact>
    Public Sub NumberBoxesStoreInTheShownUnitAndRefuseLetters()
        Dim form = OpenForm()
        form.cbolengthuom.SelectedItem = "ft"
        ' Letters are refused, so "5x0" enters 50 in the shown unit, ft. 50 × 0.3048 = 15.24 m is
        ' stored, and the box reformats to 50.0.
        Type(form.txtLength, "5x0" & vbCr)
        Assert.Equal(15.24, CDbl(block.l.value("m")), 6)
        Assert.Equal("50.0", form.txtLength.Text)
        ' Esc discards the typed 9, and after a backspace and leaving the box it still reads 50.0.
        Type(form.txtLength, "9" & ChrW(27))
        Assert.Equal("50.0", form.txtLength.Text)
        Type(form.txtLength, ChrW(8))
        Leave(form.txtLength)
        Assert.Equal("50.0", form.txtLength.Text)
        ' Leaving the box commits the value without Enter.
        Type(form.Txtnpts, "8")
        Leave(form.Txtnpts)
        Assert.Equal(8.0, block.NPTS.value)
        Dim results As ADPChangers.PipeRes = Harness.Open(document, "ADPChangers38_0.PipeRes")
        ' With NPTS at 8, the results grid holds 10 rows: the units row plus nine points from
        ' Inlet to Outlet.
        Assert.Equal(10, results.UltraGrid_General.Rows.Count)
        Type(form.txtMisc, "2.5")
        Leave(form.txtMisc)
        Assert.Equal(2.5, block.ldiam.value)
        Click(form.chkLiqVisc)
        Type(form.txtVisA, "3.5")
        Leave(form.txtVisA)
        Assert.Equal(3.5, block.pint(1).viscA.value)
        Click(form.chkVapVisc)
        ' Switching the vapour viscosity unit and leaving the box does not disturb the stored
        ' value. It still reads 0.012 cP to 12 decimals after the round trip.
        form.cboVapViscUOM.SelectedItem = "lb/ft/s"
        Leave(form.txtVapVisc)
        Assert.Equal(0.012, CDbl(block.pint(1).vapvisc.value("cP")), 12)
    End Sub

    <Fact>
    Public Sub YesNoBoxesWriteTheBlock()
        Dim form = OpenForm()
        ' Each Yes/No box flips its block string on every click. The diameter starts constant, and
        ' while it is No the outlet diameter on tab 1 is enabled.
        Click(form.chkdiamconst)
        Assert.Equal("No", block.DiameterConstant.value)
        form.sstabconfigure.SelectedIndex = 1
        Assert.True(form.txtdiamout.Enabled)
        Click(form.chkdiamconst)
        Assert.Equal("Yes", block.DiameterConstant.value)
        ' Going by the first click on each, FitCalc and htspec start at Yes and hflux starts at
        ' No.
        Click(form.chkFitCalc)
        Assert.Equal("No", block.FitCalc.value)
        Click(form.ChkAmbQ)
        Assert.Equal("No", block.htspec.value)
        Click(form.chkHeatFlux)
        Assert.Equal("Yes", block.hflux.value)
        Click(form.chkLiqVisc)
        Click(form.chkVapVisc)
        Assert.Equal({"Yes", "Yes"}, {block.pint(1).propuser_Liqvisc.value, block.pint(1).propuser_Vapvisc.value})
        ' PFReffect is written under pcdp(1), not on the block itself.
        Click(form.ChkPFReffect)
        Assert.Equal("Yes", block.pcdp(1).PFReffect.value)
    End Sub

    <Fact>
    Public Sub FittingCountsAndConnection()
        Dim form = OpenForm()
        ' The spin arrows, and text typed into the gate-valve combo's inner TextBox, all write the
        ' fitting counts to the block as numbers.
        ClickUpArrow(form.cbobtee)
        ClickUpArrow(form.cboelbow)
        Assert.Equal({2.0, 3.0}, {block.brchteeno.value, block.elbowno.value})
        Type(form.cbogvalve.Controls.OfType(Of TextBox).Single(), "5" & vbCr)
        Assert.Equal(5.0, block.gatvalno.value)
        ' The two option buttons write the connection strings Screwed and Flanged-Welded.
        Click(form.optscrewed)
        Assert.Equal("Screwed", block.Fitconnect.value)
        Click(form.optflange)
        Assert.Equal("Flanged-Welded", block.Fitconnect.value)
        form.sstabconfigure.SelectedIndex = 2
        Assert.True(form.cbobtee.Enabled)
        ' Clearing FitCalc greys the fitting counts and connection options on tab 2.
        Click(form.chkFitCalc)
        Assert.False(form.cbobtee.Enabled)
        Assert.False(form.optflange.Enabled)
    End Sub

    <Fact>
    Public Sub QrGridShowsADutyAPointInTheUnitOfRow0()
        ' Constant temperature swaps the single duty box for grdQr. Row 0 holds the unit and
        ' qr_(i) appears in row i + 1, so qr_(2) = 1.5 kW is in row 3.
        block.htopt.value = "Constant temperature"
        block.pint(1).qr_(2).value("kW") = 1.5
        Dim form = OpenForm()
        form.sstabconfigure.SelectedIndex = 3
        Assert.True(form.grdQr.Visible)
        Assert.False(form.txtQr.Visible)
        Assert.Equal(5, form.grdQr.Rows.Count)
        Assert.Equal("kW", form.grdQr.Rows(0).Cells(1).Text)
        Assert.Equal("1.5", form.grdQr.Rows(3).Cells(1).Text)
        ' Picking W in row 0 converts the duties shown, so 1.5 kW becomes 1500.0, and writes the
        ' unit back to the block variable.
        Pick(form.grdQr, 0, 1, "W")
        Assert.Equal("1500.0", form.grdQr.Rows(3).Cells(1).Text)
        Assert.Equal("W", block.pint(1).qr_(2).Units)
    End Sub

    <Fact>
    Public Sub HelpDoubleClickReloadAndShutdown()
        Dim form = OpenForm()
        form.cmdhelp.PerformClick()
        ' Double-clicking the frame rereads the block, so the 42 m set outside the form shows as
        ' 42.0.
        block.l.value("m") = 42
        DoubleClick(form.FrmMain)
        Assert.Equal("42.0", form.txtLength.Text)
        ' Utils is a private field, so reflection fetches it. Closing the form clears its MyTab
        ' and compset references.
        Dim utils As DynamicsShared.VBUtils_class = form.GetType().GetField("Utils", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
        form.FindForm().Close()
        Assert.Null(utils.MyTab)
        Assert.Null(utils.compset)
    End Sub

End Class
