Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Threading.Tasks
Imports ircal_sa

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms as its own start does, all on one UI thread, as the program has; each
''' test starts from new default forms.
''' </summary>
Friend Module Ui
    Private ReadOnly dispatcher As Control = StartUiThread()

    Private Function StartUiThread() As Control
        Dim made As New TaskCompletionSource(Of Control)
        Dim thread As New Thread(
            Sub()
                Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
                ' An exception that a test throws inside a modal loop ends the Load it interrupts, with no dialog.
                AddHandler Application.ThreadException, Sub(sender, e) Return
                Dim control As New Control()
                control.CreateControl()
                made.SetResult(control)
                Application.Run()
            End Sub) With {.IsBackground = True}
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return made.Task.Result
    End Function

    ''' <summary>Runs steps on the UI thread, each test from new default forms.</summary>
    Sub Run(steps As Action)
        dispatcher.Invoke(New Action(
            Sub()
                ircal_sa.My.MyProject.Forms.frmIRCal_SA = Nothing
                ircal_sa.My.MyProject.Forms.frmConnect = Nothing
                steps()
            End Sub))
    End Sub

    ''' <summary>
    ''' Shows the main form, as the application framework does, and answers the connect dialog that
    ''' its Load opens with the given addresses. Returns the addresses that the dialog showed first.
    ''' </summary>
    Function Open(robot As TextReader, Optional saHost As String = "localhost", Optional robotHost As String = "127.0.0.2") As String()
        Dim shown As String() = Nothing
        Dim dialog = ircal_sa.My.MyProject.Forms.frmConnect
        Dim answer As New Windows.Forms.Timer With {.Interval = 10}
        AddHandler answer.Tick,
            Sub()
                If Not dialog.Visible Then Return
                answer.Stop()
                shown = {dialog.txtRobotIP.Text, dialog.txtConnect.Text}
                dialog.txtRobotIP.Text = robotHost
                dialog.txtConnect.Text = saHost
                dialog.cmdConnect.PerformClick()
            End Sub
        answer.Start()
        Console.SetIn(robot)
        MainForm.tmMeasure.Interval = 10
        MainForm.Show()
        Return shown
    End Function

    Function MainForm() As frmIRCal_SA
        Return ircal_sa.My.MyProject.Forms.frmIRCal_SA
    End Function

    ''' <summary>Pumps the UI thread's messages until done holds, for 20 seconds at most.</summary>
    Sub PumpUntil(done As Func(Of Boolean))
        Dim clock = Stopwatch.StartNew()
        Do Until done()
            Assert.True(clock.Elapsed.TotalSeconds < 20, "timed out")
            Application.DoEvents()
            Thread.Sleep(1)
        Loop
    End Sub

    ''' <summary>Sends a packet as the robot program does, with SYNC_INT cleared, and waits for the reply.</summary>
    Sub Measure(robot As RobotInput, packet As String)
        robot.Send("CALPROG SYNC_INT 0")
        PumpUntil(Function() Variable("SYNC_INT") = 0)
        robot.Send(packet)
        PumpUntil(Function() Variable("SYNC_INT") = 1)
    End Sub

    ''' <summary>A variable of the robot program CALPROG, read from the robot that the main form connected.</summary>
    Function Variable(name As String) As Object
        Return MainForm.mobjrobot.Programs.Item("CALPROG").Variables.Item(name).Value
    End Function
End Module

''' <summary>Standard input for the robot stand-in: each line sent is read as the robot sent it.</summary>
Friend Class RobotInput
    Inherits TextReader
    Private ReadOnly lines As New BlockingCollection(Of String)

    Sub New(ParamArray lines As String())
        Array.ForEach(lines, AddressOf Send)
    End Sub

    Sub Send(line As String)
        lines.Add(line)
    End Sub

    Public Overrides Function ReadLine() As String
        Return lines.Take()
    End Function
End Class
