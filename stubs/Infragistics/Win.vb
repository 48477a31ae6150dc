' Stand-in for the commercial grid library's shared types (Infragistics.Win): the value list that a
' drop-down cell offers, the appearance of cells and headers, and the text alignment. Only what
' the pipe forms and DynamicsShared use is here.
Namespace Infragistics.Win

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' The choices of a drop-down cell; each item carries the value stored and the text shown.
    ''' </summary>
    Public Class ValueList
        Public ReadOnly Property ValueListItems As New ValueListItemsCollection
    End Class

    Public Class ValueListItem
        Public Property DataValue As Object
        Public Property DisplayText As String
    End Class

    Public Class ValueListItemsCollection
        Inherits List(Of ValueListItem)

        Public Overloads Function Add(ByVal dataValue As Object, ByVal displayText As String) As ValueListItem
            Dim item As New ValueListItem With {.DataValue = dataValue, .DisplayText = displayText}
            MyBase.Add(item)
            Return item
        End Function
    End Class

    ''' <summary>
    ''' Colours and alignment, written straight through to the grid style that it stands for.
    ''' </summary>
    Public Class Appearance
        Private ReadOnly target As DataGridViewCellStyle
        Private ReadOnly active As Boolean
        Private m_foreColorDisabled As Color = Color.Empty

        ''' <summary>
        ''' An active appearance colours the cell while it is the selected one.
        ''' </summary>
        Public Sub New(ByVal style As DataGridViewCellStyle, Optional ByVal active As Boolean = False)
            target = style
            Me.active = active
        End Sub

        Public Property BackColor As Color
            Get
                Return If(active, target.SelectionBackColor, target.BackColor)
            End Get
            Set(ByVal value As Color)
                If active Then target.SelectionBackColor = value Else target.BackColor = value
            End Set
        End Property

        Public Property TextHAlign As HAlign
            Get
                Select Case target.Alignment
                    Case DataGridViewContentAlignment.MiddleLeft : Return HAlign.Left
                    Case DataGridViewContentAlignment.MiddleCenter : Return HAlign.Center
                    Case DataGridViewContentAlignment.MiddleRight : Return HAlign.Right
                End Select
                Return HAlign.Default
            End Get
            Set(ByVal value As HAlign)
                Select Case value
                    Case HAlign.Left : target.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case HAlign.Center : target.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case HAlign.Right : target.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case Else : target.Alignment = DataGridViewContentAlignment.NotSet
                End Select
            End Set
        End Property

        ''' <summary>
        ''' The text colour of cells that can't be activated.
        ''' </summary>
        Public Property ForeColorDisabled As Color
            Get
                Return m_foreColorDisabled
            End Get
            Set(ByVal value As Color)
                m_foreColorDisabled = value
            End Set
        End Property
    End Class

End Namespace
