' Writes a text config file with one row per transform term. The rows run in order: position, user
' frame, five rows for each of the six axes, then tool. Default values are read live from robot
' program variables through frmIRCal_SA.mobjrobot. Each row is marked known or unknown by checking
' it against a list of names. MakeDH is the entry point. CreateDH_cfg opens the module-level
' stream, AddDH and AddLine append rows to it, and the stream is then closed.
Option Strict Off
Option Explicit On

Module modMakeDH

    '----------------     modMakeDH.bas    --------------------
    'Purpose: Creates the RSFctn.cfg file for use with
    ' the program.  The program with use the file to create
    ' new function variables based on a set of unknown variables
    ' passed to the function.

    Const R2D As Double = 57.29577951       ' rad -> Deg conversion
    Const D2R As Double = 0.017453292
    ''' <summary>
    ''' This stream is shared state. AddLine writes to it, so AddLine must only run between
    ''' CreateTextFile and Close in CreateDH_cfg.
    ''' </summary>
    Dim ts As Scripting.TextStream          ' global text stream
    'object used to write file

    Private Function getD(ByRef strng As String) As Double

        ' Names containing "$" are read from the "*SYSTEM*" program, and all other names from
        ' "LEICAMOV".
        Dim bTP As String

        If InStr(strng, "$") > 0 Then
            bTP = "*SYSTEM*"
        Else
            bTP = "LEICAMOV"
        End If
        getD = frmIRCal_SA.mobjrobot.Programs.Item(bTP).Variables.Item(strng).Value

    End Function
    Private Sub AddLine(ByRef sFctn As String, ByRef sVar As String, ByRef rDef As Double, ByRef sUnknowns As String, ByRef sSign As Double)
        'Prev function name, Prev Variable, Prev Value, Unknowns, sign

        Dim sStatus As String
        ' The check is a substring test: sVar counts as unknown if it appears anywhere inside
        ' sUnknowns.
        If InStr(sUnknowns, sVar) > 0 Then
            sStatus = "unknown"
        Else

            sStatus = "known"
        End If

        ' The columns are function (12), variable (12), value (12), two spaces, status (10) and
        ' sign. The sign has width 1, so it prints unpadded as "1.0000" or "-1.0000".
        ts.WriteLine(txtS(sFctn, 12) & txtS(sVar, 12) & txtD(rDef, 12) & "  " & txtS(sStatus, 10) & txtD(sSign, 1))
    End Sub
    Private Function strIdx(ByRef strng As String, ByRef idx As Short) As String

        ' Appends one character offset from "0", e.g. ("j", 3) gives "j3". This is a single digit
        ' only for idx 0 to 9.
        strIdx = strng & Chr(Asc("0") + idx)

    End Function
    Private Sub AddDH(ByRef ax As Short, ByRef sUnknowns As String)
        Dim aSign As Double
        Dim rDef As Double
        Dim sFctn As String
        Dim sVar As String

        ' Only axis 2 writes its joint-angle row with sign -1. The other four rows of every axis
        ' use +1.
        If ax = 2 Then
            aSign = -1
        Else
            aSign = 1
        End If

        sFctn = "rotz"
        sVar = strIdx("j", ax)
        ' Angle values are converted from radians to degrees with R2D, while the d and a lengths
        ' are written as read.
        rDef = getD("$param_group[1].$dh_theta[" & ax & "]") * R2D
        AddLine(sFctn, sVar, rDef, sUnknowns, aSign)

        sFctn = "rotz"
        sVar = strIdx("theta", ax)
        rDef = getD("$param_group[1].$dh_theta0[" & ax & "]") * R2D
        AddLine(sFctn, sVar, rDef, sUnknowns, 1)

        sFctn = "transz"
        sVar = strIdx("d", ax)
        rDef = getD("$param_group[1].$dh_d[" & ax & "]")
        AddLine(sFctn, sVar, rDef, sUnknowns, 1)


        sFctn = "transx"
        sVar = strIdx("a", ax)
        rDef = getD("$param_group[1].$dh_a[" & ax & "]")
        AddLine(sFctn, sVar, rDef, sUnknowns, 1)

        sFctn = "rotx"
        sVar = strIdx("alpha", ax)
        rDef = getD("$param_group[1].$dh_alpha[" & ax & "]") * R2D
        AddLine(sFctn, sVar, rDef, sUnknowns, 1)

    End Sub
    Private Sub CreateDH_cfg(ByRef fname As String, ByRef sUnknowns As String)
        Dim i As Short
        Dim sFctn As String
        Dim sVar As String
        Dim rDef As Double

        ' The True argument overwrites any existing file of the same name.
        ts = fso.CreateTextFile(fname, True)

        ' Position rows always default to 0 and are not read from the robot.
        sFctn = "posx" : sVar = "px" : rDef = 0.0 : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        sFctn = "posy" : sVar = "py" : rDef = 0.0 : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        sFctn = "posz" : sVar = "pz" : rDef = 0.0 : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        ' User-frame rows carry sign -1, and tool rows below carry +1. The tool rotations are
        ' listed z, y, x, the reverse of the user frame's x, y, z.
        sFctn = "rotx" : sVar = "ufw" : rDef = getD("UFW") : AddLine(sFctn, sVar, rDef, sUnknowns, -1.0#)
        sFctn = "roty" : sVar = "ufp" : rDef = getD("UFP") : AddLine(sFctn, sVar, rDef, sUnknowns, -1.0#)
        sFctn = "rotz" : sVar = "ufr" : rDef = getD("UFR") : AddLine(sFctn, sVar, rDef, sUnknowns, -1.0#)
        sFctn = "transx" : sVar = "ufx" : rDef = getD("UFX") : AddLine(sFctn, sVar, rDef, sUnknowns, -1.0#)
        sFctn = "transy" : sVar = "ufy" : rDef = getD("UFY") : AddLine(sFctn, sVar, rDef, sUnknowns, -1.0#)
        sFctn = "transz" : sVar = "ufz" : rDef = getD("UFZ") : AddLine(sFctn, sVar, rDef, sUnknowns, -1.0#)
        For i = 1 To 6
            AddDH(i, sUnknowns)
        Next i

        sFctn = "transx" : sVar = "utx" : rDef = getD("UTX") : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        sFctn = "transy" : sVar = "uty" : rDef = getD("UTY") : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        sFctn = "transz" : sVar = "utz" : rDef = getD("UTZ") : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        sFctn = "rotz" : sVar = "utr" : rDef = getD("UTR") : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        sFctn = "roty" : sVar = "utp" : rDef = getD("UTP") : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)
        sFctn = "rotx" : sVar = "utw" : rDef = getD("UTW") : AddLine(sFctn, sVar, rDef, sUnknowns, 1.0#)

        ts.Close()

    End Sub
    ''' <summary>
    ''' The nine tool and user-frame names are always passed as unknown, with strUnk appended. The
    ''' relative file name resolves against the current directory.
    ''' </summary>
    Public Sub MakeDH(ByRef strUnk As String)
        'Create the RSFctn.cfg file
        Call CreateDH_cfg("rsfctn.cfg", "utxutyutzufxufyufzufwufpufr" & strUnk)
    End Sub
End Module
