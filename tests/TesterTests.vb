''' <summary>
''' Runs the transistor tester modes against simulated parts and checks the matrix form, the result
''' files and the graph form. Exec writes the part, picks the mode index, the polarity radio button
''' and the output file, then clicks the run button. Rows splits the written file on | and Num
''' parses its German decimals.
''' </summary>
<Collection("Board")>
Public Class TesterTests

    Private Shared ReadOnly Property Graph As PICMax.F_TTestGraph
        Get
            Return PICMax.My.MyProject.Forms.F_TTestGraph
        End Get
    End Property

    Private Shared Function Rows(name As String) As String()()
        Return File.ReadAllLines(PcFile(name)).Select(Function(l) l.Split("|"c)).ToArray()
    End Function

    Private Shared Function Num(text As String) As Double
        Return Double.Parse(text, Globalization.CultureInfo.GetCultureInfo("de-DE"))
    End Function

    Private Shared Sub Exec(test As Integer, npn As Boolean, part As String, file As String)
        SetPart("ttest=" & part)
        F.C_TTest.SelectedIndex = test
        If npn Then F.R_TTest_Pol1.Checked = True Else F.R_TTest_Pol2.Checked = True
        F.T_File.Text = PcName(file)
        F.B_TTestExec.PerformClick()
    End Sub

    <Fact>
    Public Sub MatrixShowsResistorBothWaysAndDiodeOneWay()
        Run(Sub()
                Connect()
                Tab(F.T_TTest)
                Dim matrix = PICMax.My.MyProject.Forms.F_TTestMatrix.List_Matrix
                ' A 1000 Ohm resistor between pins 2 and 5 fills the zero-based cells (4,1) and
                ' (1,4), and the tooltip after its first two characters must read 950 to 1050.
                Exec(1, True, "R,2,5,1000", "matrix")
                Assert.True(PICMax.My.MyProject.Forms.F_TTestMatrix.Visible)
                Assert.False(Graph.Visible)
                Assert.Equal("R", matrix.Rows(4).Cells(1).Value)
                Assert.Equal("R", matrix.Rows(1).Cells(4).Value)
                Assert.InRange(CInt(matrix.Rows(4).Cells(1).ToolTipText.Substring(2)), 950, 1050)
                Assert.Equal("", matrix.Rows(2).Cells(1).Value)
                Dim lines = File.ReadAllLines(PcFile("matrix"))
                ' The header lists the pins; the line for pin 5 has an empty pin 1 cell and R:R=
                ' under pin 2.
                Assert.Equal("+\-|1|2|3|4|5|6", lines(0))
                Assert.StartsWith("5||R:R=", lines(5))

                ' A diode from pin 6 to pin 1 marks only (5,0), and the resistor from the earlier
                ' run is gone.
                Exec(1, True, "D,6,1", "matrix")
                Assert.Equal(6, matrix.Rows.Count)
                Assert.Equal("D", matrix.Rows(5).Cells(0).Value)
                Assert.StartsWith("Ud=0,", matrix.Rows(5).Cells(0).ToolTipText)
                Assert.Equal("", matrix.Rows(0).Cells(5).Value)
                Assert.Equal("", matrix.Rows(4).Cells(1).Value)

                ' A board that stops answering: Disconnect ends the wait, and the run ends at the
                ' closed port.
                Silent(Sub() Record.Exception(Sub() F.B_TTestExec.PerformClick()))
                Assert.Equal("Connect", F.B_Connect.Text)
                Connect()
            End Sub)
    End Sub

    <Fact>
    Public Sub BipolarCollectorNpnAndPnp()
        Run(Sub()
                Connect()
                Tab(F.T_TTest)
                For Each npn In {True, False}
                    Exec(2, npn, If(npn, "NPN", "PNP") & ",1,2,3", "kol")
                    Dim r = Rows("kol")
                    ' A header and 129 points; at row 64, hFE in column 8 lies between 150 and
                    ' 250, and column 4 between 0.5 and 0.8.
                    Assert.Equal(130, r.Length)
                    Assert.Equal("hFE", r(0)(8))
                    Assert.InRange(Num(r(64)(8)), 150, 250)
                    Assert.InRange(Num(r(64)(4)), 0.5, 0.8)
                Next
                Assert.Equal("PNP", F.R_TTest_Pol2.Text)
                Assert.Equal({"Ue", "Ub", "hFE", "Ic"}, {Graph.L_Y1.Text, Graph.L_X1.Text, Graph.L_Y2.Text, Graph.L_X2.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub BipolarEmitterDrivesTheCollectorDown()
        Run(Sub()
                Connect()
                Tab(F.T_TTest)
                Exec(3, True, "NPN,1,2,3", "emt")
                Dim r = Rows("emt")
                Assert.Equal("Uc(V)", r(0)(2))
                ' The collector starts above 4.9 V and ends below 1 V at the last point.
                Assert.True(Num(r(1)(2)) > 4.9)
                Assert.True(Num(r(129)(2)) < 1)
                Assert.Equal("Poti%", Graph.L_X2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub MosfetThresholdAndGraphClick()
        Run(Sub()
                Connect()
                Tab(F.T_TTest)
                For Each nch In {True, False}
                    Exec(4, nch, If(nch, "NMOS", "PMOS") & ",1,2,3", "fet")
                    Dim r = Rows("fet")
                    Assert.Equal(131, r.Length)
                    ' The 131st line carries the threshold as its second space-separated word, 1.9
                    ' to 2.3.
                    Assert.InRange(Num(r(130)(0).Split(" "c)(1)), 1.9, 2.3)
                    ' No more drain current than the 470 Ohm load and the 20 Ohm channel let through.
                    Assert.All(r.Skip(1).Take(129), Sub(x) Assert.InRange(Num(x(4)), 0, 10.3))
                Next
                Assert.Equal({"n-Ch", "p-Ch", "G", "D", "S"}, {F.R_TTest_Pol1.Text, F.R_TTest_Pol2.Text, F.L_TTest_1.Text, F.L_TTest_2.Text, F.L_TTest_3.Text})
                Dim minUgs As Double = Rows("fet").Skip(1).Take(129).Min(Function(x) Num(x(2)))
                Dim click = GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' OnMouseClick is protected, so it is called through reflection at the plot's
                ' lower left, rand in from both edges; the X box must then show the lowest column
                ' 2 value to within 1.
                click.Invoke(Graph.P_Graph1, {New MouseEventArgs(MouseButtons.Left, 1, Graph.rand, Graph.P_Graph1.Height - Graph.rand, 0)})
                Assert.Equal(minUgs, Num(Graph.T_X1.Text), 1)
                Assert.NotEqual("", Graph.T_Y1.Text)
            End Sub)
    End Sub
End Class
