' Handles the options tab of a pipe-configuration user control by copying each edited value from
' its WinForms control into the matching property of the late-bound ControlContext object. The
' counter controls share one pattern: a KeyPress handler drops non-ASCII keys, restores the stored
' value on Escape and commits the typed text on Enter, and a ValueChanged handler commits the
' control's numeric value. The unit combos reformat their text box in the chosen unit. The
' discretization choice is checked against the segment count. Each heat checkbox stores "Yes" or
' "No" and then calls sstabconfigure_Click(0).
Option Strict Off
Option Explicit On
Imports System.Text.RegularExpressions
Imports DynamicsShared.VBUtils_class

Partial Public Class Pipeconf3
    Inherits DynamicsShared.UserControlBase

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to these controls' events.
    ''' </summary>
    Public WithEvents cmdhelp As System.Windows.Forms.Button
    Public WithEvents sstabconfigure As System.Windows.Forms.TabControl
    Public WithEvents _sstabconfigure_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Frmparam As System.Windows.Forms.GroupBox
    Public WithEvents cboPipMeth As System.Windows.Forms.ComboBox
    Public WithEvents cboValidPhases As System.Windows.Forms.ComboBox
    Public WithEvents cboComponentList As System.Windows.Forms.ComboBox
    Public WithEvents lblPipMeth As System.Windows.Forms.Label
    Public WithEvents frmNoFit As System.Windows.Forms.GroupBox
    Public WithEvents Lblgvalve As System.Windows.Forms.Label
    Public WithEvents Lblbvalve As System.Windows.Forms.Label
    Public WithEvents Lblelbow As System.Windows.Forms.Label
    Public WithEvents Lblstee As System.Windows.Forms.Label
    Public WithEvents Lblbtee As System.Windows.Forms.Label

    Public Overrides Property ControlContext() As Object
        Get
            Return MyBase.ControlContext
        End Get
        Set(ByVal value As Object)
            MyBase.ControlContext = value
            ' The event is raised after the base class stores the value, so a listener that reads
            ' ControlContext gets the new object.
            RaiseEvent ControlContextChange()
        End Set
    End Property
    Public ReadOnly Property ATVBPrintStyle() As Object
        Get
            ' Always Nothing; this control supplies no print style.
            Return Nothing
        End Get
    End Property

#Region "PipeConf3"

    Private Sub cboangleuom_Click() Handles cboangleuom.SelectedIndexChanged
        ' Reads angle in the unit now shown in cboangleuom and formats it with Utils.numform; only
        ' the text box changes, and nothing is written back.
        txtangle.Text = FormatAsString(ControlContext.angle.value(cboangleuom.Text), Utils.numform)
    End Sub

    Private Sub cbocomponentlist_Click() Handles cboComponentList.SelectedIndexChanged
        ControlContext.ComponentList.value = cboComponentList.Text
    End Sub

    Private Sub cbobtee_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbobtee.KeyPress
        ' The pattern matches any character above U+007F, and Handled = True discards it, so é is
        ' dropped while Escape (U+001B) and Enter (U+000D) reach the checks below.
        If Regex.IsMatch(CStr(eventArgs.KeyChar), "[^\u0000-\u007F]") Then
            eventArgs.Handled = True
        Else
            If eventArgs.KeyChar = ChrW(Keys.Escape) Then
                cbobtee.Text = CStr(ControlContext.brchteeno.value)
            ElseIf eventArgs.KeyChar = ChrW(Keys.Enter) Then
                ' CShort needs the text to be a number in the 16-bit integer range; other text
                ' makes the conversion throw.
                ControlContext.brchteeno.value = CShort(cbobtee.Text)
            End If
        End If
    End Sub
    Private Sub cbobtee_Change() Handles cbobtee.ValueChanged
        ' Runs on every change of Value, so stepping the control commits at once without Enter;
        ' Convert.ToInt16 rounds a fractional value to the nearest integer, ties to even.
        ControlContext.brchteeno.value = Convert.ToInt16(cbobtee.Value)
    End Sub
    Private Sub cboDiaPartUOM_click() Handles cboDiaPartUOM.SelectedIndexChanged
        txtDiaPart.Text = FormatAsString(ControlContext.dia_part.value(cboDiaPartUOM.Text), Utils.numform)
    End Sub

    Private Sub cboDiscMeth_Change() Handles cboDiscMeth.SelectedIndexChanged
        ChangeDiscMeth()
    End Sub

    ''' <summary>
    ''' Handles the same SelectedIndexChanged event as cboDiscMeth_Change, so ChangeDiscMeth runs
    ''' twice for each selection.
    ''' </summary>
    Private Sub cboDiscMeth_Click() Handles cboDiscMeth.SelectedIndexChanged
        ChangeDiscMeth()
    End Sub

    Private Sub ChangeDiscMeth()
        Dim npts As Short

        If cboDiscMeth.Text = "UBFD4" Then
            npts = CShort(ControlContext.NPTS.value)

            ' With NPTS = 10, 10 Mod 4 = 2, so UBFD4 is refused. With NPTS = 12 the remainder is 0
            ' and UBFD4 is stored.
            If npts Mod 4 <> 0 Then

                ADMsgBox("UBFD4 is not allowed unless the number of segments is a multiple of 4", MsgBoxStyle.Exclamation, "Discretization method")
                ' Puts the stored method back into the combo so the display matches the model
                ' after a refusal.
                cboDiscMeth.Text = CStr(ControlContext.DiscMeth.value)

            Else
                ControlContext.DiscMeth.value = cboDiscMeth.Text
            End If
        Else
            ' Any method other than UBFD4 is stored without a segment check.
            ControlContext.DiscMeth.value = cboDiscMeth.Text
        End If
    End Sub

    Private Sub cbostee_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbostee.KeyPress
        If Regex.IsMatch(CStr(eventArgs.KeyChar), "[^\u0000-\u007F]") Then
            eventArgs.Handled = True
        Else
            If eventArgs.KeyChar = ChrW(Keys.Escape) Then
                ' Same Escape and Enter handling as cbobtee_KeyPress, applied to strteeno.
                cbostee.Text = CStr(ControlContext.strteeno.value)
            ElseIf eventArgs.KeyChar = ChrW(Keys.Enter) Then
                ControlContext.strteeno.value = CShort(cbostee.Text)
            End If
        End If
    End Sub
    Private Sub cbostee_Change() Handles cbostee.ValueChanged
        ControlContext.strteeno.value = Convert.ToInt16(cbostee.Value)
    End Sub
    Private Sub cbobvalve_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbobvalve.KeyPress
        If Regex.IsMatch(CStr(eventArgs.KeyChar), "[^\u0000-\u007F]") Then
            eventArgs.Handled = True
        Else
            If eventArgs.KeyChar = ChrW(Keys.Escape) Then
                ' Same pattern, applied to butvalno.
                cbobvalve.Text = CStr(ControlContext.butvalno.value)
            ElseIf eventArgs.KeyChar = ChrW(Keys.Enter) Then
                ControlContext.butvalno.value = CShort(cbobvalve.Text)
            End If
        End If
    End Sub
    Private Sub cbobvalve_Change() Handles cbobvalve.ValueChanged
        ControlContext.butvalno.value = Convert.ToInt16(cbobvalve.Value)
    End Sub
    Private Sub cboelbow_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboelbow.KeyPress
        If Regex.IsMatch(CStr(eventArgs.KeyChar), "[^\u0000-\u007F]") Then
            eventArgs.Handled = True
        Else
            If eventArgs.KeyChar = ChrW(Keys.Escape) Then
                ' Same pattern, applied to elbowno.
                cboelbow.Text = CStr(ControlContext.elbowno.value)
            ElseIf eventArgs.KeyChar = ChrW(Keys.Enter) Then
                ControlContext.elbowno.value = CShort(cboelbow.Text)
            End If
        End If
    End Sub
    Private Sub cboelbow_Change() Handles cboelbow.ValueChanged
        ControlContext.elbowno.value = Convert.ToInt16(cboelbow.Value)
    End Sub
    Private Sub cbogvalve_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cbogvalve.KeyPress
        If Regex.IsMatch(CStr(eventArgs.KeyChar), "[^\u0000-\u007F]") Then
            eventArgs.Handled = True
        Else
            If eventArgs.KeyChar = ChrW(Keys.Escape) Then
                ' Same pattern, applied to gatvalno.
                cbogvalve.Text = CStr(ControlContext.gatvalno.value)
            ElseIf eventArgs.KeyChar = ChrW(Keys.Enter) Then
                ControlContext.gatvalno.value = CShort(cbogvalve.Text)
            End If
        End If
    End Sub
    Private Sub cbogvalve_Change() Handles cbogvalve.ValueChanged
        ControlContext.gatvalno.value = Convert.ToInt16(cbogvalve.Value)
    End Sub

    Private Sub cboVapViscUOM_Click() Handles cboVapViscUOM.SelectedIndexChanged
        ' Change to Vapvisc UOM
        pipesub.vapvisc.Units = cboVapViscUOM.Text
        ' The unit is assigned before the read, so value("CurrentUnits") is taken after the unit
        ' change. This handler works on pipesub rather than ControlContext.
        Me.txtVapVisc.Text = FormatAsString(pipesub.vapvisc.value("CurrentUnits"), Utils.numform)
    End Sub

    Private Sub ChkAmbQ_Click() Handles ChkAmbQ.CheckedChanged
        ' check or unchecking the heat spec window
        If ChkAmbQ.Checked Then
            ' The flag is stored as the strings "Yes" and "No", not as a Boolean.
            ControlContext.htspec.value = "Yes"
        Else
            ControlContext.htspec.value = "No"
        End If
        ' Called after the flag is stored, so anything sstabconfigure_Click reads for tab 0 sees
        ' the new setting.
        sstabconfigure_Click(0)
    End Sub
    Private Sub ChkHeatFlux_Click() Handles chkHeatFlux.CheckedChanged
        If chkHeatFlux.Checked Then
            ' Same "Yes" and "No" convention, applied to QFluxSpec.
            ControlContext.QFluxSpec.value = "Yes"
        Else
            ControlContext.QFluxSpec.value = "No"
        End If
        sstabconfigure_Click(0)
    End Sub
    Private Sub ChkEHT_Click() Handles chkEHT.CheckedChanged
        If chkEHT.Checked Then
            ' Same convention, applied to EqHeatCap.
            ControlContext.EqHeatCap.value = "Yes"
        Else
            ControlContext.EqHeatCap.value = "No"
        End If

        ' Refreshes through tab 0 here too, after EqHeatCap is stored.
        sstabconfigure_Click(0)

    End Sub

#End Region

End Class
