' Stand-in for the PICMax measuring board, a device that is not to be had here. It makes the
' serial port as a pseudo-terminal pair with socat, "COM0" in the folder it is started from, and
' answers the program's requests. Every answer is computed from the request and from the part
' that the part file describes; the file is read again on each request, so a run can swap parts.
'
' Part file (default part.txt beside COM0), one "key=value" a line:
'   device=echo        another device: every byte comes back unchanged
'   device=none        no device: nothing answers
'   R=4700             resistor, ohms (R/Cg-Messung)
'   C=1e-6             capacitor, farads (R/Cg-Messung and the LC extension)
'   L=1e-5             inductor, henries (LC extension); 0 is a short
'   lc=L|C|D           the LC extension's switch; without it no period is valid
'   capdiode=C0,C12    capacitance diode, farads at 0 V and 12 V
'   led=Vf,I           LED forward voltage (V) and current (A)
'   diode=Vf,Vr        diode forward and breakdown voltage (V)
'   f=1000             frequency at the F extension, Hz
'   pulse=0.001        single pulse length, s
'   shots=0.001,0.002  chrono flight times, s, each answered once
'   lis3dh=x,y,z       LIS3DH at I2C 0x30 with these axis readings
'   card=folder        SD card whose files are those of the folder
'   ttest=kind,p1,p2[,p3][,value]  part on the transistor tester (see Tester.vb)
Imports System.Diagnostics
Imports System.Threading

Module Board
    Private port, reply As FileStream
    Private partFile As String
    Private part As New Dictionary(Of String, String)
    Private ReadOnly i2c As New Dictionary(Of Integer, Byte())
    Private ReadOnly clusters As New Dictionary(Of Long, Byte())
    Private shotList As String = ""
    Private shotsUsed As Integer

    ' The LC extension's own tank, the program's calibration defaults.
    Private Const C0c As Double = 0.00000000086689, L0c As Double = 0.00004281, CKc As Double = 0.00000000091404
    Private Const C0l As Double = 0.00000000075382, Ls0l As Double = 0.00004648, Lp0l As Double = 0.014314, CKl As Double = 0.000000000875
    Private Const C0do As Double = 0.00000000091727, L0do As Double = 0.00003956, CKdo As Double = 0.00000000100954
    Private Const C0dm As Double = 0.00000000091911, L0dm As Double = 0.0000393, CKdm As Double = 0.00000000101307

    Sub Main(args() As String)
        partFile = Path.GetFullPath(If(args.Length > 0, args(0), "part.txt"))
        Dim boardEnd As String = Path.Combine(Path.GetTempPath(), "PICMaxBoard-" & Process.GetCurrentProcess().Id)
        Dim socat As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=COM0 pty,raw,echo=0,link=" & boardEnd) With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not socat.HasExited Then socat.Kill()
        While Not File.Exists(boardEnd) Or Not File.Exists("COM0")
            Thread.Sleep(50)
        End While
        port = New FileStream(boardEnd, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        reply = New FileStream(boardEnd, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Console.WriteLine("PICMax board on COM0, part file " & partFile)
        Do
            Dim request As Byte = ReadByte()
            Console.WriteLine(request.ToString("X2"))
            ReadPart()
            If Value("device") = "echo" Then
                Send(request)
            ElseIf Value("device") <> "none" Then
                Answer(request)
            End If
        Loop
    End Sub

    Private Sub Answer(request As Byte)
        Select Case request
            Case &HEC : Send(151)                                   ' reset
            Case &HE9, &HEB                                         ' I2C init, SD init
            Case &HFD : Send(I2CRead(ReadByte(), ReadByte()))
            Case &HFC : I2CWrite(ReadByte(), ReadByte(), ReadByte())
            Case &H0 : SendCsd()
            Case &HE7 : Send(Cluster(ReadLong(4)))
            Case &HE6 : ClusterWrite()
            Case &HE5 : SendCardFile(ReadLong(2))
            Case &HFB : SendTime(If(Has("f"), 2 / Number("f"), -1))
            Case &HF7 To &HFA : SendTime(LcPeriod(request))
            Case &HF3 To &HF6 : Pulse(request)
            Case &HED, &HEE, &HEF, &HF0 : SendWord(ResistorRaw(&HF0 - request), True)
            Case &HF2 : SendWord(CapacitorCount(), False)
            Case &HF1 : Led()
            Case &HE8 : DiodeTest(ReadByte())
            Case &HEA : Send(Tester.Measure(ReadByte(), ReadByte(), ReadByte(), Value("ttest"), Memory(94)(0), Memory(94)(&H40)))
        End Select
    End Sub

    ' ---- port and part file ----
    Private Function ReadByte() As Byte
        Dim b As Integer = port.ReadByte()
        If b < 0 Then Throw New EndOfStreamException()
        Return CByte(b)
    End Function

    Private Function ReadLong(count As Integer) As Long
        Dim n As Long = 0
        For i As Integer = 1 To count
            n = n * 256 + ReadByte()
        Next
        Return n
    End Function

    Private Sub Send(ParamArray data() As Byte)
        reply.Write(data, 0, data.Length)
        reply.Flush()
    End Sub

    Private Sub SendWord(n As Integer, highFirst As Boolean)
        If highFirst Then Send(CByte(n >> 8), CByte(n And 255)) Else Send(CByte(n And 255), CByte(n >> 8))
    End Sub

    Private Sub ReadPart()
        part.Clear()
        If Not File.Exists(partFile) Then Return
        For Each line As String In File.ReadAllLines(partFile)
            Dim eq As Integer = line.IndexOf("="c)
            If eq > 0 And Not line.StartsWith("#") Then part(line.Substring(0, eq).Trim()) = line.Substring(eq + 1).Trim()
        Next
    End Sub

    Private Function Has(key As String) As Boolean
        Return part.ContainsKey(key)
    End Function

    Private Function Value(key As String) As String
        Return If(Has(key), part(key), "")
    End Function

    Private Function Number(key As String, Optional index As Integer = 0) As Double
        Return Double.Parse(Value(key).Split(","c)(index), Globalization.CultureInfo.InvariantCulture)
    End Function

    ' ---- I2C: a 256-byte memory per address, the LIS3DH at 0x30 ----
    Private Function Memory(address As Byte) As Byte()
        If Not i2c.ContainsKey(address) Then i2c(address) = New Byte(255) {}
        Return i2c(address)
    End Function

    Private Function I2CRead(address As Byte, register As Byte) As Byte
        If address = &H30 And Has("lis3dh") Then
            If register = &HF Then Return &H33
            If register >= &H28 And register <= &H2D Then
                Dim axis As Integer = CInt(Number("lis3dh", (register - &H28) \ 2)) And &HFFFF
                Return CByte(If(register Mod 2 = 0, axis And 255, axis >> 8))
            End If
        End If
        Return Memory(address)(register)
    End Function

    Private Sub I2CWrite(address As Byte, register As Byte, data As Byte)
        Memory(address)(register) = data
    End Sub

    ' ---- SD card ----
    Private Function CardFiles() As String()
        If Not Has("card") OrElse Not Directory.Exists(Value("card")) Then Return New String() {}
        Dim files() As String = Directory.GetFiles(Value("card"))
        Array.Sort(files, StringComparer.Ordinal)
        Return files
    End Function

    ' CSD version 2.0: the capacity in units of 512 KiB, less one, and a CRC7 over the first 15 bytes.
    Private Sub SendCsd()
        Dim csd() As Byte = {&H40, &HE, 0, &H32, &H5B, &H59, 0, 0, 0, 0, &H7F, &H80, &HA, &H40, 0, 0, 0}
        If Has("card") Then
            Dim size As Long = CardFiles().Sum(Function(f) New FileInfo(f).Length)
            Dim cSize As Long = Math.Max(1, (size + 524287) \ 524288) - 1
            csd(7) = CByte((cSize >> 16) And &H3F)
            csd(8) = CByte((cSize >> 8) And 255)
            csd(9) = CByte(cSize And 255)
            Dim crc As Integer = 0
            For i As Integer = 0 To 14
                For bit As Integer = 7 To 0 Step -1
                    Dim feedback As Integer = ((crc >> 6) Xor (csd(i) >> bit)) And 1
                    crc = ((crc << 1) And &H7F) Xor (feedback * &H9)
                Next
            Next
            csd(15) = CByte((crc << 1) Or 1)
            csd(16) = 1
        End If
        Send(csd)
    End Sub

    Private Function Cluster(number As Long) As Byte()
        If clusters.ContainsKey(number) Then Return clusters(number)
        Return New Byte(511) {}
    End Function

    Private Sub ClusterWrite()
        Dim number As Long = ReadLong(4)
        Dim data(511) As Byte
        For i As Integer = 0 To 511
            data(i) = ReadByte()
        Next
        If Has("card") Then clusters(number) = data
        Send(CByte(If(Has("card"), 1, 0)))
    End Sub

    Private Sub SendCardFile(number As Long)
        Dim files() As String = CardFiles()
        If number >= files.Length Then
            Send(255, 255, 255, 255)
            Return
        End If
        Dim data() As Byte = File.ReadAllBytes(files(CInt(number)))
        Send(CByte(data.Length >> 24), CByte((data.Length >> 16) And 255), CByte((data.Length >> 8) And 255), CByte(data.Length And 255))
        Send(data)
    End Sub

    ' ---- time measurements: status byte, then picoseconds in 5 bytes, high byte first ----
    Private Sub SendTime(seconds As Double)
        Dim ps As Long = CLng(seconds * 1000000000000.0)
        If seconds < 0 Or ps >= (1L << 40) Then
            Send(0, 0, 0, 0, 0, 0)
        Else
            Send(1, CByte(ps >> 32), CByte((ps >> 24) And 255), CByte((ps >> 16) And 255), CByte((ps >> 8) And 255), CByte(ps And 255))
        End If
    End Sub

    ' 250 standard, 249 with Ck, 248 at 12 V, 247 at 12 V with Ck.
    Private Function LcPeriod(request As Byte) As Double
        Dim withCk As Boolean = (request = 249 Or request = 247)
        Dim L, C As Double
        Select Case Value("lc")
            Case "L"
                Dim part As Double = If(Has("L"), Number("L"), Double.PositiveInfinity)
                L = Ls0l + If(Double.IsInfinity(part), Lp0l, part * Lp0l / (part + Lp0l))
                C = C0l + If(withCk, CKl, 0)
            Case "C"
                L = L0c
                C = C0c + If(Has("C"), Number("C"), 0) + If(withCk, CKc, 0)
            Case "D"
                Dim at12V As Boolean = request < 249
                L = If(at12V, L0dm, L0do)
                C = If(at12V, C0dm, C0do) + If(Has("capdiode"), Number("capdiode", If(at12V, 1, 0)), 0) + If(withCk, If(at12V, CKdm, CKdo), 0)
            Case Else
                Return -1
        End Select
        Return 2 * Math.PI * Math.Sqrt(L * C)
    End Function

    ' 246/244 count in 0.4 us steps, 245/243 in 3.2 us steps, 16 bits each. With no pulse (or no
    ' shot left) the board waits until a 0 byte ends the wait.
    Private Sub Pulse(request As Byte)
        Dim length As Double = -1
        If request = &HF6 And Has("shots") Then
            If Value("shots") <> shotList Then
                shotList = Value("shots")
                shotsUsed = 0
            End If
            If shotsUsed < shotList.Split(","c).Length Then
                length = Number("shots", shotsUsed)
                shotsUsed += 1
            End If
        ElseIf Has("pulse") Then
            length = Number("pulse")
        End If
        If length < 0 Then
            Do Until ReadByte() = 0
            Loop
            SendTime(-1)
            Return
        End If
        Dim stepSize As Double = If(request = &HF6 Or request = &HF4, 0.0000004, 0.0000032)
        Dim ticks As Long = CLng(Math.Round(length / stepSize))
        SendTime(If(ticks > 65535, -1, ticks * stepSize))
    End Sub

    ' ---- R/Cg extension ----
    ' The raw value of range 0 to 3 for the resistor, the inverse of the program's conversion.
    Private Function ResistorRaw(range As Integer) As Integer
        If Not Has("R") Then Return 1023
        Dim r As Double = Number("R")
        Dim raw As Double
        Select Case range
            Case 0
                raw = If(r <= 0.00417 * 39 + 0.02692, (r - 0.02692) / 0.00417, (r - 0.00184) / 0.00525)
            Case 1
                raw = If(r <= 0.13778 * 365 - 5.30828, (r + 5.30828) / 0.13778, (r + 10.85241) / 0.15294)
            Case 2
                raw = If(r <= 4.26096 * 164 - 37.18813, (r + 37.18813) / 4.26096, 2018 * r / (7800 + r))
            Case Else
                If r <= 238.17999 * 100 - 1421.03425 Then
                    raw = (r + 1421.03425) / 238.17999
                ElseIf r <= 217143.0 * 876 / (1030 - 876) Then
                    raw = 1030 * r / (217143 + r)
                Else
                    raw = (r + 29742105) / 35526.316
                End If
        End Select
        Return CInt(Math.Max(0, Math.Min(1023, Math.Round(raw))))
    End Function

    ' Charge counts of the capacitor; 0 when there is none or it is past the counter.
    Private Function CapacitorCount() As Integer
        If Not Has("C") Then Return 0
        Dim count As Double = Math.Round((Number("C") * 1000000.0 + 0.1193013529) / 0.0036201071)
        Return CInt(If(count > 65535, 0, count))
    End Function

    ' Two 10-bit readings of 5 V full scale, high byte first: the LED's voltage, then the voltage
    ' before its 200 ohm series resistor.
    Private Sub Led()
        Dim vf As Double = If(Has("led"), Number("led", 0), 5)
        Dim amps As Double = If(Has("led"), Number("led", 1), 0)
        Dim u1 As Integer = CInt(Math.Round((vf + 0.02) / 0.988 * 1024 / 5))
        Dim u2 As Integer = u1 + CInt(Math.Round((amps * 1000 - 0.222) / 1.002 * 204800 / 5000))
        SendWord(Math.Min(1023, u1), True)
        SendWord(Math.Max(0, Math.Min(1023, u2)), True)
    End Sub

    ' Forward and reverse voltage pairs, 43.09 V full scale; the source gives 15 V (range 1) or
    ' 38.5 V (range 0), and an open part reads the source voltage.
    Private Sub DiodeTest(range As Byte)
        Dim source As Double = If(range = 1, 15.0, 38.5)
        Dim vf As Double = If(Has("diode"), Math.Min(source, Number("diode", 0)), source)
        Dim vr As Double = If(Has("diode"), Math.Min(source, Number("diode", 1)), source)
        SendWord(CInt(Math.Round(vf / 43.09 * 1023)), True)
        SendWord(0, True)
        SendWord(CInt(Math.Round(vr / 43.09 * 1023)), True)
        SendWord(0, True)
    End Sub
End Module
