' Event handlers of the pipe configuration control copy each checkbox and combo box choice into
' ControlContext or pipesub parameters, as "Yes"/"No" or as the combo text. Where a choice can
' change which inputs apply, they then call sstabconfigure_Click(0). Unit combo boxes never change
' a stored quantity. Each one rereads the quantity in the newly chosen unit and shows it in its
' paired text box, formatted with Utils.numform. The packed bed checkbox also switches the
' friction correlation and enables or greys out its own inputs. cmdInitial runs the whole
' simulation in initialization mode and then refreshes the displayed values through Update_values.
Option Strict Off
Option Explicit On

Imports DynamicsShared.MSHelp
Partial Public Class Pipeconf3
	Inherits DynamicsShared.UserControlBase

	Private Sub chkliqVisc_Click() Handles chkLiqVisc.CheckedChanged
		If chkLiqVisc.Checked Then
			pipesub.propuser_Liqvisc.value = "Yes"    'propuser_liqvisc
		Else
			pipesub.propuser_Liqvisc.value = "No" 'propuser_liqvisc
		End If

		' Calls the configure tab handler with index 0 so the tab reflects the new viscosity
		' setting; the same call follows every choice below that affects other inputs.
		sstabconfigure_Click(0)
	End Sub

	Private Sub chkPackedBed_Click() Handles chkPackedBed.CheckedChanged
		If chkPackedBed.Checked Then
			' Checking packed bed forces Frictyp to "Ergun", and unchecking always resets it to
			' "Beggs-Brill", discarding any correlation chosen earlier.
			ControlContext.PackedBed.value = "Yes"
			ControlContext.Frictyp.value = "Ergun"
			Call UpdatePackedBed(True)
		Else
			ControlContext.PackedBed.value = "No"
			ControlContext.Frictyp.value = "Beggs-Brill"
			Call UpdatePackedBed(False)
		End If
	End Sub

	''' <summary>
	''' When packed bed is on, the packed bed frame, sphericity, voidage, particle diameter inputs,
	''' their labels and their unit combo are enabled, and the friction combo is locked because
	''' Ergun is fixed; when it is off, both are reversed. The flag is only read, despite being
	''' passed ByRef.
	''' </summary>
	Private Sub UpdatePackedBed(ByRef bPackedBed As Boolean)
		If bPackedBed Then
			Call Utils.GrayOut(frmPackedBed, False)
			Call Utils.GrayOut(txtSphericity, False)
			Call Utils.GrayOut(txtVoidage, False)
			Call Utils.GrayOut(txtDiaPart, False)
			Call Utils.GrayOut(lblSphericity, False)
			Call Utils.GrayOut(lblVoidage, False)
			Call Utils.GrayOut(lblDiaPart, False)
			Call Utils.GrayOut(cboDiaPartUOM, False)
			cbofrictyp.Enabled = False
		Else
			Call Utils.GrayOut(frmPackedBed, True)
			Call Utils.GrayOut(txtSphericity, True)
			Call Utils.GrayOut(txtVoidage, True)
			Call Utils.GrayOut(txtDiaPart, True)
			Call Utils.GrayOut(lblSphericity, True)
			Call Utils.GrayOut(lblVoidage, True)
			Call Utils.GrayOut(lblDiaPart, True)
			Call Utils.GrayOut(cboDiaPartUOM, True)
			cbofrictyp.Enabled = True
		End If

		' If this Text change selects another item, cbofrictyp_Click runs. Its Ergun check passes
		' because the checkbox already agrees with the stored Frictyp.
		cbofrictyp.Text = ControlContext.Frictyp.value
	End Sub

	Private Sub ChkPFReffect_Click() Handles ChkPFReffect.CheckStateChanged
		If ChkPFReffect.Checked Then
			' Only element 1 of pcdp receives the flag.
			ControlContext.pcdp(1).PFReffect.value = "Yes"
		Else
			ControlContext.pcdp(1).PFReffect.value = "No"
		End If
	End Sub

	Private Sub ChkChokingCalc_Click() Handles chkChokingCalc.CheckStateChanged
		If chkChokingCalc.Checked Then
			ControlContext.ChokingCalc.value = "Yes"
		Else
			ControlContext.ChokingCalc.value = "No"
		End If
	End Sub

	Private Sub chkVapVisc_Click() Handles chkVapVisc.CheckedChanged

		If chkVapVisc.Checked Then
			pipesub.propuser_Vapvisc.value = "Yes" 'propuser_vapvisc
		Else
			pipesub.propuser_Vapvisc.value = "No" 'propuser_vapvisc
		End If

		sstabconfigure_Click(0)
	End Sub

	Private Sub FrmMain_DblClick() Handles FrmMain.DoubleClick
		Call Init_Form()
	End Sub


	Private Sub lblrunstat_Click()
		Call Update_values(True)
	End Sub


	Private Sub cbodiamoutuom_Click() Handles cbodiamoutuom.SelectedIndexChanged
		' Only the display changes: value(unit) returns the stored diameter expressed in the
		' chosen unit, so switching units shows the same diameter converted, and the stored
		' quantity is untouched.
		txtdiamout.Text = Utils.FormatAsString(ControlContext.diam_out.value(cbodiamoutuom.Text), Utils.numform)
	End Sub

	Private Sub cbodiamuom_Click() Handles cbodiamuom.SelectedIndexChanged
		txtDiam.Text = Utils.FormatAsString(ControlContext.diam.value(cbodiamuom.Text), Utils.numform)
	End Sub

	Private Sub cbofrictyp_Click() Handles cbofrictyp.SelectedIndexChanged
		' bInitForm suppresses the Ergun check and the write-back while the form is being filled,
		' when the combo and the packed bed checkbox are set programmatically and may briefly
		' disagree.
		If bInitForm Then Exit Sub
		If cbofrictyp.Text = "Ergun" And Not chkPackedBed.Checked Then
			Utils.ADMsgBox("Ergun equation cannot be used unless Packed Bed is checked", MsgBoxStyle.OkOnly, "Pipe")
			' Restores the last accepted correlation, so an Ergun choice without packed bed is
			' never stored.
			cbofrictyp.Text = ControlContext.Frictyp.value
			Exit Sub
		End If
		ControlContext.Frictyp.value = cbofrictyp.Text
	End Sub

	Private Sub cbohldtyp_Click() Handles cbohldtyp.SelectedIndexChanged
		ControlContext.hldtyp.value = cbohldtyp.Text

		sstabconfigure_Click(0)
	End Sub

	Private Sub cboHeatOpt_Click() Handles cboHeatOpt.SelectedIndexChanged
		ControlContext.HeatOpt.value = cboHeatOpt.Text
		sstabconfigure_Click(0)
	End Sub

	Private Sub cbolengthuom_Click() Handles cbolengthuom.SelectedIndexChanged
		txtLength.Text = Utils.FormatAsString(ControlContext.l.value(cbolengthuom.Text), Utils.numform)
	End Sub

	Private Sub cboflowtyp_Click() Handles cboflowtyp.SelectedIndexChanged
		ControlContext.flowtyp.value = cboflowtyp.Text

		sstabconfigure_Click(0)
	End Sub

	Private Sub cbomomtype_Click() Handles cbomomtype.SelectedIndexChanged
		ControlContext.momtyp.value = cbomomtype.Text
	End Sub


	Private Sub cboPipMeth_Click() Handles cboPipMeth.SelectedIndexChanged
		ControlContext.pipmeth.value = cboPipMeth.Text
		' A new pipe method marks the flash initialization as needed again.
		ControlContext.FlashInitRequired.value = "Yes"
		sstabconfigure_Click(0)
	End Sub

	Private Sub cboQ_Flux_luom_Click() Handles cboQ_Flux_luom.SelectedIndexChanged
		txtQ_Flux_l.Text = Utils.FormatAsString(ControlContext.Q_Flux_l.value(cboQ_Flux_luom.Text), Utils.numform)
	End Sub

	Private Sub cboMass_eqpuom_Click() Handles cboMass_eqpUOM.SelectedIndexChanged
		txtMass_eqp.Text = Utils.FormatAsString(ControlContext.Mass_eqp.value(cboMass_eqpUOM.Text), Utils.numform)
	End Sub


	Private Sub cboCp_eqpuom_Click() Handles cboCp_eqpUOM.SelectedIndexChanged
		txtCp_eqp.Text = Utils.FormatAsString(ControlContext.Cp_eqp.value(cboCp_eqpUOM.Text), Utils.numform)
	End Sub

	Private Sub cboruffuom_Click() Handles cboruffuom.SelectedIndexChanged
		txtruff.Text = Utils.FormatAsString(ControlContext.roughness.value(cboruffuom.Text), Utils.numform)
	End Sub

	Private Sub cboT_amb_inuom_Click() Handles cboT_amb_inuom.SelectedIndexChanged
		txtT_amb_in.Text = Utils.FormatAsString(ControlContext.T_amb_in.value(cboT_amb_inuom.Text), Utils.numform)
	End Sub

	Private Sub cboT_amb_outuom_Click() Handles cboT_amb_outuom.SelectedIndexChanged
		txtT_amb_out.Text = Utils.FormatAsString(ControlContext.T_amb_out.value(cboT_amb_outuom.Text), Utils.numform)
	End Sub

	Private Sub cbouhtuom_Click() Handles cbouhtuom.SelectedIndexChanged
		txtuht.Text = Utils.FormatAsString(ControlContext.U.value(cbouhtuom.Text), Utils.numform)
	End Sub

	Private Sub cbowallhtc_click() Handles cboWallHTC.SelectedIndexChanged
		txtWallHTC.Text = Utils.FormatAsString(ControlContext.U_wall.value(cboWallHTC.Text), Utils.numform)
	End Sub

	Private Sub cboenvhtc_click() Handles cboEnvHTC.SelectedIndexChanged
		txtEnvHTC.Text = Utils.FormatAsString(ControlContext.U_Env.value(cboEnvHTC.Text), Utils.numform)
	End Sub

	Private Sub cbovalidphases_Click() Handles cboValidPhases.SelectedIndexChanged
		ControlContext.ValidPhases.value = cboValidPhases.Text
		sstabconfigure_Click(0)
	End Sub

	Private Sub chkdiamconst_Click() Handles chkdiamconst.CheckedChanged
		'If diameter constant then not solved variable, else solved
		If chkdiamconst.Checked Then
			ControlContext.DiameterConstant.value = "No"
		Else
			ControlContext.DiameterConstant.value = "Yes"
		End If
		sstabconfigure_Click(0)
	End Sub

	Private Sub chkFitCalc_Click() Handles chkFitCalc.CheckedChanged
		If chkFitCalc.Checked Then
			ControlContext.FitCalc.value = "Yes"
		Else
			ControlContext.FitCalc.value = "No"
		End If

		sstabconfigure_Click(0)
	End Sub

	Private Sub cmdhelp_Click() Handles cmdhelp.Click
		Call OpenHelp()
	End Sub

	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			' Help topic number used by the base class when cmdhelp opens help.
			Return 185
		End Get
	End Property

	''' <summary>
	''' Initializes the pipe in one run: with FlashInitRequired "Yes" the pipe starts its own flashes.
	''' Only for a square simulation and the "Integrate" method.
	''' </summary>
	Private Sub cmdInitial_Click() Handles cmdInitial.Click
		' A nonzero Degrees means the simulation is not square; the run is refused, with a yellow
		' status label and a message to the application log.
		If ControlContext.Application.Simulation.Degrees <> 0 Then
			lblrunstat.ForeColor = Color.Yellow
			lblrunstat.Text = "Simulation not square"
			ControlContext.Application.msg("Simulation not square")
			Exit Sub
		End If
		' Only the "Integrate" pipe method passes this check.
		If ControlContext.pipmeth.value <> "Integrate" Then
			Utils.ADMsgBox("Can only initialize pipe with Solution method Momentum", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
			Exit Sub
		End If

		lblrunstat.ForeColor = Color.Black
		lblrunstat.Text = "Running..."
		' Refresh repaints the label immediately, because the Run call below blocks the user
		' interface until it returns.
		lblrunstat.Refresh()
		' Both settings must be in place before Run, so the run starts the pipe's own flashes and
		' runs in initialization mode.
		ControlContext.FlashInitRequired.value = "Yes"
		ControlContext.Application.Simulation.RunMode = "Initialization"
		ControlContext.Application.msg("====================================")
		ControlContext.Application.msg("Pipe " + ControlContext.Name + " initialization:")
		ControlContext.Application.msg("====================================")

		' Solver exceptions are ignored during Run; Simulation.Successful tells the outcome.
		On Error Resume Next
		ControlContext.Application.Simulation.Run(True)
		On Error GoTo 0

		' A Successful value of 0 means failure; any other value counts as success, and the label
		' keeps its black colour.
		If ControlContext.Application.Simulation.Successful = 0 Then
			lblrunstat.ForeColor = Color.Red
			lblrunstat.Text = "Initialization run failed"
			ControlContext.Application.msg("Initialization run failed")
		Else
			lblrunstat.Text = "Initialization run succeeded"
		End If
		' Displayed values are refreshed after both failed and successful runs.
		Call Update_values(True)
	End Sub

End Class
