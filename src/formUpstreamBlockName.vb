''' <summary>
''' Asks for the block upstream of the pipe when the walk over the flowsheet's streams finds none.
''' OK hands the named block back in Block; Cancel, or closing the dialog, sets bCancel.
''' </summary>
Public Class formUpstreamBlockName
    Inherits System.Windows.Forms.Form

    Public ControlContext As Object
    Public Block As Object
    Public bCancel As Boolean = True

    Friend WithEvents lblBlockName As New Label With {.Text = "Upstream block name:", .Location = New Point(12, 9), .AutoSize = True}
    Friend WithEvents txtBlockName As New TextBox With {.Location = New Point(12, 27), .Size = New Size(268, 20)}
    Friend WithEvents cmdOK As New Button With {.Text = "OK", .Location = New Point(124, 57), .Size = New Size(75, 23)}
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .Location = New Point(205, 57), .Size = New Size(75, 23), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Pipe Initialization"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(292, 92)
        Controls.AddRange(New Control() {lblBlockName, txtBlockName, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' A name that the flowsheet doesn't hold is reported and the dialog stays open.
    ''' </summary>
    Private Sub cmdOK_Click() Handles cmdOK.Click
        Try
            Block = ControlContext.ActiveDocument.Flowsheet.Resolve(txtBlockName.Text)
        Catch ex As Exception
            DynamicsShared.VBUtils_class.ADMsgBox("Block " & txtBlockName.Text & " not found", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            Return
        End Try
        bCancel = False
        DialogResult = DialogResult.OK
    End Sub

End Class
