' Runs a diagnostics window for an engine controller on a serial port. The user picks a port and
' Start Comm opens it and starts CommTimer, whose ticks call CommTick until ClosePort is set,
' while incoming bytes are read as six-byte messages and passed to sDataReceived. Each write
' button checks that EngineState reads Idle and that the text is a number from 0 to 65535, then
' queues one command in the shared outgoing_command fields. Those fields are guarded by
' outgoing_command_waiting, so a pending command is not overwritten. Start Logging opens file
' number 3 and sets RecordData, and Finish Logging or closing the form clears the flag and closes
' that file.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Threading.Thread


Partial Public Class EC20Diagnostics
    Inherits System.Windows.Forms.Form

    'this program communicates with the EC20 control

    Public Delegate Sub SetByteCallBack(ByVal sData() As Byte)

    ''' <summary>
    ''' Returns a millisecond count from the Windows multimedia timer as an unsigned 32-bit value;
    ''' it is used to stamp the start of a data log.
    ''' </summary>
    Private Declare Function timeGetTime Lib "winmm.dll" () As UInteger

    ''' <summary>
    ''' Widens the unsigned count to Long, so the result is never negative even when the count is
    ''' above Integer range.
    ''' </summary>
    Public Function CurrentTime() As Long

        CurrentTime = timeGetTime

    End Function

    ''' <summary>
    ''' Queues command type &amp;H89 with the device instance split into two bytes in slots 1 and 2
    ''' of outgoing_command_bytes; slot 0 is not written here.
    ''' </summary>
    Private Sub btnDevInstanceWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevInstanceWrite.Click
        If (EngineState.Text <> "Idle") Then
            MsgBox("Engine Control must be in the Idle State to Change the Device Instance.")

        ElseIf (txtWriteDeviceInstance.Text = "") Then
            ' An empty box only gets a message and is not cleared, while text that fails the next
            ' check is both refused and cleared.
            MsgBox("Please Enter a Numeric Value to Change the Device Instance Number.")

        ElseIf Not IsNumeric(txtWriteDeviceInstance.Text) OrElse Val(txtWriteDeviceInstance.Text) < 0 OrElse Val(txtWriteDeviceInstance.Text) > 65535 Then
            MsgBox("Please Enter a Numeric Value to Change the Device Instance Number.")
            txtWriteDeviceInstance.Text = ""

        ElseIf EngineState.Text = "Idle" Then
            ' While an earlier command is still waiting, this one is dropped without a message,
            ' yet the box is still cleared below, so the value has to be typed again.
            If (outgoing_command_waiting = 0) Then
                outgoing_command_type = &H89
                outgoing_command_num_bytes = 2
                ' Low byte first: 1000 gives 232 here and 3 in the next byte. Values outside 0 to
                ' 65535, which cannot fit two bytes, are refused above.
                outgoing_command_bytes(1) = Val(txtWriteDeviceInstance.Text) Mod 256
                outgoing_command_bytes(2) = Val(txtWriteDeviceInstance.Text) \ 256
                ' Set only after type, length and both bytes are filled in, so a set flag always
                ' marks a complete command.
                outgoing_command_waiting = 1
            End If
            txtWriteDeviceInstance.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Follows the same checks and queuing as the device instance write, with command type
    ''' &amp;H87; for example 65535 is queued as 255 then 255.
    ''' </summary>
    Private Sub btnECUSerWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnECUSerWrite.Click
        If (EngineState.Text <> "Idle") Then
            MsgBox("Engine Control must be in the Idle State to Change the ECU Serial Number.")

        ElseIf (txtNewECUSerialNum.Text = "") Then
            MsgBox("Please Enter a Numeric Value to Change the ECU Serial Number.")

        ElseIf Not IsNumeric(txtNewECUSerialNum.Text) OrElse Val(txtNewECUSerialNum.Text) < 0 OrElse Val(txtNewECUSerialNum.Text) > 65535 Then
            MsgBox("Please Enter a Numeric Value to Change the ECU Serial Number.")
            txtNewECUSerialNum.Text = ""

        ElseIf EngineState.Text = "Idle" Then
            If (outgoing_command_waiting = 0) Then
                outgoing_command_type = &H87
                outgoing_command_num_bytes = 2
                outgoing_command_bytes(1) = Val(txtNewECUSerialNum.Text) Mod 256
                outgoing_command_bytes(2) = Val(txtNewECUSerialNum.Text) \ 256
                outgoing_command_waiting = 1
            End If
            txtNewECUSerialNum.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the ECU serial write, using command type &amp;H86; 256 is queued as 0 then 1.
    ''' </summary>
    Private Sub btnRem1SerWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRem1SerWrite.Click
        If (EngineState.Text <> "Idle") Then
            MsgBox("Engine Control must be in the Idle State to Change the Remote #1 Serial Number.")

        ElseIf (txtNewRem1SerialNum.Text = "") Then
            MsgBox("Please Enter a Numeric Value to Change the Remote #1 Serial Number.")

        ElseIf Not IsNumeric(txtNewRem1SerialNum.Text) OrElse Val(txtNewRem1SerialNum.Text) < 0 OrElse Val(txtNewRem1SerialNum.Text) > 65535 Then
            MsgBox("Please Enter a Numeric Value to Change the Remote #1 Serial Number.")
            txtNewRem1SerialNum.Text = ""

        ElseIf EngineState.Text = "Idle" Then
            If (outgoing_command_waiting = 0) Then
                outgoing_command_type = &H86
                outgoing_command_num_bytes = 2
                outgoing_command_bytes(1) = Val(txtNewRem1SerialNum.Text) Mod 256
                outgoing_command_bytes(2) = Val(txtNewRem1SerialNum.Text) \ 256
                outgoing_command_waiting = 1
            End If
            txtNewRem1SerialNum.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same steps, using command type &amp;H8A for the second remote.
    ''' </summary>
    Private Sub btnRem2SerWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRem2SerWrite.Click
        If (EngineState.Text <> "Idle") Then
            MsgBox("Engine Control must be in the Idle State to Change the Remote #2 Serial Number.")

        ElseIf (txtNewRem2SerialNum.Text = "") Then
            MsgBox("Please Enter a Numeric Value to Change the Remote #2 Serial Number.")

        ElseIf Not IsNumeric(txtNewRem2SerialNum.Text) OrElse Val(txtNewRem2SerialNum.Text) < 0 OrElse Val(txtNewRem2SerialNum.Text) > 65535 Then
            MsgBox("Please Enter a Numeric Value to Change the Remote #2 Serial Number.")
            txtNewRem2SerialNum.Text = ""

        ElseIf EngineState.Text = "Idle" Then
            If (outgoing_command_waiting = 0) Then
                outgoing_command_type = &H8A
                outgoing_command_num_bytes = 2
                outgoing_command_bytes(1) = Val(txtNewRem2SerialNum.Text) Mod 256
                outgoing_command_bytes(2) = Val(txtNewRem2SerialNum.Text) \ 256
                outgoing_command_waiting = 1
            End If
            txtNewRem2SerialNum.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same steps, using command type &amp;H8B for the third remote.
    ''' </summary>
    Private Sub btnRem3SerWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRem3SerWrite.Click
        If (EngineState.Text <> "Idle") Then
            MsgBox("Engine Control must be in the Idle State to Change the Remote #3 Serial Number.")

        ElseIf (txtNewRem3SerialNum.Text = "") Then
            MsgBox("Please Enter a Numeric Value to Change the Remote #3 Serial Number.")

        ElseIf Not IsNumeric(txtNewRem3SerialNum.Text) OrElse Val(txtNewRem3SerialNum.Text) < 0 OrElse Val(txtNewRem3SerialNum.Text) > 65535 Then
            MsgBox("Please Enter a Numeric Value to Change the Remote #3 Serial Number.")
            txtNewRem3SerialNum.Text = ""

        ElseIf EngineState.Text = "Idle" Then
            If (outgoing_command_waiting = 0) Then
                outgoing_command_type = &H8B
                outgoing_command_num_bytes = 2
                outgoing_command_bytes(1) = Val(txtNewRem3SerialNum.Text) Mod 256
                outgoing_command_bytes(2) = Val(txtNewRem3SerialNum.Text) \ 256
                outgoing_command_waiting = 1
            End If
            txtNewRem3SerialNum.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens the voltage configuration window only when EngineState reads Idle; when reached, the
    ''' ElseIf test is always true.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        If (EngineState.Text <> "Idle") Then
            MsgBox("Engine Control must be in the Idle State to change the AC Configuration")

        ElseIf (EngineState.Text = "Idle") Then
            frmVoltageConfig.Show()

        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires for the button that is being unchecked, so the Checked test lets
    ''' only the newly chosen option queue a command. Switching from 24 to 12 therefore queues one
    ''' command carrying the byte 12.
    ''' </summary>
    Private Sub Option12VDC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option12VDC.CheckedChanged
        If Option12VDC.Checked Then
            If (outgoing_command_waiting = 0) Then
                outgoing_command_type = &H9F
                outgoing_command_num_bytes = 1
                outgoing_command_bytes(1) = 12
                outgoing_command_waiting = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Queues the same command type as the 12 VDC option, with 24 as its single data byte; there is
    ''' no Idle check for either option.
    ''' </summary>
    Private Sub Option24VDC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option24VDC.CheckedChanged
        If Option24VDC.Checked Then
            If (outgoing_command_waiting = 0) Then
                outgoing_command_type = &H9F
                outgoing_command_num_bytes = 1
                outgoing_command_bytes(1) = 24
                outgoing_command_waiting = 1
            End If
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub

    Private Sub UsingTheMonitorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsingTheMonitorToolStripMenuItem.Click
        frmUserHelp.Show()
    End Sub

    ''' <summary>
    ''' Asks for a file name, then writes a header and column headings to file number 3 before
    ''' marking the log as running.
    ''' </summary>
    Private Sub StartLoggingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartLoggingToolStripMenuItem.Click
        SaveCommonDialog.Title = "EC20 Data Log"
        SaveCommonDialog.Filter = "All Files (*.*)|*.*|Comma Delimited Files (*.csv)|*.csv"
        SaveCommonDialog.FilterIndex = 2
        SaveCommonDialog.OverwritePrompt = True
        SaveCommonDialog.CheckPathExists = True
        SaveCommonDialog.FileName = "EC20 Data Log.csv"
        ' Any error from the dialog, FileOpen or the header writes jumps to CancelPressed, which
        ' leaves the menus as they were.
        On Error GoTo CancelPressed

        ' Cancel starts no log: the dialog raises no error for it and keeps its FileName.
        If SaveCommonDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        If (SaveCommonDialog.FileName <> "") Then

            ' Output mode replaces an existing file, which the overwrite prompt above lets the
            ' user confirm first. Number 3 is the same handle that Finish Logging and form closing
            ' release.
            FileOpen(3, SaveCommonDialog.FileName, OpenMode.Output)
            ' RecordData stays True until Finish Logging or form closing clears it.
            RecordData = True

            WriteLine(3, "Melmeren Corporation - EC20 Diagnostics Data Log.")
            WriteLine(3, " ")
            WriteLine(3, "PC Interface Version " & Me.Text)
            WriteLine(3, "Genset Model Selected = " & txtGensetModel.Text)
            WriteLine(3, "Firmware Revision Number = " & txtPartNum.Text & "-" & txtMajorRev.Text & "-" & txtMinorRev.Text)
            WriteLine(3, "Engine Hours = " & txtEngineHours.Text & " Hours")
            WriteLine(3, "Frequency Option = " & FrequencyOption.Text & " Hz")
            WriteLine(3, " ")

            'Data Log Headings
            If ((txtPartNum.Text = "54476" And txtMajorRev.Text = "B") Or txtPartNum.Text = "55850") Then
                ' Headings follow the firmware shown. Part 55850, or 54476 at revision B, gets
                ' twenty columns, the last seven for network addresses, device instance and
                ' states. Part 54475, or 54476 at revision A, gets the first thirteen. Any other
                ' firmware gets no heading row, though logging still starts.
                WriteLine(3, "Time (ms)", "Speed (rpm)", "PWM Duty (%)", "Battery Voltage (Vdc)", "Oil Pressure (psi)", "Engine Temperature (C)", "Air Temperature (C)", "Engine State", "Glow Plug State", "Fault State", "Phase A Voltage (Vac)", "Phase B Voltage (Vac)", "Phase C Voltage (Vac)", "ECU Network Address", "Remote 1 Net. Address", "Remote 2 Net. Address", "Remote 3 Net. Address", "Device Instance", "Network Comm. State", "Warning State")
            ElseIf ((txtPartNum.Text = "54476" And txtMajorRev.Text = "A") Or txtPartNum.Text = "54475") Then
                WriteLine(3, "Time (ms)", "Speed (rpm)", "PWM Duty (%)", "Battery Voltage (Vdc)", "Oil Pressure (psi)", "Engine Temperature (C)", "Air Temperature (C)", "Engine State", "Glow Plug State", "Fault State", "Phase A Voltage (Vac)", "Phase B Voltage (Vac)", "Phase C Voltage (Vac)")
            End If

            ' From here the menus allow only Finish Logging, so a second log cannot open file
            ' number 3 again.
            StartLoggingToolStripMenuItem.Enabled = False
            FinishLoggingToolStripMenuItem.Enabled = True
            ToolStripStatusLabel1.Text = "Data Logging in progress. Click Finish Logging..., to Save the File"
            DataLogLabel.ForeColor = Color.Green
            DataLogLabel.Text = "DATA LOGGING"

            ' Taken after the header and headings are written, as the last step of a successful
            ' start.
            StartLogTime = timeGetTime

        End If
        Exit Sub

' Error number 32755 ends the method silently; every other error shows File Error and no log is
' started.
CancelPressed:
        If Err.Number <> 32755 Then
            MsgBox("File Error")
        End If

    End Sub

    ''' <summary>
    ''' Enabled only while a log is open, so FileClose(3) always has the file from Start Logging to
    ''' close.
    ''' </summary>
    Private Sub FinishLoggingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinishLoggingToolStripMenuItem.Click
        RecordData = False

        FileClose(3)
        StartLoggingToolStripMenuItem.Enabled = True
        FinishLoggingToolStripMenuItem.Enabled = False
        DataLogLabel.ForeColor = Color.Red
        DataLogLabel.Text = "NOT DATA LOGGING"
        ' The hint points to the next step, since the port stays open after the log is saved.
        ToolStripStatusLabel1.Text = "Click Finish Comm... to Close the COM Port"
    End Sub

    ''' <summary>
    ''' Only asks for the close: the next CommTimer tick stops the timer, closes the port and resets
    ''' the controls. Start Logging is disabled at once, before that tick.
    ''' </summary>
    Private Sub FinishCommToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinishCommToolStripMenuItem.Click
        Me.ClosePort = True
        Me.DetectCOMPortToolStripMenuItem.Enabled = True
        Me.StartLoggingToolStripMenuItem.Enabled = False
    End Sub

    Private Sub EC20Diagnostics_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The window opens ready to connect: the ports that Detect COM Port lists, nothing logging.
        ListBox1.Items.AddRange(My.Computer.Ports.SerialPortNames.ToArray())
        FinishLoggingToolStripMenuItem.Enabled = False
        DataLogLabel.ForeColor = Color.Red
        DataLogLabel.Text = "NOT DATA LOGGING"
        ShowCommunication(False)
    End Sub

    Private Sub EC20Diagnostics_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Nothing is left open: a log being recorded is closed as Finish Logging does, then the port.
        If RecordData Then
            RecordData = False
            FileClose(3)
        End If
        If SerialPort1.IsOpen Then SerialPort1.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub StartCommToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartCommToolStripMenuItem.Click
        If ListBox1.SelectedItem Is Nothing Then
            MsgBox("Please Select a COM Port in the Active COM Ports Box.")
            Exit Sub
        End If
        Try
            ' SelectedItem is an Object holding one of the port name strings listed in ListBox1.
            SerialPort1.PortName = ListBox1.SelectedItem
            ' With the default ASCII every byte above 127 that CommTick sends would go out as '?'.
            SerialPort1.Encoding = PortEncoding
            SerialPort1.Open()
        Catch ex As Exception
            ' On failure the form stays in its not-communicating state and the timer is not
            ' started.
            MsgBox("Unable to Open " & ListBox1.SelectedItem & ": " & ex.Message)
            Exit Sub
        End Try
        ' Cleared so that a new connection does not close at once, and its firmware is checked again.
        ClosePort = False
        CommCount = 0
        VersionChecked = 0
        ShowCommunication(True)
        ToolStripStatusLabel1.Text = "Communicating on " & SerialPort1.PortName & ". Click Finish Comm... to Close the COM Port"
        ' Started only after the port is open and the flags are reset, so the first tick sees the
        ' new connection.
        CommTimer.Start()
    End Sub

    ''' <summary>
    ''' Each tick either shuts the connection down or runs one step of CommTick, never both.
    ''' </summary>
    Private Sub CommTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommTimer.Tick
        ' ClosePort is set by the timeout, Finish Comm and a wrong firmware version.
        If ClosePort Then
            ' Stopped before the port closes, so no later tick calls CommTick on a closed port.
            CommTimer.Stop()
            SerialPort1.Close()
            ShowCommunication(False)
            ToolStripStatusLabel1.Text = ""
        Else
            CommTick()
        End If
    End Sub

    ''' <summary>
    ''' SerialPort raises this event on a worker thread rather than the UI thread, and sDataReceived
    ''' is called from that thread.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' Each message is 6 bytes: id, four data bytes low first, and one more byte.
        Do While SerialPort1.BytesToRead >= 6
            ' A new array for each message, so every call to sDataReceived gets its own buffer.
            Dim message(5) As Byte
            SerialPort1.Read(message, 0, 6)
            sDataReceived(message)
        Loop
    End Sub

    ''' <summary>
    ''' Enables the controls that work only while communicating, or returns the window to its state
    ''' before Start Comm.
    ''' </summary>
    Private Sub ShowCommunication(ByVal comm As Boolean)
        ' These are the controls that queue commands or open the voltage configuration, so none of
        ' them can be used without an open port.
        For Each control As Control In New Control() {Command1, Option12VDC, Option24VDC, txtWriteDeviceInstance, txtNewECUSerialNum, txtNewRem1SerialNum, txtNewRem2SerialNum, txtNewRem3SerialNum, btnDevInstanceWrite, btnECUSerWrite, btnRem1SerWrite, btnRem2SerWrite, btnRem3SerWrite}
            control.Enabled = comm
        Next
        Label25.Visible = comm
        Label26.Visible = comm
        ' Start Logging is enabled only while communicating.
        StartLoggingToolStripMenuItem.Enabled = comm
        ' Detect and Start Comm are always the opposite of comm, so the port list and port choice
        ' cannot change while a port is open.
        DetectCOMPortToolStripMenuItem.Enabled = Not comm
        StartCommToolStripMenuItem.Enabled = Not comm
        CommLabel.ForeColor = If(comm, Color.Green, Color.Red)
        CommLabel.Text = If(comm, "COMMUNICATION", "NO COMMUNICATION")
    End Sub

    ''' <summary>
    ''' Rebuilds the port list from scratch, which drops any selection, so a port must be picked
    ''' again before Start Comm.
    ''' </summary>
    Private Sub DetectCOMPortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetectCOMPortToolStripMenuItem.Click
        ListBox1.Items.Clear()
        For Each sp As String In My.Computer.Ports.SerialPortNames
            ListBox1.Items.Add(sp)
        Next

        ' An empty list only gets a message; Start Comm then refuses to run because nothing can be
        ' selected.
        If ListBox1.Items.Count = 0 Then
            MsgBox("Please Plug in the Melmeren Communications Cable into any available USB Port in you Computer")
        End If
    End Sub

End Class
