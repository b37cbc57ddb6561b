''' <summary>
''' Measures resistors, capacitors, LEDs and diodes through the board, whose part comes from
''' SetPart, and checks the values and units shown with German decimal commas. Poll clicks a start
''' button, pumps until the expected text appears and stops the polling again. The last test adds
''' the Protokoll and Auswert forms, which log each part once and group the logged values.
''' </summary>
<Collection("Board")>
Public Class RCgTests

    Private Shared Function Shows(value As String, unit As String) As Func(Of Boolean)
        Return Function() F.L_RCWert1.Text = value And F.L_RCEinh1.Text = unit
    End Function

    <Fact>
    Public Sub ResistorAutoRangeManualRangeAndShort()
        Run(Sub()
                Connect()
                Tab(F.T_RCg)
                F.C_RC.SelectedIndex = 0
                SetPart("R=4700")
                ' 4700 Ohm reads as 4,7 kOhm; the comma comes from the de-DE culture that Run
                ' sets.
                Assert.True(Poll(F.B_RCStart, Function() F.L_RCWert2.Text = "4,7" And F.L_RCEinh1.Text = "kOhm"))
                Assert.StartsWith("4,7", F.L_RCWert1.Text)
                SetPart("R=100")
                Assert.True(Poll(F.B_RCStart, Function() F.L_RCWert2.Text = "100" And F.L_RCEinh2.Text = "Ohm"))
                ' With RC_R2 checked, the second label shows the raw reading with the unit
                ' Rohwert, 759 for 4700 Ohm.
                F.RC_R2.Checked = True
                SetPart("R=4700")
                Assert.True(Poll(F.B_RCStart, Function() F.L_RCEinh2.Text = "Rohwert"))
                Assert.Equal("759", F.L_RCWert2.Text)
                F.RC_RAuto.Checked = True
                SetPart("R=0")
                ' A short, R=0, shows < 0,05 Ohm in red.
                Assert.True(Poll(F.B_RCStart, Shows("< 0,05", "Ohm")))
                Assert.Equal("Ohm", F.L_RCEinh2.Text)
                Assert.Equal(Color.Red, F.L_RCWert1.ForeColor)
                ' With a silent board, only the Disconnect that Silent schedules ends the polling,
                ' and Poll's pumping lets it fire.
                Silent(Sub() Assert.True(Poll(F.B_RCStart, Function() F.B_Connect.Text = "Connect")))
                Connect()
            End Sub)
    End Sub

    <Fact>
    Public Sub CapacitorSmallAndOpen()
        Run(Sub()
                Connect()
                Tab(F.T_RCg)
                F.C_RC.SelectedIndex = 1
                SetPart("C=4.7e-6")
                Assert.True(Poll(F.B_RCStart, Function() F.L_RCWert2.Text = "4,7" And F.L_RCEinh2.Text = "uF"))
                SetPart("C=1e-8")
                ' 10 nF shows as < 100 nF; with no part at all the reading is > 260 uF.
                Assert.True(Poll(F.B_RCStart, Shows("< 100", "nF")))
                SetPart("")
                Assert.True(Poll(F.B_RCStart, Shows("> 260", "uF")))
            End Sub)
    End Sub

    <Fact>
    Public Sub LedForwardVoltageAndCurrent()
        Run(Sub()
                Connect()
                Tab(F.T_RCg)
                F.C_RC.SelectedIndex = 2
                SetPart("led=2.1,0.010")
                ' 2.1 V and 0.010 A show as 2,10 V and 10,0 mA.
                Assert.True(Poll(F.B_RCStart, Shows("2,10", "V")))
                Assert.Equal("10,0", F.L_RCWert2.Text)
                Assert.Equal("mA", F.L_RCEinh2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DiodeTestRangesAndAlert()
        Run(Sub()
                Connect()
                Tab(F.T_DTest)
                SetPart("diode=0.63,24")
                ' R_DTest_15 hides the alert and gives the forward voltage only; R_DTest_38 shows
                ' the alert and the reverse voltage, 24,01.
                F.R_DTest_15.Checked = True
                Assert.False(F.L_DTAlert.Visible)
                Assert.True(Poll(F.B_DTStart, Function() F.L_DTvf.Text = "0,63"))
                Assert.Equal("--,--", F.L_DTvr.Text)
                F.R_DTest_38.Checked = True
                Assert.True(F.L_DTAlert.Visible)
                Assert.True(Poll(F.B_DTStart, Function() F.L_DTvr.Text = "24,01"))
                Assert.Equal("0,63", F.L_DTvf.Text)
                Silent(Sub() Assert.True(Poll(F.B_DTStart, Function() F.B_Connect.Text = "Connect")))
                Connect()
                F.R_DTest_15.Checked = True
            End Sub)
    End Sub

    <Fact>
    Public Sub ProtokollLogsEachPartOnceAndAuswertGroupsThem()
        Run(Sub()
                Dim prot = PICMax.My.MyProject.Forms.Protokoll
                Dim ausw = PICMax.My.MyProject.Forms.Auswert
                Connect()
                Tab(F.T_RCg)
                F.C_RC.SelectedIndex = 0
                F.Ck_RCProt.Checked = True
                prot.B_Clear.PerformClick()
                prot.B_NeuMess.PerformClick()
                F.B_RCStart.PerformClick()
                ' Three parts, each followed by none: a part must add exactly one row, still one
                ' after 1,5 seconds, and a gap must check R_NeuMess before the next part comes.
                For Each r In {"4700", "", "4650", "", "1000", ""}
                    SetPart(If(r = "", "", "R=" & r))
                    Dim rows As Integer = prot.Prot_Liste.Rows.Count
                    If r = "" Then
                        Assert.True(Pump(Function() prot.R_NeuMess.Checked))
                    Else
                        Assert.True(Pump(Function() prot.Prot_Liste.Rows.Count = rows + 1))
                        Wait(1.5)
                        Assert.Equal(rows + 1, prot.Prot_Liste.Rows.Count)
                    End If
                Next
                F.B_RCStart.PerformClick()
                ' Row 1 holds the second part, 4650 Ohm, typed as R: 4,6 and filed under 4,7k.
                Assert.Equal("4,7k", prot.Prot_Liste.Item("Wert", 1).Value)
                Assert.StartsWith("R: 4,6", CStr(prot.Prot_Liste.Item("Typ", 1).Value))

                Dim saved As String = Path.Combine(Folder, "prot.txt")
                Answering(Sub() prot.B_Save.PerformClick(), dialog:=prot.D_FileSave, fileName:=saved)
                Dim lines = File.ReadAllLines(saved)
                ' A header, then one line per row, numbered from 1.
                Assert.Equal("Bauteil-Protokoll", lines(0))
                Assert.Equal(4, lines.Length)
                Assert.StartsWith("2 : R: 4,6", lines(2))

                prot.B_Hide.PerformClick()
                ' After the protocol is hidden, the evaluation lists each value once with its
                ' count and row numbers: 1k once in row 3, 4,7k twice in rows 2 and 1.
                Assert.Equal(2, ausw.L_Auswert.Rows.Count)
                Assert.Equal({"1k", "1", "3"}, {ausw.L_Auswert.Item("Wert", 0).Value, ausw.L_Auswert.Item("Anz", 0).Value.ToString, ausw.L_Auswert.Item("Nrs", 0).Value})
                Assert.Equal({"4,7k", "2"}, {ausw.L_Auswert.Item("Wert", 1).Value, ausw.L_Auswert.Item("Anz", 1).Value.ToString})
                saved = Path.Combine(Folder, "ausw.txt")
                Answering(Sub() ausw.B_Save.PerformClick(), dialog:=ausw.D_FileSave, fileName:=saved)
                Assert.Equal({"Protokoll-Auswertung", "1k : 1 : 3", "4,7k : 2 : 2,1"}, File.ReadAllLines(saved))
                ausw.B_Clear.PerformClick()
                Assert.Equal(0, ausw.L_Auswert.Rows.Count)
                ausw.B_Hide.PerformClick()
                Assert.False(ausw.Visible)
                prot.B_Clear.PerformClick()
                Assert.Equal(0, prot.Prot_Liste.Rows.Count)
                ' Turns logging off again, so later measurements add no rows.
                F.Ck_RCProt.Checked = False
            End Sub)
    End Sub
End Class
