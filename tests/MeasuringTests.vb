Imports System.IO
Imports System.Reflection
Imports ircal_sa

''' <summary>The connect dialog, both connections and the measuring cycle, through the main form.</summary>
Public Class MeasuringTests
    <Fact>
    Public Sub ConnectDialogShowsTheHeldAddressesAndHandsOnTheTypedOnes()
        Run(Sub()
                Dim shown = Open(New RobotInput(), "127.0.0.1", "127.0.0.3")
                Assert.Equal({"127.0.0.2", "localhost"}, shown)
                Assert.Equal({"127.0.0.1", "127.0.0.3"}, {MainForm.sa_ip, MainForm.robot_ip})
                Assert.True(MainForm.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub MeasuringSystemElsewhereIsReportedBeforeTheProgramEnds()
        Dim message As Object = Nothing
        Run(Sub()
                Dim watch As New Timer With {.Interval = 10}
                AddHandler watch.Tick,
                    Sub()
                        Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(form) form.GetType().Name = "MessageBoxForm")
                        If box Is Nothing Then Return
                        watch.Stop()
                        message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                        ' Leaves the message box and the rest of Load, End among it.
                        Throw New OperationCanceledException()
                    End Sub
                watch.Start()
                Open(New RobotInput(), "sa.invalid")
            End Sub)
        Assert.Equal("Failed to connect with Spatial Analyzer. Detail: Failed to connect to specified host", message)
    End Sub

    <Fact>
    Public Sub RobotPacketsReachTheForm()
        Run(Sub()
                Open(New RobotInput("1000.5 20.25 500.75 CALPROG 0"))
                PumpUntil(Function() MainForm.txtPoints.Text.Contains("Point P1 did not find, create it"))
            End Sub)
    End Sub

    <Fact>
    Public Sub EachPacketIsMeasuredAndWrittenBackToItsProgram()
        Run(Sub()
                Dim robot As New RobotInput()
                Open(robot)
                Measure(robot, "1000.5 20.25 500.75 CALPROG 0")
                Measure(robot, "1100.5 30.25 600.75 CALPROG 0")
                ' The second point lies √1572915.875 ≈ 1254.16 from the tracker, so u ≈ 0.015 +
                ' 0.0075250 = 0.022525 and Umag ≈ 0.0390, shown as 0.039.
                Dim umag = (0.015 + 0.000006 * Math.Sqrt(1100.5 ^ 2 + 30.25 ^ 2 + 600.75 ^ 2)) * Math.Sqrt(3)
                Assert.Equal("1100.5 30.25 600.75", String.Join(" ", Variable("MEASUREX"), Variable("MEASUREY"), Variable("MEASUREZ")))
                ' The variable comes back as a boxed object, so this passes only if the form
                ' writes MAXDEV as a Single.
                Assert.Equal(CSng(umag), Variable("MAXDEV"))
                With MainForm
                    Assert.Equal({"1100.5000", "1000.5000", "0.0000", "0.000", umag.ToString("F3")}, {.txtLX.Text, .txtPLX.Text, .txtDX.Text, .txtDXYZ.Text, .txtMaxDev.Text})
                    Assert.StartsWith("Successful Measurement P2 (X, Y, Z, MaxDev) = (1,100.500, 30.250, 600.750, 0.039)", .txtPoints.Text)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub PointLeftByAFailedRequestIsDeletedFirst()
        Run(Sub()
                Dim robot As New RobotInput("90000 10 10 CALPROG 0")
                Open(robot)
                PumpUntil(Function() MainForm.txtPoints.Text.StartsWith("Exceed max retry"))
                Measure(robot, "1200.5 50.25 800.75 CALPROG 0")
                ' The log puts its newest line first, as the StartsWith checks show, so "found,
                ' delete it" was logged before "deleted".
                Assert.Contains("Point P1 deleted" & vbCrLf & "Point P1 found, delete it", MainForm.txtPoints.Text)
                Assert.Equal(1200.5F, Variable("MEASUREX"))
            End Sub)
    End Sub

    <Fact>
    Public Sub IdenticalReadingGetsTheSkipReply()
        Run(Sub()
                Dim robot As New RobotInput()
                Open(robot)
                Measure(robot, "1100.5 30.25 600.75 CALPROG 0")
                ' Only X matches the first packet, and Y and Z differ. The form still sends the
                ' skip reply: 99999 for each coordinate and -1 for MAXDEV.
                Measure(robot, "1100.5 40.25 700.75 CALPROG 0")
                Assert.Equal("99999 99999 99999 -1", String.Join(" ", Variable("MEASUREX"), Variable("MEASUREY"), Variable("MEASUREZ"), Variable("MAXDEV")))
                Assert.StartsWith("Skip this Measurement " & vbCrLf & "Error State: Send Measurement" & vbCrLf &
                                  "Error Message: Identical point with last measurement" & vbCrLf &
                                  "Measuring failed because of same last result", MainForm.txtPoints.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FailedStepEndsTheRequestWithNothingWritten()
        Run(Sub()
                Open(New RobotInput("90000 10 10 CALPROG 0"))
                PumpUntil(Function() MainForm.txtPoints.Text.StartsWith("Exceed max retry"))
                Assert.StartsWith("Exceed max retry, need to restart!" & vbCrLf & "Error State: Measure Target Point" & vbCrLf &
                                  "Error Message: Fail to measure target point", MainForm.txtPoints.Text)
                Assert.Equal("0 0", String.Join(" ", Variable("MEASUREX"), Variable("SYNC_INT")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheMeasuringSystemsProcessesFirst()
        Dim engine = Path.Combine(Path.GetTempPath(), "SpatialAnalyzerSDK")
        ' The copy gives a 60-second process the file name SpatialAnalyzerSDK. This needs a system
        ' that has /bin/sleep.
        File.Copy("/bin/sleep", engine, True)
        Run(Sub()
                Open(New RobotInput())
                Dim running = Process.Start(engine, "60")
                ' What the Exit button and closing the window do before End.
                GetType(frmIRCal_SA).GetMethod("killSASDKEngine", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainForm, Nothing)
                ' This passes only if killSASDKEngine ended that process within 5 seconds, long
                ' before sleep would exit on its own.
                Assert.True(running.WaitForExit(5000))
            End Sub)
    End Sub
End Class
