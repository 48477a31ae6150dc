' Part of the stand-in for the simulation host: the simulation document, plain text with one
' line a value, fields split by |:
'   simulation | Degrees | 0              the simulation's degrees of freedom (also Successful)
'   block | Pipe1 | Pipe                  a block and its type; the first one is handed to the forms
'   stream | S1 | MaterialStream | Flash1 | Pipe1   a stream, the block it leaves and enters (- for none)
'   Pipe1.l | 100 | m | Fixed             a variable: path, value, units, spec
'   Pipe1.pipmeth | Integrate | | | Integrate;Const-dp-dl   a selector and its choices
'   Pipe1.ComponentList.Components | WATER;METHANE          the components of a component list
' Lines starting with # are comments. Saving writes the same lines with the values as they are now.
' Setting a block's NPTS sizes its arrays over the points to match, as the host does.
Imports System.Text.RegularExpressions

Public Class SimDocument

    Public ReadOnly Property Application As New HostApplication
    Public ReadOnly Property Flowsheet As New Flowsheet
    ''' <summary>
    ''' The block that the forms are handed.
    ''' </summary>
    Public Property Block As Block

    Private ReadOnly lines As New List(Of Object)

    Public Shared Function Load(ByVal path As String) As SimDocument
        Return Parse(IO.File.ReadAllLines(path))
    End Function

    Public Shared Function Parse(ByVal text As IEnumerable(Of String)) As SimDocument
        Dim document As New SimDocument
        For Each line As String In text
            document.Read(line)
        Next
        Return document
    End Function

    Private Sub Read(ByVal line As String)
        Dim fields() As String = line.Split("|"c).Select(Function(f) f.Trim()).ToArray()
        Select Case If(line.TrimStart().StartsWith("#") OrElse line.Trim() = "", "#", fields(0).ToLowerInvariant())
            Case "#"
                lines.Add(line)
                Return
            Case "simulation"
                CallByName(Application.Simulation, fields(1), CallType.Set, CInt(fields(2)))
                lines.Add(fields)
            Case "block"
                Dim newBlock As New Block(fields(1), fields(2), Me)
                Flowsheet.Blocks(newBlock.Name) = newBlock
                If Block Is Nothing Then Block = newBlock
                lines.Add(line)
            Case "stream"
                Dim newStream As New Stream(fields(1), fields(2), Find(fields(3)), Find(fields(4)))
                Flowsheet.Blocks(newStream.Name) = newStream
                Flowsheet.Streams.Add(newStream)
                lines.Add(line)
            Case Else
                ReadVariable(fields)
        End Select
    End Sub

    Private Function Find(ByVal name As String) As Model
        If name = "-" Then Return Nothing
        Return Flowsheet.Blocks(name)
    End Function

    Private Sub ReadVariable(ByVal fields() As String)
        Dim segments As List(Of String) = Model.SplitPath(fields(0)).ToList()
        Dim parent As Object = Holder(segments.Take(segments.Count - 1))
        If TypeOf parent Is Variable AndAlso segments.Last().Equals("Components", StringComparison.OrdinalIgnoreCase) Then
            DirectCast(parent, Variable).Components = fields(1).Split(";"c).ToList()
            lines.Add(fields)
            Return
        End If
        Dim field = Function(i As Integer) If(fields.Length > i, fields(i), "")
        Dim choices = If(field(4) = "", New String() {}, field(4).Split(";"c))
        Dim newVariable As New Variable(field(1), field(2), field(3), choices)
        DirectCast(parent, Model).Members(segments.Last()) = newVariable
        lines.Add(Tuple.Create(fields(0), newVariable))
        If segments.Count = 2 AndAlso segments(1).Equals("NPTS", StringComparison.OrdinalIgnoreCase) Then
            Dim points As Integer = CInt(newVariable.value)
            AddHandler newVariable.ValueChanged,
                Sub()
                    SizePointArrays(segments(0), points, CInt(newVariable.value))
                    points = CInt(newVariable.value)
                End Sub
        End If
    End Sub

    ''' <summary>
    ''' The model or variable at those segments of a path; the models on the way are made as needed.
    ''' </summary>
    Private Function Holder(ByVal segments As IEnumerable(Of String)) As Object
        Dim found As Object = Flowsheet.Blocks(segments.First())
        For Each segment As String In segments.Skip(1)
            Dim outer As Model = DirectCast(found, Model)
            If Not outer.Members.TryGetValue(segment, found) Then
                found = New Model(segment, segment)
                outer.Members(segment) = found
            End If
        Next
        Return found
    End Function

    ''' <summary>
    ''' Sizes the block's arrays over its points to elements 0 to points, as the host does when NPTS
    ''' changes. An array is a member numbered from 0 to the old NPTS, such as p_(0) to p_(4); a new
    ''' element starts as a copy of the last one, in its units, and elements past the new end go.
    ''' </summary>
    Private Sub SizePointArrays(ByVal blockName As String, ByVal oldPoints As Integer, ByVal points As Integer)
        Dim numbered = (From line In lines.OfType(Of Tuple(Of String, Variable))()
                        Let segments = Model.SplitPath(line.Item1).ToList()
                        Where segments(0).Equals(blockName, StringComparison.OrdinalIgnoreCase)
                        From position In Enumerable.Range(1, segments.Count - 1)
                        Let number = Regex.Match(segments(position), "^(\w+)\((\d+)\)$")
                        Where number.Success
                        Select line, segments, position, Index = CInt(number.Groups(2).Value),
                               Array = String.Join(".", segments.Take(position)) & "." & number.Groups(1).Value).ToList()
        Dim elements = numbered.GroupBy(Function(n) n.Array).
            Where(Function(array) array.Min(Function(n) n.Index) = 0 AndAlso array.Max(Function(n) n.Index) = oldPoints).
            SelectMany(Function(array) array).ToList()
        For Each gone In elements.Where(Function(n) n.Index > points)
            lines.Remove(gone.Line)
            DirectCast(Holder(gone.Segments.Take(gone.Position)), Model).Members.Remove(gone.Segments(gone.Position))
        Next
        For Each array In elements.Where(Function(n) n.Index = oldPoints).GroupBy(Function(n) n.Array)
            Dim at As Integer = lines.IndexOf(array.Last().Line) + 1
            For point As Integer = oldPoints + 1 To points
                For Each last In array
                    Dim segments As New List(Of String)(last.Segments)
                    segments(last.Position) = Regex.Replace(segments(last.Position), "\(\d+\)$", "(" & point & ")")
                    Dim source As Variable = last.Line.Item2
                    Dim copy As New Variable(source.ToText(), source.Units, source.spec, source.Choices)
                    DirectCast(Holder(segments.Take(segments.Count - 1)), Model).Members(segments.Last()) = copy
                    lines.Insert(at, Tuple.Create(String.Join(".", segments), copy))
                    at += 1
                Next
            Next
        Next
    End Sub

    Public Sub Save(ByVal path As String)
        IO.File.WriteAllLines(path, lines.Select(AddressOf Write))
    End Sub

    Private Function Write(ByVal line As Object) As String
        If TypeOf line Is String Then Return CStr(line)
        Dim entry = TryCast(line, Tuple(Of String, Variable))
        If entry Is Nothing Then
            Dim fields() As String = DirectCast(line, String())
            If fields(0).ToLowerInvariant() = "simulation" Then
                fields(2) = CStr(CallByName(Application.Simulation, fields(1), CallType.Get))
            End If
            Return String.Join(" | ", fields)
        End If
        Dim v As Variable = entry.Item2
        Dim written() As String = {entry.Item1, v.ToText(), v.Units, v.spec, String.Join(";", v.Choices)}
        Dim count As Integer = written.Length
        While count > 2 AndAlso written(count - 1) = ""
            count -= 1
        End While
        Return String.Join(" | ", written.Take(count))
    End Function

End Class
