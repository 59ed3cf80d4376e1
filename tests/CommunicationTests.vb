''' <summary>
''' Drives the main window against a StandIn serial device and checks what Start Comm, Finish Comm
''' and the poll do with it. Each test makes a fresh window with MainWindow, joins it to
''' StandIn.Port through StartComm, then lets the window's timer and serial events run inside
''' WaitFor until an expected text or state appears, because readings arrive only as the poll
''' reaches each message id. Expected readings are those the StandIn answers from ecu.txt plus any
''' override lines given to it. Disposing the StandIn at the end of each Using block kills socat and
''' removes the port link.
''' </summary>
Public Class CommunicationTests

    <Fact>
    Public Sub StartCommShowsTheStandInsReadings()
        ' The StandIn comes first because Detect COM Port, clicked inside StartComm, lists only
        ' the serial ports present at that moment.
        Using New StandIn()
            Dim window = MainWindow()
            StartComm(window, StandIn.Port)

            Assert.True(window.SerialPort1.IsOpen)
            ' Once the port opens, the write, AC configuration and logging commands are enabled
            ' and Start Comm is disabled.
            Assert.Equal("COMMUNICATION", window.CommLabel.Text)
            Assert.True(window.Command1.Enabled And window.btnECUSerWrite.Enabled And window.StartLoggingToolStripMenuItem.Enabled)
            Assert.False(window.StartCommToolStripMenuItem.Enabled)
            ' Readings fill in only as the poll reaches each id, so these two boxes are waited
            ' for, up to ten seconds, before the rest are checked.
            Assert.True(WaitFor(Function() window.txtRemote3NetAddress.Text <> "" And window.mag_pickup.Text <> "", 10))
            ' The window converts some readings as well as showing them, e.g. 85 °C appears again
            ' as 185.0 °F (85 × 9 / 5 + 32), and 30 as 86.0.
            Assert.Equal({"60.0", "1800", "45.50", "85", "185.0", "30", "86.0", "13.2", "40", "2.8"},
                         {window.txtGeneratorFrequency.Text, window.mag_pickup.Text, window.pwmDuty.Text, window.EngineTemperature.Text, window.CoolantTempF.Text, window.AirTemperature.Text, window.AirTemperatureF.Text, window.BatteryVoltage.Text, window.OilPressure.Text, window.OilPressBAR.Text})
            Assert.Equal({"Idle", "Normal Conditions", "Off", "1234.5", "54476", "B", "1", "60"},
                         {window.EngineState.Text, window.FailureState.Text, window.GlowPlugState.Text, window.txtEngineHours.Text, window.txtPartNum.Text, window.txtMajorRev.Text, window.txtMinorRev.Text, window.FrequencyOption.Text})
            ' With part 54476 and major revision B the window shows frameNMEA; with part 54475 in
            ' MessageTests it shows frameNMEA2 instead.
            Assert.True(window.frameNMEA.Visible)
            Assert.StartsWith("Melmeren (8.0, 10.0 , 12.6 EDT", window.txtGensetModel.Text)
            Assert.Equal({"1001", "2001", "2002", "2003", "20", "21", "22", "23", "0", "SYNC COMPLETE"},
                         {window.txtECUSerialNumber.Text, window.txtRemote1SerialNumber.Text, window.txtRemote2SerialNumber.Text, window.txtRemote3SerialNumber.Text, window.txtECUNetAddress.Text, window.txtRemote1NetAddress.Text, window.txtRemote2NetAddress.Text, window.txtRemote3NetAddress.Text, window.txtReadDeviceInstance.Text, window.txtNetworkCommState.Text})
        End Using
    End Sub

    <Fact>
    Public Sub StartCommRefusesWithoutAPortThatOpens()
        Dim window = MainWindow()
        ' A path that no device backs, so selecting it makes the open fail.
        window.ListBox1.Items.Add("/dev/ttyUSB-none")

        window.ListBox1.SelectedItem = Nothing
        ' With nothing selected the click shows one message and opens nothing; its wording is not
        ' checked.
        Assert.Single(Messages(Sub() window.StartCommToolStripMenuItem.PerformClick()))
        window.ListBox1.SelectedItem = "/dev/ttyUSB-none"
        Assert.StartsWith("Unable to Open /dev/ttyUSB-none", Messages(Sub() window.StartCommToolStripMenuItem.PerformClick()).Single())

        ' After both refusals the port, the poll timer and the status label stay in their
        ' unconnected state.
        Assert.False(window.SerialPort1.IsOpen)
        Assert.False(window.CommTimer.Enabled)
        Assert.Equal("NO COMMUNICATION", window.CommLabel.Text)
    End Sub

    <Fact>
    Public Sub AcVoltageSensingShowsTheConfiguredLayout()
        Using New StandIn()
            Dim window = MainWindow()
            StartComm(window, StandIn.Port)

            ' The phase labels start as Phase A, B and C and change to their Voltage forms only
            ' after the configuration messages have been read, so fifteen seconds are allowed.
            Assert.True(WaitFor(Function() window.lblPhaseCVoltage.Text = "Phase C Voltage" And window.txtPhaseCVoltage.Text <> "", 15))
            Assert.Equal("System Voltage: 120V  Parallal Delta  Three Phase.", window.lblGeneratorType.Text)
            Assert.Equal("Voltage Format: Line to Neutral.", window.lblVoltageFormat.Text)
            Assert.Equal({"Phase A Voltage", "120.2", "Phase B Voltage", "119.8", "Phase C Voltage", "120.5"},
                         {window.lblPhaseAVoltage.Text, window.txtPhaseAVoltage.Text, window.lblPhaseBVoltage.Text, window.txtPhaseBVoltage.Text, window.lblPhaseCVoltage.Text, window.txtPhaseCVoltage.Text})

            ' Message 29 with value 0, handed straight to sDataReceived, hides the voltage boxes,
            ' labels and units; MessageTests sends 1 to show them.
            Receive(window, 29, 0)
            Assert.False(window.txtPhaseAVoltage.Visible Or window.lblPhaseBVoltage.Visible Or window.lblPhaseCVoltageUnit.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub WriteNewNumberAndBatteryVoltageComeBackFromTheStandIn()
        Using New StandIn()
            Dim window = MainWindow()
            StartComm(window, StandIn.Port)
            ' Writes are refused unless the engine state is Idle (see WindowTests), so the test
            ' waits for Idle and the first readings before writing.
            Assert.True(WaitFor(Function() window.txtECUSerialNumber.Text = "1001" And window.Option12VDC.Checked And window.EngineState.Text = "Idle", 10))

            ' 4660 is &H1234: the window queues command &H87 with the bytes &H34 then &H12, the
            ' StandIn stores 4660 under message 48, and a later poll shows it here.
            window.txtNewECUSerialNum.Text = "4660"
            window.btnECUSerWrite.PerformClick()
            Assert.True(WaitFor(Function() window.txtECUSerialNumber.Text = "4660", 10))

            ' Checking 24 V queues &H9F with the single byte 24, which the StandIn stores under
            ' message 46; the wait lets the command go out.
            window.Option24VDC.Checked = True
            Assert.True(WaitFor(Function() window.outgoing_command_waiting = 0, 2))
            ' Unchecking the box by hand is undone by the poll, since the next reading of 46
            ' checks Option24VDC again.
            window.Option24VDC.Checked = False
            Assert.True(WaitFor(Function() window.Option24VDC.Checked, 10))
        End Using
    End Sub

    <Fact>
    Public Sub AnotherFirmwareVersionClosesThePort()
        Dim window = MainWindow()
        ' One window serves both StandIns, so the second Start Comm runs on a window that has
        ' already finished a connection.
        Using New StandIn()
            StartComm(window, StandIn.Port)
            ' The first connection is let past its version check before Finish Comm is clicked.
            Assert.True(WaitFor(Function() window.VersionChecked = 1, 10))
            window.FinishCommToolStripMenuItem.PerformClick()
            Assert.True(WaitFor(Function() Not window.SerialPort1.IsOpen, 1))
        End Using
        ' The extra line is appended after ecu.txt, and because the StandIn assigns values line by
        ' line the later entry wins: message 175 now answers 95.
        Using New StandIn({"175 95"})
            ' WaitFor runs inside Messages so the box the window shows while working is answered
            ' rather than blocking the wait.
            Dim shown = Messages(Sub()
                                     StartComm(window, StandIn.Port)
                                     WaitFor(Function() Not window.SerialPort1.IsOpen, 5)
                                 End Sub)

            Assert.Contains("Firmware Version: 95", shown.Single())
            Assert.False(window.SerialPort1.IsOpen)
            Assert.Equal("NO COMMUNICATION", window.CommLabel.Text)
            ' Refusing the version puts the window back in its unconnected state: write and
            ' configuration buttons off, port commands available again.
            Assert.False(window.btnECUSerWrite.Enabled Or window.Command1.Enabled Or window.Label25.Visible)
            Assert.True(window.StartCommToolStripMenuItem.Enabled And window.DetectCOMPortToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FinishCommClosesThePort()
        Using New StandIn()
            Dim window = MainWindow()
            StartComm(window, StandIn.Port)
            Assert.True(WaitFor(Function() window.EngineState.Text = "Idle", 10))

            window.FinishCommToolStripMenuItem.PerformClick()

            ' The port closes within one second of the click, and the status bar text is emptied.
            Assert.True(WaitFor(Function() Not window.SerialPort1.IsOpen, 1))
            Assert.False(window.CommTimer.Enabled)
            Assert.Equal("NO COMMUNICATION", window.CommLabel.Text)
            Assert.Equal("", window.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AStandInThatDoesNotAnswerClosesThePortAfterTenSeconds()
        ' socat runs sleep 20 in place of the StandIn program, so the port opens but nothing ever
        ' answers.
        Using New StandIn(command:="sleep 20")
            Dim window = MainWindow()
            StartComm(window, StandIn.Port)
            Dim started = DateTime.Now

            Assert.True(WaitFor(Function() Not window.SerialPort1.IsOpen, 20))
            ' The window gives up after about ten seconds of silence; the range leaves room for
            ' timer ticks and the sleeps inside WaitFor.
            Assert.InRange((DateTime.Now - started).TotalSeconds, 9.5, 16)
            Assert.Equal("NO COMMUNICATION", window.CommLabel.Text)
        End Using
    End Sub

End Class
