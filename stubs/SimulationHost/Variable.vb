' Part of the stand-in for the simulation host: a variable or parameter of a block. A number is
' kept in its quantity's base unit and read or written in any of its units; a parameter holds
' text, one of its choices when it is a selector.
Public Class Variable

    Private number As Double
    Private text As String
    Private ReadOnly isNumber As Boolean
    Private currentUnits As String
    Private ReadOnly documentSpec As String

    Public Property spec As String
    Public Event ValueChanged As EventHandler
    Public ReadOnly Property Choices As New List(Of String)
    ''' <summary>
    ''' The components of a component list.
    ''' </summary>
    Public Property Components As New List(Of String)

    Public Sub New(ByVal value As String, ByVal unitName As String, ByVal spec As String, ByVal choices As IEnumerable(Of String))
        currentUnits = unitName
        documentSpec = spec
        Me.spec = spec
        Me.Choices.AddRange(choices)
        isNumber = Double.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number)
        If isNumber Then number = UnitTable.ToBase(number, unitName) Else text = value
    End Sub

    ''' <summary>
    ''' The units that the value can be read and written in.
    ''' </summary>
    Public ReadOnly Property UnitList As List(Of String)
        Get
            Return UnitTable.Family(currentUnits)
        End Get
    End Property

    ''' <summary>
    ''' The value in unitName, or in the current units when unitName is none of the variable's.
    ''' </summary>
    Public Property value(Optional ByVal unitName As Object = Nothing) As Object
        Get
            If Not isNumber Then Return text
            Return UnitTable.FromBase(number, UnitOrCurrent(unitName))
        End Get
        Set(ByVal newValue As Object)
            If isNumber Then
                number = UnitTable.ToBase(CDbl(newValue), UnitOrCurrent(unitName))
            ElseIf Choices.Count > 0 Then
                Dim choice As String = Choices.FirstOrDefault(Function(c) String.Equals(c, CStr(newValue), StringComparison.OrdinalIgnoreCase))
                If choice Is Nothing Then Throw New ArgumentException("'" & CStr(newValue) & "' is not one of " & String.Join(", ", Choices))
                text = choice
            Else
                text = CStr(newValue)
            End If
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Reads the current units' name; set to one of its units, the value is shown in it from then
    ''' on, and other text leaves the units as they are.
    ''' </summary>
    Public Property Units(Optional ByVal which As Object = Nothing) As String
        Get
            Return If(currentUnits, "")
        End Get
        Set(ByVal newUnits As String)
            Dim match As String = UnitList.FirstOrDefault(Function(u) String.Equals(u, newUnits, StringComparison.OrdinalIgnoreCase))
            If match IsNot Nothing Then currentUnits = match
        End Set
    End Property

    ''' <summary>
    ''' Reset("spec") puts back the spec that the document gave.
    ''' </summary>
    Public Sub Reset(ByVal attribute As String)
        If String.Equals(attribute, "spec", StringComparison.OrdinalIgnoreCase) Then spec = documentSpec
    End Sub

    Private Function UnitOrCurrent(ByVal unitName As Object) As String
        Dim asked As String = TryCast(unitName, String)
        Dim match As String = UnitList.FirstOrDefault(Function(u) String.Equals(u, asked, StringComparison.OrdinalIgnoreCase))
        Return If(match, currentUnits)
    End Function

    ''' <summary>
    ''' The value as the document writes it, in the current units.
    ''' </summary>
    Public Function ToText() As String
        If isNumber Then Return CDbl(value()).ToString("R", Globalization.CultureInfo.InvariantCulture)
        Return text
    End Function

End Class
