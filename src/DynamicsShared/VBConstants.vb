Public Module VBConstants

    ''' <summary>
    ''' Sets the caption of the window with handle hwnd; False when no window of this program has it.
    ''' </summary>
    Public Function SetWindowText(ByVal hwnd As Integer, ByVal text As String) As Boolean
        Dim window As Control = Control.FromHandle(New IntPtr(hwnd))
        If window Is Nothing Then Return False
        window.Text = text
        Return True
    End Function

End Module
