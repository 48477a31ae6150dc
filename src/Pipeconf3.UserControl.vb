' Binds a pipe configuration form's numeric boxes and option lists to the variables of the block
' held in ControlContext. Every numeric text box has a KeyPress handler that calls
' Utils.Numbox_key and a LostFocus handler that calls Utils.Numbox_CheckandSet, passing the
' variable resolved by name and the units text. UserControl_Show must run first: it creates Utils,
' picks the pipe sub-block from pipmeth and sets up the tab. It then calls Init_Form, which fills
' the unit combos, the option combos and the values.
Option Strict Off
Option Explicit On

Imports DynamicsShared
Imports DynamicsShared.VBConstants
Imports System.Windows.Forms
Partial Public Class Pipeconf3
	Inherits UserControlBase
	
	''' <summary>
	''' Each handler pair uses the same variable name and the same units source for both calls, so
	''' keys accepted while typing and the value stored on leaving the box use the same units.
	''' </summary>
	Private Sub txtT_amb_in_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtT_amb_in.KeyPress
		
		Utils.Numbox_key(txtT_amb_in, ControlContext.Resolve("T_amb_in"), e, cboT_amb_inuom.Text)
		
	End Sub
	
	''' <summary>
	''' The value is committed only when focus leaves the box; typing alone goes through Numbox_key.
	''' </summary>
	Private Sub txtT_amb_in_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtT_amb_in.LostFocus
		
		Utils.Numbox_CheckandSet(txtT_amb_in, ControlContext.Resolve("T_amb_in"), cboT_amb_inuom.Text)
		
	End Sub
	
	Private Sub txtT_amb_out_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtT_amb_out.KeyPress
		
		Utils.Numbox_key(txtT_amb_out, ControlContext.Resolve("T_amb_out"), e, cboT_amb_outuom.Text)
		
	End Sub
	
	Private Sub txtT_amb_out_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtT_amb_out.LostFocus
		
		Utils.Numbox_CheckandSet(txtT_amb_out, ControlContext.Resolve("T_amb_out"), cboT_amb_outuom.Text)
		
	End Sub
	
	Private Sub txtuht_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtuht.KeyPress
		
		Utils.Numbox_key(txtuht, ControlContext.Resolve("U"), e, cbouhtuom.Text)
		
	End Sub
	
	Private Sub txtuht_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtuht.LostFocus
		
		Utils.Numbox_CheckandSet(txtuht, ControlContext.Resolve("U"), cbouhtuom.Text)
		
	End Sub
	
	Private Sub txtVoidage_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVoidage.KeyPress
		
		' Voidage and Sphericity have no unit combo, so the fixed text " CurrentUnits" stands in
		' for a combo's units, both here and on LostFocus.
		Utils.Numbox_key(txtVoidage, ControlContext.Resolve("Voidage"), e, " CurrentUnits")
		
	End Sub
	
	Private Sub txtVoidage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoidage.LostFocus
		
		Utils.Numbox_CheckandSet(txtVoidage, ControlContext.Resolve("Voidage"), " CurrentUnits")
		
	End Sub
	
	Private Sub txtSphericity_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSphericity.KeyPress
		
		Utils.Numbox_key(txtSphericity, ControlContext.Resolve("Sphericity"), e, " CurrentUnits")
		
	End Sub
	
	Private Sub txtSphericity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSphericity.LostFocus
		
		Utils.Numbox_CheckandSet(txtSphericity, ControlContext.Resolve("Sphericity"), " CurrentUnits")
		
	End Sub
	
	Private Sub txtDiaPart_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDiaPart.KeyPress
		
		Utils.Numbox_key(txtDiaPart, ControlContext.Resolve("dia_part"), e, cboDiaPartUOM.Text)
		
	End Sub
	
	Private Sub txtDiaPart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiaPart.LostFocus
		
		Utils.Numbox_CheckandSet(txtDiaPart, ControlContext.Resolve("dia_part"), cboDiaPartUOM.Text)
		
	End Sub
	
	Private Sub txtwallhtc_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtWallHTC.KeyPress
		
		' The wall and environment coefficients use their own combos, cboWallHTC and cboEnvHTC,
		' not cbouhtuom, which belongs to U.
		Utils.Numbox_key(txtWallHTC, ControlContext.Resolve("U_wall"), e, cboWallHTC.Text)
		
	End Sub
	
	Private Sub txtenvhtc_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtEnvHTC.KeyPress
		
		Utils.Numbox_key(txtEnvHTC, ControlContext.Resolve("U_Env"), e, cboEnvHTC.Text)
		
	End Sub
	
	Private Sub txtwallhtc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWallHTC.LostFocus
		
		Utils.Numbox_CheckandSet(txtWallHTC, ControlContext.Resolve("U_wall"), cboWallHTC.Text)
		
	End Sub
	
	Private Sub txtenvhtc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnvHTC.LostFocus
		
		Utils.Numbox_CheckandSet(txtEnvHTC, ControlContext.Resolve("U_Env"), cboEnvHTC.Text)
		
	End Sub
	
	''' <summary>
	''' Reads the block reference from the property bag, defaulting to Nothing; with Nothing,
	''' UserControl_Show leaves before building anything.
	''' </summary>
	Private Sub UserControl_ReadProperties(ByRef PropBag As Object)
		m_controlcontext = PropBag.ReadProperty("ControlContext", Nothing) 'Assign the control reference
	End Sub

    Protected Overrides Sub UserControl_Show()
        If ControlContext Is Nothing Then
            Exit Sub
        End If

        ' With an empty path, the method exits before Utils is created, so the handlers above have
        ' no helper to call.
        If ControlContext.GetPath = "" Then Exit Sub


        ' A new VBUtils_class is built on each show and bound to the current block, replacing any
        ' earlier one.
        Utils = New VBUtils_class
        Utils.ControlContext = Me.ControlContext

        ' blSized makes the window title be set only on the first show, so a later rename of the
        ' block does not change it.
        If Not blSized Then
            SetWindowText(Utils.GetOCXWhWnd(CInt(MyBase.Handle)), "Pipe Configure : " + ControlContext.name)
            blSized = True
        End If


        ' Chooses the first sub-block for the method and keeps its path text; for example,
        ' "Integrate" gives pint(1) and "pint(1)".
        Select Case ControlContext.pipmeth.value
            Case "Integrate"
                pipesub = ControlContext.pint(1)
                pipesub_str = "pint(1)"
            Case "Const-dp-dl"
                pipesub = ControlContext.pcdp(1)
                pipesub_str = "pcdp(1)"
            Case Else
                ' An unknown method exits before the tab setup and Init_Form, so the form is left
                ' unfilled.
                VBUtils_class.ADMsgBox("Unknown pipe model: " + ControlContext.pipmeth.value, vbInformation)
                Exit Sub
        End Select

		Utils.MyTab = sstabconfigure
		Utils.MyTab.SelectedIndex = 0
        Utils.IsTabbed = True
        Utils.Editing = False
        ' As a .NET custom format, "#0.0######" shows at least one decimal and at most seven; for
        ' example, 2 becomes "2.0" and 0.12345678 becomes "0.1234568".
        Utils.numform = "#0.0######"
        Init_Form()
    End Sub

    ''' <summary>
    ''' Fills the unit and option combos from the block, then every value. bInitForm stays True
    ''' while it fills, so the friction type is not written back.
    ''' </summary>
    Private Sub Init_Form()
        bInitForm = True
        ' Incremental updates stay off until EnableIncrementalUpdate below. No Try block wraps the
        ' fills, so an exception leaves them off and bInitForm True.
        ControlContext.DisableIncrementalUpdate()
        ' UpdateVariables runs before any combo reads a variable.
        ControlContext.UpdateVariables()

        Utils.InitCboUOM(cbolengthuom, ControlContext.l)
        Utils.InitCboUOM(cbodiamuom, ControlContext.diam)
        Utils.InitCboUOM(cboangleuom, ControlContext.angle)
        Utils.InitCboUOM(cboruffuom, ControlContext.roughness)
        Utils.InitCboUOM(cbouhtuom, ControlContext.U)
        Utils.InitCboUOM(cboWallHTC, ControlContext.U_wall)
        Utils.InitCboUOM(cboEnvHTC, ControlContext.U_Env)
        Utils.InitCboUOM(cboT_amb_inuom, ControlContext.T_amb_in)
        Utils.InitCboUOM(cboT_amb_outuom, ControlContext.T_amb_out)
        Utils.InitCboUOM(cboQ_Flux_luom, ControlContext.Q_Flux_l)
        Utils.InitCboUOM(cboMass_eqpUOM, ControlContext.Mass_eqp)
        Utils.InitCboUOM(cboCp_eqpUOM, ControlContext.Cp_eqp)
        Utils.InitCboUOM(cboDiaPartUOM, ControlContext.dia_part)

        ' Show lets only "Integrate" or "Const-dp-dl" reach this point. "Const-dp-dl" reads
        ' PFReffect from pcdp(1). "Integrate" fills the outer diameter and vapour viscosity units
        ' from pipesub, which is pint(1).
        If ControlContext.pipmeth.value = "Const-dp-dl" Then
            ChkPFReffect.Checked = (ControlContext.pcdp(1).PFReffect.value = "Yes")
        Else
            Utils.InitCboUOM(cbodiamoutuom, pipesub.diam_out)
            Utils.InitCboUOM(cboVapViscUOM, pipesub.vapvisc)
        End If
        ' The box is checked only for the exact text "Yes"; any other value clears it.
        chkChokingCalc.Checked = (ControlContext.ChokingCalc.value = "Yes")

        ' InitCbo fills option lists, whereas InitCboUOM above fills unit lists for a variable.
        Utils.InitCbo(cboComponentList, ControlContext.ComponentList)
        Utils.InitCbo(cboValidPhases, ControlContext.ValidPhases)
        Utils.InitCbo(cboPipMeth, ControlContext.pipmeth)
        Utils.InitCbo(cboflowtyp, ControlContext.flowtyp)
        Utils.InitCbo(cbomomtype, ControlContext.momtyp)
        Utils.InitCbo(cbohldtyp, ControlContext.hldtyp)
        Utils.InitCbo(cbofrictyp, ControlContext.Frictyp)
        Utils.InitCbo(cboDiscMeth, ControlContext.DiscMeth)
        Utils.InitCbo(cboHeatOpt, ControlContext.HeatOpt)

        ' Update_values runs only after every combo is filled.
        Update_values(False)

        ControlContext.EnableIncrementalUpdate()
        ' The first tab is shown while bInitForm is still True, so its handler runs in fill mode.
        sstabconfigure_Click(0)
        bInitForm = False
    End Sub

End Class
