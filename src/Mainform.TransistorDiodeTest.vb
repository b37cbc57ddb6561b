' Characterizes components on a six-pin test fixture: a conduction matrix between every pin pair,
' swept curves for bipolar transistors driven at the collector or emitter side, MOSFET curves with
' a threshold estimate, and a continuous forward/reverse voltage readout. Each test positions a
' digital potentiometer with SetPoti, then asks the fixture for voltage bytes through GetMesswerte
' over MSComm1, and converts them with Bin2V and the wiper/resistance helpers. GetMesswerte and
' DT_AnzeigeUpdate share the received, connected and Inputstr fields, and wait on them while
' pumping UI events. Results go to a pipe-separated .dat file named from T_File, and the swept
' tests plot their points with DrawGraph.
Imports MSCommLib

Partial Class Mainform
    Inherits System.Windows.Forms.Form

#Region "T-TestMenüPage"
    'Executes Transistor tests
    Private Sub B_TTestExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_TTestExec.Click
        ' The combo text picks the test. The polarity radio sets the NPN or N-channel flag and a
        ' background picture for both graphs. The three numeric boxes give the pin numbers, passed
        ' in base-collector-emitter or gate-drain-source order.
        If C_TTest.Text = TTESTMATRIX Then 'passing matrix
            TTestGetMatrix()

        ElseIf C_TTest.Text = TTESTBIPOLK Then
            Dim NPN As Boolean 'NPN/PNP-Flag
            If R_TTest_Pol1.Checked = True Then
                NPN = True
                ' The pictures are set before the test runs because DrawGraph copies the current
                ' Image as the background under the new curve. Resetting them here also clears the
                ' curve from any earlier run.
                F_TTestGraph.P_Graph1.Image = My.Resources.npn_kol_Ue
                F_TTestGraph.P_Graph2.Image = My.Resources.npn_kol_hFE
            Else
                NPN = False
                F_TTestGraph.P_Graph1.Image = My.Resources.pnp_kol_Ue
                F_TTestGraph.P_Graph2.Image = My.Resources.pnp_kol_hFE
            End If
            TTestGetBipolarK(NPN, CByte(N_TTest_1.Value), CByte(N_TTest_2.Value), CByte(N_TTest_3.Value))

        ElseIf C_TTest.Text = TTESTBIPOLE Then
            Dim NPN As Boolean 'NPN/PNP-Flag
            If R_TTest_Pol1.Checked = True Then
                NPN = True
                F_TTestGraph.P_Graph1.Image = My.Resources.npn_emt_Ib
                F_TTestGraph.P_Graph2.Image = My.Resources.npn_emt_Uc
            Else
                NPN = False
                F_TTestGraph.P_Graph1.Image = My.Resources.pnp_emt_Ib
                F_TTestGraph.P_Graph2.Image = My.Resources.pnp_emt_Uc
            End If
            TTestGetBipolarE(NPN, CByte(N_TTest_1.Value), CByte(N_TTest_2.Value), CByte(N_TTest_3.Value))

        ElseIf C_TTest.Text = TTESTMOSFET Then
            Dim NCh As Boolean
            If R_TTest_Pol1.Checked = True Then
                NCh = True
                F_TTestGraph.P_Graph1.Image = My.Resources.nFET_Id
                F_TTestGraph.P_Graph2.Image = My.Resources.nFET_rDS
            Else
                NCh = False
                F_TTestGraph.P_Graph1.Image = My.Resources.pFET_Id
                F_TTestGraph.P_Graph2.Image = My.Resources.pFET_rDS
            End If
            TTestGetMOSFET(NCh, CByte(N_TTest_1.Value), CByte(N_TTest_2.Value), CByte(N_TTest_3.Value))
        Else

        End If
    End Sub

    'Makes passing matrix
    Private Sub TTestGetMatrix()
        Dim Ai As Byte
        Dim As1 As Byte
        Dim I1, I2 As Single
        Dim V1, V2, Vd, Ri, Rp As Single
        Dim RiU As String
        Dim ResultStr(7, 7) As String
        Dim ResultArrayU(7, 7) As Byte
        Dim ResultArrayR(7, 7) As Byte
        Dim ResultArrayRh(7, 7) As Byte
        Dim ResultArray() As Byte
        Dim Pos As Integer
        Dim RL As Single = 52000
        Dim RS As Single = TTEST_RS

        ' Pass one drives each pin Ai in turn at wiper V2Rset(1) = CByte(25.6) = 26 and reads pin
        ' As1. Readings below V2Bin(0.95) = 48 mark the ordered pair as conducting.
        SetPoti(V2Rset(1), True, True)

        'Generate Rh -driver; measure at Pin-Payer
        For As1 = 1 To 6
            For Ai = 1 To 6
                If Ai <> As1 Then
                    ' The mask 2^Ai has exactly one set bit, so exactly one reply byte is
                    ' expected, and it is read from index 0. Ai ranges 1..6, so the mask stays
                    ' within 2..64 and fits a Byte.
                    ResultArray = GetMesswerte(Ai, 0, 0, As1, 0, 2 ^ Ai)
                    ResultArrayU(As1, Ai) = ResultArray(0)
                Else
                    ' The diagonal gets 255, which is never below 48, so the later passes and the
                    ' result step skip it.
                    ResultArrayU(As1, Ai) = &HFF
                End If
            Next Ai
        Next As1
        ResultArray = GetMesswerte(0, 0, 0, 0, 0, 0)

        'Generate Rload via Rl
        SetPoti(R2Rhset(RL), True, False)
        ' Pass two repeats only the conducting pairs with the high-side resistance set near RL
        ' (52000 Ω). Non-conducting pairs get 255 as a filler.
        For As1 = 1 To 6
            For Ai = 1 To 6
                If ResultArrayU(As1, Ai) < V2Bin(0.95) Then
                    ResultArray = GetMesswerte(Ai, 0, 0, As1, 0, 2 ^ Ai)
                    ResultArrayR(As1, Ai) = ResultArray(0)
                Else
                    ResultArrayR(As1, Ai) = &HFF
                End If
            Next Ai
        Next As1
        ResultArray = GetMesswerte(0, 0, 0, 0, 0, 0)

        'Generate Rload via R1
        SetPoti(R2Rhset(RS), True, False)
        ' Pass three uses RS. R2Rhset(TTEST_RS) gives (TTEST_RP)*128/TTEST_RP = 128, the
        ' lowest-resistance position, so the two passes give two well-separated load points.
        For As1 = 1 To 6
            For Ai = 1 To 6
                If ResultArrayU(As1, Ai) < V2Bin(0.95) Then
                    ResultArray = GetMesswerte(Ai, 0, 0, As1, 0, 2 ^ Ai)
                    ResultArrayRh(As1, Ai) = ResultArray(0)
                Else
                    ResultArrayRh(As1, Ai) = &HFF
                End If
            Next Ai
        Next As1

        'Calc Generator resistances
        RL = Rhset2R(R2Rhset(RL))
        ' RL and RS are replaced by the resistance the chosen wiper position actually gives. RL
        ' therefore snaps to a step of TTEST_RP/128, or is clamped to TTEST_RS+TTEST_RP if 52000
        ' is beyond the range.
        RS = Rhset2R(R2Rhset(RS))

        'Make Resultstring
        For As1 = 1 To 6
            For Ai = 1 To 6
                If ResultArrayU(As1, Ai) < V2Bin(0.95) Then
                    ' The two load points (I1,V1) and (I2,V2) define a straight line. Ri is its
                    ' slope ΔV/ΔI and Vd is the voltage extrapolated to I = 0, modelling the path
                    ' as a source with a series resistance.
                    V1 = Bin2V(ResultArrayR(As1, Ai)) ' V-Load
                    I1 = (TTEST_V - V1) / RL
                    V2 = Bin2V(ResultArrayRh(As1, Ai))
                    I2 = (TTEST_V - V2) / RS
                    Ri = (V2 - V1) / (I2 - I1)        'Generator resistance
                    Vd = V1 - Ri * I1                  'Generator Voltage

                    ' Fitting the reverse direction (Ai and As1 swapped) separates a symmetric
                    ' part from a one-way one. When only the forward direction conducts, the else
                    ' branch classifies it as a diode.
                    If ResultArrayU(Ai, As1) < V2Bin(0.95) Then
                        V1 = Bin2V(ResultArrayR(Ai, As1)) ' V-Load
                        I1 = (TTEST_V - V1) / RL
                        V2 = Bin2V(ResultArrayRh(Ai, As1))
                        I2 = (TTEST_V - V2) / RS
                        Rp = (V2 - V1) / (I2 - I1)       'Generator resistance
                        'Display resistances
                        If (Ri < Rp * 1.05 And Ri > Rp * 0.95) Or Vd < 0.05 Then
                            ' Both directions agreeing within ±5%, or a near-zero intercept, means
                            ' a plain resistor. Example: Ri = 1000 and Rp = 1030 give a window of
                            ' 978.5..1081.5, so the result is "R:R=1000".
                            ResultStr(As1, Ai) = "R:R=" & Ri.ToString("F0")
                        ElseIf Ri < 150 Then
                            ' A low forward slope with a different reverse resistance is reported
                            ' as a diode with a parallel resistance Rp.
                            ResultStr(As1, Ai) = "RpD:Ud=" & Vd.ToString("F2") & ",Rp=" & Rp.ToString("F0")
                        ElseIf Rp - Ri < 0 Then
                            ResultStr(As1, Ai) = "R:R=" & Ri.ToString("F0")
                        Else
                            ' The forward path is treated as a diode with series Rs = Ri, and Rp -
                            ' Ri as the parallel part, so Vd is scaled by Rp/(Rp-Ri). Example: Ri
                            ' = 200, Rp = 1000, Vd = 0.6 gives 0.6*1000/800 = 0.75.
                            Vd = Vd * Rp / (Rp - Ri)
                            ResultStr(As1, Ai) = "RsRpD:Ud=" & Vd.ToString("F2") & ",Rs=" & Ri.ToString("F0") & ", Rp=" & (Rp - Ri).ToString("F0")
                        End If
                    Else
                        If Ri < 150 Then
                            ResultStr(As1, Ai) = "D:Ud=" & Vd.ToString("F2")
                        Else
                            ' One-way conduction with Ri of 150 Ω or more adds the series
                            ' resistance to the diode label.
                            ResultStr(As1, Ai) = "RsD:Ud=" & Vd.ToString("F2") & ",Rs=" & Ri.ToString("F0")
                        End If
                    End If
                Else
                    ' An empty string makes IndexOf return -1, so the display step blanks that
                    ' cell.
                    ResultStr(As1, Ai) = ""
                End If
            Next Ai
        Next As1

        'Display in Matrix
        Dim RestMesswert As String
        For As1 = 1 To 6
            For Ai = 1 To 6
                If Ai <> As1 Then
                    ' Each result has the form "label:values". The label goes into the cell and
                    ' the text after the colon into the tooltip. Example: "R:R=1000" gives Pos =
                    ' 1, cell "R" and tooltip "R=1000" (Mid is 1-based). The grid row is the
                    ' driving pin Ai and the column is the read pin As1.
                    Pos = ResultStr(As1, Ai).IndexOf(":")
                    If Pos > 0 Then
                        RiU = Mid(ResultStr(As1, Ai), 1, Pos)
                        RestMesswert = Mid(ResultStr(As1, Ai), Pos + 2)
                        F_TTestMatrix.List_Matrix.Rows(Ai - 1).Cells(As1 - 1).Value = RiU
                        F_TTestMatrix.List_Matrix.Rows(Ai - 1).Cells(As1 - 1).ToolTipText = RestMesswert
                    Else
                        F_TTestMatrix.List_Matrix.Rows(Ai - 1).Cells(As1 - 1).Value = ""
                        F_TTestMatrix.List_Matrix.Rows(Ai - 1).Cells(As1 - 1).ToolTipText = ""
                    End If
                End If
            Next Ai
        Next As1


        'For protocolling
        filename = Application.StartupPath & "\" & T_File.Text & ".dat"
        ' FileMode.Create replaces any earlier file of that name, so each test run keeps only its
        ' own report.
        quelle = New IO.FileStream(filename, IO.FileMode.Create)
        Dim report As New IO.StreamWriter(quelle)
        report.BaseStream.Seek(0, IO.SeekOrigin.Begin)              'go to file-start
        report.WriteLine("+\-" & "|" & "1|2|3|4|5|6")
        For Ai = 1 To 6
            ' Each file row is one driving pin Ai, with columns for read pins 1..6, matching the
            ' grid layout. The never-assigned diagonal entries concatenate as empty text.
            report.WriteLine(Ai.ToString & "|" & ResultStr(1, Ai) & "|" & ResultStr(2, Ai) & "|" & ResultStr(3, Ai) & "|" & ResultStr(4, Ai) & "|" & ResultStr(5, Ai) & "|" & ResultStr(6, Ai))
        Next Ai
        report.Close()
        quelle.Close()
    End Sub

    'Measures bipolar transistors in collector-mode
    Private Sub TTestGetBipolarK(ByVal NPN As Boolean, ByVal B As Byte, ByVal C As Byte, ByVal E As Byte)
        ' Sweeps the wiper over all 129 positions 0..128 with the base driven through the
        ' potentiometer. From the two pin voltages each step derives base current, collector
        ' current, rBE and hFE. It writes one report row per step and fills the 129-element point
        ' arrays for the two graphs.
        Dim set1 As Byte
        Dim Rl, Ul, Ib, Ic, hFE, rBE As Single
        Dim Bu, Bi As Byte
        Dim Stromdirekt, StromUmgekehrt As Boolean
        Dim r0, r1, r2, Messart As Byte
        Dim Pio1, Pio2 As Single
        Dim report As IO.StreamWriter
        Dim pkt(128) As XYset
        Dim pkt2(128) As XYset

        'Matrix k4:7
        'PIO1/2: 00=Ue, 01=Ue1, 10=Ue2, 11=Ibu
        '        r6                   r6  r7
        'PI03:  0=E->C   ; 1=C->E

        'Get measuring mode
        If NPN Then
            ' Polarity decides the Rl5V bit of the address byte, and whether the collector pin
            ' goes into the low (Set0) or high (Set1) nibble of the setting byte.
            r0 = 0
            r1 = 0
            r2 = C
            Stromdirekt = True
            StromUmgekehrt = False
        Else
            r0 = 1
            r1 = C
            r2 = 0
            Stromdirekt = False
            StromUmgekehrt = True
        End If
        ' Bits B and E request two readings. Example: B = 1, E = 3 gives 2 + 8 = 10, so
        ' GetMesswerte waits for two bytes.
        Messart = CByte(2 ^ B + 2 ^ E) 'Which Ur are measured by PI01/2?

        'Which Ur ist PI01 and PI02
        If B < E Then
            Bu = 0
            Bi = 1
        Else
            Bu = 1
            Bi = 0
        End If

        'Open file for storing results
        filename = Application.StartupPath & "\" & T_File.Text & ".dat"
        quelle = New IO.FileStream(filename, IO.FileMode.Create)
        report = New IO.StreamWriter(quelle)
        report.BaseStream.Seek(0, IO.SeekOrigin.Begin)              'go to file-start
        report.WriteLine("Pset" & "|" & "Rb(Ohm)" & "|" & "Ub(V)" & "|" & "Ue(V)" & "|" & "Ube(V)" & "|" & "rBE(Ohm)" & "|" & "Ib(mA)" & "|" & "Ic(mA)" & "|" & "hFE")

        For set1 = 0 To 128
            'Measure Wiper-Ic
            SetPoti(set1, Stromdirekt, StromUmgekehrt)
            Dim messwerte() As Byte = GetMesswerte(B, E, r0, r1, r2, Messart)
            Pio1 = Bin2V(messwerte(Bu))
            Pio2 = Bin2V(messwerte(Bi))
            Ul = Math.Abs(Pio1 - Pio2)

            'Calc Ic and RB
            If NPN Then
                ' Wiper 0 gives the largest Rh (TTEST_RS + TTEST_RP) and 128 gives TTEST_RS. The
                ' emitter voltage over TTEST_RL gives Ib + Ic, so Ib is subtracted to leave Ic.
                Rl = Rhset2R(set1)
                Ib = (TTEST_V - Pio1) / Rl
                Ic = Pio2 / TTEST_RL - Ib
            Else
                ' For PNP the Rl side is used, whose resistance grows with the wiper position, as
                ' the mirror of the Rh side.
                Rl = Rlset2R(set1)
                Ib = Pio1 / Rl
                Ic = (TTEST_V - Pio2) / TTEST_RL - Ib
            End If
            ' With zero base current, rBE and hFE are written as 0 instead of the infinities a
            ' Single division would give.
            If Ib = 0 Then
                rBE = 0
                hFE = 0
            Else
                ' Ul / Ib is rBE in ohms, written in the sixth column.
                rBE = Ul / Ib
                ' Ic / Ib is the current gain, written in the last column.
                hFE = Ic / Ib
            End If

            'Save measuring-data in Arrays
            pkt(set1).X = Pio1
            ' Graph one plots the second pin voltage against the base-side voltage. Graph two
            ' plots hFE against Ic.
            pkt(set1).Y = Pio2
            pkt2(set1).X = Ic
            pkt2(set1).Y = hFE
            report.WriteLine(set1.ToString & "|" & Rl.ToString("F0") & "|" & Pio1.ToString("F2") & "|" & Pio2.ToString("F2") & "|" & Ul.ToString("F2") & "|" & rBE.ToString("F0") & "|" & (Ib * 1000).ToString("F3") & "|" & (Ic * 1000).ToString("F2") & "|" & hFE.ToString("F0"))
        Next set1
        ' The report is closed before drawing, so the file is complete even if plotting fails.
        report.Close()
        quelle.Close()

        'Draw  graph
        DrawGraph(pkt, F_TTestGraph.P_Graph1, 1)
        DrawGraph(pkt2, F_TTestGraph.P_Graph2, 2)
    End Sub

    'Measures bipolar transistors in emitter-mode
    Private Sub TTestGetBipolarE(ByVal NPN As Boolean, ByVal B As Byte, ByVal C As Byte, ByVal E As Byte)
        ' Sweeps the wiper over 129 positions with the emitter side fed through the potentiometer,
        ' reading base and collector. It derives base current from the divider formed by the
        ' potentiometer halves and TTEST_RS, and collector current from the voltage across
        ' TTEST_RL.
        Dim set1 As Byte
        Dim Rb, Radd, Ib, Ueb, Ic, hFE As Single
        Dim Bu, Bi As Byte
        Dim r0, r1, r2, Messart As Byte
        Dim Pio1, Pio2 As Single
        Dim report As IO.StreamWriter
        Dim pkt(128) As XYset
        Dim pkt2(128) As XYset


        'Matrix k4:7
        'PIO1/2: 00=Ube, 01=Ub1, 10=Ub2, 11=Ibu
        '        r6                   r6  r7
        'PI03:  0=E->C   ; 1=C->E
        '       r8

        'Get measuring mode
        If NPN Then
            ' Polarity decides the Rl5V bit and which setting nibble carries the emitter pin.
            r0 = 1
            r1 = E
            r2 = 0 'auslöten!!!
        Else
            r0 = 0
            r1 = 0
            r2 = E
        End If
        ' Bits B and C request one reading each for base and collector.
        Messart = CByte(2 ^ B + 2 ^ C)


        'Which Ur is PI01 and PI02
        If B < C Then
            Bu = 0
            Bi = 1
        Else
            Bu = 1
            Bi = 0
        End If

        filename = Application.StartupPath & "\" & T_File.Text & ".dat"
        quelle = New IO.FileStream(filename, IO.FileMode.Create)
        report = New IO.StreamWriter(quelle)
        report.BaseStream.Seek(0, IO.SeekOrigin.Begin)              'go to file-start
        report.WriteLine("Pset" & "|" & "Ube(V)" & "|" & "Uc(V)" & "|" & "Ib(mA)" & "|" & "Ic(mA)" & "|" & "hFE")

        For set1 = 0 To 128
            SetPoti(set1, True, True)                                   'Set Emitter-Entry
            ' The wiper splits TTEST_RP into Rb and Radd. Wiper 0 gives Rb = TTEST_RP and Radd =
            ' 0, and wiper 64 gives half each.
            Rb = TTEST_RP - TTEST_RP / 128 * set1
            Radd = TTEST_RP - Rb
            Dim messwerte() As Byte = GetMesswerte(B, C, r0, r1, r2, Messart)
            Pio1 = Bin2V(messwerte(Bu))
            Pio2 = Bin2V(messwerte(Bi))
            If NPN Then
                Ueb = Pio1
                ' This numerator is divided later by RS*Radd + RS*Rb + Radd*Rb. Example NPN at
                ' wiper 0: Radd = 0, so Ib = -Ueb*Rb/(RS*Rb) = -Ueb/RS.
                Ib = (TTEST_V * Radd) - Ueb * Rb - Ueb * Radd
                Ic = (TTEST_V - Pio2) / TTEST_RL
            Else
                Ueb = TTEST_V - Pio1
                Ib = (TTEST_V * Rb) - Ueb * Rb - Ueb * Radd
                Ic = Pio2 / TTEST_RL
            End If
            Ib = Ib / (TTEST_RS * Radd + TTEST_RS * Rb + Radd * Rb)
            ' A zero base current leaves hFE at 0 to avoid a division by zero.
            If Ib = 0 Then
                hFE = 0
            Else
                hFE = Ic / Ib
            End If

            'Save measuring-data in Arrays
            pkt(set1).X = Ueb
            ' Graph one is Ib against Ueb. Graph two is collector voltage against the wiper
            ' fraction set1/128, which runs 0..1.
            pkt(set1).Y = Ib
            pkt2(set1).X = set1 / 128
            pkt2(set1).Y = Pio2
            report.WriteLine(set1.ToString & "|" & Ueb.ToString("F2") & "|" & Pio2.ToString("F2") & "|" & (Ib * 1000).ToString("F3") & "|" & (Ic * 1000).ToString("F2") & "|" & hFE.ToString("F0"))
        Next set1
        report.Close()
        quelle.Close()


        'Draw  graph
        DrawGraph(pkt, F_TTestGraph.P_Graph1, 1)
        DrawGraph(pkt2, F_TTestGraph.P_Graph2, 2)

    End Sub

    'Measures MOSFET
    Private Sub TTestGetMOSFET(ByVal NCh As Boolean, ByVal G As Byte, ByVal D As Byte, ByVal S As Byte)
        ' Sweeps the gate drive over 129 wiper positions while reading gate and drain. It computes
        ' Ugs, drain current through TTEST_RL and rDS at each step, and latches Vth at the first
        ' step where Id crosses 250 µA.
        Dim set1 As Byte
        Dim rDS, Ugs, Vth, Id As Single
        Dim Gu, Gi As Byte
        Dim r0, r1, r2, Messart As Byte
        Dim Pio1, Pio2 As Single
        Dim report As IO.StreamWriter
        Dim pkt(128) As XYset
        Dim pkt2(128) As XYset
        Dim FVth As Boolean

        'Matrix k4:7
        'PIO1/2: 00=Ugs, 01=Ug1, 10=Ug2, 11=Ibu
        '        r6                   r6  r7
        'PI03:  0=E->C   ; 1=C->E

        'Get measuring mode
        If NCh Then
            ' Polarity decides the Rl5V bit and which setting nibble carries the source pin.
            r0 = 1
            r1 = S
            r2 = 0
        Else
            r0 = 0
            r1 = 0
            r2 = S
        End If
        ' Bits G and D request the gate and drain readings.
        Messart = CByte(2 ^ G + 2 ^ D)

        'Which Ur ist PI01 and PI02
        If G < D Then
            Gu = 0
            Gi = 1
        Else
            Gu = 1
            Gi = 0
        End If

        filename = Application.StartupPath & "\" & T_File.Text & ".dat"
        quelle = New IO.FileStream(filename, IO.FileMode.Create)
        report = New IO.StreamWriter(quelle)
        report.BaseStream.Seek(0, IO.SeekOrigin.Begin)              'go to file-start
        report.WriteLine("Pset" & "|" & "Ug(V)" & "|" & "Ugs(V)" & "|" & "Ud(V)" & "|" & "Id(mA)" & "|" & "rDS(Ohm)")

        ' FVth lets only the first crossing set Vth. If Id never crosses the 250 µA mark, Vth
        ' stays 0 and the report shows "Vth= 0.0 V".
        FVth = True
        For set1 = 0 To 128
            SetPoti(set1, True, True)                                   'Set resistances
            Dim messwerte() As Byte = GetMesswerte(G, D, r0, r1, r2, Messart)
            Pio1 = Bin2V(messwerte(Gu))
            Pio2 = Bin2V(messwerte(Gi))
            If NCh Then
                Ugs = Pio1
                Id = (TTEST_V - Pio2) / TTEST_RL
                ' With no positive drain current, rDS is set to 999999 rather than dividing by
                ' zero. That value also widens graph two's Y range.
                If Id > 0 Then rDS = Pio2 / Id Else rDS = 999999
                If Id > 250 / 1000000 And FVth Then       'First occurrence ID>Id (Vth)
                    Vth = Ugs
                    FVth = False
                End If
            Else
                Ugs = TTEST_V - Pio1
                Id = Pio2 / TTEST_RL
                If Id > 0 Then rDS = (TTEST_V - Pio2) / Id Else rDS = 999999
                ' For P-channel the test is reversed: the first step whose Id falls below 250 µA
                ' is latched.
                If Id < 250 / 1000000 And FVth Then       'First occurrence Id<Id (Vth)
                    Vth = Ugs
                    FVth = False
                End If
            End If

            'Save measuring-data in Arrays
            pkt(set1).X = Ugs
            pkt(set1).Y = Id
            pkt2(set1).X = Ugs
            pkt2(set1).Y = rDS
            report.WriteLine(set1.ToString & "|" & Pio1.ToString("F2") & "|" & Ugs.ToString("F2") & "|" & Pio2.ToString("F2") & "|" & (Id * 1000).ToString("F2") & "|" & rDS.ToString("F1"))
        Next set1
        ' The threshold line is appended after all 129 data rows.
        report.WriteLine("Vth= " & Vth.ToString("F1") & " V")
        report.Close()
        quelle.Close()

        'Draw  graph
        DrawGraph(pkt, F_TTestGraph.P_Graph1, 1)
        DrawGraph(pkt2, F_TTestGraph.P_Graph2, 2)

    End Sub

    'Measure all addresses (except Ri selfcoding)
    Private Function GetMesswerte(ByVal RhPin As Byte, ByVal RlPin As Byte, ByVal Rl5V As Byte, ByVal Set0 As Byte, ByVal Set1 As Byte, ByVal AMessSet As Byte) As Byte()
        ' Builds a four-byte request (command byte, address, setting, channel mask), sends it, and
        ' waits for one byte per mask bit. The returned array has one more element than the bytes
        ' expected.
        Dim i, k As Byte
        Dim YRaw() As Byte


        ' Pin 0 is mapped to 8, so its 3-bit field in the address byte becomes 7.
        If RhPin = 0 Then RhPin = 8
        If RlPin = 0 Then RlPin = 8
        'Kompose Address-Byte
        k = (RlPin - 1) + (RhPin - 1) * 8 + Rl5V * 64

        'KomposeSetting-Byte
        Dim PotiByte As Byte = Set0 + Set1 * 16

        'Keep the channel selection for the request
        Dim MessSet As Byte = AMessSet

        'Count bits in k3:0 = number of bytes to receive
        Dim NumBytes As Byte = 0
        ' Counts set bits in the mask. Example: mask 10 (binary 1010) gives 2 bytes. AMessSet is
        ' ByVal, so shifting it does not touch the caller's value.
        While AMessSet > 0
            If (AMessSet And 1) = 1 Then NumBytes += 1 '1 Byte/channel
            AMessSet >>= 1
        End While

        If NumBytes > 0 Then
            ' RThreshold makes the comm receive event fire once NumBytes bytes are buffered.
            ' Reading Input before sending empties leftovers from the buffer into Inputstr.
            ReDim YRaw(NumBytes)
            MSComm1.RThreshold = NumBytes
            Inputstr = MSComm1.Input
            received = False

            'Send Request for measurement values
            MSComm1.Output = Chr(234)
            MSComm1.Output = Chr(k)
            MSComm1.Output = Chr(PotiByte)
            MSComm1.Output = Chr(MessSet)

            'receive measurent values
            While Not received And connected
                ' Waits with no timeout, pumping UI events until the receive handler sets received
                ' or the connection drops.
                Application.DoEvents()
            End While
            received = False
            'Save measurement values in variable
            For i = 1 To Len(Inputstr)
                ' Each received character's code becomes one raw byte, in arrival order.
                YRaw(i - 1) = CByte(Asc(Mid(Inputstr, i, 1)))
            Next
        Else
            ' An empty mask sends nothing and returns a two-element array of zeros.
            ReDim YRaw(1)
            YRaw(0) = 0
        End If
        Return YRaw

    End Function

    'Set HW Pos
    Private Sub SetPoti(ByVal Wiper As Byte, ByVal Rh As Boolean, ByVal Rl As Boolean)
        ' Wiper must be 0..128, because the written value is 128 - Wiper (wiper 0 writes 128) and
        ' a larger wiper overflows the Byte. The Rh and Rl flags add 1 and 4, setting bits 0 and
        ' 2, which are clear in &HFA.
        Dim i2cR, i2cW As Byte
        i2cW = 128 - Wiper
        i2cR = &HFA
        If Rh Then i2cR += 1 'Rh->1
        If Rl Then i2cR += 4 'Rl->1
        I2C_ByteWrite(94, &H0, i2cW)
        I2C_ByteWrite(94, &H40, i2cR)
    End Sub

    'Converts Voltage 0-5V to binary 0-255 
    Private Function V2Bin(ByVal V As Single) As Byte
        ' Scales 0..5 V to 0..255, rounding to the nearest step: 0.95 V gives 48. Inputs above 5 V
        ' exceed 255 and CByte throws.
        Return CByte(V * 255 / 5)
    End Function

    'Converts binary 0-255 to Voltage 0-5V
    Private Function Bin2V(ByVal Bin As Byte) As Single
        ' Inverse of V2Bin: 255 gives 5.0 V and 48 gives about 0.941 V.
        Return CSng(Bin * 5 / 255)
    End Function

    'Converts voltage 0-5V to Wiper-pos 0-128
    Private Function V2Rset(ByVal V As Single) As Byte
        ' 1 V gives CByte(25.6) = 26.
        Return CByte(V * 128 / 5)
    End Function

    'Converts Wiper-Pos 0-128 to voltage 0-5V
    Private Function Rset2V(ByVal Rset As Byte) As Single
        ' Position 128 maps back to 5 V and 26 to about 1.016 V.
        Return CSng(Rset * 5 / 128)
    End Function

    'Convert Resistance(Ohm) to Rh-WiperPos (linear)
    Private Function R2Rhset(ByVal R As Single) As Byte
        ' Higher resistance means a lower Rh position, clamped to 128 below TTEST_RS and to 0
        ' above TTEST_RS + TTEST_RP. Example: TTEST_RS + TTEST_RP/2 gives 64.
        Dim tmp As Single
        If R < TTEST_RS Then
            tmp = 128
        ElseIf R > TTEST_RS + TTEST_RP Then
            tmp = 0
        Else
            tmp = (TTEST_RS + TTEST_RP - R) * 128 / TTEST_RP
        End If
        Return CByte(tmp)
    End Function

    'Convert Rh-WiperPos (linear) to Resistance(Ohm) 
    Private Function Rhset2R(ByVal Rhset As Byte) As Single
        ' Exact inverse of R2Rhset inside its range: position 64 gives TTEST_RS + TTEST_RP/2.
        Return TTEST_RS + (128 - Rhset) * TTEST_RP / 128
    End Function

    'Convert Resistance(Ohm) to Rl-WiperPos (linear)
    Private Function R2Rlset(ByVal R As Single) As Byte
        ' Mirror of R2Rhset: the Rl position rises with resistance, clamped to 0..128.
        Dim tmp As Single
        If R < TTEST_RS Then
            tmp = 0
        ElseIf R > TTEST_RS + TTEST_RP Then
            tmp = 128
        Else
            tmp = (R - TTEST_RS) * 128 / TTEST_RP
        End If
        Return CByte(tmp)
    End Function

    'Convert Rl-WiperPos (linear) to Resistance(Ohm) 
    Private Function Rlset2R(ByVal Rlset As Byte) As Single
        ' Position 0 gives TTEST_RS and 128 gives TTEST_RS + TTEST_RP.
        Return TTEST_RS + (Rlset * TTEST_RP / 128)
    End Function
    'Draws the measured points as a curve over the graph's picture, and keeps the scale for clicks
    Private Sub DrawGraph(ByVal pkt() As XYset, ByVal Graph As PictureBox, ByVal Nr As Byte)
        Dim MinX, MaxX, MinY, MaxY As Single
        Dim rand As Byte = F_TTestGraph.rand
        Dim i As Integer

        ' Scans every point for the data range. A flat range is widened by 1 so the scale
        ' divisions never divide by zero.
        MinX = pkt(0).X : MaxX = pkt(0).X
        MinY = pkt(0).Y : MaxY = pkt(0).Y
        For i = 1 To pkt.Length - 1
            MinX = Math.Min(MinX, pkt(i).X) : MaxX = Math.Max(MaxX, pkt(i).X)
            MinY = Math.Min(MinY, pkt(i).Y) : MaxY = Math.Max(MaxY, pkt(i).Y)
        Next
        If MaxX = MinX Then MaxX = MinX + 1
        If MaxY = MinY Then MaxY = MinY + 1
        F_TTestGraph.MinX(Nr) = MinX
        F_TTestGraph.MinY(Nr) = MinY
        ' The rand margin is reserved on each side, so the data span fills the picture minus
        ' 2*rand pixels.
        F_TTestGraph.ScaleX(Nr) = (Graph.Width - 2 * rand) / (MaxX - MinX)
        F_TTestGraph.ScaleY(Nr) = (Graph.Height - 2 * rand) / (MaxY - MinY)

        Dim Bild As Bitmap
        If Graph.Image Is Nothing Then
            Bild = New Bitmap(Graph.Width, Graph.Height)
        Else
            ' Copies and stretches the current picture to the box size, so the curve is drawn over
            ' the background set before the test.
            Bild = New Bitmap(Graph.Image, Graph.Width, Graph.Height)
        End If
        Dim Punkte(pkt.Length - 1) As PointF
        For i = 0 To pkt.Length - 1
            Punkte(i).X = rand + (pkt(i).X - MinX) * F_TTestGraph.ScaleX(Nr)
            ' Pixel Y grows downward, so values are flipped to put larger readings higher.
            Punkte(i).Y = Graph.Height - rand - (pkt(i).Y - MinY) * F_TTestGraph.ScaleY(Nr)
        Next
        Using g As Graphics = Graphics.FromImage(Bild)
            g.DrawLines(Pens.Red, Punkte)
        End Using
        Graph.Image = Bild
    End Sub
#End Region

#Region "Digital Tetsen Menüpage"
    ''' <summary>
    ''' Toggles the measuring timer using the button text itself as the on/off state.
    ''' </summary>
    Private Sub B_DTStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_DTStart.Click
        'Start and Stop Measuring
        If B_DTStart.Text = "Start" Then
            B_DTStart.Text = "Stop"
            Timer1.Enabled = True
        Else
            B_DTStart.Text = "Start"
            Timer1.Enabled = False
        End If
    End Sub

    'Show and hide Protokoll form
    Private Sub Ck_DTProt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ck_DTProt.CheckedChanged
        If Ck_DTProt.Checked = True Then
            Protokoll.Show()
        Else
            Protokoll.Hide()
        End If
    End Sub

    'Show /hide alert label
    Private Sub R_DTest_15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_DTest_15.CheckedChanged
        ' The alert label is shown whenever the R_DTest_15 option is not selected.
        If R_DTest_15.Checked Then
            L_DTAlert.Visible = False
        Else
            L_DTAlert.Visible = True
        End If
    End Sub

    'Measure Vf/Vr and show result
    Private Sub DT_AnzeigeUpdate()
        ' Sends a command byte and a range byte, then expects eight reply bytes as four big-endian
        ' 16-bit readings. Two pairs are differenced into two voltages: the smaller is shown as
        ' Vf, and any value above the range limit is shown as "--,--" and logged as -1.
        Dim x As Integer
        Dim w1, w2, m, o1, o2 As Single
        Dim Limit As Single
        If connected Then
            MSComm1.RThreshold = 8
            Dim s As String = Chr(232)
            MSComm1.Output = s

            'Request Vf/Vr value from interface
            If R_DTest_15.Checked Then
                s = Chr(1)
                Limit = 14.8 'Save Measuring limit
            Else
                s = Chr(0)
                Limit = 38.3 'Save Measuring limit
            End If
            MSComm1.Output = s

            'receive messages
            While Not received And connected
                Application.DoEvents()
            End While
            ' If the connection drops before the reply arrives, the labels keep their previous
            ' values.
            If Not received Then Exit Sub
            received = False

            'process Input (max 10 bit) and scale
            x = Asc(Mid(Inputstr, 1, 1)) * 256 + Asc(Mid(Inputstr, 2, 1))
            ' A raw count is scaled so 1023 maps to 43.09. Example: 512 gives about 21.57.
            w1 = x / 1023 * 43.09
            x = Asc(Mid(Inputstr, 3, 1)) * 256 + Asc(Mid(Inputstr, 4, 1))
            w2 = x / 1023 * 43.09
            m = Math.Abs(w1 - w2)

            x = Asc(Mid(Inputstr, 5, 1)) * 256 + Asc(Mid(Inputstr, 6, 1))
            o1 = x / 1023 * 43.09
            x = Asc(Mid(Inputstr, 7, 1)) * 256 + Asc(Mid(Inputstr, 8, 1))
            o2 = x / 1023 * 43.09
            o1 = Math.Abs(o1 - o2)

            If m <= Limit And o1 <= Limit Then
                ' Whichever of the two differences is smaller is displayed and logged as the
                ' forward voltage.
                If m <= o1 Then
                    L_DTvf.Text = m.ToString("F2")
                    L_DTvr.Text = o1.ToString("F2")
                    If Ck_DTProt.Checked Then MakeProtokoll(m, o1, "D")
                Else
                    L_DTvf.Text = o1.ToString("F2")
                    L_DTvr.Text = m.ToString("F2")
                    If Ck_DTProt.Checked Then MakeProtokoll(o1, m, "D")
                End If
            ElseIf m <= Limit Then
                L_DTvf.Text = m.ToString("F2")
                L_DTvr.Text = "--,--"
                If Ck_DTProt.Checked Then MakeProtokoll(m, -1, "D")
            ElseIf o1 <= Limit Then
                L_DTvf.Text = o1.ToString("F2")
                L_DTvr.Text = "--,--"
                If Ck_DTProt.Checked Then MakeProtokoll(o1, -1, "D")
            Else
                L_DTvf.Text = "--,--"
                L_DTvr.Text = "--,--"
                If Ck_DTProt.Checked Then MakeProtokoll(-1, -1, "D")
            End If
        End If
    End Sub
#End Region

    'Structure for measuring values
    Structure AnzeigeWert
        Dim Wert As String
        Dim Einheit As String
    End Structure
End Class
