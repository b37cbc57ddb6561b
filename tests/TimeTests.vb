''' <summary>
''' Drives the measuring form's frequency, inductance/capacitance, single-pulse and chronometer tabs
''' and asserts the German-formatted readings it shows. Each test runs inside Run, connects, selects
''' a tab and sets a simulated part with a key=value string through SetPart. It then waits for
''' labels to settle through Pump or Poll. Near and LC build the polling conditions. The xUnit
''' collection attribute keeps these tests from running in parallel with others in "Board", because
''' they share one form.
''' </summary>
<Collection("Board")>
Public Class TimeTests

    ''' <summary>
    ''' Reads the label with de-DE rules, so the comma is the decimal mark, and accepts a relative
    ''' error of 0.1%; for expected 150 the text "150,1" passes (diff 0.1 ≤ 0.15), and for expected
    ''' 0 only an exact zero passes.
    ''' </summary>
    Private Shared Function Near(text As String, expected As Double) As Boolean
        Dim value As Double
        Return Double.TryParse(text, Globalization.NumberStyles.Float, Globalization.CultureInfo.GetCultureInfo("de-DE"), value) AndAlso Math.Abs(value - expected) <= Math.Abs(expected) * 0.001
    End Function

    ''' <summary>
    ''' Returns a closure instead of a value so the labels are re-read on every poll; the
    ''' non-short-circuit And always checks both value and unit.
    ''' </summary>
    Private Shared Function LC(value As Double, unit As String) As Func(Of Boolean)
        Return Function() Near(F.L_LCWert1.Text, value) And F.L_LCEinh1.Text = unit
    End Function

    <Fact>
    Public Sub FrequencyFourDigitsStartAndStop()
        Run(Sub()
                Connect()
                Tab(F.T_Freq)
                F.B_FStart.PerformClick()
                ' Left of "|" is the frequency fed in, right is the expected display: 4702 shows
                ' as 4,702kHz and 440 as 440,0Hz, four significant digits each.
                For Each shown In {"4702|4,702kHz", "47.02|47,02Hz", "440|440,0Hz"}
                    SetPart("f=" & shown.Split("|"c)(0))
                    Assert.True(Pump(Function() F.L_FWert.Text & F.L_FEinh.Text = shown.Split("|"c)(1)))
                Next
                ' The second click toggles the running measurement off.
                F.B_FStart.PerformClick()
                Assert.False(F.Timer1.Enabled)
                ' The result is dropped so that the list gathered after the 0.7 s wait must be
                ' empty, proving no requests follow the stop.
                Requests()
                Wait(0.7)
                Assert.Empty(Requests())
            End Sub)
    End Sub

    <Fact>
    Public Sub InductorCapacitorAndCapacitanceDiode()
        Run(Sub()
                Connect()
                Tab(F.T_LC)
                F.C_LC.SelectedIndex = 0
                SetPart("lc=L;L=1e-5")
                ' 1e-5 H must appear as 10 uH, with the second value label also reading "10".
                Assert.True(Poll(F.B_LCStart, LC(10, "uH")))
                Assert.Equal("10", F.L_LCWert2.Text)
                SetPart("lc=L")
                ' Without an inductance value the reading is the overflow text "+++,+".
                Assert.True(Poll(F.B_LCStart, Function() F.L_LCWert1.Text = "+++,+"))
                F.C_LC.SelectedIndex = 1
                SetPart("lc=C;C=2.2e-9")
                Assert.True(Poll(F.B_LCStart, LC(2.2, "nF")))
                Assert.Equal("2,2", F.L_LCWert2.Text)
                F.C_LC.SelectedIndex = 2
                SetPart("lc=D;capdiode=1.5e-10,3.3e-11")
                ' Diode capacitances 1.5e-10 and 3.3e-11 F must read about 150 and 33 pF in the
                ' two value labels.
                Assert.True(Poll(F.B_LCStart, Function() Near(F.L_LCWert1.Text, 150) And Near(F.L_LCWert2.Text, 33) And F.L_LCEinh2.Text = "pF"))
            End Sub)
    End Sub

    <Fact>
    Public Sub BaseValuesAskEachMessart()
        Run(Sub()
                Connect()
                Tab(F.T_LC)
                F.C_LC.SelectedIndex = 3
                SetPart("lc=C")
                ' Each measuring mode radio button is paired with a request code that must appear
                ' after a measurement in that mode.
                For Each pair In {Tuple.Create(F.R_LCStd, "FA"), Tuple.Create(F.R_LCKal, "F9"), Tuple.Create(F.R_LC12V, "F8"), Tuple.Create(F.R_LCKal12V, "F7")}
                    pair.Item1.Checked = True
                    ' Clearing the label first makes the poll wait for a fresh reading rather than
                    ' accept the previous one.
                    F.L_LCWert1.Text = ""
                    Requests()
                    Assert.True(Poll(F.B_LCStart, Function() F.L_LCEinh1.Text = "us" And F.L_LCWert1.Text <> ""))
                    Assert.Contains(pair.Item2, Requests())
                Next
                ' Restores the standard mode after the loop.
                F.R_LCStd.Checked = True
            End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationFindsTheTankAgain()
        Run(Sub()
                Connect()
                Tab(F.T_LC)
                F.C_LC.SelectedIndex = 0
                Dim texts = Answering(Sub() F.B_LCKal.PerformClick(),
                                      onMessage:=Sub(t) SetPart(If(t.Contains("kurzschließen"), "lc=L;L=0", "lc=L")))
                Assert.Equal("Kalibrierung durchgeführt.", texts.Last())
                SetPart("lc=L;L=4.7e-5")
                Assert.True(Poll(F.B_LCStart, LC(47, "uH")))

                F.C_LC.SelectedIndex = 1
                texts = Answering(Sub() F.B_LCKal.PerformClick(), onMessage:=Sub(t) SetPart("lc=C"))
                ' Capacitor calibration must produce exactly two message texts.
                Assert.Equal(2, texts.Count)
                SetPart("lc=C;C=1e-10")
                Assert.True(Poll(F.B_LCStart, LC(100, "pF")))

                F.C_LC.SelectedIndex = 2
                texts = Answering(Sub() F.B_LCKal.PerformClick(), onMessage:=Sub(t) SetPart("lc=D"))
                Assert.Equal("Kalibrierung durchgeführt.", texts.Last())
                SetPart("lc=D;capdiode=1e-10,2e-11")
                Assert.True(Poll(F.B_LCStart, Function() Near(F.L_LCWert1.Text, 100) And Near(F.L_LCWert2.Text, 20)))

                ' With no part present the 0 V standard reading is invalid, so calibration fails
                ' and leaves Timer1 off.
                texts = Answering(Sub() F.B_LCKal.PerformClick(), onMessage:=Sub(t) SetPart(""))
                Assert.Equal("Ungültiger 0V-Std-Messwert. Kalibrierung fehlgeschlagen.", texts.Last())
                Assert.False(F.Timer1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub PrecisionAveragesAndAdderAdds()
        Run(Sub()
                Connect()
                Tab(F.T_LC)
                F.C_LC.SelectedIndex = 0
                F.Ck_LCPraez.Checked = True
                SetPart("lc=L;L=1e-5")
                Assert.True(Poll(F.B_LCStart, LC(10, "uH")))
                SetPart("lc=L;L=2e-5")
                Dim firstChange As String = ""
                Assert.True(Poll(F.B_LCStart, Function()
                                                  ' Records only the first reading that differs from
                                                  ' 10; in precision mode it must land between 10.5
                                                  ' and 13, showing averaging instead of a jump to 20.
                                                  If firstChange = "" And Not Near(F.L_LCWert1.Text, 10) Then firstChange = F.L_LCWert1.Text
                                                  Return Near(F.L_LCWert1.Text, 20)
                                              End Function))
                Assert.InRange(Double.Parse(firstChange, Globalization.CultureInfo.GetCultureInfo("de-DE")), 10.5, 13)
                F.C_LC.SelectedIndex = 2
                SetPart("lc=D;capdiode=1.5e-10,3.3e-11")
                F.B_LCStart.PerformClick()
                Assert.True(Pump(Function() Near(F.L_LCWert1.Text, 150) And Near(F.L_LCWert2.Text, 33), 20))
                F.B_LCStart.PerformClick()
                F.C_LC.SelectedIndex = 0
                F.Ck_LCPraez.Checked = False
                ' An adder of 10 shifts a 10 uH reading to 10.1 uH.
                F.N_LCadd.Value = 10
                SetPart("lc=L;L=1e-5")
                Assert.True(Poll(F.B_LCStart, LC(10.1, "uH")))
                F.N_LCadd.Value = 0
            End Sub)
    End Sub

    <Fact>
    Public Sub SinglePulseKindsOverflowAndAbort()
        Run(Sub()
                Connect()
                Tab(F.T_Puls)
                SetPart("pulse=0.001")
                Dim shown As New List(Of String)
                ' Pulse kinds 0 to 3 measure the same 1 ms pulse; kinds 1 and 3 show 998,4us, and
                ' kinds 0 and 2 show 1,000ms.
                For i As Integer = 0 To 3
                    F.C_Puls.SelectedIndex = i
                    F.B_PulsExec.PerformClick()
                    shown.Add(F.L_PulsWert.Text & F.L_PulsEinh.Text)
                Next
                Assert.Equal({"1,000ms", "998,4us", "1,000ms", "998,4us"}, shown.ToArray())
                SetPart("pulse=0.05")
                F.C_Puls.SelectedIndex = 0
                F.B_PulsExec.PerformClick()
                Assert.Equal("+++,+", F.L_PulsWert.Text)
                F.C_Puls.SelectedIndex = 1
                F.B_PulsExec.PerformClick()
                Assert.Equal("50,00ms", F.L_PulsWert.Text & F.L_PulsEinh.Text)
                SetPart("")
                ' The scheduled second click aborts the trigger that waits for a pulse that never
                ' comes, leaving the overflow text and the "Trigger" caption.
                Later(0.5, Sub() F.B_PulsExec.PerformClick())
                F.B_PulsExec.PerformClick()
                Assert.Equal("+++,+", F.L_PulsWert.Text)
                Assert.Equal("Trigger", F.B_PulsExec.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChronometerListsShotsAndStops()
        Run(Sub()
                Connect()
                Tab(F.T_Chrono)
                F.C_Chr.SelectedIndex = 1
                ' Choosing entry 1 loads 560 into N_ChrM.
                Assert.Equal(560D, F.N_ChrM.Value)
                F.N_ChrS.Value = 100
                F.B_ChrClr.PerformClick()
                SetPart("shots=0.001,0.002,0.0008")
                F.B_ChrStart.PerformClick()
                Later(2.5, Sub() F.B_ChrStart.PerformClick())
                ' The velocity label reads "---,-" once the delayed click has stopped the
                ' chronometer.
                Assert.True(Pump(Function() F.L_ChrVWert.Text = "---,-"))
                Requests()
                Wait(0.7)
                Assert.Empty(Requests())
                Assert.Equal("Idle", F.L_Status.Text)
                ' Rows are captured as "|"-joined cell values before the clear empties the grid.
                Dim rows = F.List_Chr.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
                F.B_ChrClr.PerformClick()
                Assert.Equal(0, F.List_Chr.Rows.Count)
                Tab(F.T_SDKarte)
                Assert.Equal("Start", F.B_ChrStart.Text)
                ' Only two rows are expected from three shots; 100 mm over 1 ms gives 100 m/s and
                ' ½·0.56 g·(100 m/s)² = 2.8 J, and over 0.8 ms gives 125 m/s and 4.375 J.
                Assert.Equal({"Umarex Cobra|100,0|2,800", "Umarex Cobra|125,0|4,375"}, rows)
            End Sub)
    End Sub
End Class
