' Pipe configuration panel. Text boxes for ambient temperatures and heat transfer coefficients are
' filtered on each keystroke and committed when they lose focus, both through Utils, using the
' unit shown in the paired combo box. UserControl_Show does nothing until ControlContext is set
' and has a non-empty path. It then creates Utils, picks the pipe sub-object from the pipe method
' and calls Init_Form to fill the unit, list and heat-option combos. The editing handlers rely on
' the Utils instance that Show creates.
Imports System.Runtime.InteropServices
Imports DynamicsShared

Partial Public Class Pipeconf
    Inherits UserControlBase

    Private Sub txttambin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttambin.KeyPress
        ' Passes the key event itself so Numbox_key can act on the keystroke, with the variable
        ' resolved by name and the unit taken from cbotambinuom.
        Utils.Numbox_key(txttambin, ControlContext.Resolve("Tamb_in"), e, cbotambinuom.Text)
    End Sub

    Private Sub txttambin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttambin.LostFocus
        ' On leaving the box, Numbox_CheckandSet commits the typed text to the same Tamb_in
        ' variable in the unit currently shown.
        Utils.Numbox_CheckandSet(txttambin, ControlContext.Resolve("Tamb_in"), cbotambinuom.Text)
    End Sub

    Private Sub txttambout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttambout.KeyPress
        Utils.Numbox_key(txttambout, ControlContext.Resolve("Tamb_out"), e, cbotamboutuom.Text)
    End Sub

    Private Sub txttambout_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttambout.LostFocus
        Utils.Numbox_CheckandSet(txttambout, ControlContext.Resolve("Tamb_out"), cbotamboutuom.Text)
    End Sub

    Private Sub txtuht_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtuht.KeyPress
        Utils.Numbox_key(txtuht, ControlContext.Resolve("U"), e, cbouhtuom.Text)
    End Sub

    Private Sub txtuht_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtuht.LostFocus
        Utils.Numbox_CheckandSet(txtuht, ControlContext.Resolve("U"), cbouhtuom.Text)
    End Sub

    Private Sub txtwallhtc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWallHTC.KeyPress
        Utils.Numbox_key(txtWallHTC, ControlContext.Resolve("Uwall"), e, cboWallHTC.Text)
    End Sub

    Private Sub txtenvhtc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnvHTC.KeyPress
        Utils.Numbox_key(txtEnvHTC, ControlContext.Resolve("UEnv"), e, cboEnvHTC.Text)
    End Sub

    Private Sub txtwallhtc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWallHTC.LostFocus
        Utils.Numbox_CheckandSet(txtWallHTC, ControlContext.Resolve("Uwall"), cboWallHTC.Text)
    End Sub

    Private Sub txtenvhtc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnvHTC.LostFocus
        Utils.Numbox_CheckandSet(txtEnvHTC, ControlContext.Resolve("UEnv"), cboEnvHTC.Text)

    End Sub

    Private Sub UserControl_ReadProperties(ByRef PropBag As Object)
        ' A bag with no stored ControlContext yields Nothing, and Show then exits at its first
        ' check.
        m_controlcontext = PropBag.ReadProperty("ControlContext", Nothing)
    End Sub

    Protected Overrides Sub UserControl_Show()
        ' Both guards must pass before Utils is created, so a missing context or an empty path
        ' leaves the panel unfilled.
        If ControlContext Is Nothing Then Exit Sub
        If ControlContext.GetPath = "" Then Exit Sub
        Utils = New VBUtils_class
        Utils.ControlContext = ControlContext

        ' blSized limits the window title update to the first Show.
        If blSized = False Then
            ' The title is set on the window handle returned by GetOCXWhWnd for this control, in
            ' the form "Pipe Configure : " followed by the block name.
            SetWindowText(Utils.GetOCXWhWnd(CInt(Handle)), "Pipe Configure : " + ControlContext.name)
            blSized = True
        End If


        ' pipesub and its text form pipesub_str follow pipmeth. Any other method shows a message
        ' and exits before Init_Form, so no combos are filled.
        Select Case ControlContext.pipmeth.value
            Case "Integrate"
                pipesub = ControlContext.pint(1)
                pipesub_str = "pint(1)"
            Case "Const-dp-dl"
                pipesub = ControlContext.pcdp(1)
                pipesub_str = "pcdp(1)"
            Case Else
                VBUtils_class.ADMsgBox("Unknown pipe model: " + ControlContext.pipmeth.value, MsgBoxStyle.Information)
                Exit Sub
        End Select
        Utils.MyTab = sstabconfigure

        ' Each Show opens on the first tab with editing reset and numbers formatted by numform.
        Utils.MyTab.SelectedIndex = 0

        Utils.IsTabbed = True
        Utils.Editing = False   'reset editing state
        Utils.numform = "#0.0######"
        Init_Form()
    End Sub

    Private Sub Init_Form()
        ' Incremental updates stay off while UpdateVariables and all the combo fills run, and are
        ' turned back on only after Update_values.
        ControlContext.DisableIncrementalUpdate()
        ControlContext.UpdateVariables()

        Utils.InitCboUOM(cbolengthuom, ControlContext.l)
        Utils.InitCboUOM(cbodiamuom, ControlContext.diam)
        Utils.InitCboUOM(cboangleuom, ControlContext.angle)
        Utils.InitCboUOM(cboruffuom, ControlContext.roughness)
        Utils.InitCboUOM(cbouhtuom, ControlContext.U)
        Utils.InitCboUOM(cboWallHTC, ControlContext.Uwall)
        Utils.InitCboUOM(cboEnvHTC, ControlContext.UEnv)
        Utils.InitCboUOM(cbotambinuom, ControlContext.Tamb_in)
        Utils.InitCboUOM(cbotamboutuom, ControlContext.Tamb_out)
        Utils.InitCboUOM(cboqaduom, ControlContext.qad)
        Utils.InitCboUOM(cboEquipMassUOM, ControlContext.EquipMass)
        Utils.InitCboUOM(cboEquipCpUOM, ControlContext.EquipCp)

        ' Const-dp-dl adds the PFReffect checkbox from pcdp(1) and the Qr unit. Any other method,
        ' which here means Integrate, adds the outer diameter and vapour viscosity units from
        ' pint(1).
        If ControlContext.pipmeth.value = "Const-dp-dl" Then
            If ControlContext.pcdp(1).PFReffect.value = "Yes" Then
                ChkPFReffect.Checked = True
            Else
                ChkPFReffect.Checked = False
            End If
            Utils.InitCboUOM(cboQruom, pipesub.Qr)
        Else
            Utils.InitCboUOM(cbodiamoutuom, pipesub.diam_out)
            Utils.InitCboUOM(cboVapViscUOM, pipesub.vapvisc)
        End If

        Utils.compset = ControlContext.ComponentList.Components
        Utils.InitCbo(cboComponentList, ControlContext.ComponentList)
        Utils.InitCbo(cboValidPhases, ControlContext.ValidPhases)
        Utils.InitCbo(cboPipMeth, ControlContext.pipmeth)
        Utils.InitCbo(cbomomcalc, ControlContext.momcalc)
        Utils.InitCbo(cbomomtype, ControlContext.momtype)
        Utils.InitCbo(cbohldtyp, ControlContext.hldtyp)
        Utils.InitCbo(cbofrictyp, ControlContext.Frictyp)

        ' Only Adiabatic and Thermal are always listed. A current value of Constant temperature or
        ' Linear temperature profile is appended so the displayed text matches a list item.
        cbohtopt.Items.Clear()
        cbohtopt.Items.Add("Adiabatic")
        cbohtopt.Items.Add("Thermal")
        If ControlContext.htopt.value = "Constant temperature" Or _
        ControlContext.htopt.value = "Linear temperature profile" Then
            cbohtopt.Items.Add(ControlContext.htopt.value)
        End If
        cbohtopt.Text = ControlContext.htopt.value

        Update_values(False)

        ControlContext.EnableIncrementalUpdate()
        ' The first tab is refreshed after incremental updates are re-enabled.
        sstabconfigure_Click(0)

    End Sub


    Private Sub UserControl_WriteProperties(ByRef PropBag As Object)

        ' The third argument is the default value, matching the Nothing default used when reading.
        PropBag.WriteProperty("ControlContext", m_controlcontext, Nothing)

    End Sub

End Class
