' Runs a staged initialization of a pipe block's simulation from a button click. It checks that
' the simulation is square and works out whether the pipe sits in the current flowsheet or inside
' a parent block, whose stream collection is then used for every search. For some phase choices it
' walks upstream to a source flash and copies it into the pipe's flash object at every
' discretization point. It then fixes an inlet flow or pressure, frees the outlet pressure and
' runs the solver with Init at Stage1, Stage2, Stage3 and then No. A two-phase pipe then gets
' phase splits seeded from the homogeneous solution and one more run, and the labels at the end
' restore specs, momentum method and displayed values.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports DynamicsShared

Partial Public Class Pipeconf
	Inherits UserControlBase


	''' <summary>
	''' Runs the staged start-up of this pipe. It only works for the "Integrate" method and for a
	''' square simulation. Every failure after the momentum switch passes through the labels at the
	''' end, so the momentum method, Init and the specs are put back.
	''' </summary>
	Private Sub cmdinitial_Click() Handles cmdInitial.Click
		' The three labels at the end are ordered so that an error falls through to Init being set
		' to No and then into the reset block. Earlier exits that jump straight to
		' cmdinitial_Reset leave Init as it was.
		On Error GoTo cmdinitial_Error

        Dim bSourceThreePhase As Boolean
        Dim onephase As Boolean

        Dim streams As Object
        Dim blk As Object
        Dim stream As Object
        Dim inletStream As Object
        Dim i As Short
        Dim bInletFound As Boolean
        Dim outletStream As Object
        Dim flowsheetOutlet As Object
        Dim ans As Short
        Dim phases As String
        Dim sourceFlash As Object
        Dim bSourceFound As Boolean
        Dim bExternalFlowsheet, bOutletFound As Boolean
        Dim upspec As Object
        Dim dnspec As Object
        Dim nnpts As Short
        Dim k As Short
        Dim parentBlock As Object
        Dim strPath As String
        Dim strParentPath, strBlocksPath As String

        Dim frm As New formUpstreamBlockName

        ' Any nonzero count of degrees of freedom, positive or negative, stops the run here,
        ' before any spec or momentum method has been touched, so nothing needs to be reset.
        If ControlContext.Application.Simulation.Degrees <> 0 Then
            lblrunstat.ForeColor = Color.yellow
            lblrunstat.Text = "Simulation not square"
            ControlContext.Application.msg("Simulation not square")
            Exit Sub
        End If

        ' blk starts as this pipe and is reused below as the cursor for both the upstream and the
        ' downstream walk, which is why it is set back to ControlContext before the second walk.
        blk = ControlContext
        strPath = blk.getpath
        ' Builds the quoted form BLOCKS("name"). For a block named P1 this is BLOCKS("P1"), and a
        ' path equal to either P1 or BLOCKS("P1"), ignoring case, counts as the top-level
        ' flowsheet.
        strBlocksPath = "BLOCKS(" & ControlChars.Quote & blk.Name & ControlChars.Quote & ")"
        If StrComp(strPath, blk.Name, vbTextCompare) = 0 Then                   'Control block in current flowsheet
            bExternalFlowsheet = False
        ElseIf StrComp(strPath, strBlocksPath, vbTextCompare) = 0 Then                             'Block in current flowsheet
            bExternalFlowsheet = False
        Else                                                                                     'Block in external flowsheet
            bExternalFlowsheet = True
            ' InStrRev returns the 1-based position of the last dot, so Substring(0, k - 1) keeps
            ' the text before it. For the path H1.P1, k is 3 and the parent path is H1, which is
            ' resolved to the block whose Streams are searched from then on.
            k = InStrRev(strPath, ".")
            strParentPath = strPath.Substring(0, k - 1)
            parentBlock = ControlContext.ActiveDocument.Flowsheet.resolve(strParentPath)
        End If

        ' Only the exact combo text "Integrate" runs the initialization. Any other text shows a
        ' message and leaves before anything is changed.
        Select Case cboPipMeth.Text
            Case "Integrate"
                '-------------------------------------------------------------------------------
                '           Initialize using Momentum Integration
                '-------------------------------------------------------------------------------
                lblrunstat.ForeColor = Color.Black
                lblrunstat.Text = "Setting-up..."
                lblrunstat.Refresh()
                If cboMomCalc.Text = "Two Phase" Then
                    ' Two-phase start-up runs all four stages as Homogeneous first. The two-phase
                    ' seeding after stage 4 builds on that solution, and an initialization that
                    ' ends before it puts Two Phase back at cmdinitial_Reset.
                    ControlContext.momcalc.value = "Homogeneous"
                    ' DoEvents lets the host process the switch to Homogeneous before the next
                    ' steps. onephase records the user's choice so that the two-phase seeding
                    ' after stage 4 runs only when it was False.
                    System.Windows.Forms.Application.DoEvents()
                    onephase = False
                Else
                    onephase = True
                End If

                'Set upstream block and relevant flash spec ...
                ' locate upstream
                If Len(cboValidPhases.Text) > 11 Then                                        'Initialize from Lv flash
                    i = 0
                    bSourceFound = False
                    ' Each pass finds the stream feeding the current block and steps to the block
                    ' that produces it. A feeding stream with no producer is a flowsheet feed and
                    ' becomes the source itself. i counts the steps and caps the walk at 100
                    ' passes.
                    Do
                        If bExternalFlowsheet Then
                            streams = parentBlock.Streams
                        Else
                            streams = ControlContext.ActiveDocument.Flowsheet.Streams
                        End If
                        ' The scan stops at the first stream whose output port belongs to the
                        ' current block, so for a block with several inlets only that first match
                        ' is followed upstream.
                        For Each stream In streams                          'Get upstream stream to the pipe ...
                            If stream.outputConnected <> 0 Then
                                If blk.Name = stream.OutputblockPort.Parent.Name Then
                                    Exit For
                                End If
                            End If
                        Next
                        If stream.inputconnected = 0 Then
                            '       .... leave loop
                            blk = stream
                            Exit Do     'This is a feed block so leave loop and set spec ...
                        Else
                            ' blk moves to the producing block, and its type is then tested as a
                            ' possible source.
                            blk = stream.InputblockPort.Parent
                        End If
                        i = i + 1

                        ' Listed unit types are accepted when their own ValidPhases text is longer
                        ' than 11 characters, or when the pipe's text is 11 or shorter. A valve
                        ' with "Vapor-Liquid" is accepted, radfrac is accepted in every case, and
                        ' unlisted types fall to Case Else, so the walk passes through them.
                        Select Case LCase(blk.TypeName)
                            Case "rcstr", "rcstr2", "rcstr3", "psv", "psv2", "pipe2", "burstingdisk", "expansion", "orifice", "deltap", "tvalve", "flash2", "flash3", "mixer", "valve"    'Run flash7 (L/V + sld)
                                phases = blk.ValidPhases.value
                                bSourceFound = (Len(phases) > 11) Or (Len(cboValidPhases.Text) <= 11)
                            Case "radfrac"
                                bSourceFound = True
                            Case "materialstream", "polymerstream"
                                ' Reaching a stream object ends the walk with bSourceFound still
                                ' False, which sends the user to the block picker below.
                                Exit Do                                                 'stream upstream of radfrac...senseless
                            Case Else
                        End Select
                    Loop Until bSourceFound Or i = 100
                    ' When no suitable block is found, the user picks one. Cancel ends the run
                    ' before any spec is changed.
                    If bSourceFound = False Then
                        ' ask user for block name ....
                        frm.ControlContext = ControlContext
                        ' The dialog is given this ControlContext and returns the chosen object in
                        ' Block. bCancel tells whether the user dismissed it.
                        frm.ShowDialog()
                        If frm.bCancel Then
                            lblrunstat.Text = "Unable to locate upstream block for initialization"
                            lblrunstat.ForeColor = Color.Red
                            GoTo cmdinitial_Reset
                        Else
                            blk = frm.Block
                            bSourceFound = True
                        End If
                    End If
                    If i = 100 And bSourceFound = False Then
                        VBUtils_class.ADMsgBox("Unknown FLOWSHEET structure", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                        GoTo cmdinitial_Reset
                    End If
                    ' Pick the flash object to copy from. bSourceThreePhase is True when the source
                    ' is three-phase. If ValidPhases matches neither text, sourceFlash stays Nothing
                    ' and bSourceThreePhase stays False.
                    Select Case LCase(blk.TypeName)
                        ' For these units and streams, element 1 of pflash2 or pflash3 is the
                        ' source. Only the two exact texts "Vapor-Liquid" and
                        ' "Vapor-Liquid-Liquid" select a flash.
                        Case "rcstr", "rcstr2", "rcstr3", "materialstream", "reliefstream", "deltap", "polymerstream"    'Run flash (L/V)
                            If blk.ValidPhases.value = "Vapor-Liquid" Then
                                sourceFlash = blk.pflash2(1)
                                bSourceThreePhase = False
                            ElseIf blk.ValidPhases.value = "Vapor-Liquid-Liquid" Then
                                sourceFlash = blk.pflash3(1)
                                bSourceThreePhase = True
                            End If
                        Case "flash2", "flash3", "mixer"
                            ' In Dynamic mode the _dyn flash arrays are used, and in any other
                            ' mode the _instant arrays. Both are chosen by the same two exact
                            ' ValidPhases texts.
                            If blk.mode.value = "Dynamic" Then
                                If blk.ValidPhases.value = "Vapor-Liquid" Then
                                    sourceFlash = blk.pflash2_dyn(1)
                                    bSourceThreePhase = False
                                ElseIf blk.ValidPhases.value = "Vapor-Liquid-Liquid" Then
                                    sourceFlash = blk.pflash3_dyn(1)
                                    bSourceThreePhase = True
                                End If
                            Else
                                If blk.ValidPhases.value = "Vapor-Liquid" Then
                                    sourceFlash = blk.pflash2_instant(1)
                                    bSourceThreePhase = False
                                ElseIf blk.ValidPhases.value = "Vapor-Liquid-Liquid" Then
                                    sourceFlash = blk.pflash3_instant(1)
                                    bSourceThreePhase = True
                                End If
                            End If
                        Case "radfrac"
                            ' For radfrac the source is stage 2 when CondenserPresent is "Yes" and
                            ' stage 1 otherwise. The flash is picked from that stage's own
                            ' ValidPhases.
                            If blk.CondenserPresent.value = "Yes" Then
                                If blk.stage(2).ValidPhases.value = "Vapor-Liquid" Then
                                    sourceFlash = blk.stage(2).pflash2(1)
                                    bSourceThreePhase = False
                                ElseIf blk.stage(2).ValidPhases.value = "Vapor-Liquid-Liquid" Then
                                    sourceFlash = blk.stage(2).pflash3(1)
                                    bSourceThreePhase = True
                                End If
                            Else
                                If blk.stage(1).ValidPhases.value = "Vapor-Liquid" Then
                                    sourceFlash = blk.stage(1).pflash2(1)
                                    bSourceThreePhase = False
                                ElseIf blk.stage(1).ValidPhases.value = "Vapor-Liquid-Liquid" Then
                                    sourceFlash = blk.stage(1).pflash3(1)
                                    bSourceThreePhase = True
                                End If
                            End If
                        ' For these units any ValidPhases other than exactly "Vapor-Liquid" uses
                        ' the pflash3o array and marks the source three-phase, so a flash is
                        ' always assigned here.
                        Case "psv", "psv2", "orifice", "burstingdisk", "tvalve", "expansion", "valve"
                            If blk.ValidPhases.value = "Vapor-Liquid" Then
                                sourceFlash = blk.pflash2o(1)
                                bSourceThreePhase = False
                            Else
                                sourceFlash = blk.pflash3o(1)
                                bSourceThreePhase = True
                            End If
                        Case "pipe2"
                            ' For an upstream pipe the source is the flash at its last point,
                            ' index NPTS, of pint(1). With NPTS = 20 that is pflash2_(20) or
                            ' pflash3_(20).
                            ans = Int(blk.NPTS.value)
                            If blk.ValidPhases.value = "Vapor-Liquid" Then
                                sourceFlash = blk.pint(1).pflash2_(ans)
                                bSourceThreePhase = False
                            Else
                                sourceFlash = blk.pint(1).pflash3_(ans)
                                bSourceThreePhase = True
                            End If
                    End Select

                    'Configure iniializing flash calls ...
                    If cboValidPhases.Text = "Vapor-Liquid" Then
                        nnpts = Int(ControlContext.NPTS.value)                              '       Get spatial discretization.
                        ' The points run from 0 to NPTS inclusive, so NPTS = 10 gives 11 flash
                        ' set-ups. The third argument tells whether this pipe is three-phase, and
                        ' bSourceThreePhase whether the source is.
                        For k = 0 To nnpts
                            Utils.Init_Flash(pipesub.pflash2_(k), sourceFlash, False, bSourceThreePhase)                    'and init flash spec
                        Next k
                    Else
                        nnpts = Int(ControlContext.NPTS.value)                              '       Get spatial discretization.
                        For k = 0 To nnpts
                            Utils.Init_Flash(pipesub.pflash3_(k), sourceFlash, True, bSourceThreePhase)                    'and init flash spec
                        Next k
                    End If


                End If


                'Locate downstream stream ...
                bInletFound = False
                ' One scan finds both the stream entering this pipe, whose output port is on the
                ' pipe, and the stream leaving it, whose input port is on the pipe. The scan stops
                ' as soon as both have been found.
                bOutletFound = False
                If bExternalFlowsheet Then
                    streams = parentBlock.Streams
                Else
                    streams = ControlContext.ActiveDocument.Flowsheet.Streams
                End If
                For Each stream In streams
                    If stream.outputConnected <> 0 Then
                        If ControlContext.Name = stream.OutputblockPort.Parent.Name Then
                            inletStream = stream
                            bInletFound = True
                            If bOutletFound Then
                                Exit For
                            End If
                        End If
                    End If
                    If stream.inputconnected <> 0 Then
                        If ControlContext.Name = stream.InputblockPort.Parent.Name Then
                            outletStream = stream
                            bOutletFound = True
                            If bInletFound Then
                                Exit For
                            End If
                        End If
                    End If
                Next
                ' An outlet stream that feeds another block triggers a warning. Answering No
                ' clears the status and jumps to the reset block, leaving Init unchanged.
                If outletStream.outputConnected Then ' Downstream unit operation
                    ans = VBUtils_class.ADMsgBox("Warning: Block is not last in line." & vbCr & "Simulation may become singular." & vbCr & "Continue with run?", MsgBoxStyle.YesNo)
                    If ans = MsgBoxResult.No Then
                        lblrunstat.Text = ""
                        GoTo cmdinitial_Reset
                    End If
                End If

                'Set inlet pressure spec at control volume .....
                blk = ControlContext
                i = 0
                bSourceFound = False
                Do
                    If bExternalFlowsheet Then
                        streams = parentBlock.Streams
                    Else
                        streams = ControlContext.ActiveDocument.Flowsheet.Streams
                    End If
                    For Each stream In streams                          'Get downstream stream to the pipe ...
                        If stream.inputconnected <> 0 Then
                            If blk.Name = stream.InputblockPort.Parent.Name Then
                                Exit For
                            End If
                        End If
                    Next
                    If stream.outputConnected = 0 Then
                        '       .... leave loop
                        flowsheetOutlet = stream
                        Exit Do
                    Else
                        blk = stream.OutputblockPort.Parent
                    End If
                    ' A stream object as the next block means the chain cannot be followed within
                    ' this hierarchy level. The run stops with a red status before any spec is
                    ' changed.
                    If LCase(blk.TypeName) = "materialstream" Or LCase(blk.TypeName) = "polymerstream" Then
                        lblrunstat.Text = "Failed to locate flowsheet outlet stream in current hierarchy"
                        lblrunstat.ForeColor = Color.Red
                        GoTo cmdinitial_Reset
                    End If
                    i = i + 1
                Loop Until i = 100

                ' A walk that never reaches an unconsumed stream runs all 100 passes and ends
                ' here.
                If i = 100 Then
                    VBUtils_class.ADMsgBox("Unknown FLOWSHEET structure", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                    GoTo cmdinitial_Reset
                End If

                ' A flowsheet feed has its flow fixed on the basis named by FlowBasis: FmR for
                ' mass, fr for mole, FvR for volume and FvlstdR for stdvol. An inlet from one of
                ' the listed unit types fixes its flow F, and any other producer, such as a valve,
                ' fixes the inlet pressure p.
                If inletStream.inputconnected = 0 Then
                    Select Case LCase(inletStream.FlowBasis.value)
                        Case "mass"
                            upspec = inletStream.FmR
                        Case "mole"
                            upspec = inletStream.fr
                        Case "volume"
                            upspec = inletStream.FvR
                        Case "stdvol"
                            upspec = inletStream.FvlstdR
                    End Select
                Else
                    Select Case LCase(inletStream.InputblockPort.Parent.TypeName)
                        Case "rcstr", "rcstr2", "rcstr3", "flash2", "flash3", "mixer", "radfrac", "fsplit", "sep", "sep2", "petrofrac"
                            upspec = inletStream.F
                        Case Else
                            upspec = inletStream.p
                    End Select
                End If
                ' Fixing the inlet variable and freeing the outlet pressure swap one specification
                ' for another. The square check that follows confirms that the degrees of freedom
                ' are still zero.
                dnspec = flowsheetOutlet.p

                upspec.spec = "Fixed"
                dnspec.spec = "Free"
                System.Windows.Forms.Application.DoEvents()

                If ControlContext.Application.Simulation.Degrees <> 0 Then
                    lblrunstat.ForeColor = Color.yellow
                    lblrunstat.Text = "Simulation not square after spec changes"
                    ControlContext.Application.msg("Simulation not square")
                    GoTo cmdinitial_Reset
                End If

                'Set init to Stage 1
                lblrunstat.ForeColor = Color.Black
                lblrunstat.Text = "Running... (stage1)"
                lblrunstat.Refresh()
                System.Windows.Forms.Application.DoEvents()
                ' RunMode is set to Initialization once, and each stage then changes only the
                ' pipe's Init parameter before rerunning.
                ControlContext.Application.Simulation.RunMode = "Initialization"
                ControlContext.Init.value = "Stage1"
                System.Windows.Forms.Application.DoEvents()
                ControlContext.Application.msg("====================================")
                ControlContext.Application.msg("Pipe " + ControlContext.Name + " Stage1 convergence:")
                ControlContext.Application.msg("====================================")

                ' From stage 1 on, failures jump to cmdinitial_Exit rather than cmdinitial_Reset,
                ' so Init is set back to No before the specs are reset.
                If ControlContext.Application.Simulation.Degrees <> 0 Then
                    lblrunstat.ForeColor = Color.yellow
                    lblrunstat.Text = "Simulation not square at stage1"
                    ControlContext.Application.msg("Simulation not square")
                    GoTo cmdinitial_Exit
                End If

                ' Errors raised inside Run are suppressed. Success is read from
                ' Simulation.Successful instead, where 0 means the run failed.
                On Error Resume Next

                ControlContext.Application.Simulation.Run(True)

                On Error GoTo cmdinitial_Error


                If ControlContext.Application.Simulation.Successful = 0 Then
                    lblrunstat.Text = "Initialization run failed at stage1"
                    lblrunstat.ForeColor = Color.Red
                    ControlContext.Application.msg("Initialization run failed at stage1")
                    GoTo cmdinitial_Exit
                End If

                'Set init to Stage 2
                lblrunstat.Text = "Running... (stage2)"
                ControlContext.Init.value = "Stage2"
                System.Windows.Forms.Application.DoEvents()
                ControlContext.Application.msg("====================================")
                ControlContext.Application.msg("Pipe " + ControlContext.Name + " Stage2 convergence:")
                ControlContext.Application.msg("====================================")


                If ControlContext.Application.Simulation.Degrees <> 0 Then
                    lblrunstat.ForeColor = Color.yellow
                    lblrunstat.Text = "Simulation not square at stage2"
                    ControlContext.Application.msg("Simulation not square")
                    GoTo cmdinitial_Exit
                End If

                On Error Resume Next

                ControlContext.Application.Simulation.Run(True)

                On Error GoTo cmdinitial_Error

                If ControlContext.Application.Simulation.Successful = 0 Then
                    lblrunstat.Text = "Initialization run failed at stage2"
                    lblrunstat.ForeColor = Color.Red
                    ControlContext.Application.msg("Initialization run failed at stage2")
                    GoTo cmdinitial_Exit
                End If


                'Set init to Stage 3
                lblrunstat.Text = "Running... (stage3)"
                ControlContext.Init.value = "Stage3"
                System.Windows.Forms.Application.DoEvents()
                ControlContext.Application.msg("====================================")
                ControlContext.Application.msg("Pipe " + ControlContext.Name + " Stage3 convergence:")
                ControlContext.Application.msg("====================================")

                If ControlContext.Application.Simulation.Degrees <> 0 Then
                    lblrunstat.ForeColor = Color.yellow
                    lblrunstat.Text = "Simulation not square at stage3"
                    ControlContext.Application.msg("Simulation not square")
                    GoTo cmdinitial_Exit
                End If

                On Error Resume Next

                ControlContext.Application.Simulation.Run(True)

                On Error GoTo cmdinitial_Error

                If ControlContext.Application.Simulation.Successful = 0 Then
                    lblrunstat.Text = "Initialization run failed at stage3"
                    lblrunstat.ForeColor = Color.Red
                    ControlContext.Application.msg("Initialization run failed at stage3")
                    GoTo cmdinitial_Exit
                End If
                ' The temporary fixed and free settings are reset after stage 3, so the stage 4
                ' run, with Init at No, uses the block's own specifications.
                upspec.Reset("spec")
                dnspec.Reset("spec")

                'Set init to Stage 4
                lblrunstat.Text = "Running... (stage4)"
                ' Stage 4 is the run with Init set to "No", the same value the error path leaves
                ' behind.
                ControlContext.Init.value = "No"
                System.Windows.Forms.Application.DoEvents()
                ControlContext.Application.msg("====================================")
                ControlContext.Application.msg("Pipe " + ControlContext.Name + " Stage4 convergence:")
                ControlContext.Application.msg("====================================")

                If ControlContext.Application.Simulation.Degrees <> 0 Then
                    lblrunstat.ForeColor = Color.yellow
                    lblrunstat.Text = "Simulation not square at stage4"
                    ControlContext.Application.msg("Simulation not square")
                    GoTo cmdinitial_Exit
                End If

                On Error Resume Next

                ControlContext.Application.Simulation.Run(True)

                On Error GoTo cmdinitial_Error

                If ControlContext.Application.Simulation.Successful = 0 Then
                    lblrunstat.Text = "Initialization run failed at stage 4"
                    lblrunstat.ForeColor = Color.Red
                    ControlContext.Application.msg("Initialization run failed at stage 4")
                    GoTo cmdinitial_Exit
                End If

                'Now check momentum terms for two phase versus single phase ....
                If Not onephase Then
                    Dim nvpts As Short
                    ' The velocity, fraction and ratio arrays are offset by one, so point i is
                    ' stored at slot i + 1. With NPTS = 10, points 0 to 10 use slots 1 to 11, and
                    ' momentum is captured only for the interior points 1 to 9.
                    nvpts = ControlContext.NPTS.value
                    Dim LLvel(0 To nvpts + 2) As Double
                    Dim LLmom(0 To nvpts) As Double
                    Dim VFrac(0 To nvpts + 2) As Double
                    Dim SLrat(0 To nvpts + 2) As Double


                    For i = 0 To nvpts
                        LLvel(i + 1) = pipesub.vel_(i).value
                        VFrac(i + 1) = pipesub.vf_(i).value
                        ' SLrat is the vapour fraction times the vapour molecular weight over the
                        ' mixture molecular weight. For vf 0.2, mwv 18 and mw 30 this gives 0.2 *
                        ' 18 / 30 = 0.12.
                        SLrat(i + 1) = (VFrac(i + 1) * pipesub.mwv_(i).value) / pipesub.mw_(i).value
                    Next i

                    For i = 1 To nvpts - 1
                        LLmom(i) = pipesub.mom_(i).value
                    Next i

                    ' Set up as a two phase pipe .....
                    ControlContext.momcalc.value = "Two Phase"
                    System.Windows.Forms.Application.DoEvents()

                    For i = 0 To nvpts
                        ' Both phases start at the homogeneous velocity, written in vel_'s units.
                        ' Flow is split by vapour fraction, so F of 10 with VFrac 0.3 gives Fv 3
                        ' and Fl 7.
                        pipesub.velv_(i).value(pipesub.vel_(i).Units) = LLvel(i + 1)
                        pipesub.vell_(i).value(pipesub.vel_(i).Units) = LLvel(i + 1)
                        pipesub.Fv_(i).value(pipesub.F_(i).Units) = pipesub.F_(i).value * VFrac(i + 1)
                        pipesub.Fl_(i).value(pipesub.F_(i).Units) = pipesub.F_(i).value * (1 - VFrac(i + 1))
                    Next i

                    For i = 1 To nvpts - 1
                        ' Interior momentum is split by SLrat while holdup M is split by VFrac.
                        ' For LLmom 100 and SLrat 0.12, momv is 12 and moml is 88.
                        pipesub.momv_(i).value = LLmom(i) * SLrat(i + 1)
                        pipesub.moml_(i).value = LLmom(i) * (1 - SLrat(i + 1))
                        pipesub.mv_(i).value(pipesub.M_(i).Units) = pipesub.M_(i).value * VFrac(i + 1)
                        pipesub.ml_(i).value(pipesub.M_(i).Units) = pipesub.M_(i).value * (1 - VFrac(i + 1))
                    Next i

                    lblrunstat.Text = "Running... (Two Phase)"
                    On Error Resume Next
                    ' The final run solves the two-phase momentum model from the seeded values,
                    ' and a failure goes to cmdinitial_Exit like the earlier stages.
                    ControlContext.Application.Simulation.Run(True)
                    On Error GoTo cmdinitial_Error

                    If ControlContext.Application.Simulation.Successful = 0 Then
                        lblrunstat.Text = "Initialization run failed at stage Two Phase"
                        lblrunstat.ForeColor = Color.Red
                        ControlContext.Application.msg("Initialization run failed at stage Two Phase")
                        GoTo cmdinitial_Exit
                    End If
                End If

                lblrunstat.ForeColor = Color.Black
                lblrunstat.Text = "Initialization run succeeded"
                ' The success path resets the specs and refreshes values here, because it leaves
                ' at Exit Sub and never reaches the labels below.
                upspec.Reset("spec")
                dnspec.Reset("spec")

                Call Update_values(True)

            Case Else
                ' Any method other than Integrate leaves here, before the momentum method or any
                ' spec has been changed.
                VBUtils_class.ADMsgBox("Can only initialize pipe with Solution method Momentum", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                Exit Sub
        End Select

        ' This exit keeps the success path from falling through into the error and reset labels.
        Exit Sub

cmdinitial_Error:

        ' Shows the error text and number, then falls through to cmdinitial_Exit and
        ' cmdinitial_Reset.
        VBUtils_class.ADMsgBox("Error occured during pipe initialization" & vbCrLf & Err.Description & vbCrLf & "Number: " & CStr(Err.Number), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)

cmdinitial_Exit:

        ' Every path that reaches this label, including a failed stage run, leaves Init at "No".
        ControlContext.Init.value = "No"

cmdinitial_Reset:

        ' A two-phase pipe that stopped before its seeding run gets Two Phase back.
        If cboMomCalc.Text = "Two Phase" Then ControlContext.momcalc.value = "Two Phase"
        ' Both specs are reset only when both were assigned. Exits before the spec selection, such
        ' as cancelling the block picker or a non-square check, leave them Nothing and skip this.
        If Not upspec Is Nothing And Not dnspec Is Nothing Then
            upspec.Reset("spec")
            dnspec.Reset("spec")
        End If


        ' Update_values(True) runs on every path through the labels, so the displayed values match
        ' the state the specs and momentum method were left in.
        Call Update_values(True)

    End Sub

End Class
