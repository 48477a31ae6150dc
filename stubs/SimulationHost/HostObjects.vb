' Part of the stand-in for the simulation host: the objects that the pipe forms late-bind to.
' A model (block, stream, sub-model, flash) answers with the members its document gives it,
' ignoring case: variables, parameters, sub-models and arrays over the pipe's points such as
' pint(1) or p_(3). An unknown name raises an error, as the host does.
Imports System.Dynamic
Imports System.Text.RegularExpressions

Public Class Model
    Inherits DynamicObject

    Public ReadOnly Property Name As String
    Public ReadOnly Property TypeName As String
    Friend ReadOnly Members As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal name As String, ByVal typeName As String)
        Me.Name = name
        Me.TypeName = typeName
    End Sub

    Friend Shared Function Key(ByVal memberName As String, ByVal args() As Object) As String
        If args.Length = 0 Then Return memberName
        Return memberName & "(" & String.Join(",", args.Select(Function(a) CStr(a).Trim().Trim(""""c))) & ")"
    End Function

    Public Overrides Function TryInvokeMember(ByVal binder As InvokeMemberBinder, ByVal args() As Object, ByRef result As Object) As Boolean
        Return Members.TryGetValue(Key(binder.Name, args), result)
    End Function

    Public Overrides Function TryGetMember(ByVal binder As GetMemberBinder, ByRef result As Object) As Boolean
        Return Members.TryGetValue(binder.Name, result)
    End Function

    ''' <summary>
    ''' The member at a dotted path below this model, such as "angle" or "pint(1).viscA".
    ''' </summary>
    Public Function Resolve(ByVal path As String) As Object
        Dim found As Object = Me
        For Each segment As String In SplitPath(path)
            Dim holder As Model = TryCast(found, Model)
            If holder Is Nothing OrElse Not holder.Members.TryGetValue(segment, found) Then
                Throw New MissingMemberException("'" & path & "' is not a member of " & Name)
            End If
        Next
        Return found
    End Function

    ''' <summary>
    ''' The segments of a path, each as a member key: "pint(1).x(""WATER"")" gives pint(1), x(WATER).
    ''' </summary>
    Friend Shared Function SplitPath(ByVal path As String) As IEnumerable(Of String)
        Return Regex.Matches(path, "(\w+)(\(([^)]*)\))?").Cast(Of Match)().Select(
            Function(m) If(m.Groups(2).Success, Key(m.Groups(1).Value, m.Groups(3).Value.Split(","c)), m.Groups(1).Value))
    End Function

End Class

''' <summary>
''' A block of the flowsheet, as the forms see it through ControlContext.
''' </summary>
Public Class Block
    Inherits Model

    Public ReadOnly Property ActiveDocument As SimDocument
    Public ReadOnly Property IncrementalUpdate As Boolean = True

    Public Sub New(ByVal name As String, ByVal typeName As String, ByVal document As SimDocument)
        MyBase.New(name, typeName)
        ActiveDocument = document
    End Sub

    Public ReadOnly Property Application As HostApplication
        Get
            Return ActiveDocument.Application
        End Get
    End Property

    Public Function GetPath() As String
        Return "BLOCKS(""" & Name & """)"
    End Function

    Public Sub DisableIncrementalUpdate()
        _IncrementalUpdate = False
    End Sub

    Public Sub EnableIncrementalUpdate()
        _IncrementalUpdate = True
    End Sub

    ''' <summary>
    ''' The values live here already, so there is nothing to fetch.
    ''' </summary>
    Public Sub UpdateVariables()
    End Sub

End Class

''' <summary>
''' A stream: its input port leads from the block it leaves, its output port to the block it enters.
''' </summary>
Public Class Stream
    Inherits Model

    Public ReadOnly Property InputBlockPort As Port
    Public ReadOnly Property OutputBlockPort As Port

    Public Sub New(ByVal name As String, ByVal typeName As String, ByVal source As Model, ByVal destination As Model)
        MyBase.New(name, typeName)
        InputBlockPort = New Port(source)
        OutputBlockPort = New Port(destination)
    End Sub

    Public ReadOnly Property inputConnected As Integer
        Get
            Return If(InputBlockPort.Parent Is Nothing, 0, 1)
        End Get
    End Property

    Public ReadOnly Property outputConnected As Integer
        Get
            Return If(OutputBlockPort.Parent Is Nothing, 0, 1)
        End Get
    End Property

End Class

Public Class Port
    Public ReadOnly Property Parent As Model

    Public Sub New(ByVal parent As Model)
        Me.Parent = parent
    End Sub
End Class

Public Class HostApplication
    Public ReadOnly Property Simulation As New Simulation

    ''' <summary>
    ''' The host's message window: here, standard output.
    ''' </summary>
    Public Sub msg(ByVal text As String)
        Console.WriteLine(text)
    End Sub
End Class

''' <summary>
''' Runs do no numerics: each is counted, answers Degrees and Successful as the document says, and
''' tells the open forms that have OnStepComplete.
''' </summary>
Public Class Simulation
    Public Property Degrees As Integer
    Public Property Successful As Integer = 1
    Public Property RunMode As String = "Dynamic"
    Public Property Runs As Integer
    Public ReadOnly Property OpenForms As New List(Of Object)

    Public Sub Run(Optional ByVal wait As Boolean = True)
        Runs += 1
        For Each form As Object In OpenForms.ToList()
            Dim stepComplete = form.GetType().GetMethod("OnStepComplete")
            If stepComplete IsNot Nothing Then stepComplete.Invoke(form, Nothing)
        Next
    End Sub
End Class

Public Class Flowsheet
    Friend ReadOnly Blocks As New Dictionary(Of String, Model)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Property Streams As New List(Of Stream)

    ''' <summary>
    ''' The block or stream of that name, or a member below it ("Flash1.pflash2(1)").
    ''' </summary>
    Public Function Resolve(ByVal path As String) As Object
        Dim segments As List(Of String) = Model.SplitPath(path).ToList()
        Dim found As Model = Nothing
        If segments.Count = 0 OrElse Not Blocks.TryGetValue(segments(0), found) Then
            Throw New MissingMemberException("'" & path & "' is not in the flowsheet")
        End If
        If segments.Count = 1 Then Return found
        Return found.Resolve(String.Join(".", segments.Skip(1)))
    End Function
End Class
