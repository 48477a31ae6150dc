''' <summary>
''' The base of every form that the simulation host loads: it holds the model block that the host
''' hands in, runs UserControl_Show each time the form becomes visible with a block, and opens the
''' form's help topic.
''' </summary>
Public MustInherit Class UserControlBase
    Inherits UserControl

    Private m_controlContext As Object

    Public Overridable Property ControlContext() As Object
        Get
            Return m_controlContext
        End Get
        Set(ByVal value As Object)
            m_controlContext = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the form from the block.
    ''' </summary>
    Protected MustOverride Sub UserControl_Show()

    ''' <summary>
    ''' The topic of the help file that OpenHelp shows; 0 opens the file at its start.
    ''' </summary>
    Protected Overridable ReadOnly Property HelpID() As Integer
        Get
            Return 0
        End Get
    End Property

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Visible AndAlso ControlContext IsNot Nothing Then UserControl_Show()
    End Sub

    ''' <summary>
    ''' Asks the framework to show topic HelpID of the help file beside this library.
    ''' </summary>
    Public Sub OpenHelp()
        Dim helpFile As String = IO.Path.ChangeExtension(GetType(UserControlBase).Assembly.Location, "chm")
        Help.ShowHelp(Me, helpFile, HelpNavigator.TopicId, CStr(HelpID))
    End Sub

End Class
