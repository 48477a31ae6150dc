' The stand-in for the simulation host's part, the start of the forms:
'   SimulationHost <document> <ProgId> [<ProgId> ...]
' loads the document, creates each form by its ProgId, hands it the document's block and shows it
' in its own window. Closing a window calls the form's UserShutdownControl; closing the last one
' saves the document.
Public Module Runner

    <STAThread>
    Public Sub Main(ByVal args() As String)
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: SimulationHost <document> <ProgId> [<ProgId> ...]")
            Environment.Exit(2)
        End If
        Dim document As SimDocument = SimDocument.Load(args(0))
        Dim open As Integer = 0
        For Each progId As String In args.Skip(1)
            Dim window As Form = Show(document, progId)
            open += 1
            AddHandler window.FormClosed,
                Sub()
                    open -= 1
                    If open = 0 Then
                        document.Save(args(0))
                        Application.ExitThread()
                    End If
                End Sub
        Next
        Application.Run()
    End Sub

    ''' <summary>
    ''' Creates the form of that ProgId, hands it the document's block and shows it in a window of
    ''' its own; the window's closing shuts the form down.
    ''' </summary>
    Public Function Show(ByVal document As SimDocument, ByVal progId As String) As Form
        Dim form As Object = CreateObject(progId)
        Dim window As New Form With {.Text = progId, .ClientSize = form.Size}
        window.Controls.Add(form)
        form.ControlContext = document.Block
        document.Application.Simulation.OpenForms.Add(form)
        AddHandler window.FormClosing,
            Sub()
                document.Application.Simulation.OpenForms.Remove(form)
                Dim shutdown = form.GetType().GetMethod("UserShutdownControl")
                If shutdown IsNot Nothing Then shutdown.Invoke(form, Nothing)
            End Sub
        window.Show()
        Return window
    End Function

End Module
