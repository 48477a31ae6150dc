' Copies the pipe model's stored values into this configuration form's controls, then re-runs the
' controls' click handlers so that dependent controls follow the loaded state. When the caller
' asks for it, incremental updates are switched off and the variables are refreshed before the
' copy, and switched back on afterwards. Numeric quantities are shown in the unit that each
' neighbouring unit combo currently selects, using the shared number format. The layout of the Qr
' grid is handed to a shared helper.
Imports DynamicsShared
Imports Infragistics.Win.UltraWinGrid

Partial Public Class Pipeconf
    Inherits UserControlBase

    Private Sub Update_values(ByRef Update As Boolean)
        ' When Update is True, the variables are refreshed before anything is read, and
        ' incremental updates stay off while the controls are filled. The enable near the end is
        ' guarded by the same flag, so the two calls stay paired.
        If Update Then
            Me.ControlContext.DisableIncrementalUpdate()
            Me.ControlContext.UpdateVariables()
        End If

        ' cbohldtyp_Click runs before any heat-load checkbox is set, so its effects come before
        ' those of the checkbox handlers below.
        Call cbohldtyp_Click()
        'Heat Load Section
        If Me.ControlContext.htspec.value = "Yes" Then
            Me.ChkAmbQ.Checked = True
        Else
            Me.ChkAmbQ.Checked = False
        End If
        ' Each checkbox is set from a "Yes" string in the model, and its handler is then called
        ' explicitly so that dependent controls reflect the loaded value.
        Call ChkAmbQ_Click()

        If Me.ControlContext.hflux.value = "Yes" Then
            Me.chkHeatFlux.Checked = True
        Else
            Me.chkHeatFlux.Checked = False
        End If
        Call ChkHeatFlux_Click()
        If Me.ControlContext.EqHeatCap.value = "Yes" Then
            Me.chkEHT.Checked = True
        Else
            Me.chkEHT.Checked = False
        End If
        Call ChkEHT_Click()
        ' The Qr grid is initialised only under the "Integrate" method.
        If Me.ControlContext.pipmeth.value = "Integrate" Then
            Call init_grdQr()
        End If
        'Physical properties
        If Me.ControlContext.pipmeth.value = "Integrate" Then
            If Me.pipesub.propuser_Liqvisc.value = "Yes" Then
                Me.chkLiqVisc.Checked = True
            Else
                Me.chkLiqVisc.Checked = False
            End If

            ' txtVapVisc gets vapvisc in both branches. Only the checkbox depends on the
            ' user-property flag.
            If Me.pipesub.propuser_Vapvisc.value = "Yes" Then
                Me.chkVapVisc.Checked = True
                Me.txtVapVisc.Text = Me.pipesub.vapvisc.value
            Else
                Me.chkVapVisc.Checked = False
                Me.txtVapVisc.Text = Me.pipesub.vapvisc.value
            End If
        End If
        ' The model's fitting counts are loaded as the NumericUpDown controls' values.
        Me.cbobtee.Value = Me.ControlContext.brchteeno.value
        Me.cbobvalve.Value = Me.ControlContext.butvalno.value
        Me.cboelbow.Value = Me.ControlContext.elbowno.value
        Me.cbogvalve.Value = Me.ControlContext.gatvalno.value

        Me.cbostee.Value = Me.ControlContext.strteeno.value
        Me.txtMisc.Text = Me.ControlContext.ldiam.value
        If Me.ControlContext.FitCalc.value = "Yes" Then
            Me.chkFitCalc.Checked = True
        Else
            Me.chkFitCalc.Checked = False
        End If
        ' The mapping is inverted here: chkdiamconst is checked when DiameterConstant is "No".
        If Me.ControlContext.DiameterConstant.value = "No" Then
            Me.chkdiamconst.Checked = True
        Else
            Me.chkdiamconst.Checked = False
        End If
        ' The two tests are independent. A Fitconnect value that is neither "Flanged-Welded" nor
        ' "Screwed" leaves both option buttons unchecked.
        If Me.ControlContext.Fitconnect.value = "Flanged-Welded" Then
            Me.optflange.Checked = True
        Else
            Me.optflange.Checked = False
        End If
        If Me.ControlContext.Fitconnect.value = "Screwed" Then
            Me.optscrewed.Checked = True
        Else
            Me.optscrewed.Checked = False
        End If
        Me.Txtnpts.Text = Me.ControlContext.NPTS.value

        ' The quantity is read in the unit shown by the matching combo. If a unit combo is changed
        ' before this runs, the displayed number changes with it.
        Me.txtLength.Text = Utils.FormatAsString(Me.ControlContext.l.value(Me.cbolengthuom.Text), Utils.numform)
        Me.txtDiam.Text = Utils.FormatAsString(Me.ControlContext.diam.value(Me.cbodiamuom.Text), Utils.numform)
        Me.txtangle.Text = Utils.FormatAsString(Me.ControlContext.angle.value(Me.cboangleuom.Text), Utils.numform)
        Me.txtruff.Text = Utils.FormatAsString(Me.ControlContext.roughness.value(Me.cboruffuom.Text), Utils.numform)

        Me.txtuht.Text = Utils.FormatAsString(Me.ControlContext.U.value(Me.cbouhtuom.Text), Utils.numform)
        Me.txtWallHTC.Text = Utils.FormatAsString(Me.ControlContext.Uwall.value(Me.cboWallHTC.Text), Utils.numform)
        Me.txtEnvHTC.Text = Utils.FormatAsString(Me.ControlContext.UEnv.value(Me.cboEnvHTC.Text), Utils.numform)
        Me.txttambin.Text = Utils.FormatAsString(Me.ControlContext.Tamb_in.value(Me.cbotambinuom.Text), Utils.numform)
        Me.txttambout.Text = Utils.FormatAsString(Me.ControlContext.Tamb_out.value(Me.cbotamboutuom.Text), Utils.numform)
        Me.txtqad.Text = Utils.FormatAsString(Me.ControlContext.qad.value(Me.cboqaduom.Text), Utils.numform)

        Me.txtEquipMass.Text = Utils.FormatAsString(Me.ControlContext.EquipMass.value(Me.cboEquipMassUOM.Text), Utils.numform)
        Me.txtEquipCp.Text = Utils.FormatAsString(Me.ControlContext.EquipCp.value(Me.cboEquipCpUOM.Text), Utils.numform)
        ' The outlet diameter is shown only for "Integrate". Otherwise txtdiamout is blanked and
        ' txtQr is filled from pipesub's Qr instead.
        If Me.ControlContext.pipmeth.value = "Integrate" Then
            Me.txtdiamout.Text = Utils.FormatAsString(Me.ControlContext.diam_out.value(Me.cbodiamoutuom.Text), Utils.numform)
        Else
            Me.txtdiamout.Text = ""
            Me.txtQr.Text = Utils.FormatAsString(Me.pipesub.Qr.value(Me.cboQruom.Text), Utils.numform)
        End If

        If Update = True Then Me.ControlContext.EnableIncrementalUpdate()
        ' sstabconfigure_Click is called with 0 after incremental updates have been restored.
        Call sstabconfigure_Click(0)
    End Sub

    Private Sub grdQr_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdQr.InitializeLayout
        ' All layout settings for the grid are delegated to Utils.Set_Grid_Layout.
        Call Utils.Set_Grid_Layout(e.Layout)
    End Sub

End Class
