' A plain stand-in for the robot controller's library (FRRobot), a device that is not rebuilt here.
' A connection to this machine reads standard input: a line "X Y Z PROGRAM RETARGET" is a packet
' from the robot, a line "PROGRAM VARIABLE VALUE" sets a controller variable. Each value that the
' program writes is printed as "PROGRAM.VARIABLE = value".
Imports System.Globalization
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Threading

Namespace FRRobot
    Public Enum FREPacketEventConstants
        frSSC_KAREL
    End Enum

    Public Class FRCRobot
        Public Event Connect()

        Public ReadOnly Property Programs As New FRCPrograms
        Private ReadOnly packetEvents As New List(Of FRCPacketEvent)

        ''' <summary>
        ''' Where the host names this machine: raises Connect, then hands each line of standard
        ''' input to the calling thread. Another host gets no connection.
        ''' </summary>
        Public Sub ConnectEx(HostName As String, NoWait As Boolean, NumRetries As Integer, Period As Integer)
            If Not Host.IsThisMachine(HostName) Then Return
            RaiseEvent Connect()
            Dim input = Console.In
            Dim caller = SynchronizationContext.Current
            Dim reader As New Thread(
                Sub()
                    Dim line = input.ReadLine()
                    Do Until line Is Nothing
                        caller.Post(AddressOf Take, line)
                        line = input.ReadLine()
                    Loop
                End Sub) With {.IsBackground = True}
            reader.Start()
        End Sub

        Public Function CreatePacketEvent(Type As FREPacketEventConstants) As FRCPacketEvent
            Dim packetEvent As New FRCPacketEvent
            packetEvents.Add(packetEvent)
            Return packetEvent
        End Function

        Private Sub Take(line As Object)
            Dim fields = CStr(line).Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If fields.Length = 5 Then
                Dim packet As New FRCPacket(Single.Parse(fields(0), CultureInfo.InvariantCulture),
                                            Single.Parse(fields(1), CultureInfo.InvariantCulture),
                                            Single.Parse(fields(2), CultureInfo.InvariantCulture),
                                            fields(3), Integer.Parse(fields(4)))
                For Each packetEvent In packetEvents
                    packetEvent.Raise(packet)
                Next
            ElseIf fields.Length = 3 Then
                Dim number As Double
                Programs.Item(fields(0)).Variables.Item(fields(1)).Held =
                    If(Double.TryParse(fields(2), NumberStyles.Float, CultureInfo.InvariantCulture, number), number, CObj(fields(2)))
            End If
        End Sub
    End Class

    Public Class FRCPacketEvent
        Public Event Receive(ByRef Packet As FRCPacket)

        Friend Sub Raise(packet As FRCPacket)
            RaiseEvent Receive(packet)
        End Sub
    End Class

    Public Class FRCPacket
        Private ReadOnly bodies As Object()

        Friend Sub New(ParamArray bodies As Object())
            Me.bodies = bodies
        End Sub

        Public Function DecodeBody(Body As Integer) As Object
            Return bodies(Body)
        End Function
    End Class

    Public Class FRCPrograms
        Private ReadOnly named As New Dictionary(Of String, FRCProgram)

        Public Function Item(Name As String) As FRCProgram
            If Not named.ContainsKey(Name) Then named(Name) = New FRCProgram(Name)
            Return named(Name)
        End Function
    End Class

    Public Class FRCProgram
        Public ReadOnly Property Variables As FRCVars

        Friend Sub New(name As String)
            Variables = New FRCVars(name)
        End Sub
    End Class

    Public Class FRCVars
        Private ReadOnly program As String
        Private ReadOnly named As New Dictionary(Of String, FRCVar)

        Friend Sub New(program As String)
            Me.program = program
        End Sub

        Public Function Item(Name As String) As FRCVar
            If Not named.ContainsKey(Name) Then named(Name) = New FRCVar(program & "." & Name)
            Return named(Name)
        End Function
    End Class

    Public Class FRCVar
        Private ReadOnly fullName As String
        ''' <summary>The value as the controller holds it; set from standard input without a print.</summary>
        Friend Held As Object = 0

        Friend Sub New(fullName As String)
            Me.fullName = fullName
        End Sub

        Public Property Value As Object
            Get
                Return Held
            End Get
            Set(value As Object)
                Held = value
                Console.WriteLine(fullName & " = " & Convert.ToString(value, CultureInfo.InvariantCulture))
            End Set
        End Property
    End Class

    ''' <summary>Tells whether a host name or address names this machine; no lookup leaves it.</summary>
    Friend Module Host
        Function IsThisMachine(name As String) As Boolean
            Dim address As IPAddress = Nothing
            If String.Equals(name, "localhost", StringComparison.OrdinalIgnoreCase) OrElse
                String.Equals(name, Dns.GetHostName(), StringComparison.OrdinalIgnoreCase) Then Return True
            If Not IPAddress.TryParse(name, address) Then Return False
            Return IPAddress.IsLoopback(address) OrElse NetworkInterface.GetAllNetworkInterfaces().Any(
                Function(card) card.GetIPProperties().UnicastAddresses.Any(Function(own) own.Address.Equals(address)))
        End Function
    End Module
End Namespace
