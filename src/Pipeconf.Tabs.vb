' Keeps the Pipeconf configuration tabs consistent with the selected pipe method and the current
' model values. On each tab change, sstabconfigure_Click first chooses the pipe sub-model for that
' method: the first pint element for Integrate or the first pcdp element for Const-dp-dl. It then
' works only on the page whose index Utils.MyTab reports, setting each control's visibility and
' GrayOut state from model values and check box states. Model values are written into text boxes
' through the Utils and VBUtils_class helpers. Option Strict Off allows implicit narrowing
' conversions and late binding throughout this part of the partial class.
Option Strict Off
Option Explicit On

Imports DynamicsShared
Imports DynamicsShared.ModelContext
Imports Infragistics
Imports Infragistics.Win.UltraWinGrid
Imports System.Runtime.InteropServices
Imports ADPressureChangers

Partial Public Class Pipeconf
	Inherits DynamicsShared.UserControlBase
	'Remember: Any publically scoped variable will be seen if you set a
	'reference to the model and type the name of this form in the Watch
	'window.
	
	
	
	Private Sub sstabconfigure_Click(ByRef PreviousTab As Short)
        ' Runs on every tab change and rebuilds the selected page from the model, so each page's
        ' state depends only on the current model values and checkboxes. bIntegrate caches the
        ' "Integrate" test and is reused on the General, Heat and Viscosity pages.
        Dim bIntegrate As Boolean
        bIntegrate = ControlContext.pipmeth.value = "Integrate"
        ' pipesub must be set here, before the page handling below, because the Sizing and
        ' Viscosity pages read units and values through it. An unknown method is reported and the
        ' pages are left as they are.
        Select Case ControlContext.pipmeth.value
            Case "Integrate"
                ' Integrate shows TabPage4, which is the Heat page handled as index 3 below, while
                ' Const-dp-dl hides it. pipesub_str holds the text name of the sub-model object
                ' that pipesub is set to.
                Call ShowTab(sstabconfigure, "_sstabconfigure_TabPage4", 4)
                pipesub = ControlContext.pint(1)
                pipesub_str = "pint(1)"
            Case "Const-dp-dl"
                Call Pipeconf3.HideTab(sstabconfigure, "_sstabconfigure_TabPage4")
                pipesub = ControlContext.pcdp(1)
                pipesub_str = "pcdp(1)"
            Case Else
                ' The message includes the value that was not recognised. Returning here means
                ' that no page is refreshed while the method is unknown.
                VBUtils_class.ADMsgBox("Unknown pipe model: " + ControlContext.pipmeth.value)
                Exit Sub
        End Select

        ' The page comes from Utils.MyTab.SelectedIndex, and PreviousTab is not read. Indexes 0 to
        ' 4 map to TabPage1 to TabPage5. Any other index matches no case and changes nothing.
        Select Case Utils.MyTab.SelectedIndex
            Case 0 ' sstabconfigure_TabPage1, General
                ' On the General page, the solution-method frame and the friction type are always
                ' passed False. The momentum, holdup, point-count and ChkPFReffect controls switch
                ' between the two methods.
                Call Utils.GrayOut(frmSolutionMethods, False)
                Call Utils.GrayOut(lblfrictyp, False)
                Call Utils.GrayOut(cbofrictyp, False)
                If bIntegrate Then 'isothermal pipe, these gray out when not integrate/isothermal
                    Call Utils.GrayOut(Lblmomtype, False)
                    Call Utils.GrayOut(cbomomtype, False)
                    ' The momentum-calculation combo is passed False only when the cboValidPhases
                    ' text is longer than 11 characters. For example, a 5-character entry passes
                    ' True for both Lblmomcalc and cbomomcalc.
                    If Len(cboValidPhases.Text) > 11 Then
                        Call Utils.GrayOut(Lblmomcalc, False)
                        Call Utils.GrayOut(cbomomcalc, False)
                    Else
                        Call Utils.GrayOut(Lblmomcalc, True)
                        Call Utils.GrayOut(cbomomcalc, True)
                    End If
                    ' Under Integrate, the holdup type follows momcalc: it is passed False only
                    ' for "Separated". In the Else branch it is passed False whatever momcalc
                    ' holds.
                    If ControlContext.momcalc.value = "Separated" Then
                        Call Utils.GrayOut(Lblhldtyp, False)
                        Call Utils.GrayOut(cbohldtyp, False)
                    Else
                        Call Utils.GrayOut(Lblhldtyp, True)
                        Call Utils.GrayOut(cbohldtyp, True)
                    End If
                    Call Utils.GrayOut(Lblnpts, False)
                    Call Utils.GrayOut(Txtnpts, False)
                    ' ChkPFReffect always takes the opposite setting to Txtnpts: True under
                    ' Integrate and False otherwise.
                    Call Utils.GrayOut(ChkPFReffect, True)
                Else
                    Call Utils.GrayOut(Lblmomcalc, True)
                    Call Utils.GrayOut(cbomomcalc, True)
                    Call Utils.GrayOut(Lblhldtyp, False)
                    Call Utils.GrayOut(cbohldtyp, False)
                    Call Utils.GrayOut(Lblmomtype, True)
                    Call Utils.GrayOut(cbomomtype, True)
                    Call Utils.GrayOut(Lblnpts, True)
                    Call Utils.GrayOut(Txtnpts, True)
                    Call Utils.GrayOut(ChkPFReffect, False)
                End If

            Case 1 ' sstabconfigure_TabPage2, Sizing
                ' InitCboUOM must run before the text is filled, because the outlet diameter is
                ' read in whatever unit cbodiamoutuom.Text holds once the combo has been
                ' initialised. The unit list comes from pipesub.diam_out, while the value comes
                ' from ControlContext.diam_out.
                If ControlContext.pipmeth.value = "Integrate" Then
                    Call Utils.GrayOut(chkdiamconst, False)
                    Call Utils.InitCboUOM(cbodiamoutuom, pipesub.diam_out)
                    txtdiamout.Text = VBUtils_class.FormatAsString(ControlContext.diam_out.value(cbodiamoutuom.Text), Utils.numform)
                Else
                    ' For Const-dp-dl the outlet diameter text and its unit list are emptied, so
                    ' no value from an earlier Integrate refresh remains on the page.
                    Call Utils.GrayOut(chkdiamconst, True)
                    txtdiamout.Text = ""
                    cbodiamoutuom.Items.Clear()
                End If
                ' Checked alone is not enough, because the box must also be Enabled. A check left
                ' set while the box is unavailable therefore passes True for the outlet diameter
                ' label, text and unit combo.
                If chkdiamconst.Checked And chkdiamconst.Enabled Then
                    Call Utils.GrayOut(Lbldiamout, False)
                    Call Utils.GrayOut(txtdiamout, False)
                    Call Utils.GrayOut(cbodiamoutuom, False)
                Else
                    Call Utils.GrayOut(Lbldiamout, True)
                    Call Utils.GrayOut(txtdiamout, True)
                    Call Utils.GrayOut(cbodiamoutuom, True)
                End If

            Case 2 'sstabconfigure_TabPage3, Fittings
                ' Both frames and the two connection-type options depend only on FitCalc being
                ' exactly "Yes". Any other value, including an empty one, disables them.
                frmFitSet.Enabled = ControlContext.FitCalc.value = "Yes"
                optflange.Enabled = frmFitSet.Enabled
                optscrewed.Enabled = frmFitSet.Enabled
                frmNoFit.Enabled = ControlContext.FitCalc.value = "Yes"
                ' The radio buttons are switched through Enabled above. The labels, combos and the
                ' misc frame below follow frmNoFit.Enabled through GrayOut instead.
                If frmNoFit.Enabled Then 'note gray out doesn't work on radio buttons
                    Call Utils.GrayOut(Lblgvalve, False)
                    Call Utils.GrayOut(cbogvalve, False)
                    Call Utils.GrayOut(Lblbvalve, False)
                    Call Utils.GrayOut(cbobvalve, False)
                    Call Utils.GrayOut(Lblelbow, False)
                    Call Utils.GrayOut(cboelbow, False)
                    Call Utils.GrayOut(Lblstee, False)
                    Call Utils.GrayOut(cbostee, False)
                    Call Utils.GrayOut(Lblbtee, False)
                    Call Utils.GrayOut(cbobtee, False)
                    Call Utils.GrayOut(frmMisc, False)
                    Call Utils.GrayOut(Lblmisc, False)
                    Call Utils.GrayOut(txtMisc, False)
                Else
                    Call Utils.GrayOut(Lblgvalve, True)
                    Call Utils.GrayOut(cbogvalve, True)
                    Call Utils.GrayOut(Lblbvalve, True)
                    Call Utils.GrayOut(cbobvalve, True)
                    Call Utils.GrayOut(Lblelbow, True)
                    Call Utils.GrayOut(cboelbow, True)
                    Call Utils.GrayOut(Lblstee, True)
                    Call Utils.GrayOut(cbostee, True)
                    Call Utils.GrayOut(Lblbtee, True)
                    Call Utils.GrayOut(cbobtee, True)
                    Call Utils.GrayOut(frmMisc, True)
                    Call Utils.GrayOut(Lblmisc, True)
                    Call Utils.GrayOut(txtMisc, True)
                End If

            Case 3 'sstabconfigure_TabPage4, Heat
                ' Thermal and Adiabatic show the ambient and heat-flux check boxes, and chkEHT
                ' also needs Integrate. Any other htopt, such as "Constant temperature", hides all
                ' three, and the Qr controls at the end of this case apply instead.
                If ControlContext.htopt.value = "Thermal" Or ControlContext.htopt.value = "Adiabatic" Then
                    ChkAmbQ.Visible = True
                    chkHeatFlux.Visible = True
                    If bIntegrate Then
                        chkEHT.Visible = True
                    Else
                        chkEHT.Visible = False
                    End If
                Else
                    ChkAmbQ.Visible = False
                    chkHeatFlux.Visible = False
                    chkEHT.Visible = False
                End If

                ' The U row, both HTC rows and the inlet and outlet ambient temperature rows first
                ' copy ChkAmbQ.Visible. The Thermal check below may then swap the U row for the
                ' environment HTC row.
                Lbluht.Visible = ChkAmbQ.Visible
                txtuht.Visible = ChkAmbQ.Visible
                cbouhtuom.Visible = ChkAmbQ.Visible

                cboEnvHTC.Visible = ChkAmbQ.Visible
                lblEnvHTC.Visible = ChkAmbQ.Visible
                txtEnvHTC.Visible = ChkAmbQ.Visible

                cboWallHTC.Visible = ChkAmbQ.Visible
                lblWallHTC.Visible = ChkAmbQ.Visible
                txtWallHTC.Visible = ChkAmbQ.Visible


                Lbltambin.Visible = ChkAmbQ.Visible
                txttambin.Visible = ChkAmbQ.Visible
                cbotambinuom.Visible = ChkAmbQ.Visible
                Lbltambout.Visible = ChkAmbQ.Visible
                txttambout.Visible = ChkAmbQ.Visible
                cbotamboutuom.Visible = ChkAmbQ.Visible

                ' Example: with htopt Thermal, Integrate, and both ChkAmbQ and chkEHT checked, the
                ' U row is hidden and the environment HTC row is shown. With chkEHT cleared, the
                ' reverse happens. The wall HTC row is not touched here and stays equal to
                ' ChkAmbQ.Visible.
                If ControlContext.htopt.value = "Thermal" And ChkAmbQ.Visible And ChkAmbQ.Checked Then
                    If chkEHT.Checked Then
                        Lbluht.Visible = False
                        txtuht.Visible = False
                        cbouhtuom.Visible = False

                        lblEnvHTC.Visible = True
                        txtEnvHTC.Visible = True
                        cboEnvHTC.Visible = True

                    Else
                        Lbluht.Visible = True
                        txtuht.Visible = True
                        cbouhtuom.Visible = True

                        lblEnvHTC.Visible = False
                        txtEnvHTC.Visible = False
                        cboEnvHTC.Visible = False
                    End If
                End If

                ' GrayOut is applied apart from visibility. Under Adiabatic, the ambient controls
                ' are visible, yet every one of them is passed True. Only Thermal passes False for
                ' ChkAmbQ, and its rows are then passed False only when it is checked.
                If ControlContext.htopt.value = "Thermal" Then
                    Call Utils.GrayOut(ChkAmbQ, False)
                    If ChkAmbQ.Checked Then
                        Call Utils.GrayOut(Lbluht, False)
                        Call Utils.GrayOut(txtuht, False)
                        Call Utils.GrayOut(cbouhtuom, False)
                        Call Utils.GrayOut(Lbltambin, False)
                        Call Utils.GrayOut(txttambin, False)
                        Call Utils.GrayOut(cbotambinuom, False)
                        Call Utils.GrayOut(Lbltambout, False)
                        Call Utils.GrayOut(txttambout, False)
                        Call Utils.GrayOut(cbotamboutuom, False)
                    Else
                        Call Utils.GrayOut(Lbluht, True)
                        Call Utils.GrayOut(txtuht, True)
                        Call Utils.GrayOut(cbouhtuom, True)
                        Call Utils.GrayOut(Lbltambin, True)
                        Call Utils.GrayOut(txttambin, True)
                        Call Utils.GrayOut(cbotambinuom, True)
                        Call Utils.GrayOut(Lbltambout, True)
                        Call Utils.GrayOut(txttambout, True)
                        Call Utils.GrayOut(cbotamboutuom, True)
                    End If
                Else
                    Call Utils.GrayOut(ChkAmbQ, True)
                    Call Utils.GrayOut(Lbluht, True)
                    Call Utils.GrayOut(txtuht, True)
                    Call Utils.GrayOut(cbouhtuom, True)
                    Call Utils.GrayOut(Lbltambin, True)
                    Call Utils.GrayOut(txttambin, True)
                    Call Utils.GrayOut(cbotambinuom, True)
                    Call Utils.GrayOut(Lbltambout, True)
                    Call Utils.GrayOut(txttambout, True)
                    Call Utils.GrayOut(cbotamboutuom, True)

                End If

                ' The heat-flux row is visible whenever chkHeatFlux is visible. It is passed False
                ' only under Thermal with that box checked, so under Adiabatic it shows but stays
                ' passed True.
                Lblqad.Visible = chkHeatFlux.Visible
                txtqad.Visible = Lblqad.Visible
                cboqaduom.Visible = Lblqad.Visible

                If ControlContext.htopt.value = "Thermal" Then
                    Call Utils.GrayOut(chkHeatFlux, False)
                    If chkHeatFlux.Checked Then
                        Call Utils.GrayOut(Lblqad, False)
                        Call Utils.GrayOut(txtqad, False)
                        Call Utils.GrayOut(cboqaduom, False)
                    Else
                        Call Utils.GrayOut(Lblqad, True)
                        Call Utils.GrayOut(txtqad, True)
                        Call Utils.GrayOut(cboqaduom, True)
                    End If
                Else
                    Call Utils.GrayOut(chkHeatFlux, True)
                    Call Utils.GrayOut(Lblqad, True)
                    Call Utils.GrayOut(txtqad, True)
                    Call Utils.GrayOut(cboqaduom, True)
                End If

                ' The equipment mass and Cp rows are visible only when chkEHT is visible. That
                ' requires Integrate together with Thermal or Adiabatic.
                LblEquipMass.Visible = chkEHT.Visible
                txtEquipMass.Visible = LblEquipMass.Visible
                cboEquipMassUOM.Visible = LblEquipMass.Visible

                LblEquipCp.Visible = LblEquipMass.Visible
                txtEquipCp.Visible = LblEquipMass.Visible
                cboEquipCpUOM.Visible = LblEquipMass.Visible

                If ControlContext.htopt.value = "Thermal" Then
                    Call Utils.GrayOut(chkEHT, False)
                    If chkEHT.Checked Then
                        Call Utils.GrayOut(LblEquipMass, False)
                        Call Utils.GrayOut(txtEquipMass, False)
                        Call Utils.GrayOut(cboEquipMassUOM, False)
                        Call Utils.GrayOut(LblEquipCp, False)
                        Call Utils.GrayOut(txtEquipCp, False)
                        Call Utils.GrayOut(cboEquipCpUOM, False)

                        ' Both HTC rows are passed False only when chkEHT is visible and checked
                        ' and ChkAmbQ is also checked. With chkEHT checked but ChkAmbQ clear, they
                        ' are passed True even though the equipment rows are passed False.
                        If chkEHT.Visible And ChkAmbQ.Checked Then
                            Call Utils.GrayOut(cboWallHTC, False)
                            Call Utils.GrayOut(lblWallHTC, False)
                            Call Utils.GrayOut(txtWallHTC, False)
                            Call Utils.GrayOut(cboEnvHTC, False)
                            Call Utils.GrayOut(lblEnvHTC, False)
                            Call Utils.GrayOut(txtEnvHTC, False)
                        Else
                            Call Utils.GrayOut(cboWallHTC, True)
                            Call Utils.GrayOut(lblWallHTC, True)
                            Call Utils.GrayOut(txtWallHTC, True)
                            Call Utils.GrayOut(cboEnvHTC, True)
                            Call Utils.GrayOut(lblEnvHTC, True)
                            Call Utils.GrayOut(txtEnvHTC, True)
                        End If
                    Else
                        Call Utils.GrayOut(LblEquipMass, True)
                        Call Utils.GrayOut(txtEquipMass, True)
                        Call Utils.GrayOut(cboEquipMassUOM, True)
                        Call Utils.GrayOut(LblEquipCp, True)
                        Call Utils.GrayOut(txtEquipCp, True)
                        Call Utils.GrayOut(cboEquipCpUOM, True)
                        Call Utils.GrayOut(cboWallHTC, True)
                        Call Utils.GrayOut(lblWallHTC, True)
                        Call Utils.GrayOut(txtWallHTC, True)
                        Call Utils.GrayOut(cboEnvHTC, True)
                        Call Utils.GrayOut(lblEnvHTC, True)
                        Call Utils.GrayOut(txtEnvHTC, True)
                    End If
                Else
                    Call Utils.GrayOut(chkEHT, True)
                    Call Utils.GrayOut(LblEquipMass, True)
                    Call Utils.GrayOut(txtEquipMass, True)
                    Call Utils.GrayOut(cboEquipMassUOM, True)
                    Call Utils.GrayOut(LblEquipCp, True)
                    Call Utils.GrayOut(txtEquipCp, True)
                    Call Utils.GrayOut(cboEquipCpUOM, True)
                    Call Utils.GrayOut(cboWallHTC, True)
                    Call Utils.GrayOut(lblWallHTC, True)
                    Call Utils.GrayOut(txtWallHTC, True)
                    Call Utils.GrayOut(cboEnvHTC, True)
                    Call Utils.GrayOut(lblEnvHTC, True)
                    Call Utils.GrayOut(txtEnvHTC, True)
                End If

                ' The Qr controls apply only to the two fixed-temperature options. Integrate uses
                ' grdQr, which init_grdQr refills each time the grid is shown. Const-dp-dl uses
                ' the single text box and its unit combo. For example, "Linear temperature
                ' profile" with Const-dp-dl shows lblQr, cboQruom and txtQr and hides grdQr.
                lblQr.Visible = ControlContext.htopt.value = "Constant temperature" Or _
                    ControlContext.htopt.value = "Linear temperature profile"
                cboQruom.Visible = lblQr.Visible And Not bIntegrate
                txtQr.Visible = cboQruom.Visible And Not bIntegrate
                grdQr.Visible = lblQr.Visible And bIntegrate
                If grdQr.Visible Then Call init_grdQr()


            Case 4 'sstabconfigure_TabPage5, Liq/Vap Visc
                ' The liquid coefficients A and B are copied as raw model values with no unit
                ' handling. The vapour viscosity is read in the unit left in cboVapViscUOM, so
                ' InitCboUOM has to run first. For Const-dp-dl all three texts and the unit list
                ' are emptied.
                If ControlContext.pipmeth.value = "Integrate" Then
                    txtVisA.Text = pipesub.viscA.value
                    txtVisB.Text = pipesub.viscB.value
                    Call Utils.InitCboUOM(cboVapViscUOM, pipesub.vapvisc)
                    txtVapVisc.Text = VBUtils_class.FormatAsString(pipesub.vapvisc.value(cboVapViscUOM.Text), Utils.numform)
                Else
                    Call Utils.GrayOut(chkdiamconst, True)
                    txtVisA.Text = ""
                    txtVisB.Text = ""
                    txtVapVisc.Text = ""
                    cboVapViscUOM.Items.Clear()
                End If

                ' The frames and the two check boxes follow the method, but the fields below
                ' follow only the check boxes. A checked chkLiqVisc therefore passes False for
                ' txtVisA and txtVisB under either method.
                If bIntegrate Then
                    Call Utils.GrayOut(frmviscosity, False)
                    Call Utils.GrayOut(frmviscv, False)
                    Call Utils.GrayOut(chkLiqVisc, False)
                    Call Utils.GrayOut(chkVapVisc, False)

                Else
                    Call Utils.GrayOut(frmviscosity, True)
                    Call Utils.GrayOut(frmviscv, True)
                    Call Utils.GrayOut(chkLiqVisc, True)
                    Call Utils.GrayOut(chkVapVisc, True)
                End If

                If chkLiqVisc.Checked Then
                    Call Utils.GrayOut(txtVisA, False)
                    Call Utils.GrayOut(LblA, False)

                    Call Utils.GrayOut(txtVisB, False)
                    Call Utils.GrayOut(LblB, False)
                Else
                    Call Utils.GrayOut(txtVisA, True)
                    Call Utils.GrayOut(LblA, True)

                    Call Utils.GrayOut(txtVisB, True)
                    Call Utils.GrayOut(LblB, True)
                End If
                ' The vapour viscosity text, label and unit combo are passed False only while
                ' chkVapVisc is checked. Otherwise all three are passed True.
                If chkVapVisc.Checked Then
                    Call Utils.GrayOut(txtVapVisc, False)
                    Call Utils.GrayOut(LblVapVisc, False)
                    Call Utils.GrayOut(cboVapViscUOM, False)
                Else
                    Call Utils.GrayOut(txtVapVisc, True)
                    Call Utils.GrayOut(LblVapVisc, True)
                    Call Utils.GrayOut(cboVapViscUOM, True)
                End If

        End Select
    End Sub
		
End Class
