' Part of the stand-in for the simulation host: the units of the quantities that the pipe forms
' show, each with its factor (and offset) to the quantity's base unit.
Public Module UnitTable

    Private ReadOnly table As New Dictionary(Of String, Tuple(Of String, Double, Double))(StringComparer.OrdinalIgnoreCase)

    Sub New()
        Add("length", "m", 1, "cm", 0.01, "mm", 0.001, "km", 1000, "ft", 0.3048, "in", 0.0254)
        Add("pressure", "Pa", 1, "kPa", 1000.0, "bar", 100000.0, "MPa", 1000000.0, "atm", 101325, "psi", 6894.757293)
        Add("mass flow", "kg/s", 1, "kg/hr", 1 / 3600, "t/hr", 1000 / 3600, "lb/hr", 0.45359237 / 3600)
        Add("molar flow", "kmol/s", 1, "kmol/hr", 1 / 3600, "mol/s", 0.001)
        Add("velocity", "m/s", 1, "ft/s", 0.3048, "km/hr", 1 / 3.6)
        Add("density", "kg/m3", 1, "g/cm3", 1000, "lb/ft3", 16.01846337)
        Add("viscosity", "Pa.s", 1, "cP", 0.001, "lb/ft/s", 1.488163944)
        Add("surface tension", "N/m", 1, "dyne/cm", 0.001, "mN/m", 0.001)
        Add("heat transfer coefficient", "W/m2/K", 1, "kW/m2/K", 1000, "BTU/hr/ft2/R", 5.678263)
        Add("duty", "W", 1, "kW", 1000, "MW", 1000000.0, "GJ/hr", 1000000000.0 / 3600, "BTU/hr", 0.29307107)
        Add("heat flux", "W/m2", 1, "kW/m2", 1000, "BTU/hr/ft2", 3.154591)
        Add("mass", "kg", 1, "t", 1000, "lb", 0.45359237)
        Add("heat capacity", "J/kg/K", 1, "kJ/kg/K", 1000, "BTU/lb/R", 4186.8)
        Add("angle", "deg", 1, "rad", 180 / Math.PI)
        table("K") = Tuple.Create("temperature", 1.0, 0.0)
        table("C") = Tuple.Create("temperature", 1.0, 273.15)
        table("F") = Tuple.Create("temperature", 5 / 9, 273.15 - 32 * 5 / 9)
        table("R") = Tuple.Create("temperature", 5 / 9, 0.0)
    End Sub

    Private Sub Add(ByVal quantity As String, ByVal ParamArray unitsAndFactors() As Object)
        For i As Integer = 0 To unitsAndFactors.Length - 1 Step 2
            table(CStr(unitsAndFactors(i))) = Tuple.Create(quantity, CDbl(unitsAndFactors(i + 1)), 0.0)
        Next
    End Sub

    ''' <summary>
    ''' The units of the quantity that unitName measures; a name the table lacks stands alone.
    ''' </summary>
    Public Function Family(ByVal unitName As String) As List(Of String)
        If String.IsNullOrEmpty(unitName) Then Return New List(Of String)
        If Not table.ContainsKey(unitName) Then Return New List(Of String) From {unitName}
        Dim quantity As String = table(unitName).Item1
        Return table.Where(Function(entry) entry.Value.Item1 = quantity).Select(Function(entry) entry.Key).ToList()
    End Function

    Public Function ToBase(ByVal value As Double, ByVal unitName As String) As Double
        If Not table.ContainsKey(unitName) Then Return value
        Return value * table(unitName).Item2 + table(unitName).Item3
    End Function

    Public Function FromBase(ByVal value As Double, ByVal unitName As String) As Double
        If Not table.ContainsKey(unitName) Then Return value
        Return (value - table(unitName).Item3) / table(unitName).Item2
    End Function

End Module
