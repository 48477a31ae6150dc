' Connects each numeric text box on Pipeconf to two shared helpers. On KeyPress, the box, its
' resolved variable, the key event and a unit label go to Utils.Numbox_key. On LostFocus, the same
' box, variable and unit go to Utils.Numbox_CheckandSet. Most variables are resolved by name
' through ControlContext, the viscosity ones by prefixing pipesub_str, and Qr through
' pipesub.Resolve. Unit text is read from the paired combo box when each event fires, and boxes
' without a combo pass the fixed " Current Units" label.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports DynamicsShared
Imports System.Resources

Partial Public Class Pipeconf
    Inherits DynamicsShared.UserControlBase


    'Beggining of user defines events

    Private Sub txtangle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtangle.KeyPress
        ' The unit is read from cboangleuom at every keystroke, so a unit change made while typing
        ' is seen on the next key.
        Utils.Numbox_key(txtangle, ControlContext.Resolve("angle"), e, cboangleuom.text)
    End Sub
    Private Sub txtangle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtangle.LostFocus
        ' Leaving the box must name the same variable and unit source as the KeyPress handler, or
        ' the two helpers would act on different data for one box.
        Utils.Numbox_CheckandSet(txtangle, ControlContext.Resolve("angle"), cboangleuom.text)
    End Sub
    Private Sub txtdiam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiam.KeyPress
        Utils.Numbox_key(txtDiam, ControlContext.Resolve("diam"), e, cbodiamuom.text)
    End Sub
    Private Sub txtdiam_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiam.LostFocus
        Utils.Numbox_CheckandSet(txtDiam, ControlContext.Resolve("diam"), cbodiamuom.text)
    End Sub
    Private Sub txtdiamout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdiamout.KeyPress
        ' Keystrokes reach Numbox_key only while chkdiamconst is checked; otherwise the handler
        ' returns without touching e, so the text box takes the key unfiltered.
        If chkdiamconst.Checked = True Then
            Utils.Numbox_key(txtdiamout, ControlContext.Resolve("diam_out"), e, cbodiamoutuom.text)
        Else
            Exit Sub
        End If
    End Sub
    Private Sub txtdiamout_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdiamout.LostFocus
        ' This runs whether or not chkdiamconst is checked, so text typed while unchecked still
        ' goes through Numbox_CheckandSet when focus leaves.
        Utils.Numbox_CheckandSet(txtdiamout, ControlContext.Resolve("diam_out"), cbodiamoutuom.text)
    End Sub
    Private Sub txtlength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLength.KeyPress
        Utils.Numbox_key(txtLength, ControlContext.Resolve("l"), e, cbolengthuom.text)
    End Sub
    Private Sub txtlength_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLength.LostFocus
        Utils.Numbox_CheckandSet(txtLength, ControlContext.Resolve("l"), cbolengthuom.text)
    End Sub
    Private Sub txtQr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQr.KeyPress
        ' Qr is the only variable here resolved through pipesub rather than ControlContext; both
        ' Qr handlers must keep using the same resolver.
        Utils.Numbox_key(txtQr, pipesub.Resolve("Qr"), e, cboQruom.text)
    End Sub
    Private Sub txtQr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQr.LostFocus
        Utils.Numbox_CheckandSet(txtQr, pipesub.Resolve("Qr"), cboQruom.text)
    End Sub
    Private Sub txtVisA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisA.KeyPress
        ' The variable path is pipesub_str followed by ".viscA". With no unit combo, the literal "
        ' Current Units", leading space included, is passed as the unit.
        Utils.Numbox_key(txtVisA, ControlContext.Resolve(pipesub_str & ".viscA"), e, " Current Units")
    End Sub
    Private Sub txtVisA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVisA.LostFocus
        Utils.Numbox_CheckandSet(txtVisA, ControlContext.Resolve(pipesub_str & ".viscA")," Current Units")
    End Sub
    Private Sub txtVisB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisB.KeyPress
        ' viscB mirrors viscA: same prefix, same fixed unit label in both handlers.
        Utils.Numbox_key(txtVisB, ControlContext.Resolve(pipesub_str & ".viscB"), e, " Current Units")
    End Sub
    Private Sub txtVisB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVisB.LostFocus
        Utils.Numbox_CheckandSet(txtVisB, ControlContext.Resolve(pipesub_str & ".viscB")," Current Units")
    End Sub
    Private Sub txtVapVisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVapVisc.KeyPress
        ' The vapour viscosity path uses the same pipesub_str prefix but, unlike viscA and viscB,
        ' takes its unit from cboVapViscUOM.
        Utils.Numbox_key(txtVapVisc, ControlContext.Resolve(pipesub_str & ".vapvisc"), e, cboVapViscUOM.text)
    End Sub
    Private Sub txtVapVisc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVapVisc.LostFocus
        Utils.Numbox_CheckandSet(txtVapVisc, ControlContext.Resolve(pipesub_str & ".vapvisc"), cboVapViscUOM.text)
    End Sub
    Private Sub txtMisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMisc.KeyPress
        ' txtMisc is bound to the "ldiam" variable, so renaming either side means updating both
        ' handlers below.
        Utils.Numbox_key(txtMisc, ControlContext.Resolve("ldiam"), e, " Current Units")
    End Sub
    Private Sub txtMisc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMisc.LostFocus
        Utils.Numbox_CheckandSet(txtMisc, ControlContext.Resolve("ldiam")," Current Units")
    End Sub
    Private Sub Txtnpts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtnpts.KeyPress
        ' NPTS has no unit combo, so both of its handlers pass the fixed " Current Units" label.
        Utils.Numbox_key(Txtnpts, ControlContext.Resolve("NPTS"), e, " Current Units")
    End Sub
    Private Sub Txtnpts_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtnpts.LostFocus
        Utils.Numbox_CheckandSet(Txtnpts, ControlContext.Resolve("NPTS")," Current Units")
    End Sub
    Private Sub txtqad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtqad.KeyPress
        ' The variable name "qad" and the unit from cboqaduom must match those in the LostFocus
        ' handler below.
        Utils.Numbox_key(txtqad, ControlContext.Resolve("qad"), e, cboqaduom.text)
    End Sub
    Private Sub txtqad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtqad.LostFocus
        Utils.Numbox_CheckandSet(txtqad, ControlContext.Resolve("qad"), cboqaduom.text)
    End Sub
    Private Sub txtEquipMass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEquipMass.KeyPress
        ' Equipment mass pairs its box with cboEquipMassUOM in both handlers.
        Utils.Numbox_key(txtEquipMass, ControlContext.Resolve("EquipMass"), e, cboEquipMassUOM.text)
    End Sub
    Private Sub txtEquipMass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEquipMass.LostFocus
        Utils.Numbox_CheckandSet(txtEquipMass, ControlContext.Resolve("EquipMass"), cboEquipMassUOM.text)
 
    End Sub
    Private Sub txtEquipCp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEquipCp.KeyPress
        ' Equipment heat capacity follows the same pattern, with its unit from cboEquipCpUOM.
        Utils.Numbox_key(txtEquipCp, ControlContext.Resolve("EquipCp"), e, cboEquipCpUOM.text)
    End Sub
    Private Sub txtEquipCp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEquipCp.LostFocus
        Utils.Numbox_CheckandSet(txtEquipCp, ControlContext.Resolve("EquipCp"), cboEquipCpUOM.text)
    End Sub
    Private Sub txtruff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtruff.KeyPress
        ' txtruff writes to the "roughness" variable, with its unit taken from cboruffuom.
        Utils.Numbox_key(txtruff, ControlContext.Resolve("roughness"), e, cboruffuom.text)
    End Sub
    Private Sub txtruff_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtruff.LostFocus
        ' Any new numeric box needs both a KeyPress and a LostFocus handler with the same variable
        ' name and unit source.
        Utils.Numbox_CheckandSet(txtruff, ControlContext.Resolve("roughness"), cboruffuom.text)
    End Sub
End Class
