''' <summary>
''' A form that the host also tells about the run: a step done, a pause, a rewind or copy of values.
''' Each refreshes the form from the block unless the form overrides it.
''' </summary>
Public MustInherit Class UserControlWithEvents
    Inherits UserControlBase

    Public Overridable Sub OnStepComplete()
        If Visible Then UserControl_Show()
    End Sub

    Public Overridable Sub OnRunPaused()
        If Visible Then UserControl_Show()
    End Sub

    Public Overridable Sub OnRewindorCopyValues()
        If Visible Then UserControl_Show()
    End Sub

End Class
