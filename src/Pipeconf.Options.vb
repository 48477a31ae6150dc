' Event handlers that tie the pipe-configuration controls to a model object that is held in
' ControlContext and also to pipesub. Because ControlContext is typed Object, every member access
' on it is late bound and resolved only at run time. Unit combo boxes refill their paired text box
' by reading the model value for the newly chosen unit. Fitting-count boxes push 16-bit integers
' into the model, either on Enter or when the control's Value changes. Check boxes and option
' combos store strings, and many of them then call sstabconfigure_Click(0) so the configuration
' tab reflects the new choice.
Imports DynamicsShared
Imports Infragistics.Win.UltraWinGrid
Imports System.Text.RegularExpressions
Partial Public Class Pipeconf
	Inherits DynamicsShared.UserControlBase

	Public WithEvents cboVapViscUOM As System.Windows.Forms.ComboBox

	Public Event ControlContextChange As ControlContextChangeEventHandler
	''' <summary>
	''' The base value is stored before ControlContextChange is raised, so handlers that read
	''' ControlContext during the event see the new object.
	''' </summary>
	Public Overrides Property ControlContext() As Object
		Get
			Return MyBase.ControlContext
		End Get
		Set(ByVal Value As Object)
			MyBase.ControlContext = Value
			RaiseEvent ControlContextChange()
		End Set
	End Property

	Public ReadOnly Property ATVBPrintStyle() As Object
		Get

			Return Nothing

		End Get
	End Property
	Private Sub cboangleuom_Click() Handles cboangleuom.SelectedIndexChanged
		' The selected unit text is passed as the argument to value. Its result is formatted with
		' Utils.numform, so the box shows the same quantity expressed in the unit just picked.
		txtangle.Text = VBUtils_class.FormatAsString(ControlContext.angle.value(cboangleuom.Text), Utils.numform)
	End Sub
	Private Sub cbocomponentlist_Click() Handles cboComponentList.SelectedIndexChanged
		ControlContext.ComponentList.value = cboComponentList.Text
	End Sub
	Private Sub cbobtee_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbobtee.KeyPress
		' The pattern matches any character above U+007F. Setting Handled keeps such a key out of
		' the box, so typing "é" (U+00E9) is dropped while "7" passes on to the Esc/Enter checks.
		If Regex.IsMatch(e.KeyChar, "[^\u0000-\u007F]") = True Then
			e.Handled = True
			Return
		End If
		' Esc puts the model's current count back in the box. Enter writes the typed text to the
		' model.
		If e.KeyChar = ChrW(Keys.Escape) Then
			cbobtee.Text = CStr(ControlContext.brchteeno.value)
		ElseIf e.KeyChar = ChrW(Keys.Enter) Then
			' CShort turns the typed text into a Short, so "3" reaches brchteeno as 3.
			ControlContext.brchteeno.value = CShort(cbobtee.Text)
		End If
	End Sub
	Private Sub cbobtee_Change() Handles cbobtee.ValueChanged
		' This path commits changes made through the control's Value, not by typed Enter, using
		' Convert.ToInt16 to match the Short stored on Enter.
		ControlContext.brchteeno.value = Convert.ToInt16(cbobtee.Value)
	End Sub
	Private Sub cboQruom_Click() Handles cboQruom.SelectedIndexChanged
		txtQr.Text = VBUtils_class.FormatAsString(pipesub.Qr.value(cboQruom.Text), Utils.numform)
	End Sub
	''' <summary>
	''' This uses the same filter, Esc-restore and Enter-commit pattern as cbobtee, bound to
	''' strteeno.
	''' </summary>
	Private Sub cbostee_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbostee.KeyPress
		If Regex.IsMatch(e.KeyChar, "[^\u0000-\u007F]") = True Then
			e.Handled = True
			Return
		End If
		If e.KeyChar = ChrW(Keys.Escape) Then
			cbostee.Text = CStr(ControlContext.strteeno.value)
		ElseIf e.KeyChar = ChrW(Keys.Enter) Then
			ControlContext.strteeno.value = CShort(cbostee.Text)
		End If
	End Sub
	Private Sub cbostee_Change() Handles cbostee.ValueChanged
		ControlContext.strteeno.value = Convert.ToInt16(cbostee.Value)
	End Sub
	''' <summary>
	''' This uses the same key pattern, bound to butvalno.
	''' </summary>
	Private Sub cbobvalve_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbobvalve.KeyPress
		If Regex.IsMatch(e.KeyChar, "[^\u0000-\u007F]") = True Then
			e.Handled = True
			Return
		End If
		If e.KeyChar = ChrW(Keys.Escape) Then
			cbobvalve.Text = CStr(ControlContext.butvalno.value)
		ElseIf e.KeyChar = ChrW(Keys.Enter) Then
			ControlContext.butvalno.value = CShort(cbobvalve.Text)
		End If
	End Sub
	Private Sub cbobvalve_Change() Handles cbobvalve.ValueChanged
		ControlContext.butvalno.value = Convert.ToInt16(cbobvalve.Value)
	End Sub
	''' <summary>
	''' This uses the same key pattern, bound to elbowno.
	''' </summary>
	Private Sub cboelbow_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboelbow.KeyPress
		If Regex.IsMatch(e.KeyChar, "[^\u0000-\u007F]") = True Then
			e.Handled = True
			Return
		End If
		If e.KeyChar = ChrW(Keys.Escape) Then
			cboelbow.Text = CStr(ControlContext.elbowno.value)
		ElseIf e.KeyChar = ChrW(Keys.Enter) Then
			ControlContext.elbowno.value = CShort(cboelbow.Text)
		End If
	End Sub
	Private Sub cboelbow_Change() Handles cboelbow.ValueChanged
		ControlContext.elbowno.value = Convert.ToInt16(cboelbow.Value)
	End Sub
	''' <summary>
	''' This uses the same key pattern, bound to gatvalno.
	''' </summary>
	Private Sub cbogvalve_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbogvalve.KeyPress
		If Regex.IsMatch(e.KeyChar, "[^\u0000-\u007F]") = True Then
			e.Handled = True
			Return
		End If
		If e.KeyChar = ChrW(Keys.Escape) Then
			cbogvalve.Text = CStr(ControlContext.gatvalno.value)
		ElseIf e.KeyChar = ChrW(Keys.Enter) Then
			ControlContext.gatvalno.value = CShort(cbogvalve.Text)
		End If
	End Sub
	Private Sub cbogvalve_Change() Handles cbogvalve.ValueChanged
		ControlContext.gatvalno.value = Convert.ToInt16(cbogvalve.Value)
	End Sub
	Private Sub ChkAmbQ_Click() Handles ChkAmbQ.CheckedChanged
		' The option is kept as the string "Yes" or "No", not a Boolean. Code reading htspec must
		' compare against these exact strings.
		If ChkAmbQ.Checked = True Then
			ControlContext.htspec.value = "Yes"
		Else
			ControlContext.htspec.value = "No"
		End If
		' sstabconfigure_Click(0) runs after the model is updated, so the tab is rebuilt from the
		' new value.
		sstabconfigure_Click(0)
	End Sub
	Private Sub ChkHeatFlux_Click() Handles chkHeatFlux.CheckedChanged
		If chkHeatFlux.Checked = True Then
			ControlContext.hflux.value = "Yes"
		Else
			ControlContext.hflux.value = "No"
		End If
		sstabconfigure_Click(0)
	End Sub
	Private Sub ChkEHT_Click() Handles chkEHT.CheckedChanged
		If chkEHT.Checked = True Then
			ControlContext.EqHeatCap.value = "Yes"
		Else
			ControlContext.EqHeatCap.value = "No"
		End If
		sstabconfigure_Click(0)
	End Sub
	Private Sub chkliqVisc_Click() Handles chkLiqVisc.CheckedChanged
		If chkLiqVisc.Checked = True Then
			' This flag lives on pipesub rather than ControlContext, so it changes a different
			' object from the check boxes above.
			pipesub.propuser_Liqvisc.value = "Yes"
		Else
			pipesub.propuser_Liqvisc.value = "No"
		End If
		sstabconfigure_Click(0)
	End Sub
	Private Sub ChkPFReffect_Click() Handles ChkPFReffect.CheckedChanged
		If ChkPFReffect.Checked = True Then
			' Only element 1 of pcdp is written. Unlike the other check boxes, no tab refresh
			' follows.
			ControlContext.pcdp(1).PFReffect.value = "Yes"
		Else
			ControlContext.pcdp(1).PFReffect.value = "No"
		End If
	End Sub
	Private Sub chkVapVisc_Click() Handles chkVapVisc.CheckedChanged
		If chkVapVisc.Checked = True Then
			pipesub.propuser_Vapvisc.value = "Yes"
		Else
			pipesub.propuser_Vapvisc.value = "No"
		End If
		sstabconfigure_Click(0)
	End Sub
	Private Sub grdQr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
	End Sub
	Private Sub grdQr_entercell()
	End Sub
	Private Sub grdQr_leavecell()

	End Sub
	Private Sub grdQr_lostfocus()
	End Sub
	Private Sub FrmMain_DblClick() Handles FrmMain.DoubleClick
		' Double-clicking the form re-runs Init_Form.
		Init_Form()
	End Sub
	Private Sub lblrunstat_Click()
		Update_values(True)
	End Sub
	Private Sub cbodiamoutuom_Click() Handles cbodiamoutuom.SelectedIndexChanged
		txtdiamout.Text = VBUtils_class.FormatAsString(ControlContext.diam_out.value(cbodiamoutuom.Text), Utils.numform)
	End Sub
	Private Sub cbodiamuom_Click() Handles cbodiamuom.SelectedIndexChanged
		txtDiam.Text = VBUtils_class.FormatAsString(ControlContext.diam.value(cbodiamuom.Text), Utils.numform)
	End Sub

	Private Sub cbofrictyp_Click() Handles cbofrictyp.SelectedIndexChanged
		' The friction type is written without a tab refresh, whereas hldtyp, htopt, momcalc and
		' pipmeth all refresh after writing.
		ControlContext.Frictyp.value = cbofrictyp.Text
	End Sub
	Private Sub cbohldtyp_Click() Handles cbohldtyp.SelectedIndexChanged
		ControlContext.hldtyp.value = cbohldtyp.Text
		sstabconfigure_Click(0)
	End Sub
	Private Sub cbohtopt_Click() Handles cbohtopt.SelectedIndexChanged
		ControlContext.htopt.value = cbohtopt.Text
		sstabconfigure_Click(0)
	End Sub
	Private Sub cbolengthuom_Click() Handles cbolengthuom.SelectedIndexChanged
		txtLength.Text = VBUtils_class.FormatAsString(ControlContext.l.value(cbolengthuom.Text), Utils.numform)
	End Sub
	Private Sub cbomomcalc_Click() Handles cbomomcalc.SelectedIndexChanged
		ControlContext.momcalc.value = cbomomcalc.Text
		sstabconfigure_Click(0)
	End Sub
	Private Sub cbomomtype_Click() Handles cbomomtype.SelectedIndexChanged
		' As with cbofrictyp, momtype is stored without calling sstabconfigure_Click.
		ControlContext.momtype.value = cbomomtype.Text
	End Sub
	Private Sub cboPipMeth_Click() Handles cboPipMeth.SelectedIndexChanged
		' The chosen method is stored before the refresh, because sstabconfigure_Click(0) then
		' lays out the tab for it.
		ControlContext.pipmeth.value = cboPipMeth.Text
		sstabconfigure_Click(0)
	End Sub
End Class
