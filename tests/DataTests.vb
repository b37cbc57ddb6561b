''' <summary>
''' Drives the SD card, I2C, Dell and tilt sensor tabs of the shared main form against the board
''' process, and checks help texts, field visibility and file round trips. Each test body runs on
''' the UI thread through Run. The board's card, parts and sensor values come from the part file
''' that SetPart writes, and for the card also from a folder of seeded random files. Data leaves
''' through a PC file named with PcName and comes back in a second file, which is compared byte for
''' byte with Bytes rebuilt from the same seed.
''' </summary>
<Collection("Board")>
Public Class DataTests

    ''' <summary>
    ''' The same count and seed give the same bytes, so a test can rebuild the expected content, as
    ''' Bytes(600, 3) is rebuilt below, instead of keeping the written array.
    ''' </summary>
    Private Shared Function Bytes(count As Integer, seed As Integer) As Byte()
        Dim data(count - 1) As Byte
        Call New Random(seed).NextBytes(data)
        Return data
    End Function

    <Fact>
    Public Sub SdHelpFollowsTheSelection()
        Run(Sub()
                Tab(F.T_SDKarte)
                ' Index 2 shows the cluster help with the cluster number box, and index 4 shows
                ' the CSD help with the CSD text box; each switch swaps which of the two boxes is
                ' visible.
                F.C_SDKarte.SelectedIndex = 2
                Assert.Equal(PICMax.SDCLUSTLESENHELP, F.L_SDKarte.Text)
                Assert.True(F.N_SDClust.Visible)
                Assert.False(F.T_SDCSD.Visible)
                F.C_SDKarte.SelectedIndex = 4
                Assert.Equal(PICMax.SDCSDREGLESHELP, F.L_SDKarte.Text)
                Assert.False(F.N_SDClust.Visible)
                Assert.True(F.T_SDCSD.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub SdInitFilesClustersAndCsd()
        Dim card As String = Path.Combine(Folder, "card")
        Directory.CreateDirectory(card)
        ' Two card files of 30000 and 3 bytes, which a card read must yield in this order as sd_1
        ' and sd_2.
        File.WriteAllBytes(Path.Combine(card, "A.TXT"), Bytes(30000, 1))
        File.WriteAllBytes(Path.Combine(card, "B.LOG"), Bytes(3, 2))
        Run(Sub()
                Connect()
                Tab(F.T_SDKarte)
                SetPart("card=" & card)
                F.C_SDKarte.SelectedIndex = 0
                ' Discards earlier board output, so the next Requests holds only what the init
                ' click sent: one line, EB.
                Requests()
                F.B_SDExec.PerformClick()
                Wait(0.3)
                Assert.Equal({"EB"}, Requests())

                F.T_File.Text = PcName("sd")
                F.C_SDKarte.SelectedIndex = 1
                ' A lost chunk depends on timing, so the card is read more than once.
                For i As Integer = 1 To 5
                    F.B_SDExec.PerformClick()
                    Assert.Equal(File.ReadAllBytes(Path.Combine(card, "A.TXT")), File.ReadAllBytes(PcFile("sd_1")))
                    Assert.Equal(File.ReadAllBytes(Path.Combine(card, "B.LOG")), File.ReadAllBytes(PcFile("sd_2")))
                Next
                ' No third file, so the read produced no more files than the card folder holds.
                Assert.False(File.Exists(PcFile("sd_3")))

                ' 600 bytes are written to cluster 4000000 with index 3 and read back with index
                ' 2; the result is 512 bytes, the first 512 of those written.
                File.WriteAllBytes(PcFile("cluster"), Bytes(600, 3))
                F.T_File.Text = PcName("cluster")
                F.N_SDClust.Value = 4000000
                F.C_SDKarte.SelectedIndex = 3
                F.B_SDExec.PerformClick()
                Assert.Equal("OK", F.L_Erg.Text)
                F.T_File.Text = PcName("cluster2")
                F.C_SDKarte.SelectedIndex = 2
                F.B_SDExec.PerformClick()
                Assert.Equal(Bytes(600, 3).Take(512).ToArray(), File.ReadAllBytes(PcFile("cluster2")))

                F.T_File.Text = PcName("csd")
                F.C_SDKarte.SelectedIndex = 4
                F.B_SDExec.PerformClick()
                Assert.Equal("OK", F.L_Erg.Text)
                ' BitConverter.ToString of 16 bytes gives 32 hex digits and 15 dashes, 47
                ' characters, and the saved CSD file must match the box text in that form.
                Assert.Equal(47, F.T_SDCSD.Text.Length)
                Assert.Equal(F.T_SDCSD.Text, BitConverter.ToString(File.ReadAllBytes(PcFile("csd"))))
                ' An empty part file removes the card, so the same CSD read now reports Error.
                SetPart("")
                F.B_SDExec.PerformClick()
                Assert.Equal("Error", F.L_Erg.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub I2CHelpByteAndClusterRoundTrips()
        Run(Sub()
                Connect()
                Tab(F.T_I2C)
                F.C_I2C.SelectedIndex = 2
                Assert.Equal(PICMax.I2CCLUSTLESHELP, F.L_I2C.Text)
                Assert.False(F.N_I2CCt.Visible)
                Assert.False(F.N_I2CDt.Visible)
                F.C_I2C.SelectedIndex = 1
                Assert.Equal(PICMax.I2CBYTESCHREIBHELP, F.L_I2C.Text)
                Assert.True(F.N_I2CCt.Visible)
                Assert.True(F.N_I2CDt.Visible)

                ' Writes 0x5A at 17 in device 0xA2, then clears the data box before reading with
                ' index 0, so the value shown can only come from the board.
                F.N_I2CAd.Value = &HA2
                F.N_I2CCt.Value = 17
                F.N_I2CDt.Value = &H5A
                F.B_I2CExec.PerformClick()
                F.N_I2CDt.Value = 0
                F.C_I2C.SelectedIndex = 0
                Wait(0.2)
                F.B_I2CExec.PerformClick()
                Assert.Equal(&H5A, CInt(F.N_I2CDt.Value))

                File.WriteAllBytes(PcFile("eeprom"), Bytes(256, 4))
                F.T_File.Text = PcName("eeprom")
                F.C_I2C.SelectedIndex = 3
                F.B_I2CExec.PerformClick()
                F.T_File.Text = PcName("eeprom2")
                F.C_I2C.SelectedIndex = 2
                F.B_I2CExec.PerformClick()
                Assert.Equal(Bytes(256, 4), File.ReadAllBytes(PcFile("eeprom2")))
            End Sub)
    End Sub

    <Fact>
    Public Sub DellHelpWriteAndRead()
        Run(Sub()
                Connect()
                Tab(F.T_Dell)
                F.C_Dell.SelectedIndex = 1
                Assert.Equal(PICMax.DELLSCHREIBHELP, F.L_Dell.Text)
                File.WriteAllBytes(PcFile("dell"), Bytes(256, 5))
                F.T_File.Text = PcName("dell")
                F.B_DellExec.PerformClick()
                F.C_Dell.SelectedIndex = 0
                Assert.Equal(PICMax.DELLLESENHELP, F.L_Dell.Text)
                F.T_File.Text = PcName("dell2")
                F.B_DellExec.PerformClick()
                Assert.Equal(Bytes(256, 5), File.ReadAllBytes(PcFile("dell2")))
            End Sub)
    End Sub

    <Fact>
    Public Sub TiltSensorInitTrackAndStop()
        Run(Sub()
                Connect()
                SetPart("")
                Tab(F.T_Neig)
                F.B_Neig.PerformClick()
                Assert.Equal("no LIS3DH", F.L_Erg.Text)
                Assert.Equal("Init/Start", F.B_Neig.Text)
                SetPart("lis3dh=1000,20000,65000")
                F.B_Neig.PerformClick()
                Assert.Equal("Init OK", F.L_Erg.Text)
                ' The trackbars are set from later board answers, so Pump waits for all three axes
                ' to show the part's values.
                Assert.True(Pump(Function() F.TB_NeigX.Value = 1000 And F.TB_NeigY.Value = 20000 And F.TB_NeigZ.Value = 65000))
                F.B_Neig.PerformClick()
                Assert.Equal("Init/Start", F.B_Neig.Text)
                Assert.False(F.Timer1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub DatFileBecomesCsv()
        Dim dat As String = Path.Combine(Folder, "neig.dat")
        ' The expected CSV reads each six bytes as X, Y and Z, low byte first (3,1 gives 259), and
        ' the last two bytes, too few for a row, add no line.
        File.WriteAllBytes(dat, {1, 0, 2, 0, 3, 1, 255, 255, 0, 0, 16, 0, 7, 0, 8, 0, 9, 0, 42, 42})
        Run(Sub()
                Tab(F.T_Neig)
                ' Answering fills OpenFileDialog1 with the .dat path and returns the one message
                ' box text.
                Dim texts = Answering(Sub() F.B_NeigConv.PerformClick(), dialog:=F.OpenFileDialog1, fileName:=dat)
                Assert.Equal({"Erledigt"}, texts.ToArray())
            End Sub)
        Assert.Equal({"X,Y,Z", "1,2,259", "65535,0,16", "7,8,9"}, File.ReadAllLines(Path.Combine(Folder, "neig.csv")))
    End Sub
End Class
