' Provides the frequency, L/C and R/C measurement tabs of the main form, talking to the measuring
' board over the MSComm1 serial control. The update routines pick a one-byte command from the
' selected mode, send it, wait for the shared received flag while pumping messages, and parse the
' reply from Inputstr. GetTMessung returns time readings, which calcF, calcL, calcC, calcD and
' calcM turn into frequency, inductance, capacitance or time using constants that B_LCKal_Click
' measures. RMessAnz turns a two-byte count into a resistance and steps the automatic range
' between calls. GetAZ and GetStdWert format the results, and MakeProtokoll logs stable readings
' to the Protokoll form's grid.
Imports MSCommLib
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Friend Class Mainform
    Inherits Form

    ''' <summary>
    ''' Keeps a ring buffer of recent values in ProtVals and logs one grid row per measurement. A
    ''' row is written when the buffer mean passes the type's threshold and every slot lies within
    ''' ±10 % of the mean. ProtSaved then blocks further rows until a reading fails the threshold,
    ''' which marks the start of a new measurement. Unstable readings that pass the threshold change
    ''' nothing.
    ''' </summary>
    Private Sub MakeProtokoll(ByVal wert As Double, ByVal ResVal As Double, ByVal typ As String)
        Dim i As Integer
        Dim mittel As Double
        Dim AZ1, AZ2 As AnzeigeWert
        Dim Stabil As Boolean
        Dim ok As Boolean

        ' The pointer is advanced before the write, so ProtPnt always names the newest slot and
        ' wraps to 0 at the buffer length.
        ProtPnt += 1
        If ProtPnt = ProtVals.Length Then ProtPnt = 0
        ProtVals(ProtPnt) = wert

        mittel = 0
        For i = 0 To ProtVals.Length - 1
            mittel += ProtVals(i)
        Next
        ' The mean covers the whole buffer, so a new value is only logged once it has displaced
        ' the older readings that lay outside the 10 % band.
        mittel = mittel / ProtVals.Length

        ok = True

        ' L, C and every type starting with "T" need a mean of at least ResVal, R needs at most
        ' ResVal, and D needs a mean of at least 0. Example for "R" with ResVal 2 200 000: a mean
        ' of 4 MOhm gives ok = False, so nothing is logged and logging is re-armed.
        If typ = "L" And mittel < ResVal Then ok = False
        If typ = "C" And mittel < ResVal Then ok = False
        If Mid(typ, 1, 1) = "T" And mittel < ResVal Then ok = False
        If typ = "R" And mittel > ResVal Then ok = False
        If typ = "D" And mittel < 0 Then ok = False

        ' Example: slots 1.00, 1.05, 0.98 and 1.02 give a mean of 1.0125 and a band of 0.911 to
        ' 1.114. All four slots lie inside it, so Stabil stays True.
        Stabil = True
        For i = 0 To ProtVals.Length - 1
            If ProtVals(i) < mittel * 0.9 Or ProtVals(i) > mittel * 1.1 Then Stabil = False
        Next

        If ProtSaved = False And Stabil = True And ok = True Then 'Ist neuer Messvorgang, Werte sind stabil
            ' For D the second column shows ResVal itself rather than a standard value, and a
            ' negative ResVal shows the placeholder.
            If typ = "D" Then
                AZ1.Wert = mittel.ToString("F2")
                AZ1.Einheit = ""
                AZ2.Einheit = ""
                If ResVal < 0 Then
                    AZ2.Wert = "--,--"
                Else
                    AZ2.Wert = ResVal.ToString("F2")
                End If
            Else
                AZ1 = GetAZ(mittel, True)
                AZ2 = GetAZ(GetStdWert(mittel), False)
            End If
            ' Row numbers are one-based, taken from the current row count.
            i = Protokoll.Prot_Liste.Rows.Count + 1
            ' The fourth column holds the unformatted mean.
            Protokoll.Prot_Liste.Rows.Add(i, typ & ": " & AZ1.Wert & AZ1.Einheit, AZ2.Wert & AZ2.Einheit, mittel)
            Console.Beep()
            ProtSaved = True
            Protokoll.R_MessEnd.Checked = True
        ElseIf ProtSaved = True And ok = False Then
            ProtSaved = False
            Protokoll.R_NeuMess.Checked = True
        Else
        End If

    End Sub

    ''' <summary>
    ''' The button caption is the run state. B_LCStart and B_RCStart toggle the same Timer1, so
    ''' stopping any of the three stops the timer for all tabs.
    ''' </summary>
    Private Sub B_FStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FStart.Click
        If B_FStart.Text = "Start" Then
            B_FStart.Text = "Stop"
            Timer1.Enabled = True
        Else
            B_FStart.Text = "Start"
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub F_AnzeigeUpdate()
        If connected = True Then
            calcF(GetTMessung(251))
        End If
    End Sub

    Private Sub calcF(ByVal messwert As MessWert)
        Dim AZ As AnzeigeWert
        Dim f As Double
        If messwert.OK = False Then
            AZ.Wert = "---,-"
            AZ.Einheit = ""
        Else
            If messwert.Zeit <> 0 Then
                ' Example: Zeit = 1 ms gives f = 2000, which GetAZ shows as "2,000" with the unit
                ' "kHz". A zero time gives 0 Hz instead of a division by zero.
                f = 2 / messwert.Zeit
            Else
                f = 0
            End If
            AZ = GetAZ(f, True)
        End If
        L_FWert.Text = AZ.Wert
        L_FEinh.Text = AZ.Einheit & "Hz"
    End Sub

    Private Sub B_LCStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_LCStart.Click
        If B_LCStart.Text = "Start" Then
            B_LCStart.Text = "Stop"
            Timer1.Enabled = True
        Else
            B_LCStart.Text = "Start"
            Timer1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the four known mode texts change the layout. AUSMES shows GroupBox1 with the command
    ''' choice and hides calibration and offset controls. KAPDIO uses both value labels for its two
    ''' measured values and hides the log checkbox.
    ''' </summary>
    Private Sub C_LC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_LC.SelectedIndexChanged
        If C_LC.Text = INDUKT Then
            L_LCEinh1.Text = "H"
            L_LCWert1.Text = "0,0"
            L_LCExpl1.Text = "Messwert:"
            L_LCWert2.Visible = True
            L_LCEinh2.Visible = True
            L_LCExpl2.Visible = True
            L_LCEinh2.Text = "H"
            L_LCWert2.Text = "0,0"
            L_LCExpl2.Text = "Standardwert:"
            GroupBox1.Visible = False
            B_LCKal.Visible = True
            Ck_LCProt.Visible = True
            ' L_LCadd names the unit of the N_LCadd offset. calcL adds N_LCadd × 10 nH, while
            ' calcC and calcD add N_LCadd pF.
            L_LCadd.Text = "0 nH"
            L_LCaddt.Visible = True
            L_LCadd.Visible = True
            N_LCadd.Visible = True
        ElseIf C_LC.Text = KONDEN Then
            L_LCEinh1.Text = "F"
            L_LCWert1.Text = "0,0"
            L_LCExpl1.Text = "Messwert:"
            L_LCWert2.Visible = True
            L_LCEinh2.Visible = True
            L_LCExpl2.Visible = True
            L_LCEinh2.Text = "F"
            L_LCWert2.Text = "0,0"
            L_LCExpl2.Text = "Standardwert:"
            GroupBox1.Visible = False
            B_LCKal.Visible = True
            Ck_LCProt.Visible = True
            L_LCadd.Text = "pF"
            L_LCaddt.Visible = True
            L_LCadd.Visible = True
            N_LCadd.Visible = True
        ElseIf C_LC.Text = KAPDIO Then
            L_LCEinh1.Text = "F"
            L_LCWert1.Text = "0,0"
            L_LCExpl1.Text = "Messwert @ 0V:"
            L_LCWert2.Visible = True
            L_LCEinh2.Visible = True
            L_LCExpl2.Visible = True
            L_LCEinh2.Text = "F"
            L_LCWert2.Text = "0,0"
            L_LCExpl2.Text = "Messwert @ 12V:"
            GroupBox1.Visible = False
            B_LCKal.Visible = True
            Ck_LCProt.Visible = False
            L_LCadd.Text = "pF"
            L_LCaddt.Visible = True
            L_LCadd.Visible = True
            N_LCadd.Visible = True
        ElseIf C_LC.Text = AUSMES Then
            L_LCEinh1.Text = "s"
            L_LCWert1.Text = "0,0"
            L_LCExpl1.Text = "Messwert:"
            L_LCWert2.Visible = False
            L_LCEinh2.Visible = False
            L_LCExpl2.Visible = False
            GroupBox1.Visible = True
            B_LCKal.Visible = False
            Ck_LCProt.Visible = True
            L_LCaddt.Visible = False
            L_LCadd.Visible = False
            N_LCadd.Visible = False
        Else
        End If
    End Sub

    ''' <summary>
    ''' Measures the zero constants of the selected L/C mode. Each mode takes a reading T0 and a
    ''' reading Ta, and solves (Ta/T0)² = (C0 + CK)/C0 for C0. Example: Ta/T0 = 1.5 gives 2.25 − 1 =
    ''' 1.25, so C0 = 0.8 × CK. The matching L0 then follows from L = (T/2π)² / C.
    ''' </summary>
    Private Sub B_LCKal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_LCKal.Click
        Dim Zeit0, Zeita As Double
        Dim wert As MessWert

        ' The timer is stopped and pending messages are pumped, so no timer-driven exchange
        ' interleaves with the calibration's serial requests.
        Timer1.Enabled = False
        Application.DoEvents()

        If C_LC.Text = INDUKT Then
            MsgBox("Hardware auf L stellen! Messplatten kurzschließen!", , "Kalibrierung / Zero-Set")
            ' The first reading after the prompt is discarded. After a 300 ms pause the second one
            ' is used, and every calibration step repeats this pattern.
            wert = GetTMessung(250)
            Thread.Sleep(300)
            wert = GetTMessung(250)
            If wert.OK = False Then
                MsgBox("Ungültiger Std-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeit0 = wert.Zeit
            wert = GetTMessung(249)
            If wert.OK = False Then
                MsgBox("Ungültiger Ck-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeita = wert.Zeit
            ' Zeita² / Zeit0² equals the (Zeita/Zeit0)² used by the other branches. The result
            ' from the shorted plates feeds both C0l and Ls0l.
            C0l = CKl / ((Zeita ^ 2 / Zeit0 ^ 2) - 1)
            Ls0l = (Zeit0 / (2 * Math.PI)) ^ 2 / C0l
            MsgBox("Kurzschluss lösen! Messplatten freilassen!", , "Kalibrierung / Zero-Set")
            wert = GetTMessung(250)
            Thread.Sleep(300)
            wert = GetTMessung(250)
            If wert.OK = False Then
                MsgBox("Ungültiger Std-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeit0 = wert.Zeit
            wert = GetTMessung(249)
            If wert.OK = False Then
                MsgBox("Ungültiger Ck-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeita = wert.Zeit
            ' The open-plate step reuses the C0l of the shorted step, so the two prompts must run
            ' in this order. calcL subtracts Ls0l and removes Lp0l as a parallel term.
            Lp0l = (Zeit0 / (2 * Math.PI)) ^ 2 / C0l
        ElseIf C_LC.Text = KONDEN Then
            MsgBox("Hardware auf C stellen! Bauteile von Messplatte entfernen", , "Kalibrierung / Zero-Set")
            wert = GetTMessung(250)
            Thread.Sleep(300)
            wert = GetTMessung(250)
            If wert.OK = False Then
                MsgBox("Ungültiger Std-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeit0 = wert.Zeit

            wert = GetTMessung(249)
            If wert.OK = False Then
                MsgBox("Ungültiger Ck-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeita = wert.Zeit

            C0c = CKc / ((Zeita / Zeit0) ^ 2 - 1)
            L0c = (Zeit0 / (2 * Math.PI)) ^ 2 / C0c
        ElseIf C_LC.Text = KAPDIO Then
            MsgBox("Hardware auf D stellen! Bauteile von Messplatte entfernen", , "Kalibrierung / Zero-Set")
            wert = GetTMessung(250)
            Thread.Sleep(300)
            wert = GetTMessung(250)
            If wert.OK = False Then
                MsgBox("Ungültiger 0V-Std-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeit0 = wert.Zeit
            wert = GetTMessung(249)
            If wert.OK = False Then
                MsgBox("Ungültiger 0V-Ck-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeita = wert.Zeit
            ' KAPDIO calibrates twice, once with commands 250 and 249 and once with 248 and 247.
            ' The messages label these 0 V and 12 V. calcD picks C0do/L0do or C0dm/L0dm by VInjOn.
            C0do = CKdo / ((Zeita / Zeit0) ^ 2 - 1)
            L0do = (Zeit0 / (2 * Math.PI)) ^ 2 / C0do
            wert = GetTMessung(248)
            Thread.Sleep(300)
            wert = GetTMessung(248)
            If wert.OK = False Then
                MsgBox("Ungültiger 12V-Std-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeit0 = wert.Zeit
            wert = GetTMessung(247)
            If wert.OK = False Then
                MsgBox("Ungültiger 12V-Ck-Messwert. Kalibrierung fehlgeschlagen.", , "Kalibrierung / Zero-Set")
                Exit Sub
            End If
            Zeita = wert.Zeit
            C0dm = CKdm / ((Zeita / Zeit0) ^ 2 - 1)
            L0dm = (Zeit0 / (2 * Math.PI)) ^ 2 / C0dm
        Else
            MsgBox("Ich sollte hier gar nicht sein...", , "Kalibrierung / Zero-Set")
        End If
        MsgBox("Kalibrierung durchgeführt.", , "Kalibrierung / Zero-Set")
        ' The timer resumes only if the LC tab is running. Failed steps return earlier, so the
        ' timer stays disabled after them.
        Timer1.Enabled = (B_LCStart.Text = "Stop")
    End Sub

    ''' <summary>
    ''' Ck_RCProt shows and hides the same Protokoll form, so both tabs log into one grid.
    ''' </summary>
    Private Sub Ck_LCProt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ck_LCProt.CheckedChanged
        If Ck_LCProt.Checked = True Then
            Protokoll.Show()
        Else
            Protokoll.Hide()
        End If
    End Sub

    Private Sub LC_AnzeigeUpdate()
        Dim wert As MessWert

        If connected = False Then Exit Sub

        If C_LC.Text = KONDEN Then
            wert = GetTMessung(250)
            calcC(wert)
        ElseIf C_LC.Text = INDUKT Then
            wert = GetTMessung(250)
            calcL(wert)
        ElseIf C_LC.Text = KAPDIO Then
            ' Vinj2 flips on every call, so calcD runs on every second call and VInjOn flips after
            ' each run. Starting with both flags False: call 1 reads 250 without display, call 2
            ' reads 250 and fills the first label. Call 3 reads 248 without display, and call 4
            ' reads 248 and fills the second label. Each shown value therefore comes from the
            ' second of two consecutive readings.
            If VInjOn = False Then
                wert = GetTMessung(250)
            Else
                wert = GetTMessung(248)
            End If
            If Vinj2 = True Then
                calcD(wert)
                VInjOn = Not VInjOn
            End If
            Vinj2 = Not Vinj2
        ElseIf C_LC.Text = AUSMES Then
            ' The radio buttons pick the raw command, and calcM shows the measured time itself.
            If R_LCStd.Checked = True Then
                wert = GetTMessung(250)
            ElseIf R_LCKal.Checked = True Then
                wert = GetTMessung(249)
            ElseIf R_LC12V.Checked = True Then
                wert = GetTMessung(248)
            Else
                wert = GetTMessung(247)
            End If
            calcM(wert)
        End If
    End Sub

    ''' <summary>
    ''' Invalid readings are neither stored nor averaged, but are returned unchanged. With
    ''' Ck_LCPraez checked, the mean of all slots of the reading's PraezVals row is returned.
    ''' </summary>
    Private Function GetZeit(ByVal messwert As MessWert) As Double
        Dim i As Integer
        Dim mittel As Double
        ' Row 1 holds only the KAPDIO readings taken with VInjOn set. All other modes share row 0,
        ' so after a mode change the average still holds earlier readings until the row has been
        ' refilled.
        Dim k As Integer = If(C_LC.Text = KAPDIO And VInjOn, 1, 0)
        If messwert.OK = True Then
            PraezPnt(k) += 1
            If PraezPnt(k) = PraezVals.GetLength(1) Then PraezPnt(k) = 0
            PraezVals(k, PraezPnt(k)) = messwert.Zeit
            If Ck_LCPraez.Checked = True Then
                mittel = 0
                For i = 0 To PraezVals.GetLength(1) - 1
                    mittel += PraezVals(k, i)
                Next
                Return mittel / PraezVals.GetLength(1)
            Else
                Return messwert.Zeit
            End If
        Else
            Return messwert.Zeit
        End If
    End Function

    Private Sub calcL(ByVal messwert As MessWert)
        Dim wert As Double
        Dim AZ1, AZ2 As AnzeigeWert
        Dim Zeit As Double = GetZeit(messwert)

        ' Readings longer than 20 µs, or invalid ones, show the overflow text and pass 0 to the
        ' log.
        If messwert.OK = False Or Zeit > 0.00002 Then
            AZ1.Wert = "+++,+"
            AZ1.Einheit = "m"
            AZ2.Wert = "+++,+"
            AZ2.Einheit = "m"
            wert = 0
        Else
            ' x = (T/2π)² / C0l − Ls0l, then 1/(1/x − 1/Lp0l) removes Lp0l as a parallel
            ' inductance. Example: x = 1 µH and Lp0l = 100 µH give 1/(10⁶ − 10⁴) ≈ 1.0101 µH.
            wert = 1 / (1 / (((Zeit / (2 * Math.PI)) ^ 2 / C0l) - Ls0l) - 1 / Lp0l)
            wert += N_LCadd.Value * 0.00000001
            AZ1 = GetAZ(wert, True)
            AZ2 = GetAZ(GetStdWert(wert), False)
        End If
        L_LCWert1.Text = AZ1.Wert
        L_LCEinh1.Text = AZ1.Einheit & "H"
        L_LCWert2.Text = AZ2.Wert
        L_LCEinh2.Text = AZ2.Einheit & "H"

        ' Values below 0.3 µH fail the threshold in MakeProtokoll and re-arm logging for the next
        ' part.
        If Ck_LCProt.Checked = True Then MakeProtokoll(wert, 0.0000003, "L")
    End Sub

    Private Sub calcC(ByVal messwert As MessWert)
        Dim wert As Double
        Dim AZ1, AZ2 As AnzeigeWert
        Dim Zeit As Double = GetZeit(messwert)
        ' The overflow limit here is 41.1 µs.
        If messwert.OK = False Or Zeit > 0.0000411 Then
            AZ1.Wert = "+++,+"
            AZ1.Einheit = "u"
            AZ2.Wert = "+++,+"
            AZ2.Einheit = "u"
            wert = 0
        Else
            ' The stray capacitance C0c is subtracted from (T/2π)² / L0c. The result can be
            ' negative, which GetStdWert turns into 0.
            wert = ((Zeit / (2 * Math.PI)) ^ 2 / L0c) - C0c
            wert += N_LCadd.Value * 0.000000000001
            AZ1 = GetAZ(wert, True)
            AZ2 = GetAZ(GetStdWert(wert), False)
        End If
        L_LCWert1.Text = AZ1.Wert
        L_LCEinh1.Text = AZ1.Einheit & "F"
        L_LCWert2.Text = AZ2.Wert
        L_LCEinh2.Text = AZ2.Einheit & "F"

        ' Values below 10 pF fail the log threshold and re-arm logging.
        If Ck_LCProt.Checked = True Then MakeProtokoll(wert, 0.00000000001, "C")
    End Sub

    Private Sub calcD(ByVal messwert As MessWert)
        Dim wert As Double
        Dim AZ As AnzeigeWert
        Dim Zeit As Double = GetZeit(messwert)

        If messwert.OK = False Then
            AZ.Wert = "+++,+"
            AZ.Einheit = "u"
            wert = 0
        Else
            ' VInjOn still holds the value from before LC_AnzeigeUpdate toggles it, so the
            ' constants match the command used for this reading. The same flag chooses the target
            ' label below.
            If VInjOn = True Then
                wert = ((Zeit / (2 * Math.PI)) ^ 2 / L0dm) - C0dm
            Else
                wert = ((Zeit / (2 * Math.PI)) ^ 2 / L0do) - C0do
            End If
            wert += N_LCadd.Value * 0.000000000001
            AZ = GetAZ(wert, True)
        End If
        If VInjOn = False Then
            L_LCWert1.Text = AZ.Wert
            L_LCEinh1.Text = AZ.Einheit & "F"
        Else
            L_LCWert2.Text = AZ.Wert
            L_LCEinh2.Text = AZ.Einheit & "F"
        End If
    End Sub

    ''' <summary>
    ''' Invalid readings skip GetZeit, so they do not enter the averaging buffer. They are passed to
    ''' the log as 0.
    ''' </summary>
    Private Sub calcM(ByVal messwert As MessWert)
        Dim wert As Double
        Dim AZ As AnzeigeWert
        If messwert.OK = False Then
            AZ.Wert = "+++,+"
            AZ.Einheit = "m"
            wert = 0
        Else
            wert = GetZeit(messwert)
            AZ = GetAZ(wert, True)
        End If
        L_LCWert1.Text = AZ.Wert
        L_LCEinh1.Text = AZ.Einheit & "s"
        If Ck_LCProt.Checked = True Then
            ' Each command has its own log threshold and type, so only T0 to T3 rows come from
            ' this mode.
            If R_LCStd.Checked = True Then
                MakeProtokoll(wert, 0.00000129, "T0")
            ElseIf R_LCKal.Checked = True Then
                MakeProtokoll(wert, 0.00000177, "T1")
            ElseIf R_LC12V.Checked Then
                MakeProtokoll(wert, 0.00000158, "T2")
            Else
                MakeProtokoll(wert, 0.0000011, "T3")
            End If
        End If
    End Sub

    Private Sub B_RCStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_RCStart.Click
        If B_RCStart.Text = "Start" Then
            B_RCStart.Text = "Stop"
            Timer1.Enabled = True
        Else
            B_RCStart.Text = "Start"
            Timer1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Choosing WIDERS switches back to automatic ranging. The other two modes reset the red
    ''' warning color that RMessAnz may have left.
    ''' </summary>
    Private Sub C_RC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_RC.SelectedIndexChanged
        If C_RC.Text = WIDERS Then
            L_RCEinh1.Text = "Ohm"
            L_RCWert1.Text = "0,0"
            L_RCExpl1.Text = "Messwert:"
            L_RCWert2.Visible = True
            L_RCEinh2.Visible = True
            L_RCExpl2.Visible = True
            L_RCEinh2.Text = "Ohm"
            L_RCWert2.Text = "0,0"
            L_RCExpl2.Text = "Standardwert:"
            Ck_RCProt.Visible = True
            RC_Group.Visible = True
            RC_RAuto.Checked = True
        ElseIf C_RC.Text = KONDEN Then
            L_RCEinh1.Text = "F"
            L_RCWert1.Text = "0,0"
            L_RCExpl1.Text = "Messwert:"
            L_RCWert2.Visible = True
            L_RCEinh2.Visible = True
            L_RCExpl2.Visible = True
            L_RCEinh2.Text = "F"
            L_RCWert2.Text = "0,0"
            L_RCExpl2.Text = "Standardwert:"
            Ck_RCProt.Visible = True
            RC_Group.Visible = False
            L_RCWert1.ForeColor = Color.Black
            L_RCWert2.ForeColor = Color.Black
        ElseIf C_RC.Text = LEDTXT Then
            L_RCEinh1.Text = "V"
            L_RCWert1.Text = "0,0"
            L_RCExpl1.Text = "Durchlassspannung:"
            L_RCWert2.Visible = True
            L_RCEinh2.Visible = True
            L_RCExpl2.Visible = True
            L_RCEinh2.Text = "A"
            L_RCWert2.Text = "0,0"
            L_RCExpl2.Text = "Betriebsstrom:"
            Ck_RCProt.Visible = False
            RC_Group.Visible = False
            L_RCWert1.ForeColor = Color.Black
            L_RCWert2.ForeColor = Color.Black
        Else
        End If
    End Sub

    Private Sub Ck_RCProt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ck_RCProt.CheckedChanged
        If Ck_RCProt.Checked = True Then
            Protokoll.Show()
        Else
            Protokoll.Hide()
        End If
    End Sub

    Private Sub RC_AnzeigeUpdate()

        If connected = False Then Exit Sub

        If C_RC.Text = WIDERS Then
            RMessAnz()
        ElseIf C_RC.Text = KONDEN Then
            CgMessAnz()
        ElseIf C_RC.Text = LEDTXT Then
            LEDMessAnz()
        Else
        End If


    End Sub

    ''' <summary>
    ''' Measures resistance in one of four ranges, 0 to 3, either chosen by hand or taken from
    ''' RBerAuto. The board replies with a two-byte count, high byte first, and each range maps it
    ''' to Ohm with its own piecewise formula. In automatic mode the count also decides the range
    ''' for the next call, while the current value is still shown.
    ''' </summary>
    Private Sub RMessAnz()
        Dim messwert As Integer
        Dim AZ1, AZ2 As AnzeigeWert
        Dim finish As Boolean
        Dim RBer As Byte
        Dim Widerstand As Double

        If RC_RAuto.Checked = True Then
            RBer = RBerAuto
        ElseIf RC_R0.Checked = True Then
            RBer = 0
        ElseIf RC_R1.Checked = True Then
            RBer = 1
        ElseIf RC_R2.Checked Then
            RBer = 2
        Else
            RBer = 3
        End If

        'Zugriff auf Port
        MSComm1.RThreshold = 2
        ' The threshold is set before sending, so the receive event waits for the two reply bytes.
        ' The command byte counts down from &HF0: range 0 sends &HF0 and range 3 sends &HED.
        MSComm1.Output = Chr(&HF0 - RBer)


        ' Waits for the two-byte reply set by RThreshold, pumping messages. There is no timeout:
        ' the loop runs until received is True, or until the connection is dropped.
        Do Until received = True Or connected = False
            Application.DoEvents()
        Loop
        ' A dropped connection ends the loop without a reply, and the labels keep their old
        ' values.
        If Not received Then Exit Sub
        received = False
        ' Example: bytes 1 and 44 give 300. In range 1, 300 ≤ 365 gives 0.13778 × 300 − 5.30828 ≈
        ' 36.026 Ohm, shown as "36,03" Ohm. The standard value is "39" Ohm.
        messwert = Asc(Mid(Inputstr, 1, 1)) * 256 + Asc(Mid(Inputstr, 2, 1))

        If RBer = 0 Then
            If messwert <= 39 Then
                Widerstand = 0.00417 * messwert + 0.02692
            Else
                Widerstand = 0.00525 * messwert + 0.00184
            End If
        ElseIf RBer = 1 Then
            If messwert <= 365 Then
                Widerstand = 0.13778 * messwert - 5.30828
            Else
                Widerstand = 0.15294 * messwert - 10.85241
            End If
        ElseIf RBer = 2 Then
            If messwert <= 164 Then
                Widerstand = 4.26096 * messwert - 37.18813
            Else
                Widerstand = 7800 * messwert / (2018 - messwert)
            End If
        Else
            If messwert <= 100 Then
                Widerstand = 238.17999 * messwert - 1421.03425
            ElseIf messwert <= 876 Then
                Widerstand = messwert / (1030 - messwert)
                Widerstand *= 217143
            Else
                Widerstand = 35526.316 * messwert - 29742105
            End If
        End If

        AZ1 = GetAZ(Widerstand, True)
        L_RCWert1.Text = AZ1.Wert
        L_RCEinh1.Text = AZ1.Einheit & "Ohm"
        L_RCWert1.ForeColor = Color.Black
        L_RCWert2.ForeColor = Color.Black
        If RC_RAuto.Checked = True Then
            AZ2 = GetAZ(GetStdWert(Widerstand), False)
            L_RCWert2.Text = AZ2.Wert
            L_RCEinh2.Text = AZ2.Einheit & "Ohm"
            finish = True

            ' Range switching has hysteresis. Range 0 goes up above 970, range 1 goes down below
            ' 72 and up above 970, and ranges 2 and 3 use 39/990 and 36. Only RBerAuto changes, so
            ' the next call measures in the new range.
            If RBerAuto = 0 And messwert < 7 Then 'invalide Werte
                L_RCWert1.ForeColor = Color.Red
                L_RCWert1.Text = "< 0,05"
                L_RCWert2.ForeColor = Color.Red
                L_RCWert2.Text = "< 0,05"
                ' The limit is in Ohm, whatever prefix the computed value had.
                L_RCEinh1.Text = "Ohm"
                L_RCEinh2.Text = "Ohm"
                finish = False 'kein Protokoll bei invalidem Messwert
            ElseIf RBerAuto = 0 And messwert < 10 Then 'kleinste Hardwarealternative, immer noch unsicher
                L_RCWert1.ForeColor = Color.Red
                L_RCWert2.ForeColor = Color.Red
            ElseIf RBerAuto = 0 And messwert > 970 Then
                RBerAuto += 1
            ElseIf RBerAuto = 1 And messwert < 72 Then
                RBerAuto -= 1
            ElseIf RBerAuto = 1 And messwert > 970 Then
                RBerAuto += 1
            ElseIf RBerAuto = 2 And messwert < 39 Then
                RBerAuto -= 1
            ElseIf RBerAuto = 2 And messwert > 990 Then
                RBerAuto += 1
            ElseIf RBerAuto = 3 And messwert < 36 Then
                RBerAuto -= 1
            ElseIf RBerAuto = 3 And messwert > 900 Then
                ' The unit label keeps its computed prefix. Example: a count of 950 gives about
                ' 4.0 MOhm, so the display reads "> 2,2 MOhm". The row still goes to
                ' MakeProtokoll, where the "R" threshold of 2.2 MOhm rejects it and re-arms
                ' logging.
                L_RCWert1.ForeColor = Color.Red
                L_RCWert1.Text = "> 2,2"
                L_RCWert2.ForeColor = Color.Red
                L_RCWert2.Text = "> 2,2"
            End If

            If Ck_RCProt.Checked = True And finish = True Then
                MakeProtokoll(Widerstand, 2200000.0, "R")
            End If
        Else
            ' In a manual range the second label shows the raw count instead of a standard value.
            L_RCWert2.Text = messwert.ToString
            L_RCEinh2.Text = "Rohwert"
        End If
    End Sub

    ''' <summary>
    ''' Asks the board for a time measurement. The answer is 6 bytes: a status byte (0 = no valid
    ''' reading) and the time in picoseconds as 5 bytes, high byte first.
    ''' </summary>
    Private Function GetTMessung(ByVal Messart As Byte) As MessWert
        Dim i As Integer
        Dim ps As Double

        ' Reading Input empties whatever the receive buffer still holds, so stale bytes cannot be
        ' taken as this reply.
        Inputstr = MSComm1.Input
        received = False
        MSComm1.RThreshold = 6
        MSComm1.Output = Chr(Messart)
        While Not received And connected
            Application.DoEvents()
        End While
        received = False

        ' A reply shorter than 6 bytes, for example after the connection dropped, counts as
        ' invalid just like status 0. Zeit then keeps its default.
        If Len(Inputstr) < 6 OrElse Asc(Mid(Inputstr, 1, 1)) = 0 Then
            GetTMessung.OK = False
        Else
            For i = 2 To 6
                ' Big-endian accumulation: bytes 0, 0x0F, 0x42, 0x40 in positions 3 to 6 give 1
                ' 000 000 ps, which is 1 µs.
                ps = ps * 256 + Asc(Mid(Inputstr, i, 1))
            Next
            GetTMessung.OK = True
            GetTMessung.Zeit = ps * 0.000000000001
        End If
    End Function

    ''' <summary>
    ''' Scales a value to the label's number and unit prefix, with a decimal comma. Measured values
    ''' get four significant digits, standard values the two digits of the E12 series.
    ''' </summary>
    Private Function GetAZ(ByVal wert As Double, ByVal Messwert As Boolean) As AnzeigeWert
        Dim Praefix() As String = {"p", "n", "u", "m", "", "k", "M", "G"}
        Dim i As Integer = 4
        Dim Zahl As Double = wert

        If wert <> 0 Then
            ' The prefix index is the exponent divided by 3, shifted so that 4 is the empty
            ' prefix. Example: 4.7e-9 gives log10 ≈ −8.33, /3 ≈ −2.78, floor −3, index 1 "n", and
            ' Zahl = 4.7 shown as "4,700". Clamping keeps values beyond p or G in those prefixes
            ' with larger or smaller numbers.
            i = CInt(Math.Floor(Math.Log10(Math.Abs(wert)) / 3)) + 4
            If i < 0 Then i = 0
            If i > 7 Then i = 7
            Zahl = wert / 1000 ^ (i - 4)
        End If
        GetAZ.Einheit = Praefix(i)
        If Messwert Then
            ' Four significant digits, so that the value fits its label: 4,702 / 47,02 / 470,2.
            GetAZ.Wert = Zahl.ToString(If(Math.Abs(Zahl) < 10, "0.000", If(Math.Abs(Zahl) < 100, "0.00", "0.0")), Globalization.CultureInfo.GetCultureInfo("de-DE"))
        Else
            ' "0.#" shows E12 values as "4,7" or "39" with no trailing zero.
            GetAZ.Wert = Zahl.ToString("0.#", Globalization.CultureInfo.GetCultureInfo("de-DE"))
        End If
    End Function

    ''' <summary>
    ''' The nearest value of the E12 series, scaled to the decade of wert.
    ''' </summary>
    Private Function GetStdWert(ByVal wert As Double) As Double
        Dim E12() As Double = {1.0, 1.2, 1.5, 1.8, 2.2, 2.7, 3.3, 3.9, 4.7, 5.6, 6.8, 8.2, 10.0}
        Dim Dekade, Naechster As Double

        ' Non-positive inputs, such as a negative capacitance after offset subtraction, return 0.
        If wert <= 0 Then Return 0
        Dekade = 10 ^ Math.Floor(Math.Log10(wert))
        Naechster = E12(0)
        For Each Std As Double In E12
            ' Distance is linear within the decade, and the strict comparison keeps the earlier
            ' entry on a tie. Example: 36.03 gives decade 10 and 3.603, and 3.9 (0.297 away) beats
            ' 3.3 (0.303), so 39 is returned. The 10.0 entry lets 9.6 round up to the next decade.
            If Math.Abs(wert / Dekade - Std) < Math.Abs(wert / Dekade - Naechster) Then Naechster = Std
        Next
        Return Naechster * Dekade
    End Function

End Class
