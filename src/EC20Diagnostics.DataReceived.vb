' Decodes one received binary packet for a generator controller diagnostics form and shows its
' values in the form's controls. The first byte picks which value the packet carries, and the
' remaining bytes are unpacked into a 32-bit value or into signed and unsigned 16-bit fields. Some
' packets also update shared settings (frequency, AC sensing state, engine type, version check)
' that later packets and other code rely on. The frequency packet should arrive before the
' system-voltage packet, because the voltage code is read differently for 50 Hz and 60 Hz. After
' each packet the handler can write one row of the current displayed values to a log file.
Option Explicit On

Partial Public Class EC20Diagnostics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one packet in which sData(0) is the id and the following bytes are payload; it may
    ''' be called from a non-UI thread, for example a serial receive callback, because it marshals
    ''' itself onto the form's thread before touching any control.
    ''' </summary>
    Private Sub sDataReceived(ByVal sData() As Byte)
        ' A short packet or any other runtime error jumps to ErrC, which returns at once, so the
        ' rest of that packet is skipped, including the log row.
        On Error GoTo ErrC

        ' Data is a Double so that an unsigned 32-bit payload up to 4294967295 fits; the Long
        ' fields hold 16-bit values after the sign has been applied.
        Dim Data As Double, iData As Long, iData0 As Long, iData1 As Long, iData2 As Long
        Dim b0 As Long, b1 As Long
        Dim id As Byte


        ' Controls may only be touched on the thread that created them, so a call from another
        ' thread re-enters this same method through Invoke with the same byte array and then falls
        ' through to Exit Sub.
        If Me.InvokeRequired Then

            Dim d As New SetByteCallBack(AddressOf sDataReceived)
            Me.Invoke(d, New Object() {sData})

        Else

            ' Any received packet resets CommCount to zero, whatever its id.
            CommCount = 0
            id = sData(0)  ' Check for SPN and ASCII data and set flags and store data

            ' Ids 1-63 and 160-191 carry an unsigned little-endian 32-bit value in bytes 1-4; CDbl
            ' forces Double arithmetic, because plain Byte*256 math is Integer and would overflow
            ' for large values. Example: bytes 1-4 = 16, 39, 0, 0 gives (0*256+0)*256*256 + 39*256
            ' + 16 = 10000.
            If ((id >= 1 And id < 64) Or (id >= 160 And id < 192)) Then Data = ((CDbl(sData(4)) * 256 + sData(3)) * 256 + sData(2)) * 256 + sData(1)

            ' Ids 64-77 carry a byte in sData(1) and two 16-bit little-endian fields in bytes 2-3
            ' and 4-5; for ids outside 1-63 and 160-191, Data stays 0.
            If ((id >= 64 And id <= 68) Or id = 71) Then
                iData1 = sData(1)
                iData = sData(3) * 256 : iData = iData + sData(2)
                ' Two's complement conversion of a 16-bit field: bytes 246, 255 give 65526, and
                ' 65526 - 65536 = -10.
                If iData >= 32768 Then iData = iData - 65536
                iData0 = sData(5) * 256 : iData0 = iData0 + sData(4)
                If iData0 >= 32768 Then iData0 = iData0 - 65536
            ElseIf id = 67 Then
                iData1 = sData(1)
                iData2 = sData(3) * 256 : iData2 = iData2 + sData(2)
                iData0 = sData(5) * 256 : iData0 = iData0 + sData(4)
                If iData0 >= 32768 Then iData0 = iData0 - 65536
            ElseIf id = 68 Then
                iData1 = sData(1)
                b1 = sData(2)
                iData0 = sData(5) * 256 : iData0 = iData0 + sData(4)
                If iData0 >= 32768 Then iData0 = iData0 - 65536
            ElseIf id = 69 Or id = 70 Then
                'PGN 65350-51 locating device of Melmeren to prevent movement of stationary genset
                iData1 = sData(1)
                ' b0 is kept unsigned (0-65535), while the field in bytes 4-5 is signed.
                b0 = sData(3) * 256 : b0 = b0 + sData(2)
                iData = sData(5) * 256 : iData = iData + sData(4)
                If iData >= 32768 Then iData = iData - 65536
            ElseIf id = 72 Or id = 74 Or id = 75 Or id = 76 Or id = 77 Then
                ' For ids 72 and 74-77, bytes 2-3 are signed and bytes 4-5 (iData2) are left
                ' unsigned.
                iData1 = sData(1)

                iData = sData(3) * 256 : iData = iData + sData(2)
                If iData >= 32768 Then iData = iData - 65536

                iData2 = sData(5) * 256 : iData2 = iData2 + sData(4)
            End If

            ' Most cases compare against the current text first and rewrite the control only when
            ' the value differs; a non-numeric text (for example empty at startup) always gets
            ' overwritten.
            Select Case id
                Case 1
                    If IsNumeric(mag_pickup.Text) Then
                        If Val(mag_pickup.Text) <> Data Then
                            ' Frequency is the raw value divided by 30, so a value of 1800 shows
                            ' 60.0 and the raw value is kept in mag_pickup for the next
                            ' comparison.
                            txtGeneratorFrequency.Text = Format((Data / 30), "0.0")
                            mag_pickup.Text = Data
                        End If
                    Else
                        txtGeneratorFrequency.Text = Format((Data / 30), "0.0")
                        mag_pickup.Text = Data
                    End If

                Case 7   'pwm duty cycle feedback to PCinterface

                    'added to handle pwm going negative
                    If Data >= 32768 Then
                        ' Only the low 16 bits are treated as signed, so 65436 gives (65436 -
                        ' 65536) / 100 = -1.00, while 2550 gives 25.50.
                        pwmDuty.Text = Format((Data - 65536) / 100, "0.00")
                    Else
                        pwmDuty.Text = Format((Data / 100), "0.00")
                    End If


                Case 21
                    'Handling of temperature values that are negative.
                    If Data >= 32768 Then Data = Data - 65536

                    ' The value is first made signed, so 65526 shows -10 with -10 * 1.8 + 32 =
                    ' 14.0 in the Fahrenheit box.
                    If IsNumeric(EngineTemperature.Text) Then
                        If Val(EngineTemperature.Text) <> Data Then
                            EngineTemperature.Text = Data
                            CoolantTempF.Text = Format(((Data * 1.8) + 32), "0.0")
                        End If
                    Else
                        EngineTemperature.Text = Data
                        CoolantTempF.Text = Format(((Data * 1.8) + 32), "0.0")
                    End If
                Case 22
                    'Handling of temperature values that are negative.
                    If Data >= 32768 Then Data = Data - 65536
                    If IsNumeric(AirTemperature.Text) Then
                        If Val(AirTemperature.Text) <> Data Then
                            AirTemperature.Text = Data
                            AirTemperatureF.Text = Format(((Data * 1.8) + 32), "0.0")
                        End If
                    Else
                        AirTemperature.Text = Data
                        AirTemperatureF.Text = Format(((Data * 1.8) + 32), "0.0")
                    End If

                Case 23
                    If IsNumeric(BatteryVoltage.Text) Then
                        ' The comparison uses the scaled value, so a raw 138 is compared with 13.8
                        ' and displayed as 13.8.
                        If Val(BatteryVoltage.Text) <> (Data / 10) Then
                            BatteryVoltage.Text = Format((Data / 10), "0.0")
                        End If
                    Else
                        BatteryVoltage.Text = Format((Data / 10), "0.0")
                    End If

                Case 27
                    If IsNumeric(OilPressure.Text) Then
                        If Val(OilPressure.Text) <> Data Then
                            OilPressure.Text = Data
                            ' The second box is the reading times 0.069 to one decimal, so 40
                            ' shows 2.8.
                            OilPressBAR.Text = Format((Data * 0.069), "0.0")
                        End If
                    Else
                        OilPressure.Text = Data
                        OilPressBAR.Text = Format((Data * 0.069), "0.0")
                    End If

                Case 29 'acsensing voltage byte
                    ' Only bit 0 matters: set, it ORs bit 0 into acsensingVoltageByte; clear, it
                    ' masks bit 0 off and keeps bits 1-7. The voltage display is shown or hidden
                    ' only once the AC sensing setup has reached state 2 (see case 30).
                    If (CLng(Data) And &H1) = &H1 Then
                        acsensingVoltageByte = (acsensingVoltageByte Or &H1)
                        If acsensingVoltageEnabledConfirmed = 2 Then
                            subroutines.acsensingVoltageDisplay()
                        End If
                    Else
                        acsensingVoltageByte = (acsensingVoltageByte And &HFE)
                        If acsensingVoltageEnabledConfirmed = 2 Then
                            subroutines.HideVoltageDisplay()
                        End If
                    End If

                Case 30 'genset system voltage
                    ' Data value is paramater value.  Data setting is bit position.
                    If acsensingVoltageEnabledConfirmed = 0 Then
                        acsensingVoltageEnabledConfirmed = 1
                        lblGeneratorType.Text = lblGeneratorType.Text & "..."
                        lblVoltageFormat.Text = lblVoltageFormat.Text & "..."
                        Exit Sub
                    End If
                    '   fnd Voltage format (1 = line to line or 0 = line to ground)
                    If (CLng(Data) And &H1) = &H1 Then
                        acsensingVoltageFormat = LINE_TO_LINE
                        lblVoltageFormat.Text = "Voltage Format: Line to Line."
                    Else
                        acsensingVoltageFormat = LINE_TO_NEUTRAL
                        lblVoltageFormat.Text = "Voltage Format: Line to Neutral."
                    End If
                    '   fnd acsensingGenFreq 1 = 50 Hz, 2 = 60 Hz
                    If acsensingGenFreq = Freq50Hz Then ' 50 Hz genset
                        If (CLng(Data) And &HFE) = &H4 Then
                            acsensingSystemVoltage = &H4
                            acsensingNumOfPhases = 1
                            lblGeneratorType.Text = "System Voltage: 230V  Single Phase."
                        ElseIf (CLng(Data) And &HFE) = &H8 Then
                            acsensingSystemVoltage = &H8
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 380V  Series WYE  Three Phase"
                        ElseIf (CLng(Data) And &HFE) = &H14 Then
                            acsensingSystemVoltage = &H14
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 190V  Parallel WYE  Three Phase"
                        ElseIf (CLng(Data) And &HFE) = &HC Then
                            acsensingSystemVoltage = &HC
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 110V  Parallel Delta  Three Phase"
                        ElseIf (CLng(Data) And &HFE) = &H10 Then
                            acsensingSystemVoltage = &H10
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 220V  Series Delta  Three Phase"
                        Else : acsensingSystemVoltage = SYSTEM_VOLTAGE_UNKNOWN
                            lblGeneratorType.Text = "System Voltage: Unknown."
                        End If
                    Else 'assume 60 Hz
                        If (CLng(Data) And &HFE) = &H6 Then '60 Hz single phase genset
                            acsensingSystemVoltage = &H6
                            acsensingNumOfPhases = 1
                            lblGeneratorType.Text = "System Voltage: 120V  Single Phase."
                        ElseIf (CLng(Data) And &HFE) = &HA Then '60 Hz split phase genset
                            acsensingSystemVoltage = &HA
                            acsensingNumOfPhases = 2
                            lblGeneratorType.Text = "System Voltage: 120V/240V  Split Phase."
                        ElseIf (CLng(Data) And &HFE) = &HE Then '60 Hz 120_208 three phase
                            acsensingSystemVoltage = &HE
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 208V  Parallel WYE  Three Phase."
                        ElseIf (CLng(Data) And &HFE) = &H12 Then '60 Hz 240_416 three phase
                            acsensingSystemVoltage = &H12
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 480V  Series WYE  Three Phase."
                        ElseIf (CLng(Data) And &HFE) = &H1E Then '60 Hz 120 Delta three phase
                            acsensingSystemVoltage = &H1E
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 120V  Parallal Delta  Three Phase."
                        ElseIf (CLng(Data) And &HFE) = &H22 Then
                            acsensingSystemVoltage = &H22
                            acsensingNumOfPhases = 3
                            lblGeneratorType.Text = "System Voltage: 240V  Series Delta  Three Phase."
                        Else
                            acsensingSystemVoltage = SYSTEM_VOLTAGE_UNKNOWN
                            lblGeneratorType.Text = "System Voltage: Unknown."
                        End If
                    End If
                    ' State 2, which lets id 29 show or hide the voltage display, is reached only
                    ' when both the system voltage and the format are known.
                    If acsensingSystemVoltage <> SYSTEM_VOLTAGE_UNKNOWN Then
                        If acsensingVoltageFormat <> UNKNOWN_VOLTAGE_FORMAT Then
                            acsensingVoltageEnabledConfirmed = 2
                        End If
                    End If

                Case 31 'voltage phase A
                    txtPhaseAVoltage.Text = Format((Data / 10), "0.0")

                Case 32 'voltage phase B
                    txtPhaseBVoltage.Text = Format((Data / 10), "0.0")

                Case 33 'voltage phase C
                    txtPhaseCVoltage.Text = Format((Data / 10), "0.0")

                Case 34 'firmware version
                    ' The 32-bit value is split into three parts: the low 16 bits give the part
                    ' number, bits 16-23 give a character for the major revision, and the top byte
                    ' gives the minor revision. Example: 3*2^24 + 65*2^16 + 1234 gives 1234, "A"
                    ' and 3.
                    txtPartNum.Text = (Data Mod (2 ^ 16))
                    txtMajorRev.Text = Chr(((Data Mod (2 ^ 24)) \ (2 ^ 16)))
                    txtMinorRev.Text = (Data \ (2 ^ 24))

                    ' The string comparisons rely on the text just set above; a part number that
                    ' matches no branch leaves both frames' visibility as it was.
                    If (txtPartNum.Text = "54476" And txtMajorRev.Text = "A" And Val(txtMinorRev.Text) > 2) Then
                        frameNMEA.Visible = True
                        frameNMEA2.Visible = False
                    ElseIf (txtPartNum.Text = "54476" And txtMajorRev.Text = "B") Then
                        frameNMEA.Visible = True
                        frameNMEA2.Visible = False
                    ElseIf (txtPartNum.Text = "55850") Then
                        frameNMEA.Visible = True
                        frameNMEA2.Visible = False
                    ElseIf (txtPartNum.Text = "54475") Then
                        frameNMEA.Visible = False
                        frameNMEA2.Visible = True
                    End If
                    'Shows Warning State field for pc logging only.
                    If (txtPartNum.Text = "54476" And txtMajorRev.Text = "B") Or txtPartNum.Text = "55850" Then
                        warningState.Visible = True
                        LabelWarningState.Visible = True
                    Else
                        warningState.Visible = False
                        LabelWarningState.Visible = False
                    End If

                Case 35 'engine hours
                    txtEngineHours.Text = Format((Data / 10), "0.0")

                Case 37 'glow plug state
                    ' Values outside 0-3 leave the previous text in place; cases 183 and 61 behave
                    ' the same way for unlisted values, and case 61 shows INVALID for anything
                    ' above 3.
                    If Data = 0 Then
                        GlowPlugState.Text = "Off"
                    ElseIf Data = 1 Then
                        GlowPlugState.Text = "Pre Heat"
                    ElseIf Data = 2 Then
                        GlowPlugState.Text = "Mid Heat"
                    ElseIf Data = 3 Then
                        GlowPlugState.Text = "Post Heat"
                    End If

                Case 46 'set norm voltage PGN from J1939 PC monitor
                    ' Any value other than 12 or 24 clears both options, so neither option stays
                    ' checked.
                    If Data = 12 Then
                        Option12VDC.Checked = True
                    ElseIf Data = 24 Then
                        Option24VDC.Checked = True
                    Else
                        Option12VDC.Checked = False
                        Option24VDC.Checked = False
                    End If

                Case 47 'serial number for canbus
                    txtRemote1SerialNumber.Text = Data
                Case 48 ' ecu serial number
                    txtECUSerialNumber.Text = Data
                Case 51 'ecu device instance
                    ' Addresses of 255 and above are shown as INVALID; the same rule applies to
                    ' ids 52, 163 and 164.
                    If Data >= 255 Then
                        txtECUNetAddress.Text = "INVALID"
                    Else
                        txtECUNetAddress.Text = Data
                    End If
                Case 52 'canbus device attached instance  ie. remote
                    If Data >= 255 Then
                        txtRemote1NetAddress.Text = "INVALID"
                    Else
                        txtRemote1NetAddress.Text = Data
                    End If
                Case 61 ' network comm state 0 = setup, 1 = search, 2 = verifying, 3 = sync complete
                    If Data = 0 Then
                        txtNetworkCommState.Text = "SETUP"
                    ElseIf Data = 1 Then
                        txtNetworkCommState.Text = "SEARCHING"
                    ElseIf Data = 2 Then
                        txtNetworkCommState.Text = "VERIFYING"
                    ElseIf Data = 3 Then
                        txtNetworkCommState.Text = "SYNC COMPLETE"
                    ElseIf Data > 3 Then
                        txtNetworkCommState.Text = "INVALID"
                    End If
                Case 63 ' read device instance
                    txtReadDeviceInstance.Text = Data
                Case 160 'serial number for canbus device 2
                    txtRemote2SerialNumber.Text = Data
                Case 161 'genset type or engine type
                    ' Values 0-13 set engineType along with the model text; any other value leaves
                    ' both engineType and the text unchanged.
                    If Data = 0 Then
                        engineType = 0
                        txtGensetModel.Text = "Melmeren (7.6 EDT - 60 Hz) & (5.7 EDT - 50 Hz)"

                    ElseIf Data = 1 Then
                        engineType = 1
                        txtGensetModel.Text = "Melmeren (5.5 EDC - 60Hz) & (5.0 EDC - 50Hz)"


                    ElseIf Data = 2 Then
                        engineType = 2
                        txtGensetModel.Text = "Melmeren (8.0, 10.0 , 12.6 EDT - 60Hz) & (6.0, 7.5, 10.4 EDT - 50 Hz)"
                    ElseIf Data = 3 Then
                        engineType = 3
                        txtGensetModel.Text = "Melmeren (12.5, 15.0 EDT - 60 Hz) & (9.4, 12.0 EDT - 50 Hz)"
                    ElseIf Data = 4 Then
                        engineType = 4
                        txtGensetModel.Text = "Melmeren (17.0 EDE - 60 Hz) & (13.5 EDE - 50 Hz)"
                    ElseIf Data = 5 Then
                        engineType = 5
                        txtGensetModel.Text = "Melmeren (22.0 EDE - 60 Hz) & (17.0 EDE - 50 Hz)"
                    ElseIf Data = 6 Then
                        engineType = 6
                        txtGensetModel.Text = "Melmeren (33.0 EDE - 60Hz) & (26.0 EDE - 50 Hz)"
                    ElseIf Data = 7 Then
                        engineType = 7
                        txtGensetModel.Text = "Melmeren (28.5 EDE - 60 Hz) & (23.5 EDE - 50 Hz)"
                    ElseIf Data = 8 Then
                        engineType = 8
                        txtGensetModel.Text = "Melmeren (25.5 EDE - 60 Hz) & (21.0 EDE - 50 Hz)"
                    ElseIf Data = 9 Then
                        engineType = 9
                        txtGensetModel.Text = "Melmeren (33.0 EDEA - 60 Hz) & (26.0 EDEA - 50 Hz)"
                    ElseIf Data = 10 Then
                        engineType = 10
                        txtGensetModel.Text = "EG L3E - (7.6, 5.5 EDTA - 60 Hz) & (5.7, 5.0 EDTA - 50 Hz)"
                    ElseIf Data = 11 Then
                        engineType = 11
                        txtGensetModel.Text = "EG S3L - (8.0, 10.0, 11.0 EDTA - 60 Hz) & (6.4, 8.8 EDTA - 50 Hz)"
                    ElseIf Data = 12 Then
                        engineType = 12
                        txtGensetModel.Text = "EG S4L - (12.5, 15.0 EDTA - 60 Hz) & (10.0, 12.0 EDTA - 50 Hz)"
                    ElseIf Data = 13 Then
                        engineType = 13
                        txtGensetModel.Text = "Melmeren - (22.0 EDEA - 60 Hz) & (17.0 EDEA - 50 Hz)"
                    ElseIf Data = 50 Then
                        txtGensetModel.Text = "NO ENGINE TYPE HAS BEEN PROGRAMED. CONTACT YOUR MELMEREN DEALER."
                        txtGensetModel.ForeColor = Color.Red
                    End If

                Case 162 'serial number for canbus device 3
                    txtRemote3SerialNumber.Text = Data
                Case 163 'canbus device 2 instance
                    If Data >= 255 Then
                        txtRemote2NetAddress.Text = "INVALID"
                    Else
                        txtRemote2NetAddress.Text = Data
                    End If
                Case 164 'canbus device attached instance  ie. remote
                    If Data >= 255 Then
                        txtRemote3NetAddress.Text = "INVALID"
                    Else
                        txtRemote3NetAddress.Text = Data
                    End If
                Case 165
                    ' The value is stored in TotalNumberOfTeeth for use elsewhere and is not
                    ' displayed here.
                    TotalNumberOfTeeth = Data
                Case 169
                    ' This sets the frequency that case 30 uses to choose its voltage table, so
                    ' this packet needs to arrive before the system-voltage packet.
                    If Data = 60 Then
                        FrequencyOption.Text = "60"
                        acsensingGenFreq = Freq60Hz
                    ElseIf Data = 50 Then
                        FrequencyOption.Text = "50"
                        acsensingGenFreq = Freq50Hz
                    Else
                        FrequencyOption.Text = "Unknown"
                        acsensingGenFreq = FREQ_UNKNOWN
                    End If
                Case 175 'Firmware Checked Version to previous versions of PCinterfavce 1.2.1.424
                    ' A mismatch with ECU_VERSION shows a message, sets ClosePort and leaves
                    ' VersionChecked at 0; only an exact match sets it to 1.
                    If Data <> ECU_VERSION Then
                        MsgBox("This version of PC Interface software is not compatable with the loaded version of ECU software" & Chr(13) & "PC Software Version: " & ECU_VERSION & Chr(13) & "Firmware Version: " & Data)
                        ClosePort = True
                        VersionChecked = 0
                    Else : VersionChecked = 1
                    End If
                Case 183 'engine state
                    If Data = 0 Then
                        EngineState.Text = "Idle"
                    ElseIf Data = 1 Then
                        EngineState.Text = "Crank"
                    ElseIf Data = 2 Then
                        EngineState.Text = "Run"
                    ElseIf Data = 3 Then
                        EngineState.Text = "Stop"
                    End If

                Case 184 'failure state
                    If Data = 0 Then
                        FailureState.Text = "Normal Conditions"
                    ElseIf Data = 1 Then
                        FailureState.Text = "Over Crank Timeout"
                    ElseIf Data = 2 Then
                        FailureState.Text = "High Engine Coolant Temperature"
                    ElseIf Data = 3 Then
                        FailureState.Text = "Over Speed"
                    ElseIf Data = 4 Then
                        FailureState.Text = "Under Speed"
                    ElseIf Data = 5 Then
                        FailureState.Text = "High Exhaust Temperature"
                    ElseIf Data = 6 Then
                        FailureState.Text = "Low Oil Pressure"
                    ElseIf Data = 7 Then
                        FailureState.Text = "Engine Coolant Temperature Sensor Short"
                    ElseIf Data = 8 Then
                        FailureState.Text = "Engine Coolant Temperature Sensor Open"
                    ElseIf Data = 9 Then
                        FailureState.Text = "Air Temperature Sensor Short"
                    ElseIf Data = 10 Then
                        FailureState.Text = "Air Temperature Sensor Open"
                    ElseIf Data = 11 Then
                        FailureState.Text = "Oil Pressure Sensor Short"
                    ElseIf Data = 12 Then
                        FailureState.Text = "Oil Pressure Sensor Open"
                    ElseIf Data = 13 Then
                        FailureState.Text = "Over Voltage"
                    ElseIf Data = 14 Then
                        FailureState.Text = "Under Voltage"
                    ElseIf Data = 15 Then
                        FailureState.Text = "Over Current"
                    ElseIf Data = 16 Then
                        FailureState.Text = "Loss of Speed"
                    ElseIf Data = 17 Then
                        FailureState.Text = "Actuator Fault"
                    ElseIf Data = 18 Then
                        FailureState.Text = "Low Battery Voltage"
                    ElseIf Data = 19 Then
                        FailureState.Text = "High Battery Voltage"
                    ElseIf Data = 20 Then
                        FailureState.Text = "No Speed Signal"
                    Else
                        FailureState.Text = "Fault Code: " & Data
                    End If

                Case 12 'warning state
                    If Data = 0 Then
                        warningState.Text = "Normal State"
                    ElseIf Data = 1 Then
                        warningState.Text = "High Engine Coolant Temperature"
                    ElseIf Data = 2 Then
                        warningState.Text = "Over Speed"
                    ElseIf Data = 3 Then
                        warningState.Text = "Under Speed"
                    ElseIf Data = 4 Then
                        warningState.Text = "High Exhaust Temperature"
                    ElseIf Data = 5 Then
                        warningState.Text = "Low Oil Pressure"
                    ElseIf Data = 6 Then
                        warningState.Text = "AC Over Voltage"
                    ElseIf Data = 7 Then
                        warningState.Text = "AC Under Voltage"
                    ElseIf Data = 8 Then
                        warningState.Text = "AC Over Current"
                    ElseIf Data = 9 Then
                        warningState.Text = "Low Battery Voltage"
                    ElseIf Data = 10 Then
                        warningState.Text = "Engine Coolant Temperature Sensor Open"
                    ElseIf Data = 11 Then
                        warningState.Text = "Engine Coolant Temperature Sensor Shorted"
                    ElseIf Data = 12 Then
                        warningState.Text = "Low Engine Coolant Temperature"
                    ElseIf Data = 13 Then
                        warningState.Text = "Oil Pressure Sensor Open"
                    ElseIf Data = 14 Then
                        warningState.Text = "Oil Pressure Sensor Shorted"
                    ElseIf Data = 15 Then
                        warningState.Text = "High Battery Voltage"
                    ElseIf Data = 16 Then
                        warningState.Text = "External Shutdown Device"
                    ElseIf Data = 17 Then
                        warningState.Text = "High Exhaust Temperature or External Device"
                    ElseIf Data > 17 Then
                        warningState.Text = Data
                    End If

                Case 77
                    ' Writes the signed 16-bit field from bytes 2-3 to file number 2 with the VB
                    ' Print statement, so that file number must already be open.
                    Print(2, iData)
            End Select

            ' Logging runs after every handled packet, so each row is a snapshot of all displayed
            ' fields, not only the value that just arrived.
            If RecordData And SerialIndex = 1 Then
                If (txtPartNum.Text = "54476" And txtMajorRev.Text = "B") Or txtPartNum.Text = "55850" Then
                    ' The column set follows the firmware part/revision shown by case 34: these
                    ' pairs add address, comm-state and warning columns after the 12 basic
                    ' columns, and an unmatched or not yet received part number writes no row at
                    ' all.
                    WriteLine(3, (CurrentTime() - StartLogTime), mag_pickup.Text, pwmDuty.Text, BatteryVoltage.Text, OilPressure.Text, EngineTemperature.Text, AirTemperature.Text, EngineState.Text, GlowPlugState.Text, FailureState.Text, txtPhaseAVoltage.Text, txtPhaseBVoltage.Text, txtPhaseCVoltage.Text, txtECUNetAddress.Text, txtRemote1NetAddress.Text, txtRemote2NetAddress.Text, txtRemote3NetAddress.Text, txtReadDeviceInstance.Text, txtNetworkCommState.Text, warningState.Text)
                ElseIf (txtPartNum.Text = "54476" And txtMajorRev.Text = "A") Or txtPartNum.Text = "54475" Then
                    ' The first column is the elapsed time since StartLogTime; file number 3 must
                    ' already be open.
                    WriteLine(3, (CurrentTime() - StartLogTime), mag_pickup.Text, pwmDuty.Text, BatteryVoltage.Text, OilPressure.Text, EngineTemperature.Text, AirTemperature.Text, EngineState.Text, GlowPlugState.Text, FailureState.Text, txtPhaseAVoltage.Text, txtPhaseBVoltage.Text, txtPhaseCVoltage.Text)
                End If
            End If  'If RecordData And SerialIndex = 1 Then

        End If

        Exit Sub

' The error target only ends the method, so a failed packet changes nothing after the point where
' it failed.
ErrC:
    End Sub

End Class
