Partial Module Harness
    ''' <summary>
    ''' A click of the mouse on the control: a check box or option button toggles as it does for a user.
    ''' </summary>
    Public Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub
End Module
