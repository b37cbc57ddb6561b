' Part of the PICMax board stand-in: the transistor tester extension. Pins 1 to 6 are wired as
' the request's address and poti bytes say, the part of the part file ("ttest=kind,pins...")
' sits between them, and the node voltages are solved for; each selected channel answers its
' pin's voltage, 0 to 255 for 0 to 5 V.
'   ttest=R,a,b,ohms   ttest=D,anode,cathode   ttest=NPN|PNP,b,c,e   ttest=NMOS|PMOS,g,d,s
Module Tester
    Private Const Vf As Double = 0.65, Rd As Double = 10, HFE As Double = 200, Rsat As Double = 20
    Private Const Vth As Double = 2.0, K As Double = 0.05

    ' Each pin: a Thevenin source (voltage, conductance); a 10 MOhm leak to ground keeps a free pin defined.
    Private ReadOnly srcV(8), srcG(8) As Double

    ' address = (Rl pin - 1) + (Rh pin - 1) * 8 + 64 when the Rl pin goes to 5 V; pin 8 is none.
    ' poti byte: low nibble the pin put to ground, high nibble the pin put to 5 V.
    ' The Rh pin is fed by the digital poti at I2C 94: its control register says whether the upper
    ' part goes to 5 V, the lower part to ground, or both as a divider, each with 2200 ohm in series.
    Function Measure(address As Byte, potiByte As Byte, mask As Byte, part As String, wiper As Byte, control As Byte) As Byte()
        For pin As Integer = 0 To 8
            srcV(pin) = 0 : srcG(pin) = 0.0000001
        Next
        Dim rl As Integer = (address And 7) + 1, rh As Integer = ((address >> 3) And 7) + 1
        Dim upper As Double = 50000.0 * wiper / 128, lower As Double = 50000 - upper
        Select Case control And 5
            Case 1 : Connect(rh, 5, 2200 + upper)
            Case 4 : Connect(rh, 0, 2200 + lower)
            Case 5 : Connect(rh, 5 * lower / 50000, 2200 + upper * lower / 50000)
        End Select
        Connect(rl, If((address And 64) <> 0, 5, 0), 470)
        Connect(potiByte And 15, 0, 0.001)
        Connect(potiByte >> 4, 5, 0.001)

        Dim v(8) As Double, limit As Double = 0.3
        Dim p() As String = part.Split(","c)
        ' Newton's method on the six pin voltages, the Jacobian by small differences. The step
        ' limit shrinks each round, so that a step can't swing back and forth across a bend for good.
        For iteration As Integer = 1 To 200
            Dim f(5), j(5, 6) As Double
            For n As Integer = 1 To 6
                f(n - 1) = Balance(p, v, n)
            Next
            For m As Integer = 1 To 6
                v(m) += 0.000001
                For n As Integer = 1 To 6
                    j(n - 1, m - 1) = (Balance(p, v, n) - f(n - 1)) / 0.000001
                Next
                v(m) -= 0.000001
            Next
            For n As Integer = 0 To 5
                j(n, 6) = -f(n)
            Next
            Dim d() As Double = Solve(j)
            If d.Max(Function(x) Math.Abs(x)) < 0.0000001 Then Exit For
            For n As Integer = 1 To 6
                v(n) += Math.Max(-limit, Math.Min(limit, d(n - 1)))
            Next
            limit *= 0.98
        Next

        Dim result As New List(Of Byte)
        For pin As Integer = 0 To 7
            If (mask And (1 << pin)) <> 0 Then result.Add(CByte(Math.Max(0, Math.Min(255, Math.Round(v(pin) * 255 / 5)))))
        Next
        Return result.ToArray()
    End Function

    ' The current that leaves pin n: into its source and into the part.
    Private Function Balance(p() As String, v() As Double, n As Integer) As Double
        Return (v(n) - srcV(n)) * srcG(n) + PartCurrent(p, v, n)
    End Function

    ' Gaussian elimination with pivoting on the 6 x 7 augmented matrix.
    Private Function Solve(a(,) As Double) As Double()
        For col As Integer = 0 To 5
            Dim best As Integer = col
            For r As Integer = col + 1 To 5
                If Math.Abs(a(r, col)) > Math.Abs(a(best, col)) Then best = r
            Next
            For c As Integer = 0 To 6
                Dim t As Double = a(col, c) : a(col, c) = a(best, c) : a(best, c) = t
            Next
            For r As Integer = 0 To 5
                If r <> col Then
                    Dim factor As Double = a(r, col) / a(col, col)
                    For c As Integer = col To 6
                        a(r, c) -= factor * a(col, c)
                    Next
                End If
            Next
        Next
        Dim x(5) As Double
        For r As Integer = 0 To 5
            x(r) = a(r, 6) / a(r, r)
        Next
        Return x
    End Function

    Private Sub Connect(pin As Integer, volts As Double, ohms As Double)
        If pin < 1 Or pin > 6 Then Return
        srcV(pin) = volts
        srcG(pin) = 1 / ohms
    End Sub

    ' max(0, x), rounded over the width w so that Newton's method finds its way.
    Private Function Soft(x As Double, w As Double) As Double
        Return If(x > 30 * w, x, w * Math.Log(1 + Math.Exp(x / w)))
    End Function

    Private Function Diode(v As Double) As Double
        Return Soft(v - Vf, 0.026) / Rd
    End Function

    ' The current that flows from pin n into the part.
    Private Function PartCurrent(p() As String, v() As Double, n As Integer) As Double
        If p.Length < 3 Then Return 0
        Dim a As Integer = CInt(p(1)), b As Integer = CInt(p(2)), c As Integer = If(p.Length > 3, CInt(p(3)), 0)
        Dim ia, ib, ic As Double
        Select Case p(0)
            Case "R"
                ia = (v(a) - v(b)) / Double.Parse(p(3), Globalization.CultureInfo.InvariantCulture)
                ib = -ia
                c = 0
            Case "D"
                ia = Diode(v(a) - v(b))
                ib = -ia
            Case "NPN", "PNP"
                Dim s As Double = If(p(0) = "NPN", 1, -1)
                Dim baseE As Double = Diode(s * (v(a) - v(c))), baseC As Double = Diode(s * (v(a) - v(b)))
                Dim coll As Double = HFE * baseE - Soft(HFE * baseE - Soft(s * (v(b) - v(c)), 0.026) / Rsat, 0.00001)
                ia = s * (baseE + baseC)
                ib = s * (coll - baseC)
                ic = -ia - ib
            Case "NMOS", "PMOS"
                Dim s As Double = If(p(0) = "NMOS", 1, -1)
                Dim drive As Double = Soft(s * (v(a) - v(c)) - Vth, 0.026)
                Dim full As Double = K * drive * drive
                ib = s * (full - Soft(full - Soft(s * (v(b) - v(c)), 0.026) / Rsat, 0.00001) - Diode(s * (v(c) - v(b))))
                ic = -ib
        End Select
        If n = a Then Return ia
        If n = b Then Return ib
        If n = c Then Return ic
        Return 0
    End Function
End Module
