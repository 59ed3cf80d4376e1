
''' <summary>
''' Checks the window's own controls with no device attached, except where a StandIn supplies a port
''' to list. Clicks run inside Messages so refusals can be counted and read, and commands are
''' checked through the window's outgoing command fields rather than by sending them. Each test
''' clears outgoing_command_waiting before queuing another, since a queued command waits for the
''' poll to send it. The voltage configuration test hands single messages to the window with Receive
''' to set the frequency the dialog checks against.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub OpensReadyToConnect()
        Dim window = MainWindow()

        ' At startup the port list already holds the system's serial port names, in the same
        ' order.
        Assert.Equal(My.Computer.Ports.SerialPortNames, window.ListBox1.Items.Cast(Of String)())
        Assert.False(window.StartLoggingToolStripMenuItem.Enabled)
        Assert.False(window.FinishLoggingToolStripMenuItem.Enabled)
        Assert.Equal("NOT DATA LOGGING", window.DataLogLabel.Text)
        Assert.Equal("NO COMMUNICATION", window.CommLabel.Text)
        Assert.False(window.btnRem3SerWrite.Enabled)
    End Sub

    <Fact>
    Public Sub DetectComPortListsTheSystemsPorts()
        Using New StandIn()
            Dim window = MainWindow()
            ' Cleared first so the test shows Detect COM Port refills the list itself.
            window.ListBox1.Items.Clear()

            Dim shown = Messages(Sub() window.DetectCOMPortToolStripMenuItem.PerformClick())

            Assert.Contains(StandIn.Port, window.ListBox1.Items.Cast(Of String)())
            Assert.Equal(My.Computer.Ports.SerialPortNames, window.ListBox1.Items.Cast(Of String)())
            ' A successful detection shows no message box.
            Assert.Empty(shown)
        End Using
    End Sub

    <Fact>
    Public Sub WriteNewNumberRefusesUnlessIdleAndNumericThenQueuesItsCommand()
        Dim window = MainWindow()
        window.frameNMEA.Visible = True
        Dim writes = {
            New With {.Button = window.btnDevInstanceWrite, .Box = window.txtWriteDeviceInstance, .Command = &H89, .Name = "Device Instance"},
            New With {.Button = window.btnECUSerWrite, .Box = window.txtNewECUSerialNum, .Command = &H87, .Name = "ECU Serial Number"},
            New With {.Button = window.btnRem1SerWrite, .Box = window.txtNewRem1SerialNum, .Command = &H86, .Name = "Remote #1 Serial Number"},
            New With {.Button = window.btnRem2SerWrite, .Box = window.txtNewRem2SerialNum, .Command = &H8A, .Name = "Remote #2 Serial Number"},
            New With {.Button = window.btnRem3SerWrite, .Box = window.txtNewRem3SerialNum, .Command = &H8B, .Name = "Remote #3 Serial Number"}}

        For Each entry In writes
            entry.Button.Enabled = True
            entry.Box.Enabled = True

            ' A state other than Idle is refused, with a message naming the value being written,
            ' before the number is looked at.
            window.EngineState.Text = "Run"
            entry.Box.Text = "1000"
            Assert.Equal({"Engine Control must be in the Idle State to Change the " & entry.Name & "."}, Messages(Sub() entry.Button.PerformClick()))
            window.EngineState.Text = "Idle"
            ' An empty box gets its own message.
            entry.Box.Text = ""
            Assert.StartsWith("Please Enter a Numeric Value to Change the " & entry.Name, Messages(Sub() entry.Button.PerformClick()).Single())
            ' A non-number, a negative number and 65536, one past the 16-bit range, are each
            ' refused with one message; the box is cleared and nothing is queued.
            For Each typed In {"12a", "-1", "65536"}
                entry.Box.Text = typed
                Assert.Single(Messages(Sub() entry.Button.PerformClick()))
                Assert.Equal("", entry.Box.Text)
                Assert.Equal(0, window.outgoing_command_waiting)
            Next

            entry.Box.Text = "1000"
            Assert.Empty(Messages(Sub() entry.Button.PerformClick()))
            Assert.Equal(1, window.outgoing_command_waiting)
            ' 1000 is &H03E8, so the two data bytes go low first, 232 then 3; each button has its
            ' own command type, the same ones the StandIn's command table knows.
            Assert.Equal({entry.Command, 2, 232, 3}, {window.outgoing_command_type, window.outgoing_command_num_bytes, window.outgoing_command_bytes(1), window.outgoing_command_bytes(2)})
            Assert.Equal("", entry.Box.Text)
            ' Cleared by hand, as the poll does after sending, so the next button starts with
            ' nothing queued.
            window.outgoing_command_waiting = 0
        Next
    End Sub

    <Fact>
    Public Sub BatteryVoltageOptionsQueueTheirCommand()
        Dim window = MainWindow()
        window.Option24VDC.Checked = True
        ' Checking an option queues command &H9F with one data byte holding the voltage itself, 24
        ' or 12.
        Assert.Equal({1, &H9F, 1, 24}, {window.outgoing_command_waiting, window.outgoing_command_type, window.outgoing_command_num_bytes, window.outgoing_command_bytes(1)})

        ' Cleared so the 12 V check can queue its own command.
        window.outgoing_command_waiting = 0
        window.Option12VDC.Checked = True
        Assert.Equal({1, &H9F, 1, 12}, {window.outgoing_command_waiting, window.outgoing_command_type, window.outgoing_command_num_bytes, window.outgoing_command_bytes(1)})
    End Sub

    <Fact>
    Public Sub VoltageConfigurationOpensWhenIdleAndSaveWritesTheChoice()
        Dim window = MainWindow()
        window.Command1.Enabled = True
        ' Crank is not Idle, so the AC configuration dialog must not open.
        window.EngineState.Text = "Crank"
        Assert.Equal({"Engine Control must be in the Idle State to change the AC Configuration"}, Messages(Sub() window.Command1.PerformClick()))
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(open) TypeOf open Is frmVoltageConfig)

        window.EngineState.Text = "Idle"
        ' With these fields set, the dialog opens with opt60hzVoltageConfig_6 checked.
        window.acsensingGenFreq = 2
        window.acsensingVoltageFormat = 1
        window.acsensingSystemVoltage = 30
        window.acsensingNumOfPhases = 3
        window.acsensingVoltageEnabledConfirmed = 2
        window.Command1.PerformClick()
        Dim dialog = Global.EC20_Diagnostics.My.MyProject.Forms.frmVoltageConfig
        Assert.True(dialog.Visible)
        Assert.True(dialog.opt60hzVoltageConfig_6.Checked)
        dialog.opt60hzVoltageConfig_2.Checked = True
        ' Cancel discards the choice of _2, leaving the window's fields as they were.
        dialog.cmdVoltageConfigCancel.PerformClick()
        Assert.Equal({30, 3, 2}, {window.acsensingSystemVoltage, window.acsensingNumOfPhases, window.acsensingVoltageEnabledConfirmed})

        window.Command1.PerformClick()
        dialog = Global.EC20_Diagnostics.My.MyProject.Forms.frmVoltageConfig
        ' With the frequency now 50 Hz, saving a 60 Hz option is refused: the dialog stays open
        ' and publicSaveFlag stays 0.
        Receive(window, 169, 50)
        dialog.cmdVoltageConfigSave.PerformClick()
        Assert.True(dialog.Visible)
        Assert.Equal({30, 0, 0, 2}, {window.acsensingSystemVoltage, window.publicSaveFlag, window.publicByte1, window.acsensingVoltageEnabledConfirmed})
        ' Back at 60 Hz the save goes through: option _2 gives system voltage 10 (&HA, which
        ' MessageTests shows as 120V/240V split phase) and two phases, sets publicSaveFlag with
        ' byte 10 to send, and clears the confirmed flag, so the label shows the value as pending.
        Receive(window, 169, 60)
        dialog.opt60hzVoltageConfig_2.Checked = True
        dialog.cmdVoltageConfigSave.PerformClick()
        Assert.False(dialog.Visible)
        Assert.Equal({10, 2, 1, 10, 0}, {window.acsensingSystemVoltage, window.acsensingNumOfPhases, window.publicSaveFlag, window.publicByte1, window.acsensingVoltageEnabledConfirmed})
        Assert.Equal(" System Voltage: ???. ECU pending.", window.lblGeneratorType.Text)
    End Sub

    <Fact>
    Public Sub HelpMenuOpensAboutAndUsingTheInterface()
        Dim window = MainWindow()

        window.AboutToolStripMenuItem.PerformClick()
        Dim about = Global.EC20_Diagnostics.My.MyProject.Forms.About
        Assert.True(about.Visible)
        Assert.Equal("EC20 Diagnostics", about.lblProductName.Text)
        ' The version shown is the assembly version read through My.Application.Info.
        Assert.Equal("Version " & Global.EC20_Diagnostics.My.MyProject.Application.Info.Version.ToString(), about.lblVersion.Text)
        about.cmdOK.PerformClick()
        Assert.False(about.Visible)

        window.UsingTheMonitorToolStripMenuItem.PerformClick()
        Dim help = Global.EC20_Diagnostics.My.MyProject.Forms.frmUserHelp
        Assert.True(help.Visible)
        Assert.True(help.txtSteps.ReadOnly)
        Assert.Contains("Detect COM Port", help.txtSteps.Text)
        help.cmdClose.PerformClick()
        Assert.False(help.Visible)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim window = MainWindow()

        window.ExitToolStripMenuItem.PerformClick()

        ' Exit disposes the main window and leaves no form open.
        Assert.True(window.IsDisposed)
        Assert.Empty(Application.OpenForms)
    End Sub

End Class
