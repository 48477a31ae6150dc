Imports SimulationHost

''' <summary>
''' Each test loads pipe.sim with whole lines swapped in pairs by Load, opens the Pipeconf form on
''' its block, and drives the Initialize button through Initialize below.
''' </summary>
Public Class InitializeTests

    Private Shared Function Document(ParamArray changes() As String) As SimDocument
        Return Load("pipe.sim", changes)
    End Function

    ''' <summary>
    ''' Messages wraps Answering so that console output is captured across the whole click,
    ''' including while dialogs are open. The dialog texts come back as the result and the captured
    ''' output through the ByRef argument.
    ''' </summary>
    Private Shared Function Initialize(ByVal form As ADPChangers.Pipeconf, ByVal answer As Func(Of Form, DialogResult), ByRef output As String) As List(Of String)
        Dim texts As List(Of String) = Nothing
        output = Messages(Sub() texts = Answering(Sub() form.cmdInitial.PerformClick(), answer))
        Return texts
    End Function

    <Fact>
    Public Sub StagedRunSeedsTheTwoPhasePipeAndResetsTheSpecs()
        ' Each pair re-expresses a value in another unit: 55 C is written as 328.15 K and 10.5 bar
        ' as 1050 kPa. The later checks read the values back in C and bar, so they only pass if
        ' the unit conversion is applied along the way.
        Dim doc = Document("Flash1.pflash2_instant(1).T | 55 | C", "Flash1.pflash2_instant(1).T | 328.15 | K",
                          "Flash1.pflash2_instant(1).P | 10.5 | bar", "Flash1.pflash2_instant(1).P | 1050 | kPa",
                          "Pipe1.pint(1).vell_(0) | 4.0 | m/s", "Pipe1.pint(1).vell_(0) | 4.0 | ft/s",
                          "Pipe1.pint(1).Fv_(0) | 0.0 | kmol/hr", "Pipe1.pint(1).Fv_(0) | 0.0 | kmol/s",
                          "Pipe1.pint(1).mv_(1) | 0.0 | kg", "Pipe1.pint(1).mv_(1) | 0.0 | lb")
        Dim block As Object = doc.Block
        Dim form As ADPChangers.Pipeconf = Open(doc, "ADPChangers38_0.PipeConf")
        Dim output As String = Nothing
        Dim dialogs = Initialize(form, Function(d) DialogResult.OK, output)
        ' Every dialog is answered OK, but a clean staged run must not show any.
        Assert.Empty(dialogs)
        Assert.Equal("Initialization run succeeded", form.lblrunstat.Text)
        For Each stage In {"Stage1", "Stage2", "Stage3", "Stage4"}
            Assert.Contains("Pipe Pipe1 " & stage & " convergence:", output)
        Next
        Assert.Equal(5, doc.Application.Simulation.Runs)
        Assert.Equal("Initialization", doc.Application.Simulation.RunMode)
        ' After the run, Init is back at "No" and momcalc is left at "Two Phase". S2.F and S3.p
        ' below hold their specs again.
        Assert.Equal("No", block.Init.value)
        Assert.Equal("Two Phase", block.momcalc.value)
        Dim flowsheet = doc.Flowsheet
        Assert.Equal("Free", flowsheet.Resolve("S2.F").spec)
        Assert.Equal("Fixed", flowsheet.Resolve("S3.p").spec)
        Dim pint As Object = block.pint(1)
        ' Each of the five points of the first pipe interval carries the flash's temperature,
        ' pressure and methane fraction. The phase velocities equal the mixture velocity, and the
        ' flow splits by vapour fraction: with F of 2 kmol/s and vf of 0.25, Fv is 0.5 and Fl is
        ' 1.5.
        For k As Integer = 0 To 4
            Assert.Equal(55.0, CDbl(pint.pflash2_(k).T.value("C")), 6)
            Assert.Equal(10.5, CDbl(pint.pflash2_(k).P.value("bar")), 6)
            Assert.Equal(0.95, pint.pflash2_(k).y("METHANE").value)
            Assert.Equal(pint.vel_(k).value("m/s"), pint.velv_(k).value("m/s"), 9)
            Assert.Equal(pint.vel_(k).value("m/s"), pint.vell_(k).value("m/s"), 9)
            Assert.Equal(pint.F_(k).value("kmol/s") * pint.vf_(k).value, pint.Fv_(k).value("kmol/s"), 9)
            Assert.Equal(pint.F_(k).value("kmol/s") * (1 - pint.vf_(k).value), pint.Fl_(k).value("kmol/s"), 9)
        Next
        For i As Integer = 1 To 3
            ' The vapour mass share is vf times mwv over mw; for example, 0.5 × 16 / 20 gives 0.4.
            ' Momentum is split by that mass share, while the holdup M is split by vf alone.
            Dim massShare As Double = pint.vf_(i).value * pint.mwv_(i).value / pint.mw_(i).value
            Assert.Equal(pint.mom_(i).value * massShare, pint.momv_(i).value, 9)
            Assert.Equal(pint.mom_(i).value * (1 - massShare), pint.moml_(i).value, 9)
            Assert.Equal(pint.M_(i).value("kg") * pint.vf_(i).value, pint.mv_(i).value("kg"), 9)
            Assert.Equal(pint.M_(i).value("kg") * (1 - pint.vf_(i).value), pint.ml_(i).value("kg"), 9)
        Next
        ' The first point's vapour momentum is expected to stay at exactly zero.
        Assert.Equal(0.0, pint.momv_(0).value)
    End Sub

    <Fact>
    Public Sub RefusalsLeaveTheBlockAsItWas()
        Dim output As String = Nothing
        ' Raising Degrees from 0 to 2 makes the simulation non-square, which the status label and
        ' the output both report.
        Dim doc = Document("simulation | Degrees | 0", "simulation | Degrees | 2")
        Dim form As ADPChangers.Pipeconf = Open(doc, "ADPChangers38_0.PipeConf")
        Initialize(form, Function(d) DialogResult.OK, output)
        Assert.Equal("Simulation not square", form.lblrunstat.Text)
        Assert.Contains("Simulation not square", output)

        doc = Document("Pipe1.pipmeth | Integrate | | | Integrate;Const-dp-dl", "Pipe1.pipmeth | Const-dp-dl | | | Integrate;Const-dp-dl")
        form = Open(doc, "ADPChangers38_0.PipeConf")
        Assert.Equal({"Can only initialize pipe with Solution method Momentum"}, Initialize(form, Function(d) DialogResult.OK, output))

        ' Restricting the flash to Liquid-Only leads the form to ask for an upstream block.
        ' Cancelling that dialog gives "Pipe Initialization" as its text, because DialogText falls
        ' back to the caption.
        doc = Document("Flash1.ValidPhases | Vapor-Liquid | | | Vapor-Only;Liquid-Only;Vapor-Liquid;Vapor-Liquid-Liquid", "Flash1.ValidPhases | Liquid-Only | | | Vapor-Only;Liquid-Only;Vapor-Liquid;Vapor-Liquid-Liquid")
        form = Open(doc, "ADPChangers38_0.PipeConf")
        Dim dialogs = Initialize(form, Function(d)
                                           DirectCast(d, ADPChangers.formUpstreamBlockName).cmdCancel.PerformClick()
                                           Return DialogResult.Cancel
                                       End Function, output)
        Assert.Equal({"Pipe Initialization"}, dialogs)
        Assert.Equal("Unable to locate upstream block for initialization", form.lblrunstat.Text)
        Assert.Equal("Two Phase", CObj(doc.Block).momcalc.value)

        ' S3 now leads from Pipe1 into Flash1, so the pipe has a block after it. Answering No to
        ' the warning must run nothing and must leave both the specs and momcalc untouched.
        doc = Document("stream | S3 | MaterialStream | Pipe1 | -", "stream | S3 | MaterialStream | Pipe1 | Flash1")
        form = Open(doc, "ADPChangers38_0.PipeConf")
        dialogs = Initialize(form, Function(d) DialogResult.No, output)
        Assert.StartsWith("Warning: Block is not last in line.", dialogs.Single())
        Assert.Equal("", form.lblrunstat.Text)
        Assert.Equal(0, doc.Application.Simulation.Runs)
        Assert.Equal("Free", doc.Flowsheet.Resolve("S2.F").spec)
        Assert.Equal("Two Phase", CObj(doc.Block).momcalc.value)

        ' With Successful set to 0, the first stage fails. Init is set to Stage3 beforehand so
        ' that the reset to "No" is visible in the result.
        doc = Document("simulation | Successful | 1", "simulation | Successful | 0")
        form = Open(doc, "ADPChangers38_0.PipeConf")
        CObj(doc.Block).Init.value = "Stage3"
        Initialize(form, Function(d) DialogResult.OK, output)
        Assert.Equal("Initialization run failed at stage1", form.lblrunstat.Text)
        Assert.Contains("Initialization run failed at stage1", output)
        Assert.Equal("No", CObj(doc.Block).Init.value)
        Assert.Equal("Two Phase", CObj(doc.Block).momcalc.value)
        Assert.Equal("Free", doc.Flowsheet.Resolve("S2.F").spec)
        Assert.Equal("Fixed", doc.Flowsheet.Resolve("S3.p").spec)
    End Sub

    <Fact>
    Public Sub UpstreamBlockNamedInTheDialogGivesTheFlash()
        ' S2 loses its source block. Its F and p lines are replaced by FlowBasis and fr, so the
        ' dialog's name has to lead to Flash1 and the spec of fr is what gets freed and restored.
        Dim doc = Document("stream | S2 | MaterialStream | Flash1 | Pipe1", "stream | S2 | MaterialStream | - | Pipe1",
                           "S2.F | 400 | kmol/hr | Free", "S2.FlowBasis | Mole | | | Mass;Mole", "S2.p | 10 | bar | Free", "S2.fr | 400 | kmol/hr | Free")
        Dim form As ADPChangers.Pipeconf = Open(doc, "ADPChangers38_0.PipeConf")
        Dim output As String = Nothing
        Initialize(form, Function(d)
                             Dim dialog = DirectCast(d, ADPChangers.formUpstreamBlockName)
                             ' The label must not overlap the text box it names.
                             Assert.False(dialog.lblBlockName.Bounds.IntersectsWith(dialog.txtBlockName.Bounds))
                             Type(dialog.txtBlockName, "Flash1")
                             Click(dialog.cmdOK)
                             Return DialogResult.OK
                         End Function, output)
        Assert.Equal("Initialization run succeeded", form.lblrunstat.Text)
        Assert.Equal(55.0, CDbl(CObj(doc.Block).pint(1).pflash2_(4).T.value("C")), 6)
        Assert.Equal("Free", doc.Flowsheet.Resolve("S2.fr").spec)
    End Sub

End Class
