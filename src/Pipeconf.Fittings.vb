' Each connection option, when it becomes checked, copies its Tag into
' ControlContext.Fitconnect.value.
Imports System.Reflection
Imports ModelServer
Imports DynamicsShared.CommonForm

Partial Public Class Pipeconf
    Inherits DynamicsShared.UserControlBase


    Private Sub optflange_Click() Handles optflange.CheckedChanged

        ' CheckedChanged also fires when the option is cleared, so this guard keeps a cleared
        ' option from overwriting the value.
        If optflange.Checked Then
            ControlContext.Fitconnect.value = optflange.Tag
        End If
    End Sub

    Private Sub optscrewed_Click() Handles optscrewed.CheckedChanged

        If optscrewed.Checked Then
            ControlContext.Fitconnect.value = optscrewed.Tag
        End If
    End Sub

End Class
