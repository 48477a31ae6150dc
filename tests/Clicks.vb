Partial Module Harness
    ''' <summary>
    ''' A click of the mouse on the control: a check box or option button toggles as it does for a user.
    ''' </summary>
    Public Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub
End Module

Partial Module Harness
    ''' <summary>
    ''' Opens the control's context menu as a right click on it does.
    ''' </summary>
    Public Sub RightClick(ByVal target As Control)
        Dim menu As ContextMenuStrip = target.ContextMenuStrip
        menu.GetType().GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, {target})
        menu.Show(target, New Drawing.Point(5, 5))
    End Sub
End Module
