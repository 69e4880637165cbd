' A plain stand-in for the measuring system's SDK, a host program with its laser tracker that is not
' rebuilt here. It keeps points in memory by collection, group and name, works the steps that src/
' runs, and has a tracker at the origin that reads each target where it stands, up to 80000 away.
Imports System.Runtime.InteropServices

Namespace SpatialAnalyzerSDK
    Public Class SpatialAnalyzerSDK
        Private Const DoneSuccess As Integer = 2
        Private Const DoneFatalError As Integer = 3
        Private Const TrackerRange As Double = 80000

        ''' <summary>X, Y, Z, then Ux, Uy, Uz and Umag once the uncertainty fields exist.</summary>
        Private ReadOnly points As New Dictionary(Of String, Double())
        Private ReadOnly args As New Dictionary(Of String, Object)
        Private ReadOnly results As New Dictionary(Of String, Object)
        Private stepName As String
        Private result As Integer

        ''' <summary>
        ''' Only a name or address of this machine connects here (status 0), and any other host gets
        ''' -3 with no network attempt, unlike the real SDK, which connects over the network to the
        ''' host it is given.
        ''' </summary>
        Public Sub ConnectEx(host As String, ByRef status As Integer)
            status = If(FRRobot.Host.IsThisMachine(host), 0, -3)
        End Sub

        Public Sub SetStep(name As String)
            stepName = name
            result = 0
            args.Clear()
            results.Clear()
        End Sub

        Public Sub SetStringArg(name As String, value As String)
            args(name) = value
        End Sub

        Public Sub SetBoolArg(name As String, value As Boolean)
            args(name) = value
        End Sub

        Public Sub SetIntegerArg(name As String, value As Integer)
            args(name) = value
        End Sub

        Public Sub SetColInstIdArg(name As String, collection As String, id As Integer)
            args(name) = id
        End Sub

        Public Sub SetPointNameArg(name As String, collection As String, group As String, point As String)
            args(name) = New String() {collection, group, point}
        End Sub

        Public Sub SetCollectionObjectNameArg(name As String, collection As String, objectName As String)
            args(name) = New String() {collection, objectName}
        End Sub

        Public Sub SetVectorArg(name As String, x As Double, y As Double, z As Double)
            args(name) = New Double() {x, y, z}
        End Sub

        Public Sub SetCollectionObjectNameRefListArg(name As String, ByRef list As Object)
            args(name) = Entries(list)
        End Sub

        Public Sub SetPointNameRefListArg(name As String, ByRef list As Object)
            args(name) = Entries(list)
        End Sub

        ''' <summary>Works the step; False for a step that this stand-in does not know.</summary>
        Public Function ExecuteStep() As Boolean
            result = DoneSuccess
            Select Case stepName
                Case "Instrument Operational Check"
                    If CInt(args("Instrument to Check")) <> 0 Then result = DoneFatalError
                Case "Get Point Coordinate"
                    Dim point = Find(args("Point Name"))
                    If point Is Nothing Then
                        result = DoneFatalError
                    Else
                        results("X Value") = point(0)
                        results("Y Value") = point(1)
                        results("Z Value") = point(2)
                    End If
                Case "Delete Points WildCard Selection"
                    Dim selection = CType(args("WildCard Selection Names"), String())
                    For Each group In CType(args("Groups to Delete From"), List(Of String))
                        For Each key In points.Keys.ToList()
                            Dim part = key.Split({"::"}, StringSplitOptions.None)
                            If part(0) = selection(0) AndAlso part(1) = group AndAlso part(2) Like selection(2) Then points.Remove(key)
                        Next
                    Next
                Case "Construct a Point in Working Coordinates"
                    points(Join(args("Point Name"), "::")) = CType(args("Working Coordinates"), Double()).Clone()
                Case "Measure Existing Single Point"
                    Dim target = Find(args("Existing Target ID"))
                    If target Is Nothing OrElse Distance(target) > TrackerRange Then
                        result = DoneFatalError
                    Else
                        Dim group = CType(args("Group name for new point"), String())
                        Dim reading = {group(0), group(1), CType(args("Existing Target ID"), String())(2)}
                        points(Join(reading, "::")) = {target(0), target(1), target(2)}
                        results("Resulting Point Name") = reading
                    End If
                Case "Create Point Uncertainty Fields"
                    For Each name In CType(args("Point Name List"), List(Of String))
                        If Not points.ContainsKey(name) Then
                            result = DoneFatalError
                            Continue For
                        End If
                        Dim point = points(name)
                        ' The uncertainty is a fixed formula here: 0.015 plus 0.000006 per unit of
                        ' distance from the origin, the same on all three axes, with Umag = u·√3.
                        ' A point 1000 away gets u = 0.021 and Umag ≈ 0.0364. The real fields come
                        ' from the instrument's uncertainty model.
                        Dim u = 0.015 + 0.000006 * Distance(point)
                        points(name) = {point(0), point(1), point(2), u, u, u, Math.Sqrt(3 * u * u)}
                    Next
                Case "Get Point Properties"
                    Dim point = Find(args("Point Name"))
                    If point Is Nothing OrElse point.Length < 7 Then
                        result = DoneFatalError
                    Else
                        results("Ux") = point(3)
                        results("Uy") = point(4)
                        results("Uz") = point(5)
                        results("Umag") = point(6)
                    End If
                Case Else
                    result = 0
                    Return False
            End Select
            Return True
        End Function

        Public Sub GetMPStepResult(ByRef status As Integer)
            status = result
        End Sub

        ''' <summary>Leaves value as it is for a name that the step did not give.</summary>
        Public Sub GetDoubleArg(name As String, ByRef value As Double)
            If results.ContainsKey(name) Then value = CDbl(results(name))
        End Sub

        Public Sub GetPointNameArg(name As String, ByRef collection As String, ByRef group As String, ByRef point As String)
            Dim parts = CType(results(name), String())
            collection = parts(0)
            group = parts(1)
            point = parts(2)
        End Sub

        Private Function Find(pointName As Object) As Double()
            Dim point As Double() = Nothing
            points.TryGetValue(Join(pointName, "::"), point)
            Return point
        End Function

        ''' <summary>The point's distance from the tracker at the origin.</summary>
        Private Shared Function Distance(point As Double()) As Double
            Return Math.Sqrt(point(0) ^ 2 + point(1) ^ 2 + point(2) ^ 2)
        End Function

        ''' <summary>The non-empty entries of a list that comes wrapped in a VariantWrapper.</summary>
        Private Shared Function Entries(list As Object) As List(Of String)
            Return CType(CType(list, VariantWrapper).WrappedObject, Object()).
                Where(Function(entry) Not String.IsNullOrEmpty(CStr(entry))).Select(Function(entry) CStr(entry)).ToList()
        End Function
    End Class
End Namespace
