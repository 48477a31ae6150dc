' Connects each numeric text box on this control to a ControlContext property. Each KeyPress
' handler passes the keystroke to Utils.Numbox_key, and each LostFocus handler calls
' Utils.Numbox_CheckandSet. Both handlers of a pair use the same resolved property path and the
' same unit string. The unit string is the text of the box's paired units combo box, or the
' literal " CurrentUnits" where no combo is used. Most paths are fixed names, while the viscosity
' paths are built from pipesub_str. Two pairs carry extra rules: outlet-diameter keystrokes depend
' on a check box, and the point-count box also recomputes a spacing value.
Partial Public Class Pipeconf3
    Inherits DynamicsShared.UserControlBase

    ''' <summary>
    ''' The KeyPress and LostFocus handlers of a pair must resolve the same path and read the same
    ''' unit source. If one is changed alone, keystrokes and the focus-loss call would target
    ''' different properties or units.
    ''' </summary>
    Private Sub txtangle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtangle.KeyPress
        Utils.Numbox_key(txtangle, ControlContext.Resolve("angle"), e, cboangleuom.Text)
    End Sub

    Private Sub txtangle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtangle.LostFocus
        Utils.Numbox_CheckandSet(txtangle, ControlContext.Resolve("angle"), cboangleuom.Text)
    End Sub

    Private Sub txtdiam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiam.KeyPress
        Utils.Numbox_key(txtDiam, ControlContext.Resolve("diam"), e, cbodiamuom.Text)

    End Sub

    Private Sub txtdiam_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiam.LostFocus
        Utils.Numbox_CheckandSet(txtDiam, ControlContext.Resolve("diam"), cbodiamuom.Text)
    End Sub

    Private Sub txtdiamout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdiamout.KeyPress
        ' Keystrokes reach Numbox_key only while chkdiamconst is checked. When it is unchecked,
        ' the event gets only the text box's default handling, but the LostFocus handler below
        ' still calls Numbox_CheckandSet on diam_out.
        If chkdiamconst.Checked Then
            Utils.Numbox_key(txtdiamout, ControlContext.Resolve("diam_out"), e, cbodiamoutuom.Text)
        End If
    End Sub

    ''' <summary>
    ''' Unlike its KeyPress handler, this runs whatever the state of chkdiamconst.
    ''' </summary>
    Private Sub txtdiamout_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdiamout.LostFocus
        Utils.Numbox_CheckandSet(txtdiamout, ControlContext.Resolve("diam_out"), cbodiamoutuom.Text)
    End Sub
    Private Sub txtlength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLength.KeyPress
        Utils.Numbox_key(txtLength, ControlContext.Resolve("l"), e, cbolengthuom.Text)

    End Sub

    Private Sub txtlength_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLength.LostFocus
        Utils.Numbox_CheckandSet(txtLength, ControlContext.Resolve("l"), cbolengthuom.Text)
    End Sub

    Private Sub txtVisA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisA.KeyPress
        ' The path is concatenated each time the event fires, so the current pipesub_str picks the
        ' target. For example, "p" resolves "p.viscA". The unit literal, with its leading space,
        ' is passed as given and matches the one in the LostFocus handler.
        Utils.Numbox_key(txtVisA, ControlContext.Resolve(pipesub_str & ".viscA"), e, " CurrentUnits")

    End Sub
    Private Sub txtVisA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVisA.LostFocus
        Utils.Numbox_CheckandSet(txtVisA, ControlContext.Resolve(pipesub_str & ".viscA"), " CurrentUnits")

    End Sub

    Private Sub txtVisB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisB.KeyPress
        Utils.Numbox_key(txtVisB, ControlContext.Resolve(pipesub_str & ".viscB"), e, " CurrentUnits")

    End Sub
    Private Sub txtVisB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVisB.LostFocus
        Utils.Numbox_CheckandSet(txtVisB, ControlContext.Resolve(pipesub_str & ".viscB"), " CurrentUnits")

    End Sub

    Private Sub txtVapVisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVapVisc.KeyPress
        ' Vapvisc sits under the same pipesub_str prefix as viscA and viscB, but it takes its unit
        ' from cboVapViscUOM instead of the literal.
        Utils.Numbox_key(txtVapVisc, ControlContext.Resolve(pipesub_str & ".vapvisc"), e, cboVapViscUOM.Text)

    End Sub
    Private Sub txtVapVisc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVapVisc.LostFocus
        Utils.Numbox_CheckandSet(txtVapVisc, ControlContext.Resolve(pipesub_str & ".vapvisc"), cboVapViscUOM.Text)

    End Sub
    Private Sub txtMisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMisc.KeyPress
        ' txtMisc is bound to the ldiam property, not to a name matching the box, so any rename
        ' must change both handlers.
        Utils.Numbox_key(txtMisc, ControlContext.Resolve("ldiam"), e, " CurrentUnits")

    End Sub
    Private Sub txtMisc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMisc.LostFocus
        Utils.Numbox_CheckandSet(txtMisc, ControlContext.Resolve("ldiam"), " CurrentUnits")

    End Sub

    Private Sub Txtnpts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtnpts.KeyPress
        Utils.Numbox_key(Txtnpts, ControlContext.Resolve("NPTS"), e, " CurrentUnits")
        ' This runs after Numbox_key returns, using whatever NPTS.value holds at that moment. For
        ' example, NPTS 20 gives 1.0 / 20 = 0.05, and 4 gives 0.25. Only the pint(1) element's
        ' spacing is updated.
        ControlContext.pint(1).XLen.SpacingPreference.value = 1.0 / ControlContext.NPTS.value
    End Sub
    Private Sub Txtnpts_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtnpts.LostFocus
        Utils.Numbox_CheckandSet(Txtnpts, ControlContext.Resolve("NPTS"), " CurrentUnits")
        ' Repeated on focus loss so the spacing follows NPTS as Numbox_CheckandSet leaves it,
        ' keeping the two reciprocal after editing ends.
        ControlContext.pint(1).XLen.SpacingPreference.value = 1.0 / ControlContext.NPTS.value
    End Sub

    Private Sub txtQ_Flux_l_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQ_Flux_l.KeyPress
        Utils.Numbox_key(txtQ_Flux_l, ControlContext.Resolve("Q_Flux_l"), e, cboQ_Flux_luom.Text)

    End Sub

    Private Sub txtQ_Flux_l_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQ_Flux_l.LostFocus
        Utils.Numbox_CheckandSet(txtQ_Flux_l, ControlContext.Resolve("Q_Flux_l"), cboQ_Flux_luom.Text)

    End Sub

    Private Sub txtMass_eqp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMass_eqp.KeyPress
        Utils.Numbox_key(txtMass_eqp, ControlContext.Resolve("Mass_eqp"), e, cboMass_eqpUOM.Text)

    End Sub

    Private Sub txtMass_eqp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMass_eqp.LostFocus
        Utils.Numbox_CheckandSet(txtMass_eqp, ControlContext.Resolve("Mass_eqp"), cboMass_eqpUOM.Text)

    End Sub

    Private Sub txtCp_eqp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCp_eqp.KeyPress
        Utils.Numbox_key(txtCp_eqp, ControlContext.Resolve("Cp_eqp"), e, cboCp_eqpUOM.Text)
    End Sub

    Private Sub txtCp_eqp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCp_eqp.LostFocus
        Utils.Numbox_CheckandSet(txtCp_eqp, ControlContext.Resolve("Cp_eqp"), cboCp_eqpUOM.Text)
    End Sub

    Private Sub txtruff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtruff.KeyPress
        ' Roughness is fed from txtruff with cboruffuom as its unit source. Like every other pair,
        ' both handlers share the path and unit.
        Utils.Numbox_key(txtruff, ControlContext.Resolve("roughness"), e, cboruffuom.Text)
    End Sub
    Private Sub txtruff_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtruff.LostFocus
        Utils.Numbox_CheckandSet(txtruff, ControlContext.Resolve("roughness"), cboruffuom.Text)
    End Sub

End Class
