Imports System.Threading
Imports System.Runtime.InteropServices
''' <summary>
''' A robot packet supplies a target. Timer ticks then walk MeasurementState one step at a time:
''' remove an old nominal of the same name, construct it at the target, measure it, read XYZ, create
''' uncertainty fields and read Umag. Finally the results are written to the robot program's
''' variables.
''' </summary>
Friend Class frmIRCal_SA
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ErrorState holds one of these values, so a retry can resume at the failed step.
    ''' </summary>
    Enum MeasurementState As Integer
        DefaultState = 0 'Default State
        WaitingForRequest = 1 'waiting for start
        ReadConstructedPoint = 2
        DeleteConstructedPoint = 3
        ConstructOnePoint = 4 'start point measurement
        MeasureTargetPoint = 5 'measure point
        ReadMeasuredPointXYZ = 6
        SetMeasuredPointUncertainty = 7 'added this state to set the measured point's max dev from the point property
        ReadMeasuredPointProperty = 8
        SendMeasurement = 9 'send point
        ErrorHandlingState = 99
    End Enum

    Enum MeasurementError As Integer
        NoError = 0
        FailureDeleteConstructPoint = 1
        FailureConstructPoint = 2
        FailureMeasureTargetPoint = 3
        IdentialPoint = 4
        FailureReadMeasuredPointXYZ = 5
        FailureReadMeasuredPointProperty = 6
        FailureSetMeasurementUncertainty = 7 'added error state
        ExecuteStopError = 99
    End Enum

    ''' <summary>
    ''' These are the results read by GetMPStepResult. Each step moves on only on DoneSuccess.
    ''' ConstructOnePoint and MeasureTargetPoint repeat on DoneMinorError.
    ''' </summary>
    Enum MPStatus As Integer
        SdkError = -1 ' An SDK engine error occured; could not set or retrieve default values
        Undone = 0 ' The Measuring Point step was skipped or not yet executed
        InProgress = 1 ' Waiting for the result of the step
        DoneSuccess = 2 ' Done with measuring point; It is successful
        DoneFatalError = 3 ' The measuring point is valid, it failed in the last step
        DoneMinorError = 4 ' The measuring point is valid, it failed in one of the prior steps
        CurrentTask = 5 ' This measuring point is currently being executed (and the sdk statifies it)
    End Enum

    'constants
    Private Const I_am_SA_PC As Short = 1
    Private Const SA_IP_ADDRESS As String = "localhost"
    Private Const LASER_TRACKER_INSTRU_ID As Integer = 0
    Private Const SA_MEASURE_GROUP As String = "MeasuredPointGroup"
    Private Const SA_CONSTRUCT_GROUP As String = "ConstructedPointGroup"
    Private Const SA_DEFAULT_CONSTRUCT_PT_NAME As String = "P"
    Private Const SA_CALIBRATION_COLLECTION As String = "IRCalSACollection"
    Private Const NUMBER_OF_SAMPLES As Long = 1000
    Private Const ONE_HUNDRED_MM As String = "3.93701"
    Private Const SA_SDK_ENGINE_NAME As String = "SpatialAnalyzerSDK"
    Private Const ROBOT_IP_ADDRESS As String = "127.0.0.2"
    ' According to SA team, the 99999 is used for SA SDK scripting. The result skips measurement data when
    ' Each axis is 99999. This hack is necessary for some reason.
    Private Const SKIP_MEASUREMENT_DATA As Double = 99999
    ''' <summary>
    ''' This is sent as MAXDEV when a measurement is skipped.
    ''' </summary>
    Private Const SKIP_UNCERTAINTY_DATA As Double = -1


    Private StateTextDictionary As New Dictionary(Of Short, String)
    Private ErrorTextDictionary As New Dictionary(Of Short, String)
    Private SaConnectErrorTextDict As New Dictionary(Of Integer, String)

    Private PointIndex As Integer = 1
    Private PointIndexString As String
    Private Point2Construct As String
    Private PointConstruted As String = "NOT VALID POINT"
    Private PointMeasured As String = "NOT VALID POINT"

    Private rCode As Integer ' SA API result code variable
    Dim SaMeasureX As Double
    Dim SaMeasureY As Double
    Dim SaMeasureZ As Double
    Dim SaMeasureLastX As Double
    Dim SaMeasureLastY As Double
    Dim SaMeasureLastZ As Double
    Dim SaMeasureMaxDev As Double
    Dim GoToX As Double
    Dim GoToY As Double
    Dim GoToZ As Double

    Private iMeasureState As Short
    Private ErrorState As Short
    Private ErrorCode As Short
    Private bProcessing As Boolean
    Private RetryCount As Short
    ''' <summary>
    ''' At 0, RetryCount &lt; RETRY_COUNT_MAX never holds, so every error other than IdentialPoint
    ''' ends the request without a retry.
    ''' </summary>
    Private RETRY_COUNT_MAX As Short = 0
    Public sa_ip As String
    Public robot_ip As String

    Dim NRKSdk As SpatialAnalyzerSDK.SpatialAnalyzerSDK
    WithEvents mobjMyEvent As FRRobot.FRCPacketEvent
    Dim msngTargetX As Single
    Dim msngTargetY As Single
    Dim msngTargetZ As Single
    Dim mstrProgname As String
    Dim mintReTarget As Integer
    Dim mobjSyncInt As FRRobot.FRCVar
    Dim mobjMeasureX As FRRobot.FRCVar
    Dim mobjMeasureY As FRRobot.FRCVar
    Dim mobjMeasureZ As FRRobot.FRCVar
    Dim mobjMaxDev As FRRobot.FRCVar
    Dim mobjprograms As FRRobot.FRCPrograms
    Dim mobjProg As FRRobot.FRCProgram
    Dim mobjProgVars As FRRobot.FRCVars
    Friend WithEvents mobjrobot As FRRobot.FRCRobot

    ''' <summary>
    ''' The packet event created here is the source of the target positions handled by
    ''' mobjMyEvent_Receive.
    ''' </summary>
    Private Sub mobjRobot_Connect() Handles mobjrobot.Connect

        mobjMyEvent = mobjrobot.CreatePacketEvent(FRRobot.FREPacketEventConstants.frSSC_KAREL)

    End Sub

    ''' <summary>
    ''' This ends every SpatialAnalyzerSDK process found by name. Kill throws if a process has
    ''' already exited, and the catch keeps the loop going for the rest.
    ''' </summary>
    Private Sub killSASDKEngine()
        Dim engineProcesses() As Process
        Dim singleEngine As Process

        engineProcesses = Process.GetProcessesByName(SA_SDK_ENGINE_NAME)

        If engineProcesses IsNot Nothing Then
            For Each singleEngine In engineProcesses
                Try
                    singleEngine.Kill()
                Catch ex As Exception
                    ' do nothing; likely there was no engine running to kill. 
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Dictionary.Add throws on a duplicate key, so this must run only once per form instance.
    ''' Codes missing here are shown as raw numbers by showStatusText and the error handler.
    ''' </summary>
    Private Sub LoadTextDictionary()
        ErrorTextDictionary.Add(MeasurementError.NoError, "No Error")
        ErrorTextDictionary.Add(MeasurementError.ExecuteStopError, "ExecuteStep() Error")
        ErrorTextDictionary.Add(MeasurementError.FailureConstructPoint, "Fail to construct point")
        ErrorTextDictionary.Add(MeasurementError.FailureDeleteConstructPoint, "Fail to delete point")
        ErrorTextDictionary.Add(MeasurementError.FailureMeasureTargetPoint, "Fail to measure target point")
        ErrorTextDictionary.Add(MeasurementError.FailureReadMeasuredPointXYZ, "Fail to read measured point XYZ")
        ErrorTextDictionary.Add(MeasurementError.FailureReadMeasuredPointProperty, "Fail to read measured point property")
        ErrorTextDictionary.Add(MeasurementError.FailureSetMeasurementUncertainty, "Fail to set measured point uncertainty")
        ErrorTextDictionary.Add(MeasurementError.IdentialPoint, "Identical point with last measurement")

        StateTextDictionary.Add(MeasurementState.DefaultState, "Default State")
        StateTextDictionary.Add(MeasurementState.WaitingForRequest, "Waiting For Request")
        StateTextDictionary.Add(MeasurementState.ReadConstructedPoint, "Read Constructed Point")
        StateTextDictionary.Add(MeasurementState.DeleteConstructedPoint, "Delete Constructed Point")
        StateTextDictionary.Add(MeasurementState.ConstructOnePoint, "Construct One Point")
        StateTextDictionary.Add(MeasurementState.MeasureTargetPoint, "Measure Target Point")
        StateTextDictionary.Add(MeasurementState.ReadMeasuredPointXYZ, "Read Measured Point XYZ")
        StateTextDictionary.Add(MeasurementState.SetMeasuredPointUncertainty, "Set Measured Point Uncertainty")
        StateTextDictionary.Add(MeasurementState.ReadMeasuredPointProperty, "Read Measured Point Property")
        StateTextDictionary.Add(MeasurementState.SendMeasurement, "Send Measurement")
        StateTextDictionary.Add(MeasurementState.ErrorHandlingState, "Error Handling State")

        SaConnectErrorTextDict.Add(0, "Connected Successfully")
        SaConnectErrorTextDict.Add(-1, "An SDK Client is already connected to SA")
        SaConnectErrorTextDict.Add(-2, "Invalid SA SDK license")
        SaConnectErrorTextDict.Add(-3, "Failed to connect to specified host")
        SaConnectErrorTextDict.Add(-4, "Other Socket error")
    End Sub

    ''' <summary>
    ''' sa_ip and robot_ip get their defaults before frmConnect is shown. Whatever these public
    ''' fields hold after the dialog closes is what both connections use.
    ''' </summary>
    Private Sub frmIRCal_SA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim InstrumentToSearch As String
        Dim connectErrorCode As Integer

        Dim rCode As Integer = 0

        ' create robot object
        mobjrobot = New FRRobot.FRCRobot

        ' initialize lr_x, lr_y, lr_z
        XCoord.Text = 0.0
        YCoord.Text = 0.0
        ZCoord.Text = 0.0

        ' assign sa_ip to the default ip, <SA_IP_ADDRESS>.
        sa_ip = SA_IP_ADDRESS

        ' assign robot_ip to <ROBOT_IP_ADDRESS>
        robot_ip = ROBOT_IP_ADDRESS

        'Load code to status dictionaries
        LoadTextDictionary()

        ' kills any existing SDK Engine
        killSASDKEngine()

        ' show frmConnect form
        frmConnect.ShowDialog()

        ' create new SDK object
        NRKSdk = New SpatialAnalyzerSDK.SpatialAnalyzerSDK

        ' connect to SA on defined ip
        NRKSdk.ConnectEx(sa_ip, connectErrorCode)

        ' if connection is not successful then
        If connectErrorCode <> 0 Then
            ' On a failed connect, End stops the process at once. The FormClosing handler does not
            ' run, so killSASDKEngine is not called on this path.
            If SaConnectErrorTextDict.ContainsKey(connectErrorCode) Then
                MsgBox("Failed to connect with Spatial Analyzer. Detail: " + SaConnectErrorTextDict.Item(connectErrorCode))
            Else
                MsgBox("Failed to connect with Spatial Analyzer. Unknown error code: " + connectErrorCode.ToString)
            End If
            ' end the program
            End
        End If

        If connectErrorCode = 0 Then ' connected ok, then check ADM to be ON
            ' ONE_HUNDRED_MM holds 100 mm in inches (100 / 25.4 = 3.93701) and becomes part of the
            ' check-type text.
            InstrumentToSearch = "ADM Search Radius " & ONE_HUNDRED_MM
            'set the SDK ADM search step
            NRKSdk.SetStep("Instrument Operational Check")
            'set the colleciton to the 'Instruments' collection and the instrument name to operate on
            NRKSdk.SetColInstIdArg("Instrument to Check", SA_CALIBRATION_COLLECTION, LASER_TRACKER_INSTRU_ID)
            'set the check type to the ADM search radius
            NRKSdk.SetStringArg("Check Type", InstrumentToSearch)
            'make the step's execute function call
            NRKSdk.ExecuteStep()

            ' Any result other than DoneSuccess only warns, and startup continues with SA's current
            ' ADM radius.
            NRKSdk.GetMPStepResult(rCode)

            'if ADM is off then
            If rCode <> MPStatus.DoneSuccess Then
                MsgBox("Failed to set ADM search radius. Use current setting from SA.")
            End If
        End If ' end of check ADM status

        ' connect to robot on defined ip and non-blocking socket
        mobjrobot.ConnectEx(robot_ip, True, 10, 30)

        ' The timer runs from startup, before any packet arrives.
        tmMeasure.Enabled = True

        PointIndex = 1
        ErrorCode = MeasurementError.NoError
        ErrorState = iMeasureState
        RetryCount = 0

    End Sub

    Private Sub frmIRCal_SA_Close(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.FormClosing
        killSASDKEngine()
        End
    End Sub

    ''' <summary>
    ''' This fills the measured, previous, deviation and max-dev boxes with fixed decimals: F4 for
    ''' positions and axis errors, F3 for total error and max dev.
    ''' </summary>
    Private Sub SetAllLaserTrackerData()
        Dim Dx As Double, Dy As Double, Dz As Double, Dxyz As Double
        ' Deviation is commanded minus measured. GoTo (1000, 0, 500) and measured (999.8, 0.1,
        ' 500.2) give (0.2, -0.1, -0.2) and a total of sqrt(0.09) = 0.3. For a skip reply the
        ' measured values are 99999, so these show GoTo minus 99999.
        Dx = GoToX - SaMeasureX
        Dy = GoToY - SaMeasureY
        Dz = GoToZ - SaMeasureZ

        Dxyz = System.Math.Sqrt(Dx * Dx + Dy * Dy + Dz * Dz)
        SetCurLaserTrackerData()
        'update private data  
        txtPLX.Text = SaMeasureLastX.ToString("F4")
        txtPLY.Text = SaMeasureLastY.ToString("F4")
        txtPLZ.Text = SaMeasureLastZ.ToString("F4")

        txtDX.Text = Dx.ToString("F4")
        txtDY.Text = Dy.ToString("F4")
        txtDZ.Text = Dz.ToString("F4")
        txtDXYZ.Text = Dxyz.ToString("F3")
        txtMaxDev.Text = SaMeasureMaxDev.ToString("F3")

    End Sub

    ''' <summary>
    ''' This updates only the measured-position boxes.
    ''' </summary>
    Private Sub SetCurLaserTrackerData()
        txtLX.Text = SaMeasureX.ToString("F4") 'update measured point cordinate
        txtLY.Text = SaMeasureY.ToString("F4")
        txtLZ.Text = SaMeasureZ.ToString("F4")
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        killSASDKEngine()
        End
    End Sub

    ''' <summary>
    ''' Bodies 0 to 2 carry the commanded X, Y and Z, and body 3 carries the robot program name.
    ''' SYNC_INT, MEASUREX, MEASUREY, MEASUREZ and MAXDEV are looked up by name in that program on
    ''' every packet.
    ''' </summary>
    Private Sub mobjMyEvent_Receive(ByRef Packet As FRRobot.FRCPacket) Handles mobjMyEvent.Receive

        'Determine the packet body data type and call the appropriate decode function
        msngTargetX = Packet.DecodeBody(Body:=0)
        msngTargetY = Packet.DecodeBody(Body:=1)
        msngTargetZ = Packet.DecodeBody(Body:=2)

        mstrProgname = Packet.DecodeBody(Body:=3)
        mintReTarget = Packet.DecodeBody(Body:=4)

        mobjprograms = mobjrobot.Programs
        mobjProg = mobjprograms.Item(mstrProgname)
        mobjProgVars = mobjProg.Variables

        mobjSyncInt = mobjProgVars.Item("SYNC_INT")

        mobjMeasureX = mobjProgVars.Item("MEASUREX")
        mobjMeasureY = mobjProgVars.Item("MEASUREY")
        mobjMeasureZ = mobjProgVars.Item("MEASUREZ")
        mobjMaxDev = mobjProgVars.Item("MAXDEV")

        GoToX = msngTargetX
        GoToY = msngTargetY
        GoToZ = msngTargetZ

        ' Setting this state is what starts a measuring cycle.
        iMeasureState = MeasurementState.ReadConstructedPoint
        tmMeasure.Enabled = True

    End Sub

    Private Sub showStatusText(ByVal iMeasureState As Short)
        If StateTextDictionary.ContainsKey(iMeasureState) Then
            StatusText.Text = StateTextDictionary.Item(iMeasureState)
        Else
            StatusText.Text = "Unknown state " + iMeasureState.ToString
        End If
    End Sub

    Private Sub ProcessRequest()
        Dim PunctualityX As Double
        Dim PunctualityY As Double
        Dim PunctualityZ As Double
        Dim PlanarOffset As Double
        Dim RadialOffset As Double

        Dim stepExecuted As Boolean

        Select Case iMeasureState

            Case MeasurementState.WaitingForRequest

                'waiting for command to measure

            Case MeasurementState.ReadConstructedPoint

                showStatusText(iMeasureState)

                ' Initialize the name of the constructed point
                PointIndexString = PointIndex.ToString
                ' Names run P1, P2 and so on. PointIndex restarts at 1 each run, so a name from an
                ' earlier run can already exist in SA. The lookup below handles that by deleting
                ' it first.
                Point2Construct = SA_DEFAULT_CONSTRUCT_PT_NAME + PointIndexString

                ' 1. Check if the defined constructed point exists
                ' Get Point Coordinate is used here only as an existence test. DoneSuccess means
                ' the point exists, and any other result is taken as absent.
                NRKSdk.SetStep("Get Point Coordinate")
                ' Create a base for the constructed point
                NRKSdk.SetPointNameArg("Point Name", SA_CALIBRATION_COLLECTION, SA_CONSTRUCT_GROUP, Point2Construct) '(ByVal sname As String, ByVal svalue As String, ByVal sgrp As String, ByVal spt As String)
                ' A False return from ExecuteStep is reported as ExecuteStopError, which is kept
                ' apart from a failed step result.
                stepExecuted = NRKSdk.ExecuteStep
                If stepExecuted Then
                    ' Retrieve the result for the step
                    NRKSdk.GetMPStepResult(rCode)

                    If rCode = MPStatus.DoneSuccess Then
                        'If the point is found, then delete the previous constructed point
                        'Construct a new point and check the measured point
                        iMeasureState = MeasurementState.DeleteConstructedPoint
                        'reset RetryCount
                        RetryCount = 0
                        txtPoints.Text = "Point " + Point2Construct + " found, delete it" & vbCrLf & txtPoints.Text
                    Else
                        iMeasureState = MeasurementState.ConstructOnePoint
                        txtPoints.Text = "Point " + Point2Construct + " did not find, create it" & vbCrLf & txtPoints.Text
                    End If
                Else
                    ErrorCode = MeasurementError.ExecuteStopError
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState
                End If

            Case MeasurementState.DeleteConstructedPoint
                'use the sdk's Delete Points step

                showStatusText(iMeasureState)

                ' The group list goes to SA as a one-element array wrapped in VariantWrapper, so
                ' it is marshalled as a variant by reference.
                Dim CollectionNameList(0) As Object
                CollectionNameList(0) = SA_CONSTRUCT_GROUP
                Dim oColl As Object = New VariantWrapper(CollectionNameList)

                NRKSdk.SetStep("Delete Points WildCard Selection")
                NRKSdk.SetCollectionObjectNameRefListArg("Groups to Delete From", oColl)
                NRKSdk.SetPointNameArg("WildCard Selection Names", SA_CALIBRATION_COLLECTION, SA_CONSTRUCT_GROUP, Point2Construct)
                stepExecuted = NRKSdk.ExecuteStep
                If stepExecuted Then
                    NRKSdk.GetMPStepResult(rCode)
                    If rCode = MPStatus.DoneSuccess Then
                        iMeasureState = MeasurementState.ConstructOnePoint
                        'reset RetryCount
                        RetryCount = 0
                        txtPoints.Text = "Point " + Point2Construct + " deleted" & vbCrLf & txtPoints.Text

                    Else
                        ErrorCode = MeasurementError.FailureDeleteConstructPoint
                        ErrorState = iMeasureState
                        iMeasureState = MeasurementState.ErrorHandlingState
                    End If
                Else
                    ErrorCode = MeasurementError.ExecuteStopError
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState
                End If

            Case MeasurementState.ConstructOnePoint


                showStatusText(iMeasureState)

                'converting doubles here to string formatted for three decimal places for display in the text box
                XCoord.Text = GoToX.ToString("F3")
                YCoord.Text = GoToY.ToString("F3")
                ZCoord.Text = GoToZ.ToString("F3")

                ' Design a step in the SDK script to construct a Point in working co-ordinates
                NRKSdk.SetStep("Construct a Point in Working Coordinates")
                ' The commanded robot target becomes the nominal point that the tracker measures
                ' against.
                NRKSdk.SetVectorArg("Working Coordinates", GoToX, GoToY, GoToZ)
                NRKSdk.SetPointNameArg("Point Name", SA_CALIBRATION_COLLECTION, SA_CONSTRUCT_GROUP, Point2Construct)
                stepExecuted = NRKSdk.ExecuteStep
                If stepExecuted Then
                    NRKSdk.GetMPStepResult(rCode)
                    ' On DoneMinorError the state is left unchanged, so the next tick runs this
                    ' step again for the same point.
                    If rCode = MPStatus.DoneSuccess Then
                        iMeasureState = MeasurementState.MeasureTargetPoint
                        'reset RetryCount
                        RetryCount = 0
                        ' PointConstruted is the name the measure step targets.
                        PointConstruted = Point2Construct 'record the point
                        txtPoints.Text = "Successful construct point " + PointConstruted _
                            + " (X, Y, Z) = (" + FormatNumber(GoToX, 3) _
                            + ", " + FormatNumber(GoToY, 3) _
                            + ", " + FormatNumber(GoToZ, 3) + ")" _
                            + vbCrLf + txtPoints.Text

                    ElseIf (rCode = MPStatus.DoneMinorError) Then
                        'identical point with last measurement
                    Else
                        ErrorCode = MeasurementError.FailureConstructPoint
                        ErrorState = iMeasureState
                        iMeasureState = MeasurementState.ErrorHandlingState
                    End If
                Else
                    ErrorCode = MeasurementError.ExecuteStopError
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState
                End If

            Case MeasurementState.MeasureTargetPoint

                showStatusText(iMeasureState)

                NRKSdk.SetStep("Measure Existing Single Point")
                NRKSdk.SetColInstIdArg("Instrument ID", SA_CALIBRATION_COLLECTION, LASER_TRACKER_INSTRU_ID)
                NRKSdk.SetPointNameArg("Existing Target ID", SA_CALIBRATION_COLLECTION, SA_CONSTRUCT_GROUP, PointConstruted)
                NRKSdk.SetCollectionObjectNameArg("Group name for new point", SA_CALIBRATION_COLLECTION, SA_MEASURE_GROUP)
                NRKSdk.SetBoolArg("Measure Immediately", True)
                stepExecuted = NRKSdk.ExecuteStep
                If stepExecuted Then
                    NRKSdk.GetMPStepResult(rCode)
                    ' On DoneMinorError the state is left unchanged, so the next tick measures the
                    ' same constructed point again.
                    If (rCode = MPStatus.DoneSuccess) Then
                        iMeasureState = MeasurementState.ReadMeasuredPointXYZ
                        'reset RetryCount
                        RetryCount = 0
                        Dim PointGroup As String = SA_MEASURE_GROUP, CollName As String = SA_CALIBRATION_COLLECTION
                        ' PointMeasured is the name SA gave the new point in SA_MEASURE_GROUP.
                        ' Every later step reads through it.
                        NRKSdk.GetPointNameArg("Resulting Point Name", CollName, PointGroup, PointMeasured)
                        txtPoints.Text = "Successful measured point " + PointMeasured + vbCrLf & txtPoints.Text
                    ElseIf (rCode = MPStatus.DoneMinorError) Then
                        'identical point with last measurement
                    Else
                        ErrorCode = MeasurementError.FailureMeasureTargetPoint
                        ErrorState = iMeasureState
                        iMeasureState = MeasurementState.ErrorHandlingState
                    End If
                Else
                    ErrorCode = MeasurementError.ExecuteStopError
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState
                End If

            Case MeasurementState.ReadMeasuredPointXYZ

                showStatusText(iMeasureState)

                ' get point cartesian coordinates by passing a string to the step
                NRKSdk.SetStep("Get Point Coordinate")
                NRKSdk.SetPointNameArg("Point Name", SA_CALIBRATION_COLLECTION, SA_MEASURE_GROUP, PointMeasured)
                stepExecuted = NRKSdk.ExecuteStep
                If stepExecuted Then
                    NRKSdk.GetMPStepResult(rCode)
                    If rCode = MPStatus.DoneSuccess Then
                        ' These are the coordinates compared with GoToX, GoToY and GoToZ in
                        ' SetAllLaserTrackerData.
                        NRKSdk.GetDoubleArg("X Value", SaMeasureX)
                        NRKSdk.GetDoubleArg("Y Value", SaMeasureY)
                        NRKSdk.GetDoubleArg("Z Value", SaMeasureZ)
                        iMeasureState = MeasurementState.SetMeasuredPointUncertainty
                    Else
                        ErrorCode = MeasurementError.FailureReadMeasuredPointXYZ
                        ErrorState = iMeasureState
                        iMeasureState = MeasurementState.ErrorHandlingState
                    End If
                Else
                    ErrorCode = MeasurementError.ExecuteStopError
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState
                End If


                ' by the way, the approach to get point uncertainties and point COS rotation matrix is as follows:
                '  1: build a string variant with as many elements as points you wish to retrieve data for
                '  2: insert the name of each point to retrieve
                '  3: set the step name to "Create Point Uncertainty Fields
                '  4: set the string variant name with the object name and the index count variable equal to 1
                '  5: loop through the next point in the string variant array
                '  6: once gotten, execute the step enough times to perform the sdk call

            Case MeasurementState.SetMeasuredPointUncertainty

                showStatusText(iMeasureState)

                ' Create an array of point names
                Dim PointNames(1) As Object
                ' the Object Name is 'collection::group::point'.
                ' insert a point name into the point name array to be tested and updated
                PointNames(0) = SA_CALIBRATION_COLLECTION + "::" + SA_MEASURE_GROUP + "::" + PointMeasured
                Dim PointNameArray As Object = New VariantWrapper(PointNames)

                ' Design a step in the SDK script to Set Point Uncertainty
                NRKSdk.SetStep("Create Point Uncertainty Fields")
                ' create collection of point names
                NRKSdk.SetPointNameRefListArg("Point Name List", PointNameArray)
                ' This step runs before ReadMeasuredPointProperty, which reads Ux, Uy, Uz and Umag
                ' from the point.
                NRKSdk.SetIntegerArg("Number of Samples", NUMBER_OF_SAMPLES)

                stepExecuted = NRKSdk.ExecuteStep
                If stepExecuted Then
                    NRKSdk.GetMPStepResult(rCode)
                    If rCode = MPStatus.DoneSuccess Then
                        iMeasureState = MeasurementState.ReadMeasuredPointProperty
                    Else
                        ErrorCode = MeasurementError.FailureSetMeasurementUncertainty
                        ErrorState = iMeasureState
                        iMeasureState = MeasurementState.ErrorHandlingState
                    End If
                Else
                    ErrorCode = MeasurementError.ExecuteStopError
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState
                End If

            Case MeasurementState.ReadMeasuredPointProperty ' get the  max dev

                showStatusText(iMeasureState)

                NRKSdk.SetStep("Get Point Properties")
                NRKSdk.SetPointNameArg("Point Name", SA_CALIBRATION_COLLECTION, SA_MEASURE_GROUP, PointMeasured)
                stepExecuted = NRKSdk.ExecuteStep

                If stepExecuted Then
                    NRKSdk.GetMPStepResult(rCode)
                    If rCode = MPStatus.DoneSuccess Then
                        NRKSdk.GetDoubleArg("Planar Offset", PlanarOffset)
                        NRKSdk.GetDoubleArg("Radial Offset", RadialOffset)
                        NRKSdk.GetDoubleArg("Ux", PunctualityX)
                        NRKSdk.GetDoubleArg("Uy", PunctualityY)
                        NRKSdk.GetDoubleArg("Uz", PunctualityZ)
                        ' Umag becomes the max deviation that is shown in txtMaxDev and written to
                        ' MAXDEV.
                        NRKSdk.GetDoubleArg("Umag", SaMeasureMaxDev)
                        'NOTE: These are point uncertainties.
                        'We can use this section to check them if necessary
                        iMeasureState = MeasurementState.SendMeasurement
                    Else
                        ErrorCode = MeasurementError.FailureReadMeasuredPointProperty
                        ErrorState = iMeasureState
                        iMeasureState = MeasurementState.ErrorHandlingState
                    End If
                Else
                    ErrorCode = MeasurementError.ExecuteStopError
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState
                End If

            Case MeasurementState.SendMeasurement

                showStatusText(iMeasureState)


                ' The measured-position boxes are refreshed before the test below, so they show
                ' the new reading even when it is then rejected. The test passes only when all
                ' three axes differ from the last send. For example, last (100, 200, 300) and new
                ' (100.5, 200, 300) fail because Y and Z match. It also passes when all three axes
                ' are SKIP_MEASUREMENT_DATA, which is how a rejected point still gets a reply. The
                ' last values start at 0, so a first reading with any axis exactly 0 is rejected.
                SetCurLaserTrackerData()

                'if current data is diffierent to last measure data then update
                If (SaMeasureLastX <> SaMeasureX And SaMeasureLastY <> SaMeasureY And SaMeasureLastZ <> SaMeasureZ) Or (SaMeasureX = SKIP_MEASUREMENT_DATA And SaMeasureY = SKIP_MEASUREMENT_DATA And SaMeasureZ = SKIP_MEASUREMENT_DATA) Then
                    ' This runs before the last values are updated below, so the previous-position
                    ' boxes show the prior send, not this one.
                    SetAllLaserTrackerData()
                    If (SaMeasureX = SKIP_MEASUREMENT_DATA And SaMeasureY = SKIP_MEASUREMENT_DATA And SaMeasureZ = SKIP_MEASUREMENT_DATA) Then
                        txtPoints.Text = "Skip this Measurement " & vbCrLf & txtPoints.Text
                    Else
                        txtPoints.Text = "Successful Measurement " + PointMeasured + " (X, Y, Z, MaxDev) = (" + FormatNumber(SaMeasureX, 3) + ", " + FormatNumber(SaMeasureY, 3) + ", " + FormatNumber(SaMeasureZ, 3) + ", " + FormatNumber(SaMeasureMaxDev, 3) + ")" + vbCrLf + txtPoints.Text
                    End If
                    iMeasureState = MeasurementState.WaitingForRequest
                    RetryCount = 0

                    ' send measured data to the robot
                    mobjMeasureX.Value = CType(SaMeasureX, Single)
                    mobjMeasureY.Value = CType(SaMeasureY, Single)
                    mobjMeasureZ.Value = CType(SaMeasureZ, Single)
                    mobjMaxDev.Value = CType(SaMeasureMaxDev, Single)
                    mobjSyncInt.Value = I_am_SA_PC 'indicate the SA PC is sending...

                    bProcessing = False

                    ' The last values are updated after the send, so a skip leaves 99999 as the
                    ' last value and the next real reading is compared against it. PointIndex also
                    ' advances after a skip, so every reply, real or skipped, moves the next
                    ' request to a new point name.
                    SaMeasureLastX = SaMeasureX
                    SaMeasureLastY = SaMeasureY
                    SaMeasureLastZ = SaMeasureZ

                    'increase point index by 1
                    PointIndex = PointIndex + 1
                Else
                    ' This is reached when any axis equals the last send. The error handler turns
                    ' it into a skip reply instead of stopping.
                    txtPoints.Text = "Measuring failed because of same last result" + vbCrLf + txtPoints.Text

                    'identical point with last measurement
                    ErrorCode = MeasurementError.IdentialPoint
                    ErrorState = iMeasureState
                    iMeasureState = MeasurementState.ErrorHandlingState

                End If

            Case MeasurementState.ErrorHandlingState
                showStatusText(iMeasureState)
                ' Something went wrong:
                If ErrorTextDictionary.ContainsKey(ErrorCode) And StateTextDictionary.ContainsKey(ErrorState) Then
                    txtPoints.Text = "Error Message: " + ErrorTextDictionary.Item(ErrorCode) + vbCrLf & txtPoints.Text
                    txtPoints.Text = "Error State: " + StateTextDictionary.Item(ErrorState) + vbCrLf & txtPoints.Text
                Else
                    txtPoints.Text = "Error! [ErrorCode, ErrorState] = [" + ErrorCode.ToString + ", " + ErrorState.ToString + "]" + vbCrLf & txtPoints.Text
                End If
                ' An identical point is not retried. The sentinel values are loaded and the state
                ' goes back to SendMeasurement, whose sentinel test then passes. That writes 99999
                ' for X, Y and Z and -1 for MAXDEV to the robot.
                If ErrorCode = MeasurementError.IdentialPoint Then
                    'no new data and abort
                    SaMeasureX = SKIP_MEASUREMENT_DATA
                    SaMeasureY = SKIP_MEASUREMENT_DATA
                    SaMeasureZ = SKIP_MEASUREMENT_DATA
                    SaMeasureMaxDev = SKIP_UNCERTAINTY_DATA
                    ErrorCode = MeasurementError.NoError
                    iMeasureState = MeasurementState.SendMeasurement

                Else
                    'also attempt to retry the whole process if cann't reach the IdentialPoint condition
                    If RetryCount < RETRY_COUNT_MAX Then
                        ' This is only reached when RETRY_COUNT_MAX is above 0. The step saved in
                        ' ErrorState then runs again on the next tick.
                        RetryCount = 1 + RetryCount 'increase retry count
                        If ErrorCode = MeasurementError.IdentialPoint Then
                            iMeasureState = MeasurementState.MeasureTargetPoint
                        Else
                            iMeasureState = ErrorState
                        End If

                        ErrorState = MeasurementError.NoError
                        ErrorCode = MeasurementError.NoError

                    Else
                        'reset the whole measure procedure
                        txtPoints.Text = "Exceed max retry, need to restart!" + vbCrLf & txtPoints.Text
                        ' Without a retry the request ends here. No values and no SYNC_INT are
                        ' written for it, and the next request reuses the same PointIndex.
                        iMeasureState = MeasurementState.WaitingForRequest

                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Each tick runs one step of the state machine. The timer is off while the step runs and is
    ''' turned back on afterwards, so no further tick is raised until the step returns.
    ''' </summary>
    Private Sub tmMeasure_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmMeasure.Tick
        'stop timer as soon as it ticks
        'so as we don' overlap measurement processes
        tmMeasure.Enabled = False

        ' iMeasureState starts at DefaultState, which has no Case, so ticks before the first
        ' packet call ProcessRequest without effect. Once a request finishes or is abandoned, the
        ' state is WaitingForRequest and ProcessRequest is not called.
        If iMeasureState <> MeasurementState.WaitingForRequest Then

            If bProcessing = False Then
                bProcessing = True
            End If

            ProcessRequest()

        Else
            ' SA-FANUC communication is not established yet
            'wait ....
        End If

        'start timer for next tick
        tmMeasure.Enabled = True

    End Sub

End Class
