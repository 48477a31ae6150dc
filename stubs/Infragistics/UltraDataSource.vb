' Stand-in for the commercial grid library's data source (Infragistics.Win.UltraWinDataSource):
' it holds the columns of its one band and the number of rows; the grid bound to it keeps the
' cell values.
Namespace Infragistics.Win.UltraWinDataSource

    Public Class UltraDataSource
        Public ReadOnly Property Band As New UltraDataBand
        Public ReadOnly Property Rows As New UltraDataRowsCollection

        ''' <summary>
        ''' Drops every column and row.
        ''' </summary>
        Public Sub Reset()
            Band.Columns.Clear()
            Rows.SetCount(0)
        End Sub
    End Class

    Public Class UltraDataBand
        Public ReadOnly Property Columns As New UltraDataColumnsCollection
    End Class

    Public Class UltraDataColumn
        Public Property Key As String
        Public Property DataType As Type
    End Class

    Public Class UltraDataColumnsCollection
        Inherits List(Of UltraDataColumn)

        Public Overloads Function Add(ByVal key As String, ByVal dataType As Type) As UltraDataColumn
            Dim column As New UltraDataColumn With {.Key = key, .DataType = dataType}
            MyBase.Add(column)
            Return column
        End Function
    End Class

    Public Class UltraDataRowsCollection
        Private m_count As Integer

        Public ReadOnly Property Count As Integer
            Get
                Return m_count
            End Get
        End Property

        Public Sub SetCount(ByVal count As Integer)
            m_count = count
        End Sub
    End Class

End Namespace
