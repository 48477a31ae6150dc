' Event handlers for the pipeline configuration controls, all working through the shared
' ControlContext. Unit combo handlers redisplay a stored quantity in the newly chosen unit. The
' phase and checkbox handlers write a setting into ControlContext and then call
' sstabconfigure_Click(Nothing), so that call runs after the new value is stored. The help button
' calls OpenHelp, and HelpID supplies a fixed value.
Option Strict Off
Option Explicit On

Imports DynamicsShared
Imports DynamicsShared.VBUtils_class
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class Pipeconf
    Inherits DynamicsShared.UserControlBase

    'Redfining the controls of the PipelineConfiguration tab pages
    ''' <summary>
    ''' Each unit handler reads the stored quantity in the newly chosen unit and only redisplays it,
    ''' using Utils.numform; nothing is written back to ControlContext.
    ''' </summary>
    Private Sub cboqaduom_Click() Handles cboqaduom.SelectedIndexChanged
        'Code to for changing units and default UOM.
        txtqad.Text = FormatAsString(ControlContext.qad.value(cboqaduom.Text), Utils.numform)
    End Sub
    ''' <summary>
    ''' The equipment, roughness, ambient temperature and heat transfer handlers below follow the
    ''' same pattern, each pairing one combo with one text box and one ControlContext quantity.
    ''' </summary>
    Private Sub cboEquipMassuom_Click() Handles cboEquipMassUOM.SelectedIndexChanged
        txtEquipMass.Text = FormatAsString(ControlContext.EquipMass.value(cboEquipMassUOM.Text), Utils.numform)
    End Sub
    Private Sub cboEquipCpuom_Click() Handles cboEquipCpUOM.SelectedIndexChanged
        txtEquipCp.Text = FormatAsString(ControlContext.EquipCp.value(cboEquipCpUOM.Text), Utils.numform)
    End Sub
    Private Sub cboruffuom_Click() Handles cboruffuom.SelectedIndexChanged
        txtruff.Text = FormatAsString(ControlContext.roughness.value(cboruffuom.Text), Utils.numform)
    End Sub
    Private Sub cbotambinuom_Click() Handles cbotambinuom.SelectedIndexChanged
        txttambin.Text = FormatAsString(ControlContext.Tamb_in.value(cbotambinuom.Text), Utils.numform)
    End Sub
    Private Sub cbotamboutuom_Click() Handles cbotamboutuom.SelectedIndexChanged
        txttambout.Text = FormatAsString(ControlContext.Tamb_out.value(cbotamboutuom.Text), Utils.numform)
    End Sub
    Private Sub cbouhtuom_Click() Handles cbouhtuom.SelectedIndexChanged
        txtuht.Text = FormatAsString(ControlContext.U.value(cbouhtuom.Text), Utils.numform)
    End Sub
    Private Sub cbowallhtc_click() Handles cboWallHTC.SelectedIndexChanged
        txtWallHTC.Text = FormatAsString(ControlContext.Uwall.value(cboWallHTC.Text), Utils.numform)
    End Sub

    Private Sub cboenvhtc_click() Handles cboEnvHTC.SelectedIndexChanged
        txtEnvHTC.Text = FormatAsString(ControlContext.UEnv.value(cboEnvHTC.Text), Utils.numform)
    End Sub
    Private Sub cbovalidphases_Click() Handles cboValidPhases.SelectedIndexChanged
        ' The combo text is stored unchanged, so ValidPhases holds exactly the entry text the list
        ' displays.
        ControlContext.ValidPhases.value = cboValidPhases.Text
        ' The call comes after the assignment so that sstabconfigure_Click reads the updated
        ' value.
        sstabconfigure_Click(Nothing)
    End Sub
    Private Sub chkdiamconst_Click() Handles chkdiamconst.CheckStateChanged
        ' A checked box stores "No" in DiameterConstant and an unchecked box stores "Yes", the
        ' reverse of the chkFitCalc mapping below.
        If chkdiamconst.Checked = True Then
            ControlContext.DiameterConstant.value = "No"
        Else
            ControlContext.DiameterConstant.value = "Yes"
        End If
        sstabconfigure_Click(Nothing)
    End Sub
    Private Sub chkFitCalc_Click() Handles chkFitCalc.CheckedChanged
        ' A checked box stores "Yes" in FitCalc and an unchecked box stores "No".
        If chkFitCalc.Checked = True Then
            ControlContext.FitCalc.value = "Yes"
        Else
            ControlContext.FitCalc.value = "No"
        End If
        sstabconfigure_Click(Nothing)
    End Sub
    Private Sub cmdhelp_Click() Handles cmdhelp.Click
        OpenHelp()
    End Sub
    ''' <summary>
    ''' Overrides the base HelpID with a constant, so this control always reports the same value.
    ''' </summary>
    Protected Overrides ReadOnly Property HelpID() As Integer

        Get
            HelpID = 185
        End Get

    End Property

End Class
