Imports System.IO
Imports ircal_sa

''' <summary>The solver's parameter file and the findUnknowns form.</summary>
Public Class SolverFileTests
    <Fact>
    Public Sub MakeDHWritesTheRobotsValuesInFixedColumns()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim lines As String() = Nothing
        Run(Sub()
                ' Three-field lines set controller variables. A DH theta of 1.5707963 rad becomes
                ' 90.0000 in the j1 line, dh_a 150 becomes the a2 line, and UFX 12.5 becomes the
                ' ufx line.
                Open(New RobotInput("*SYSTEM* $param_group[1].$dh_theta[1] 1.5707963", "*SYSTEM* $param_group[1].$dh_a[2] 150", "LEICAMOV UFX 12.5"))
                ' Lines are posted to the UI thread in order, so once the last one has set UFX,
                ' the first two are set as well.
                PumpUntil(Function() MainForm.mobjrobot.Programs.Item("LEICAMOV").Variables.Item("UFX").Value = 12.5)
                ' MakeDH writes rsfctn.cfg to the current directory, so a fresh temp folder keeps
                ' each run apart.
                Environment.CurrentDirectory = folder
                MakeDH("utrpx")
                lines = File.ReadAllLines("rsfctn.cfg")
            End Sub)
        Assert.Equal(45, lines.Length)
        Assert.Equal({"posx        px                0.0000  unknown   1.0000",
                      "posy        py                0.0000  known     1.0000",
                      "transx      ufx              12.5000  unknown   -1.0000",
                      "rotz        j1               90.0000  known     1.0000",
                      "rotz        j2                0.0000  known     -1.0000",
                      "transx      a2              150.0000  known     1.0000",
                      "rotz        utr               0.0000  unknown   1.0000",
                      "rotx        utw               0.0000  known     1.0000"},
                     {lines(0), lines(1), lines(6), lines(9), lines(14), lines(17), lines(42), lines(44)})
    End Sub

    <Fact>
    Public Sub FieldsArePaddedToTheirWidthAndNeverCut()
        ' Numbers get 4 decimals and are right-aligned to width 11 or the given width, and
        ' integers are padded on the left. A value wider than its field is kept whole, and txtS
        ' trims before it pads on the right.
        Assert.Equal({"     3.1416", "123456789.1235", "  7", "1234", "   -1.0000", "ab   ", "abcdef"},
                     {txt(3.14159), txt(123456789.12345), ntxt(7, 3), ntxt(1234, 2), txtD(-1, 10), txtS("  ab ", 5), txtS("abcdef", 3)})
    End Sub

    <Fact>
    Public Sub FindUnknownsOpensWithItsFields()
        Run(Sub()
                Using form As New findUnknowns()
                    form.Show()
                    Assert.True(form.Visible)
                    Assert.Equal(16, form.Controls.Count)
                End Using
            End Sub)
    End Sub
End Class
