' Copies the values held in ControlContext, and the viscosity flags in pipesub, onto the
' configuration form's check boxes, option buttons, combo boxes and text boxes, with each quantity
' shown in the unit picked in its paired unit combo. When asked, incremental updating is suspended
' and the variables refreshed before any control is set, then re-enabled once all controls are
' filled. Check box changes are followed by their click handlers so dependent controls match, and
' a tab refresh runs last. Shared tab helpers remove a named page from a TabControl or put one of
' the five configure pages back at a position.
Imports System.Runtime.InteropServices
Imports DynamicsShared
Imports System.Windows.Forms.UserControl
Imports Infragistics.Win.UltraWinGrid
Imports System.Math
Imports DynamicsShared.VBUtils_class

Partial Public Class Pipeconf3
    Inherits DynamicsShared.UserControlBase

    Public Delegate Sub ControlContextChangeEventHandler()

#Region "Syncing Section"
    ''' <summary>
    ''' Update is only read, never changed here; when True, DisableIncrementalUpdate and
    ''' EnableIncrementalUpdate bracket every control assignment below.
    ''' </summary>
    Private Sub Update_values(ByRef Update As Boolean)
        If Update = True Then
            ControlContext.DisableIncrementalUpdate()
            ControlContext.UpdateVariables()
        End If
        cbohldtyp_Click()
        '*****Heat Transfer*****
        If ControlContext.htspec.value = "Yes" Then
            ChkAmbQ.Checked = True
        Else
            ChkAmbQ.Checked = False
        End If
        ' The click handler is called after setting Checked so the controls it drives follow the
        ' new state; only the exact text "Yes" checks the box, so any other value, including an
        ' empty one, clears it.
        ChkAmbQ_Click()
        If ControlContext.QFluxSpec.value = "Yes" Then
            chkHeatFlux.Checked = True
        Else
            chkHeatFlux.Checked = False
        End If
        ChkHeatFlux_Click()
        'Treat solid heat capacity separately; unit op.
        If ControlContext.EqHeatCap.value = "Yes" Then
            chkEHT.Checked = True
        Else
            chkEHT.Checked = False
        End If
        ChkEHT_Click()
        If ControlContext.PackedBed.value = "Yes" Then
            chkPackedBed.Checked = True
            ' UpdatePackedBed is called in both branches, with the flag matching the check box.
            UpdatePackedBed(True)
        Else
            chkPackedBed.Checked = False
            UpdatePackedBed(False)
        End If
        '*****Pressure Drop*****
        If ControlContext.pipmeth.value = "Integrate" Then
            ' The viscosity flags are read only for the "Integrate" method; otherwise these check
            ' boxes and txtVapVisc keep whatever they held before.
            If pipesub.propuser_Liqvisc.value = "Yes" Then
                chkLiqVisc.Checked = True
            Else
                chkLiqVisc.Checked = False
            End If
            If pipesub.propuser_Vapvisc.value = "Yes" Then
                chkVapVisc.Checked = True
                txtVapVisc.Text = pipesub.vapvisc.value
            Else
                chkVapVisc.Checked = False
                txtVapVisc.Text = pipesub.vapvisc.value
            End If
        End If
        '***Update Configuration Tab***
        '***Update Pressure Drop Input Data***
        cbobtee.Value = ControlContext.brchteeno.value
        ' The fitting-count combos take the stored counts directly, with no unit conversion.
        cbobvalve.Value = ControlContext.butvalno.value
        cboelbow.Value = ControlContext.elbowno.value
        cbogvalve.Value = ControlContext.gatvalno.value
        cbostee.Value = ControlContext.strteeno.value
        '***Update Miscellaneous Data***
        txtMisc.Text = ControlContext.ldiam.value
        If ControlContext.FitCalc.value = "Yes" Then
            chkFitCalc.Checked = True
        Else
            chkFitCalc.Checked = False
        End If
        ' The mapping is inverted: DiameterConstant "No" checks chkdiamconst.
        If ControlContext.DiameterConstant.value = "No" Then
            chkdiamconst.Checked = True
        Else
            chkdiamconst.Checked = False
        End If
        ' A Fitconnect value other than "Flanged-Welded" or "Screwed" leaves both option buttons
        ' cleared.
        If ControlContext.Fitconnect.value = "Flanged-Welded" Then
            optflange.Checked = True
        Else
            optflange.Checked = False
        End If
        If ControlContext.Fitconnect.value = "Screwed" Then
            optscrewed.Checked = True
        Else
            optscrewed.Checked = False
        End If
        '****************************************************************
        '*****Update Geometry Tab**************************************
        '*****************************************************************

        '*****Update Number of Points*****
        Txtnpts.Text = ControlContext.NPTS.value

        '*****Update Length*****
        txtLength.Text = FormatAsString(ControlContext.l.value(cbolengthuom.Text), Utils.numform)

        '*****Update Diameter*****
        txtDiam.Text = FormatAsString(ControlContext.diam.value(cbodiamuom.Text), Utils.numform)

        '*****Update Angle*****
        txtangle.Text = FormatAsString(ControlContext.angle.value(cboangleuom.Text), Utils.numform)

        '*****Update Roughness*****
        txtruff.Text = FormatAsString(ControlContext.roughness.value(cboruffuom.Text), Utils.numform)

        '*****Update U*****
        txtuht.Text = FormatAsString(ControlContext.U.value(cbouhtuom.Text), Utils.numform)

        '*****Update Wall U coefficient*****
        txtWallHTC.Text = FormatAsString(ControlContext.U_wall.value(cboWallHTC.Text), Utils.numform)

        '*****Update Env U coefficient*****
        txtEnvHTC.Text = FormatAsString(ControlContext.U_Env.value(cboEnvHTC.Text), Utils.numform)


        '*****Update Ambient Temp In*****
        txtT_amb_in.Text = FormatAsString(ControlContext.T_amb_in.value(cboT_amb_inuom.Text), Utils.numform)

        '*****Update Ambient Temp Out *****
        txtT_amb_out.Text = FormatAsString(ControlContext.T_amb_out.value(cboT_amb_outuom.Text), Utils.numform)

        ' As with the geometry values above, each quantity is read in the unit named by its
        ' combo's text and formatted with Utils.numform.
        txtQ_Flux_l.Text = FormatAsString(ControlContext.Q_Flux_l.value(cboQ_Flux_luom.Text), Utils.numform)

        txtMass_eqp.Text = FormatAsString(ControlContext.Mass_eqp.value(cboMass_eqpUOM.Text), Utils.numform)

        txtCp_eqp.Text = FormatAsString(ControlContext.Cp_eqp.value(cboCp_eqpUOM.Text), Utils.numform)
        ' Voidage and Sphericity are read with no unit argument.
        txtVoidage.Text = FormatAsString(ControlContext.Voidage.value, Utils.numform)
        txtSphericity.Text = FormatAsString(ControlContext.Sphericity.value, Utils.numform)
        txtDiaPart.Text = FormatAsString(ControlContext.dia_part.value(cboDiaPartUOM.Text), Utils.numform)

        ' The outlet diameter is shown only for "Integrate" with a varying diameter; "Integrate"
        ' with a constant diameter leaves the text box untouched, and any other method clears it.
        If ControlContext.pipmeth.value = "Integrate" And ControlContext.DiameterConstant.value = "No" Then
            txtdiamout.Text = FormatAsString(ControlContext.diam_out.value(cbodiamoutuom.Text), Utils.numform)
        Else
            'Don't try updating when integrating
            If Not ControlContext.pipmeth.value.Equals("Integrate") Then
                txtdiamout.Text = ""
            End If
        End If
        If Update = True Then ControlContext.EnableIncrementalUpdate()
        ' The tab refresh always uses index 0, whichever tab is selected.
        sstabconfigure_Click(0)
    End Sub

    ''' <summary>
    ''' Clears the tab and component references held in Utils and hands Utils back to the caller.
    ''' </summary>
    Public Function UserShutdownControl() As Object
        ' clean up form specific static variables during the shutdown sequence
        Utils.MyTab = Nothing
        Utils.compset = Nothing
        Return Utils
    End Function

#End Region

    Private Sub sstabconfigure_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sstabconfigure.SelectedIndexChanged
        ' Forwards the newly selected tab index to the same refresh used by Update_values.
        sstabconfigure_Click(sstabconfigure.SelectedIndex)
    End Sub

End Class
'Helpers to expose TabPage manipulation.
Partial Class Pipeconf3

    ''' <summary>
    ''' Removes the first page whose name equals the trimmed pageName; the loop exits at once
    ''' because the collection being enumerated has just changed. An unmatched name does nothing.
    ''' </summary>
    Public Shared Sub HideTab(ByVal tab As TabControl, ByVal pageName As String)

        For Each page As TabPage In tab.TabPages
            If page.Name.Equals(pageName.Trim) Then
                tab.TabPages.Remove(page)
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' Returns early if a page with this exact, untrimmed name is already shown, so a page is never
    ''' inserted twice.
    ''' </summary>
    Public Sub ShowTab(ByVal tab As TabControl, ByVal pageName As String, ByVal index As Short)
        For Each page As TabPage In tab.TabPages
            If page.Name = pageName Then
                Exit Sub
            End If
        Next
        ' Only these five configure pages can be restored; a name matching none of them adds
        ' nothing.
        Dim list As New Collections.Generic.List(Of TabPage)
        list.Add(_sstabconfigure_TabPage0)
        list.Add(_sstabconfigure_TabPage1)
        list.Add(_sstabconfigure_TabPage2)
        list.Add(_sstabconfigure_TabPage3)
        list.Add(_sstabconfigure_TabPage4)

        For Each page As TabPage In list
            If page.Name.Equals(pageName.Trim) Then
                ' An index past the end appends instead, e.g. with 3 pages shown and index 5, the
                ' page goes in at position 3.
                If index <= tab.TabPages.Count Then
                    tab.TabPages.Insert(index, page)
                Else
                    tab.TabPages.Insert(tab.TabPages.Count, page)
                End If
                Exit For
            End If
        Next
    End Sub
End Class
