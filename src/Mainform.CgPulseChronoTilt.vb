' Runs the measurements of a serially connected instrument and shows their results: capacitance,
' diode voltage and current, pulse time, projectile speed and energy, and tilt axes read from an
' accelerometer over I2C. Serial measurements share one pattern: set MSComm1.RThreshold to the
' reply length, write a one-byte command, wait for the shared received flag, clear it, then decode
' the bytes in Inputstr. Results are AnzeigeWert pairs whose Einheit is a prefix placed in front
' of the base unit letter on the labels. The chronograph and tilt buttons both switch the same
' Timer1. The file also converts logged binary tilt data to CSV and sets up the transistor test
' views on the matrix and graph forms.
Imports PICMax.Declarations

Partial Friend Class Mainform
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sends the capacitance command, decodes the two-byte reply into farads, and fills both result
    ''' label pairs, optionally adding the value to the protocol.
    ''' </summary>
    Private Sub CgMessAnz()
        Dim Normwert As AnzeigeWert
        Dim Kapa As AnzeigeWert
        Dim Kapawert As Double
        Dim myInt As Integer

        ' The capacitance reply is two bytes, so the receive threshold must match before the
        ' command byte goes out.
        MSComm1.RThreshold = 2
        MSComm1.Output = Chr(&HF2)  ' Msg 242 Kapa

        ' This blocks while still pumping messages until received turns true. The flag is cleared
        ' straight after, so the next request waits for its own reply. If no reply ever comes,
        ' this loop ends only when the connection is dropped.
        Do Until received Or Not connected
            Application.DoEvents()
        Loop
        If Not received Then Exit Sub
        received = False

        ' The reply is low byte first: bytes &H10 then &H01 give 1*256 + 16 = 272 counts.
        myInt = Asc(Mid(Inputstr, 2, 1)) * 256 + Asc(Mid(Inputstr, 1, 1))
        ' A count of zero is shown as above range on both displays, and 0 is what reaches the
        ' protocol.
        If myInt = 0 Then
            Kapa.Wert = "> 260"
            Kapa.Einheit = "u"
            Normwert.Wert = "> 260"
            Normwert.Einheit = "u"
            Kapawert = 0
        Else
            ' The cut at 60 fits the calibration below: 60 counts give about 0.098 microfarads,
            ' just under the 100 n shown.
            If myInt < 60 Then
                Kapa.Wert = "< 100"
                Kapa.Einheit = "n"
                Normwert.Wert = "< 100"
                Normwert.Einheit = "n"
                Kapawert = 0
            Else
                ' Linear calibration in microfarads, then scaled to farads. Example: 1000 counts
                ' give 3.6201071 - 0.1193013529 = 3.5008 microfarads, so 3.5008e-6 F.
                Kapawert = myInt * 0.0036201071 - 0.1193013529
                Kapawert *= 0.000001
                Kapa = GetAZ(Kapawert, True)
                ' The second display passes the same farad value through GetStdWert and formats it
                ' with GetAZ's second argument set to False.
                Normwert = GetAZ(GetStdWert(Kapawert), False)
            End If
        End If

        L_RCWert1.Text = Kapa.Wert
        L_RCEinh1.Text = Kapa.Einheit & "F"
        L_RCWert2.Text = Normwert.Wert
        L_RCEinh2.Text = Normwert.Einheit & "F"
        ' The protocol gets farads even for out-of-range readings, where the value is 0.
        If Ck_RCProt.Checked = True Then
            MakeProtokoll(Kapawert, 0.00000001, "C")
        End If
    End Sub


    ''' <summary>
    ''' Sends the diode tester command and turns the four-byte reply into a voltage and a current in
    ''' milliamps. Unlike CgMessAnz, it writes no protocol entry.
    ''' </summary>
    Private Sub LEDMessAnz()
        Dim Strom As AnzeigeWert
        Dim Spannung As AnzeigeWert
        Dim Strom_num As Double
        Dim Spannung_num As Double
        Dim myInt1, myInt2 As Integer

        ' Four reply bytes: two counts of two bytes each.
        MSComm1.RThreshold = 4

        MSComm1.Output = Chr(&HF1)  ' Msg 241 Strom/Spannung Diodentester

        ' DoEvents lets other click and timer handlers run while this waits, so a second
        ' measurement can start in the middle of this one.
        Do Until received Or Not connected
            Application.DoEvents()
        Loop
        If Not received Then Exit Sub
        received = False

        ' Here each count is high byte first, the reverse of the capacitance reply.
        myInt1 = Asc(Mid(Inputstr, 1, 1)) * 256 + Asc(Mid(Inputstr, 2, 1))
        myInt2 = Asc(Mid(Inputstr, 3, 1)) * 256 + Asc(Mid(Inputstr, 4, 1))

        ' A count is scaled as a fraction of 1024 steps over 5 V, then corrected. Example: 400
        ' counts give 1.953 V, then 1.953 * 0.988 - 0.02 = 1.91 V.
        Spannung_num = myInt1 * 5 / 1024

        Spannung_num = Spannung_num * 0.988 - 0.02
        ' The current comes from the difference of the two counts. Example: 600 and 400 give 200 *
        ' 5 / 204800 * 1000 = 4.883, corrected to 5.11, shown as 5.1 mA. If the second count is
        ' smaller, the result is negative.
        Strom_num = (myInt2 - myInt1) * 5 / 204800 * 1000
        Strom_num = Strom_num * 1.002 + 0.222

        Spannung.Wert = Spannung_num.ToString("F2")
        Spannung.Einheit = ""

        Strom.Wert = Strom_num.ToString("F1")
        Strom.Einheit = "m"

        L_RCWert1.Text = Spannung.Wert
        L_RCEinh1.Text = Spannung.Einheit & "V"
        L_RCWert2.Text = Strom.Wert
        L_RCEinh2.Text = Strom.Einheit & "A"

    End Sub


    ''' <summary>
    ''' The caption doubles as state. With "Trigger" a measurement runs and the caption changes for
    ''' its length; with any other caption the click only writes a zero byte to the port.
    ''' </summary>
    Private Sub B_PulsExec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_PulsExec.Click
        Dim Messung As MessWert

        If connected = True Then
            If B_PulsExec.Text = "Trigger" Then
                B_PulsExec.Text = "Abbruch"
                L_Status.Text = "Waiting"
                ' Repaints the changed caption and status before the measurement call takes over
                ' the thread.
                Application.DoEvents()

                ' If nothing matches, Messung keeps its default value when passed to calcT.
                If C_Puls.Text = PULSPOS1U Then
                    ' Each pulse option maps to one command code from &HF6 down to &HF3.
                    Messung = GetTMessung(&HF6) ' Msg 246  Time
                ElseIf C_Puls.Text = PULSPOS3U Then
                    Messung = GetTMessung(&HF5) ' Msg 245  Time
                ElseIf C_Puls.Text = PULSNEG1U Then
                    Messung = GetTMessung(&HF4) ' Msg 244  Time
                ElseIf C_Puls.Text = PULSNEG3U Then
                    Messung = GetTMessung(&HF3) ' Msg 243  Time
                Else
                End If
                calcT(Messung)

                B_PulsExec.Text = "Trigger"
                L_Status.Text = "Idle"

            Else
                MSComm1.Output = Chr(&H0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows a pulse time in seconds, or "+++,+" with a bare "s" when the measurement is not OK.
    ''' </summary>
    Private Sub calcT(ByVal messung As MessWert)
        Dim Messwert2 As AnzeigeWert

        If messung.OK = False Then
            Messwert2.Wert = "+++,+"
            Messwert2.Einheit = ""
        Else
            Messwert2 = GetAZ(messung.Zeit, True)
        End If
        L_PulsWert.Text = Messwert2.Wert
        L_PulsEinh.Text = Messwert2.Einheit & "s"
    End Sub

    ''' <summary>
    ''' Switches Timer1 on or off by the caption. Timer1 is the same timer the tilt button uses, so
    ''' starting one mode while the other runs affects both.
    ''' </summary>
    Private Sub B_ChrStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_ChrStart.Click
        If B_ChrStart.Text = "Start" Then
            B_ChrStart.Text = "Stop"
            L_Status.Text = "Chrono Waiting"
            Timer1.Enabled = True

        Else
            B_ChrStart.Text = "Start"
            Timer1.Enabled = False
            ' Stopping also writes the same zero byte that the pulse button sends while a
            ' measurement is pending.
            MSComm1.Output = Chr(&H0)
            L_Status.Text = "Idle"
        End If
    End Sub


    Private Sub B_ChrClr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_ChrClr.Click
        List_Chr.Rows.Clear()
    End Sub


    ''' <summary>
    ''' Takes one chronograph time with the same command code as the first pulse option, then
    ''' derives speed and energy from it. Does nothing while disconnected.
    ''' </summary>
    Private Sub Ch_Anzeigeupdate()
        Dim Messung As MessWert

        If connected = True Then
            L_Status.Text = "Chrono Waiting"
            Application.DoEvents()
            Messung = GetTMessung(&HF6) ' Msg 246  Time
            calcVE(Messung)
            L_Status.Text = "Idle"
        End If
    End Sub

    ''' <summary>
    ''' Turns a time in seconds into speed and kinetic energy using the distance in N_ChrS and the
    ''' mass in N_ChrM. Readings in range are logged to List_Chr.
    ''' </summary>
    Private Sub calcVE(ByVal messung As MessWert)
        Dim messwert_V As AnzeigeWert
        Dim messwert_E As AnzeigeWert
        Dim Speed As Double
        Dim Energy As Double

        If messung.OK = False Then
            messwert_V.Wert = "---,-"
            messwert_V.Einheit = ""
            messwert_E.Wert = "---,-"
            messwert_E.Einheit = ""
        Else
            ' A time of zero or less takes the dash branch below, so the division never sees zero.
            If messung.Zeit > 0 Then
                ' N_ChrS / 1000 over seconds gives m/s. Example: 100 and 0.001 s give 0.1 / 0.001
                ' = 100 m/s.
                Speed = N_ChrS.Value / 1000 / messung.Zeit
                messwert_V = GetAZ(Speed, True)

                ' Mass is N_ChrM / 1000000 in 0.5*m*v². Example: 200 and 100 m/s give 0.5 * 0.0002
                ' * 10000 = 1 J.
                Energy = 0.5 * N_ChrM.Value / 1000000 * Speed * Speed
                messwert_E = GetAZ(Energy, True)

                ' Only speeds strictly between 50 and 150 m/s are added to the list; every valid
                ' reading still updates the labels.
                If Speed > 50 And Speed < 150 Then
                    List_Chr.Rows.Add(C_Chr.Text, messwert_V.Wert, messwert_E.Wert)
                End If
            Else
                messwert_V.Wert = "---,-"
                messwert_V.Einheit = ""
                messwert_E.Wert = "---,-"
                messwert_E.Einheit = ""
            End If
        End If
        L_ChrVWert.Text = messwert_V.Wert
        L_ChrVEinh.Text = messwert_V.Einheit & "m/s"

        L_ChrEWert.Text = messwert_E.Wert
        L_ChrEEinh.Text = messwert_E.Einheit & "J"
    End Sub

    ''' <summary>
    ''' Loads the mass for the chosen entry. CHRWGT needs an element at every index the list can
    ''' report, and the value must lie within N_ChrM's Minimum..Maximum.
    ''' </summary>
    Private Sub C_Chr_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles C_Chr.SelectedIndexChanged
        N_ChrM.Value = CHRWGT(C_Chr.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Starts polling only after LIS3DH_Init succeeds. Both start and stop are ignored while
    ''' disconnected.
    ''' </summary>
    Private Sub B_Neig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_Neig.Click
        If connected = True Then
            If B_Neig.Text = NEIGSTART Then
                If LIS3DH_Init() = True Then
                    Timer1.Enabled = True
                    B_Neig.Text = NEIGSTOP
                End If

            Else
                Timer1.Enabled = False
                B_Neig.Text = NEIGSTART
            End If
        End If
    End Sub

    Private Sub Neig_AnzeigeUpdate()
        Dim byte0 As Byte
        Dim byte1 As Byte
        Dim byte2 As Byte
        Dim byte3 As Byte
        Dim byte4 As Byte
        Dim byte5 As Byte

        If connected = True Then
            ' &H30 is the same device address that LIS3DH_Init checks and configures.
            byte0 = I2C_ByteRead(&H30, &H28)
            byte1 = I2C_ByteRead(&H30, &H29)

            byte2 = I2C_ByteRead(&H30, &H2A)
            byte3 = I2C_ByteRead(&H30, &H2B)

            byte4 = I2C_ByteRead(&H30, &H2C)
            byte5 = I2C_ByteRead(&H30, &H2D)



            ' Each axis is read low byte first from the register pairs &H28/29, &H2A/2B and
            ' &H2C/2D. This gives 0 to 65535 with no sign applied.
            ' TrackBar.Value throws if the value lies outside Minimum..Maximum, so each bar's
            ' range must cover what is assigned here.
            TB_NeigX.Value = byte1 * 256 + byte0

            TB_NeigY.Value = byte3 * 256 + byte2

            TB_NeigZ.Value = byte5 * 256 + byte4

        End If
    End Sub

    ''' <summary>
    ''' Returns True only if the ID check passes and both configuration writes read back unchanged.
    ''' Each result is also shown in L_Erg.
    ''' </summary>
    Private Function LIS3DH_Init() As Boolean
        Dim myByte As Byte

        ' Check ID
        myByte = I2C_ByteRead(&H30, 15)
        ' A wrong ID returns at once, before any register is written.
        If myByte <> 51 Then
            L_Erg.Text = "no LIS3DH"
            Return False
        Else
            ' The result is kept in the function name, so a failed check clears it and the next
            ' write is still attempted.
            LIS3DH_Init = True
            ' CTRL_REG1    Wert: ODR 10Hz, XYZ enabled
            I2C_ByteWrite(&H30, &H20, &H27)
            ' Check
            myByte = I2C_ByteRead(&H30, &H20)
            If myByte <> &H27 Then LIS3DH_Init = False

            ' CTRL_REG4    12Bit
            I2C_ByteWrite(&H30, &H23, &H28)
            ' Check
            myByte = I2C_ByteRead(&H30, 35)
            ' Register 35 is &H23, the same register written just above, given here in decimal.
            If myByte <> &H28 Then LIS3DH_Init = False

            If LIS3DH_Init = True Then
                L_Erg.Text = "Init OK"
            Else
                L_Erg.Text = "Init Fail"
            End If
        End If
    End Function

    ''' <summary>
    ''' Converts a chosen binary file of six-byte X/Y/Z records into a CSV file with the same name
    ''' next to it.
    ''' </summary>
    Private Sub B_NeigConv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_NeigConv.Click

        Dim myfile As String = ""
        Dim csvfile As String
        Dim Daten(6) As Byte
        Dim Anzahl As Long
        Dim Finfo As System.IO.FileInfo
        Dim FHD_R As System.IO.FileStream
        Dim BRD As System.IO.BinaryReader
        Dim FHD_W As System.IO.FileStream
        Dim SWD As System.IO.StreamWriter
        Dim X As Integer, Y As Integer, Z As Integer
        Dim IAnz As Integer

        ' ===== Dialogfenster für die Dateiauswahl definieren und öffnen =====
        With OpenFileDialog1
            .Filter = "dat-files (*.dat)|*.dat"
            .FilterIndex = 1
            .InitialDirectory = Application.StartupPath
            .Title = "dat-file in csv umwandeln"
            .FileName = ""
            If .ShowDialog = DialogResult.OK Then myfile = .FileName
        End With

        If myfile <> "" Then
            ' The last three characters are replaced: "log.dat" becomes "log.csv".
            csvfile = Mid(myfile, 1, Len(myfile) - 3) & "csv"
            ' Dat-Datei öffnen und CSV-Datei erstellen und öffnen

            Try
                Finfo = New System.IO.FileInfo(myfile)
                Anzahl = Finfo.Length
                FHD_R = New System.IO.FileStream(myfile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                BRD = New System.IO.BinaryReader(FHD_R)
                BRD.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
                ' FileMode.Create overwrites an existing CSV of that name.
                FHD_W = New System.IO.FileStream(csvfile, System.IO.FileMode.Create)
                SWD = New System.IO.StreamWriter(FHD_W)
                SWD.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
                SWD.WriteLine("X,Y,Z")

                ' Integer division ignores a partial record at the end: a 20-byte file gives 3
                ' rows, and the last 2 bytes are not read.
                For IAnz = 1 To CInt(Anzahl \ 6)
                    Daten = BRD.ReadBytes(6)
                    ' Each value is low byte first and unsigned, 0 to 65535, the same order the
                    ' tilt display uses.
                    X = Daten(0) + Daten(1) * 256
                    Y = Daten(2) + Daten(3) * 256
                    Z = Daten(4) + Daten(5) * 256
                    SWD.WriteLine(X.ToString & "," & Y.ToString & "," & Z.ToString)
                Next IAnz
                BRD.Close()
                FHD_R.Close()
                SWD.Close()
                FHD_W.Close()
                MsgBox("Erledigt", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Erfolg")
            Catch
                If FHD_R IsNot Nothing Then FHD_R.Close()
                If FHD_W IsNot Nothing Then FHD_W.Close()
                MsgBox("Datei nicht gefunden", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Dateifehler")
                Exit Sub
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Sets up the help text, pin labels and graph form for the chosen transistor test, or builds
    ''' the pin matrix form. An unmatched selection changes nothing.
    ''' </summary>
    Private Sub C_TTest_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles C_TTest.SelectedIndexChanged
        Dim index As Byte
        Dim row() As Object

        If C_TTest.Text = TTESTMATRIX Then

            L_TTest.Text = TTESTMATRIXHELP
            G_TTest.Visible = False
            L_TTest_1.Visible = False
            L_TTest_2.Visible = False
            L_TTest_3.Visible = False
            N_TTest_1.Visible = False
            N_TTest_2.Visible = False
            N_TTest_3.Visible = False
            F_TTestMatrix.List_Matrix.Rows.Clear()
            ' One row for each of pins 1 to 6, which the loop below addresses as rows 0 to 5.
            For index = 1 To 6
                row = New Object() {"", "", "", "", "", ""}
                F_TTestMatrix.List_Matrix.Rows.Add(row)
            Next
            For index = 0 To 5
                F_TTestMatrix.List_Matrix.Rows(index).HeaderCell.Value = (index + 1).ToString
                ' The diagonal cell is blackened: row 2 is headed "3" and its cell 2 is black, so
                ' a pin never pairs with itself.
                F_TTestMatrix.List_Matrix.Rows(index).Cells(index).Style.BackColor = Color.Black
            Next
            F_TTestMatrix.Show()
            F_TTestGraph.Hide()
        ElseIf C_TTest.Text = TTESTBIPOLK Then

            L_TTest.Text = TTESTBIPOLKHELP
            G_TTest.Visible = True
            R_TTest_Pol1.Text = "NPN"
            R_TTest_Pol2.Text = "PNP"
            L_TTest_1.Visible = True
            L_TTest_1.Text = "B"
            L_TTest_2.Visible = True
            L_TTest_2.Text = "C"
            L_TTest_3.Visible = True
            L_TTest_3.Text = "E"
            N_TTest_1.Visible = True
            N_TTest_2.Visible = True
            N_TTest_3.Visible = True
            If R_TTest_Pol1.Checked = True Then
                F_TTestGraph.P_Graph1.Image = My.Resources.npn_kol_Ue
                F_TTestGraph.P_Graph2.Image = My.Resources.npn_kol_hFE
            Else
                F_TTestGraph.P_Graph1.Image = My.Resources.pnp_kol_Ue
                F_TTestGraph.P_Graph2.Image = My.Resources.pnp_kol_hFE
            End If
            F_TTestGraph.L_Y1.Text = "Ue"
            F_TTestGraph.L_X1.Text = "Ub"
            F_TTestGraph.L_Y2.Text = "hFE"
            F_TTestGraph.L_X2.Text = "Ic"

            F_TTestGraph.L_Y1e.Text = "V"
            F_TTestGraph.L_X1e.Text = "V"
            F_TTestGraph.L_Y2e.Text = ""
            F_TTestGraph.L_X2e.Text = "mA"

            ' Index 1 entries go with the Graph1, L_X1 and L_Y1 labels set above, and index 2 with
            ' Graph2. Here X2 is 1000 alongside "mA".
            F_TTestGraph.AzScY(1) = 1.0
            F_TTestGraph.AzScX(1) = 1.0
            F_TTestGraph.AzScY(2) = 1.0
            F_TTestGraph.AzScX(2) = 1000.0

            F_TTestGraph.DgtsY(1) = "F1"
            F_TTestGraph.DgtsX(1) = "F1"
            F_TTestGraph.DgtsY(2) = "F0"
            F_TTestGraph.DgtsX(2) = "F2"

            F_TTestGraph.T_Y1.Text = ""
            F_TTestGraph.T_X1.Text = ""
            F_TTestGraph.T_Y2.Text = ""
            F_TTestGraph.T_X2.Text = ""

            F_TTestGraph.Show()
            F_TTestMatrix.Hide()

        ElseIf C_TTest.Text = TTESTBIPOLE Then
            L_TTest.Text = TTESTBIPOLEHELP
            G_TTest.Visible = True
            R_TTest_Pol1.Text = "NPN"
            R_TTest_Pol2.Text = "PNP"
            L_TTest_1.Visible = True
            L_TTest_1.Text = "B"
            L_TTest_2.Visible = True
            L_TTest_2.Text = "C"
            L_TTest_3.Visible = True
            L_TTest_3.Text = "E"
            N_TTest_1.Visible = True
            N_TTest_2.Visible = True
            N_TTest_3.Visible = True
            If R_TTest_Pol1.Checked = True Then
                F_TTestGraph.P_Graph1.Image = My.Resources.npn_emt_Ib
                F_TTestGraph.P_Graph2.Image = My.Resources.npn_emt_Uc
            Else
                F_TTestGraph.P_Graph1.Image = My.Resources.pnp_emt_Ib
                F_TTestGraph.P_Graph2.Image = My.Resources.pnp_emt_Uc
            End If
            F_TTestGraph.L_Y1.Text = "Ib"
            F_TTestGraph.L_X1.Text = "Ube"
            F_TTestGraph.L_Y2.Text = "Uc"
            F_TTestGraph.L_X2.Text = "Poti%"

            F_TTestGraph.L_Y1e.Text = "mA"
            F_TTestGraph.L_X1e.Text = "V"
            F_TTestGraph.L_Y2e.Text = "V"
            F_TTestGraph.L_X2e.Text = "%"

            ' A scale of 1000 on Y1 goes with the "mA" unit label, and 100 on X2 with "%".
            F_TTestGraph.AzScY(1) = 1000.0
            F_TTestGraph.AzScX(1) = 1.0
            F_TTestGraph.AzScY(2) = 1.0
            F_TTestGraph.AzScX(2) = 100.0

            F_TTestGraph.DgtsY(1) = "F3"
            F_TTestGraph.DgtsX(1) = "F2"
            F_TTestGraph.DgtsY(2) = "F1"
            F_TTestGraph.DgtsX(2) = "F0"

            F_TTestGraph.T_Y1.Text = ""
            F_TTestGraph.T_X1.Text = ""
            F_TTestGraph.T_Y2.Text = ""
            F_TTestGraph.T_X2.Text = ""
            F_TTestGraph.Show()
            F_TTestMatrix.Hide()

        ElseIf C_TTest.Text = TTESTMOSFET Then
            L_TTest.Text = TTESTMOSFETHELP
            G_TTest.Visible = True
            R_TTest_Pol1.Text = "n-Ch"
            R_TTest_Pol2.Text = "p-Ch"
            L_TTest_1.Visible = True
            L_TTest_1.Text = "G"
            L_TTest_2.Visible = True
            L_TTest_2.Text = "D"
            L_TTest_3.Visible = True
            L_TTest_3.Text = "S"
            N_TTest_1.Visible = True
            N_TTest_2.Visible = True
            N_TTest_3.Visible = True
            If R_TTest_Pol1.Checked = True Then
                F_TTestGraph.P_Graph1.Image = My.Resources.nFET_Id
                F_TTestGraph.P_Graph2.Image = My.Resources.nFET_rDS
            Else
                F_TTestGraph.P_Graph1.Image = My.Resources.pFET_Id
                F_TTestGraph.P_Graph2.Image = My.Resources.pFET_rDS
            End If
            F_TTestGraph.L_Y1.Text = "Id"
            F_TTestGraph.L_X1.Text = "Ugs"
            F_TTestGraph.L_Y2.Text = "rDS"
            F_TTestGraph.L_X2.Text = "Ugs"

            F_TTestGraph.L_Y1e.Text = "mA"
            F_TTestGraph.L_X1e.Text = "V"
            F_TTestGraph.L_Y2e.Text = "R"
            F_TTestGraph.L_X2e.Text = "V"

            F_TTestGraph.AzScY(1) = 1000.0
            F_TTestGraph.AzScX(1) = 1.0
            F_TTestGraph.AzScY(2) = 1.0
            F_TTestGraph.AzScX(2) = 1.0

            F_TTestGraph.DgtsY(1) = "F2"
            F_TTestGraph.DgtsX(1) = "F1"
            F_TTestGraph.DgtsY(2) = "F0"
            F_TTestGraph.DgtsX(2) = "F1"

            F_TTestGraph.T_Y1.Text = ""
            F_TTestGraph.T_X1.Text = ""
            F_TTestGraph.T_Y2.Text = ""
            F_TTestGraph.T_X2.Text = ""

            F_TTestGraph.Show()
            F_TTestMatrix.Hide()

        Else
        End If
    End Sub

    ''' <summary>
    ''' Must pick the same images as the matching branches of C_TTest_SelectedIndexChanged, so a
    ''' change to one must be made in both. CheckedChanged also fires when Pol1 is cleared, which
    ''' runs the Else branches.
    ''' </summary>
    Private Sub R_TTest_Pol1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles R_TTest_Pol1.CheckedChanged
        If C_TTest.Text = TTESTBIPOLK Then
            If R_TTest_Pol1.Checked = True Then
                F_TTestGraph.P_Graph1.Image = My.Resources.npn_kol_Ue
                F_TTestGraph.P_Graph2.Image = My.Resources.npn_kol_hFE
            Else
                F_TTestGraph.P_Graph1.Image = My.Resources.pnp_kol_Ue
                F_TTestGraph.P_Graph2.Image = My.Resources.pnp_kol_hFE
            End If
        ElseIf C_TTest.Text = TTESTBIPOLE Then
            If R_TTest_Pol1.Checked = True Then
                F_TTestGraph.P_Graph1.Image = My.Resources.npn_emt_Ib
                F_TTestGraph.P_Graph2.Image = My.Resources.npn_emt_Uc
            Else
                F_TTestGraph.P_Graph1.Image = My.Resources.pnp_emt_Ib
                F_TTestGraph.P_Graph2.Image = My.Resources.pnp_emt_Uc
            End If
        ElseIf C_TTest.Text = TTESTMOSFET Then
            If R_TTest_Pol1.Checked = True Then
                F_TTestGraph.P_Graph1.Image = My.Resources.nFET_Id
                F_TTestGraph.P_Graph2.Image = My.Resources.nFET_rDS
            Else
                F_TTestGraph.P_Graph1.Image = My.Resources.pFET_Id
                F_TTestGraph.P_Graph2.Image = My.Resources.pFET_rDS
            End If
        Else
        End If
    End Sub

End Class
