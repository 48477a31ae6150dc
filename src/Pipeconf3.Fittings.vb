' Each of the two option buttons, when checked, writes its Tag into the shared
' ControlContext.Fitconnect value, so that value follows the selected connection kind.
Imports DynamicsShared.General
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDataSource

'9/14/07 - Implement Fittings user control in valve dialog boxes
Partial Public Class Pipeconf3
    Inherits DynamicsShared.UserControlBase

    Private Sub optflange_Click() Handles optflange.CheckedChanged
        ' CheckedChanged also fires when a button is unchecked, and this check ignores that event.
        If optflange.Checked Then ControlContext.Fitconnect.value = optflange.Tag
    End Sub

    Private Sub optscrewed_Click() Handles optscrewed.CheckedChanged
        If optscrewed.Checked Then ControlContext.Fitconnect.value = optscrewed.Tag
    End Sub

End Class
