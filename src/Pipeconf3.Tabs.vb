' Refreshes the pipe configuration tabs after a tab change, according to the current pipe method
' and the page that is now selected. A first Select Case on the method either shows or hides the
' fourth configuration page. It also points the shared fields pipesub and pipesub_str at the
' matching entry of ControlContext. A second Select Case on Utils.MyTab.SelectedIndex then sets
' visibility and the Utils.GrayOut flag for each control on that page, driven by ControlContext
' values and by other controls' Checked state. The first block must run first, because the
' diameter and viscosity pages read their unit lists and values through pipesub.
#Region "Imports"
Imports DynamicsSharedTools
Imports DynamicsShared

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
#End Region

Partial Public Class Pipeconf3
    Inherits DynamicsShared.UserControlBase

#Region "SST - Configure"
    Private Sub sstabconfigure_Click(ByRef PreviousTab As Short)

        ' Caches the method test once; the solution-method, heat and viscosity pages branch on it
        ' instead of comparing the string again.
        Dim bIntegrate As Boolean = (ControlContext.pipmeth.value = "Integrate")

        ' Only "Integrate" and "Const-dp-dl" are accepted, and the comparison is exact and
        ' case-sensitive. For "Integrate", pipesub becomes element 1 of pint and the page named
        ' _sstabconfigure_TabPage4 is shown with 4 as its position argument. For "Const-dp-dl",
        ' pipesub becomes element 1 of pcdp and that page is hidden.
        Select Case ControlContext.pipmeth.value
            Case "Integrate"
                Me.ShowTab(sstabconfigure, "_sstabconfigure_TabPage4", 4)
                pipesub = ControlContext.pint(1)
                pipesub_str = "pint(1)"
            Case "Const-dp-dl"
                Me.HideTab(sstabconfigure, "_sstabconfigure_TabPage4")
                pipesub = ControlContext.pcdp(1)
                pipesub_str = "pcdp(1)"
            Case Else
                ' Any other method value is reported and the pages are left as they are. In that
                ' case pipesub and pipesub_str are not reassigned.
                VBUtils_class.ADMsgBox("Unknown pipe model: " + ControlContext.pipmeth.value, MsgBoxStyle.Information)
                ' Leaving here skips the page refresh entirely, so controls keep whatever state an
                ' earlier call gave them.
                Exit Sub
        End Select

        ' Indexes 0 to 4 each have a branch; any other selected index only gets the method
        ' handling above.
        Select Case Utils.MyTab.SelectedIndex
            Case 0
                ' The solution-methods frame gets GrayOut with False whatever the method; only its
                ' contents depend on bIntegrate.
                Utils.GrayOut(Me.frmSolutionMethods, False)
                If bIntegrate Then
                    Utils.GrayOut(Lblmomtype, False)
                    Utils.GrayOut(cbomomtype, False)
                    Utils.GrayOut(lblDiscMeth, False)
                    Utils.GrayOut(cboDiscMeth, False)
                    Utils.GrayOut(lblfrictyp, False)
                    Utils.GrayOut(cbofrictyp, False)
                    ' The flow-type controls get False only when the valid-phases combo text is
                    ' longer than 11 characters. For example, 12 characters take the False branch,
                    ' while 11 or an empty text take True.
                    If Len(cboValidPhases.Text) > 11 Then
                        Utils.GrayOut(Lblflowtyp, False)
                        Utils.GrayOut(cboflowtyp, False)
                    Else
                        Utils.GrayOut(Lblflowtyp, True)
                        Utils.GrayOut(cboflowtyp, True)
                    End If
                    ' The method part repeats bIntegrate; the effective condition is the flow type
                    ' being exactly "Separated".
                    If ControlContext.pipmeth.value = "Integrate" And ControlContext.flowtyp.value = "Separated" Then
                        Utils.GrayOut(Lblhldtyp, False)
                        Utils.GrayOut(cbohldtyp, False)
                    Else
                        Utils.GrayOut(Lblhldtyp, True)
                        Utils.GrayOut(cbohldtyp, True)
                    End If
                    Utils.GrayOut(Lblnpts, False)
                    Utils.GrayOut(Txtnpts, False)
                    ' ChkPFReffect runs opposite to the other controls in this branch: True under
                    ' Integrate, False otherwise.
                    Utils.GrayOut(ChkPFReffect, True)
                    Utils.GrayOut(chkChokingCalc, False)
                Else
                    Utils.GrayOut(Lblflowtyp, True)
                    Utils.GrayOut(cboflowtyp, True)
                    Utils.GrayOut(lblDiscMeth, True)
                    Utils.GrayOut(cboDiscMeth, True)
                    Utils.GrayOut(Lblhldtyp, True)
                    Utils.GrayOut(cbohldtyp, True)
                    Utils.GrayOut(Lblmomtype, True)
                    Utils.GrayOut(cbomomtype, True)
                    Utils.GrayOut(Lblnpts, True)
                    Utils.GrayOut(Txtnpts, True)
                    Utils.GrayOut(ChkPFReffect, False)
                    Utils.GrayOut(chkChokingCalc, True)
                End If

                ' Both method branches end by passing whether PackedBed is exactly "Yes" to
                ' UpdatePackedBed; any other value, including empty, passes False.
                If ControlContext.PackedBed.value = "Yes" Then
                    UpdatePackedBed(True)
                Else
                    UpdatePackedBed(False)
                End If

            Case 1
                ' Under Integrate, the unit combo is filled from pipesub.diam_out before
                ' txtdiamout is formatted. The value is then read from ControlContext.diam_out in
                ' the unit that cbodiamoutuom.Text shows, so swapping these two steps would format
                ' in whatever unit the combo held before.
                If ControlContext.pipmeth.value = "Integrate" Then
                    Utils.GrayOut(chkdiamconst, False)
                    Utils.InitCboUOM(cbodiamoutuom, pipesub.diam_out)
                    txtdiamout.Text = VBUtils_class.FormatAsString(ControlContext.diam_out.value(cbodiamoutuom.Text), Me.Utils.numform)
                Else
                    Utils.GrayOut(chkdiamconst, True)
                    Me.txtdiamout.Text = ""
                    ' For other methods the outlet diameter text and unit list are emptied rather
                    ' than left holding a previous method's value.
                    Me.cbodiamoutuom.Items.Clear()
                End If

                ' The outlet diameter fields take False only when the constant-diameter box is
                ' both Checked and Enabled. A checked box that is disabled still leads to True for
                ' them.
                If chkdiamconst.Checked And chkdiamconst.Enabled Then
                    Utils.GrayOut(Lbldiamout, False)
                    Utils.GrayOut(txtdiamout, False)
                    Utils.GrayOut(cbodiamoutuom, False)
                Else
                    Utils.GrayOut(Lbldiamout, True)
                    Utils.GrayOut(txtdiamout, True)
                    Utils.GrayOut(cbodiamoutuom, True)
                End If
                If ControlContext.PackedBed.value = "Yes" Then
                    UpdatePackedBed(True)
                Else
                    UpdatePackedBed(False)
                End If

            Case 2   'Fitsfolder
                ' The fitting-set frame and the no-fitting frame are both enabled only when
                ' FitCalc is exactly "Yes". The flanged and screwed options copy the first frame's
                ' Enabled value.
                frmFitSet.Enabled = (ControlContext.FitCalc.value = "Yes")
                optflange.Enabled = frmFitSet.Enabled
                optscrewed.Enabled = frmFitSet.Enabled
                frmNoFit.Enabled = (ControlContext.FitCalc.value = "Yes")
                ' Each fitting combo, its label and the miscellaneous entry take their GrayOut
                ' flag from frmNoFit.Enabled, which was just set from FitCalc.
                If frmNoFit.Enabled Then
                    Utils.GrayOut(Lblgvalve, False)
                    Utils.GrayOut(cbogvalve, False)
                    Utils.GrayOut(Lblbvalve, False)
                    Utils.GrayOut(cbobvalve, False)
                    Utils.GrayOut(Lblelbow, False)
                    Utils.GrayOut(cboelbow, False)
                    Utils.GrayOut(Lblstee, False)
                    Utils.GrayOut(cbostee, False)
                    Utils.GrayOut(Lblbtee, False)
                    Utils.GrayOut(cbobtee, False)
                    Utils.GrayOut(frmMisc, False)
                    Utils.GrayOut(Lblmisc, False)
                    Utils.GrayOut(txtMisc, False)
                Else
                    Utils.GrayOut(Lblgvalve, True)
                    Utils.GrayOut(cbogvalve, True)
                    Utils.GrayOut(Lblbvalve, True)
                    Utils.GrayOut(cbobvalve, True)
                    Utils.GrayOut(Lblelbow, True)
                    Utils.GrayOut(cboelbow, True)
                    Utils.GrayOut(Lblstee, True)
                    Utils.GrayOut(cbostee, True)
                    Utils.GrayOut(Lblbtee, True)
                    Utils.GrayOut(cbobtee, True)
                    Utils.GrayOut(frmMisc, True)
                    Utils.GrayOut(Lblmisc, True)
                    Utils.GrayOut(txtMisc, True)
                End If

            Case 3  'Heat loss/gain
                ' The ambient and heat-flux boxes are visible for "Thermal" or "Adiabatic". chkEHT
                ' is additionally visible only under Integrate, so for "Const-dp-dl" it stays
                ' hidden even with "Thermal".
                If ControlContext.HeatOpt.value = "Thermal" _
                    Or ControlContext.HeatOpt.value = "Adiabatic" Then
                    ChkAmbQ.Visible = True
                    Me.chkHeatFlux.Visible = True
                    If bIntegrate Then
                        Me.chkEHT.Visible = True
                    Else
                        Me.chkEHT.Visible = False
                    End If
                Else
                    ChkAmbQ.Visible = False
                    Me.chkHeatFlux.Visible = False
                    Me.chkEHT.Visible = False
                End If
                ' Every ambient-heat-transfer control, including the wall and environment
                ' coefficient sets, first copies ChkAmbQ's visibility. The block below may then
                ' swap individual sets.
                Lbluht.Visible = ChkAmbQ.Visible
                txtuht.Visible = ChkAmbQ.Visible
                cbouhtuom.Visible = ChkAmbQ.Visible
                cboEnvHTC.Visible = ChkAmbQ.Visible
                lblEnvHTC.Visible = ChkAmbQ.Visible
                txtEnvHTC.Visible = ChkAmbQ.Visible
                cboWallHTC.Visible = ChkAmbQ.Visible
                lblWallHTC.Visible = ChkAmbQ.Visible
                txtWallHTC.Visible = ChkAmbQ.Visible
                LblT_amb_in.Visible = ChkAmbQ.Visible
                txtT_amb_in.Visible = ChkAmbQ.Visible
                cboT_amb_inuom.Visible = ChkAmbQ.Visible
                LblT_amb_out.Visible = ChkAmbQ.Visible
                txtT_amb_out.Visible = ChkAmbQ.Visible
                cboT_amb_outuom.Visible = ChkAmbQ.Visible

                ' With "Thermal" and a visible, checked ambient box, chkEHT.Checked picks one of
                ' two coefficient inputs. When it is checked, the overall coefficient controls are
                ' hidden and the environment coefficient controls are shown; otherwise the
                ' reverse. The wall coefficient controls keep the visibility copied above.
                If (ControlContext.HeatOpt.value = "Thermal") And ChkAmbQ.Visible = True And ChkAmbQ.Checked = True Then
                    If chkEHT.Checked = True Then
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

                ' Visibility and GrayOut are set independently. With "Adiabatic", for instance,
                ' the ambient controls are visible but every one of them gets True, because only
                ' "Thermal" leads to False.
                If ControlContext.HeatOpt.value = "Thermal" Then
                    Utils.GrayOut(ChkAmbQ, False)
                    If (ChkAmbQ.Checked) Then
                        Utils.GrayOut(Lbluht, False)
                        Utils.GrayOut(txtuht, False)
                        Utils.GrayOut(cbouhtuom, False)
                        Utils.GrayOut(LblT_amb_in, False)
                        Utils.GrayOut(txtT_amb_in, False)
                        Utils.GrayOut(cboT_amb_inuom, False)
                        Utils.GrayOut(LblT_amb_out, False)
                        Utils.GrayOut(txtT_amb_out, False)
                        Utils.GrayOut(cboT_amb_outuom, False)
                    Else
                        Utils.GrayOut(Lbluht, True)
                        Utils.GrayOut(txtuht, True)
                        Utils.GrayOut(cbouhtuom, True)
                        Utils.GrayOut(LblT_amb_in, True)
                        Utils.GrayOut(txtT_amb_in, True)
                        Utils.GrayOut(cboT_amb_inuom, True)
                        Utils.GrayOut(LblT_amb_out, True)
                        Utils.GrayOut(txtT_amb_out, True)
                        Utils.GrayOut(cboT_amb_outuom, True)
                    End If
                Else
                    Utils.GrayOut(ChkAmbQ, True)
                    Utils.GrayOut(Lbluht, True)
                    Utils.GrayOut(txtuht, True)
                    Utils.GrayOut(cbouhtuom, True)
                    Utils.GrayOut(LblT_amb_in, True)
                    Utils.GrayOut(txtT_amb_in, True)
                    Utils.GrayOut(cboT_amb_inuom, True)
                    Utils.GrayOut(LblT_amb_out, True)
                    Utils.GrayOut(txtT_amb_out, True)
                    Utils.GrayOut(cboT_amb_outuom, True)
                End If

                ' The heat-flux input controls are visible exactly when chkHeatFlux is. They get
                ' False only under "Thermal" with that box checked.
                Me.LblQ_Flux_l.Visible = Me.chkHeatFlux.Visible
                Me.txtQ_Flux_l.Visible = Me.LblQ_Flux_l.Visible
                Me.cboQ_Flux_luom.Visible = Me.LblQ_Flux_l.Visible

                If ControlContext.HeatOpt.value = "Thermal" Then
                    Utils.GrayOut(chkHeatFlux, False)
                    If Me.chkHeatFlux.Checked Then
                        Utils.GrayOut(Me.LblQ_Flux_l, False)
                        Utils.GrayOut(Me.txtQ_Flux_l, False)
                        Utils.GrayOut(Me.cboQ_Flux_luom, False)
                    Else
                        Utils.GrayOut(Me.LblQ_Flux_l, True)
                        Utils.GrayOut(Me.txtQ_Flux_l, True)
                        Utils.GrayOut(Me.cboQ_Flux_luom, True)
                    End If
                Else
                    Utils.GrayOut(chkHeatFlux, True)
                    Utils.GrayOut(Me.LblQ_Flux_l, True)
                    Utils.GrayOut(Me.txtQ_Flux_l, True)
                    Utils.GrayOut(Me.cboQ_Flux_luom, True)
                End If

                ' The equipment mass and heat capacity controls follow chkEHT's visibility, which
                ' already reflects both the heat option and the method.
                Me.LblMass_eqp.Visible = chkEHT.Visible
                Me.txtMass_eqp.Visible = Me.LblMass_eqp.Visible
                Me.cboMass_eqpUOM.Visible = Me.LblMass_eqp.Visible
                Me.LblCp_eqp.Visible = Me.LblMass_eqp.Visible
                Me.txtCp_eqp.Visible = Me.LblMass_eqp.Visible
                Me.cboCp_eqpUOM.Visible = Me.LblMass_eqp.Visible

                ' The equipment inputs get False under "Thermal" when chkEHT is checked. The wall
                ' and environment coefficient sets additionally need chkEHT visible and the
                ' ambient box checked. For example, "Thermal" with chkEHT checked but ChkAmbQ
                ' unchecked enables mass and heat capacity while the coefficient sets stay at
                ' True.
                If ControlContext.HeatOpt.value = "Thermal" Then
                    Utils.GrayOut(chkEHT, False)
                    If Me.chkEHT.Checked Then
                        Utils.GrayOut(Me.LblMass_eqp, False)
                        Utils.GrayOut(Me.txtMass_eqp, False)
                        Utils.GrayOut(Me.cboMass_eqpUOM, False)
                        Utils.GrayOut(Me.LblCp_eqp, False)
                        Utils.GrayOut(Me.txtCp_eqp, False)
                        Utils.GrayOut(Me.cboCp_eqpUOM, False)
                        If (chkEHT.Visible = True And ChkAmbQ.Checked = True) Then
                            Utils.GrayOut(Me.cboWallHTC, False)
                            Utils.GrayOut(Me.lblWallHTC, False)
                            Utils.GrayOut(Me.txtWallHTC, False)
                            Utils.GrayOut(Me.cboEnvHTC, False)
                            Utils.GrayOut(Me.lblEnvHTC, False)
                            Utils.GrayOut(Me.txtEnvHTC, False)
                        Else
                            Utils.GrayOut(Me.cboWallHTC, True)
                            Utils.GrayOut(Me.lblWallHTC, True)
                            Utils.GrayOut(Me.txtWallHTC, True)
                            Utils.GrayOut(Me.cboEnvHTC, True)
                            Utils.GrayOut(Me.lblEnvHTC, True)
                            Utils.GrayOut(Me.txtEnvHTC, True)
                        End If
                    Else
                        Utils.GrayOut(Me.LblMass_eqp, True)
                        Utils.GrayOut(Me.txtMass_eqp, True)
                        Utils.GrayOut(Me.cboMass_eqpUOM, True)
                        Utils.GrayOut(Me.LblCp_eqp, True)
                        Utils.GrayOut(Me.txtCp_eqp, True)
                        Utils.GrayOut(Me.cboCp_eqpUOM, True)
                        Utils.GrayOut(Me.cboWallHTC, True)
                        Utils.GrayOut(Me.lblWallHTC, True)
                        Utils.GrayOut(Me.txtWallHTC, True)
                        Utils.GrayOut(Me.cboEnvHTC, True)
                        Utils.GrayOut(Me.lblEnvHTC, True)
                        Utils.GrayOut(Me.txtEnvHTC, True)
                    End If
                Else
                    ' Any heat option other than "Thermal" gives True to the chkEHT box and all
                    ' its dependent inputs.
                    Utils.GrayOut(Me.chkEHT, True)
                    Utils.GrayOut(Me.LblMass_eqp, True)
                    Utils.GrayOut(Me.txtMass_eqp, True)
                    Utils.GrayOut(Me.cboMass_eqpUOM, True)
                    Utils.GrayOut(Me.LblCp_eqp, True)
                    Utils.GrayOut(Me.txtCp_eqp, True)
                    Utils.GrayOut(Me.cboCp_eqpUOM, True)
                    Utils.GrayOut(Me.cboWallHTC, True)
                    Utils.GrayOut(Me.lblWallHTC, True)
                    Utils.GrayOut(Me.txtWallHTC, True)
                    Utils.GrayOut(Me.cboEnvHTC, True)
                    Utils.GrayOut(Me.lblEnvHTC, True)
                    Utils.GrayOut(Me.txtEnvHTC, True)

                End If


            Case 4
                ' Under Integrate, the two viscosity coefficient texts are loaded from pipesub and
                ' the vapour viscosity unit list is built from pipesub.vapvisc. For other methods,
                ' those texts, the vapour viscosity text and the unit list are cleared.
                If ControlContext.pipmeth.value = "Integrate" Then
                    txtVisA.Text = pipesub.viscA.value
                    txtVisB.Text = pipesub.viscB.value
                    Utils.InitCboUOM(cboVapViscUOM, pipesub.vapvisc)
                Else
                    Utils.GrayOut(chkdiamconst, True)
                    txtVisA.Text = ""
                    txtVisB.Text = ""
                    txtVapVisc.Text = ""
                    cboVapViscUOM.Items.Clear()
                End If
                ' The viscosity frames and both enabling check boxes get False only under
                ' Integrate.
                If bIntegrate Then
                    Utils.GrayOut(frmviscosity, False)
                    Utils.GrayOut(frmviscv, False)
                    Utils.GrayOut(chkLiqVisc, False)
                    Utils.GrayOut(chkVapVisc, False)
                Else
                    Utils.GrayOut(frmviscosity, True)
                    Utils.GrayOut(frmviscv, True)
                    Utils.GrayOut(chkLiqVisc, True)
                    Utils.GrayOut(chkVapVisc, True)
                End If
                ' The coefficient and vapour viscosity fields follow their check boxes' Checked
                ' state alone. bIntegrate is not consulted here.
                If chkLiqVisc.Checked Then
                    Utils.GrayOut(Me.txtVisA, False)
                    Utils.GrayOut(Me.LblA, False)
                    Utils.GrayOut(Me.txtVisB, False)
                    Utils.GrayOut(Me.LblB, False)
                Else
                    Utils.GrayOut(Me.txtVisA, True)
                    Utils.GrayOut(Me.LblA, True)
                    Utils.GrayOut(Me.txtVisB, True)
                    Utils.GrayOut(Me.LblB, True)
                End If
                If chkVapVisc.Checked Then
                    Utils.GrayOut(txtVapVisc, False)
                    Utils.GrayOut(LblVapVisc, False)
                    Utils.GrayOut(cboVapViscUOM, False)
                Else
                    Utils.GrayOut(txtVapVisc, True)
                    Utils.GrayOut(LblVapVisc, True)
                    Utils.GrayOut(cboVapViscUOM, True)
                End If

        End Select
    End Sub

#End Region

End Class
