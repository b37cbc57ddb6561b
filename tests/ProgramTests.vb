''' <summary>
''' Checks the main form's start state, how Connect and Disconnect enable and disable the actions,
''' the failed connection when the part file makes the board another device or silent, the requests
''' a tab change sends, and the console reset on Form1. Tests that disconnect the shared form
''' connect it again before they end.
''' </summary>
<Collection("Board")>
Public Class ProgramTests

    <Fact>
    Public Sub StartListsPortsAndKeepsActionsDisabled()
        Run(Sub()
                ' A new instance rather than the shared default, so closing it leaves F alone.
                Dim form As New PICMax.Mainform()
                form.Show()
                Assert.True(form.ComboCOMPorts.Items.Count > 0)
                Assert.True(form.B_Connect.Enabled)
                Assert.False(form.B_SDExec.Enabled)
                Assert.False(form.B_FStart.Enabled)
                ' Only the help's first line, up to the carriage return.
                Assert.Equal("Initialisiert die SD-Karte.", form.L_SDKarte.Text.Split(CChar(vbCr))(0))
                Assert.Equal(5, form.C_Chr.Items.Count)
                form.TabTool.SelectedTab = form.T_I2C
                Assert.True(form.L_I2CC.Visible And form.N_I2CCt.Visible And form.L_I2CD.Visible And form.N_I2CDt.Visible)
                form.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectEnablesAndDisconnectDisablesTheActions()
        Run(Sub()
                ' The shared form is connected here, so this click disconnects.
                F.B_Connect.PerformClick()
                Assert.Equal("Connect", F.B_Connect.Text)
                Assert.False(F.B_I2CExec.Enabled)
                Assert.False(F.B_TTestExec.Enabled)
                Assert.True(F.ComboCOMPorts.Enabled)
                Connect()
                Assert.True(F.B_I2CExec.Enabled)
                Assert.True(F.B_TTestExec.Enabled)
                Assert.True(F.B_Neig.Enabled)
                Assert.False(F.ComboCOMPorts.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnotherDeviceOrNoBoardOnThePortFailsTheConnection()
        Run(Sub()
                F.B_Connect.PerformClick()
                For Each part In {"device=echo", "device=none"}
                    SetPart(part)
                    ' Each failing attempt must show one message box, Connection failed;
                    ' SetPart("") restores normal answers before the asserts.
                    Dim texts = Answering(Sub() F.B_Connect.PerformClick())
                    SetPart("")
                    Assert.Equal({"Connection failed"}, texts.ToArray())
                    Assert.Equal("Connect", F.B_Connect.Text)
                    Assert.False(F.B_SDExec.Enabled)
                Next
                Connect()
            End Sub)
    End Sub

    <Fact>
    Public Sub TabChangeResetsTheBoardAndInitsI2C()
        Run(Sub()
                Connect()
                Tab(F.T_Freq)
                Wait(0.3)
                ' Discards the requests sent on the way to T_Freq.
                Requests()
                Tab(F.T_Dell)
                Wait(0.3)
                ' Entering T_Dell sends EC and then E9, while going back to T_Freq sends only EC.
                Assert.Equal({"EC", "E9"}, Requests())
                Tab(F.T_Freq)
                Wait(0.3)
                Assert.Equal({"EC"}, Requests())
            End Sub)
    End Sub

    <Fact>
    Public Sub Form1ResetClearsBothConsoles()
        Run(Sub()
                Dim form As New PICMax.Form1()
                form.Show()
                form.TabControl1.SelectedTab = form.tabMonConsole
                form.txtConsoleInDecimal.Text = "12 34"
                form.txtConsoleKopie.Text = "copy"
                form.btnConsoleReset.PerformClick()
                Assert.Equal("", form.txtConsoleInDecimal.Text)
                Assert.Equal("", form.txtConsoleKopie.Text)
                Assert.Equal("Reset", form.btnConsoleReset.Text)
                form.Close()
            End Sub)
    End Sub
End Class
