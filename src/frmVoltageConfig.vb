''' <summary>
''' Dialog that shows the frequency reported by the ECU and lets the technician pick a voltage
''' configuration. The choice is written into shared fields on EC20Diagnostics.
''' </summary>
Public Class frmVoltageConfig

    ''' <summary>
    ''' These are the values of EC20Diagnostics.acsensingGenFreq. Any value other than 1 or 2
    ''' disables both groups at load.
    ''' </summary>
    Private Const Freq50Hz = 1
    Private Const Freq60Hz = 2
    Private Const FREQ_UNKNOWN = 0

    Private Const SYSTEM_VOLTAGE_UNKNOWN = 0

    Private Const UNKNOWN_VOLTAGE_FORMAT = 0
    ''' <summary>
    ''' The save handler subtracts one from the format before adding it to the code, so 1 adds
    ''' nothing and 2 adds one.
    ''' </summary>
    Private Const LINE_TO_LINE = 2
    Private Const LINE_TO_NEUTRAL = 1

    Private Const UNKNOWN_CURRENT_FORMAT = 0
    Private Const SUM_OF_ALL_PHASES = 2

    Private Sub frmVoltageConfig_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Radio buttons are mutually exclusive only within their own GroupBox. The group for the
        ' other frequency is therefore disabled and cleared, so no check can remain there beside
        ' the one for the detected frequency.
        If EC20Diagnostics.acsensingGenFreq = Freq50Hz Then '50 Hz system is detected by ECU
            fm60HzSettings.Enabled = False
            opt60hzVoltageConfig_1.Enabled = False
            opt60hzVoltageConfig_2.Enabled = False
            opt60hzVoltageConfig_3.Enabled = False
            opt60hzVoltageConfig_4.Enabled = False
            opt60hzVoltageConfig_6.Enabled = False
            opt60hzVoltageConfig_7.Enabled = False
            opt60hzVoltageConfig_1.Checked = False
            opt60hzVoltageConfig_2.Checked = False
            opt60hzVoltageConfig_3.Checked = False
            opt60hzVoltageConfig_4.Checked = False
            opt60hzVoltageConfig_6.Checked = False
            opt60hzVoltageConfig_7.Checked = False

            ' Preselects the button that matches the stored code. A code not listed here leaves
            ' every 50 Hz button unchecked.
            If EC20Diagnostics.acsensingSystemVoltage = 4 Then '50Hz 230V Single Phase
                opt50hzVoltageConfig_1.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 8 Then '50Hz 380V Series WYE Three Phase (line to line)
                opt50hzVoltageConfig_2.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 12 Then '50Hz 110V Parallel Delta Three Phase (line to neutral)
                opt50hzVoltageConfig_3.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 16 Then '50Hz  220V Series Delta Three Phase (line to line)
                opt50hzVoltageConfig_4.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 20 Then '50Hz 190V WYE Three Phase (line to neutral)
                opt50hzVoltageConfig_5.Checked = True
            End If

        ElseIf EC20Diagnostics.acsensingGenFreq = Freq60Hz Then '60 Hz system is detected by ECU
            fm50HzSettings.Enabled = False
            opt50hzVoltageConfig_1.Enabled = False
            opt50hzVoltageConfig_2.Enabled = False
            opt50hzVoltageConfig_3.Enabled = False
            opt50hzVoltageConfig_4.Enabled = False
            opt50hzVoltageConfig_5.Enabled = False
            opt50hzVoltageConfig_1.Checked = False
            opt50hzVoltageConfig_2.Checked = False
            opt50hzVoltageConfig_3.Checked = False
            opt50hzVoltageConfig_4.Checked = False
            opt50hzVoltageConfig_5.Checked = False

            ' Codes 6 to 34 map to the 60 Hz buttons. Any other stored code leaves them all
            ' unchecked.
            If EC20Diagnostics.acsensingSystemVoltage = 6 Then '120V Single Phase.
                opt60hzVoltageConfig_1.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 10 Then '120/240 Split Phase.
                opt60hzVoltageConfig_2.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 14 Then '208V Parallel WYE Three Phase.
                opt60hzVoltageConfig_3.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 18 Then '480V Series WYE Three Phase.
                opt60hzVoltageConfig_4.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 30 Then '120V Parallel Delta Three Phase.
                opt60hzVoltageConfig_6.Checked = True
            ElseIf EC20Diagnostics.acsensingSystemVoltage = 34 Then '240V Series Delta Three Phase.
                opt60hzVoltageConfig_7.Checked = True
            End If

        Else 'Disable ALL voltage configuration settings because ECU reports unknown generator Hz.
            fm50HzSettings.Enabled = False
            opt50hzVoltageConfig_1.Enabled = False
            opt50hzVoltageConfig_2.Enabled = False
            opt50hzVoltageConfig_3.Enabled = False
            opt50hzVoltageConfig_4.Enabled = False
            opt50hzVoltageConfig_5.Enabled = False
            opt50hzVoltageConfig_1.Checked = False
            opt50hzVoltageConfig_2.Checked = False
            opt50hzVoltageConfig_3.Checked = False
            opt50hzVoltageConfig_4.Checked = False
            opt50hzVoltageConfig_5.Checked = False

            fm60HzSettings.Enabled = False
            opt60hzVoltageConfig_1.Enabled = False
            opt60hzVoltageConfig_2.Enabled = False
            opt60hzVoltageConfig_3.Enabled = False
            opt60hzVoltageConfig_4.Enabled = False
            opt60hzVoltageConfig_6.Enabled = False
            opt60hzVoltageConfig_7.Enabled = False
            opt60hzVoltageConfig_1.Checked = False
            opt60hzVoltageConfig_2.Checked = False
            opt60hzVoltageConfig_3.Checked = False
            opt60hzVoltageConfig_4.Checked = False
            opt60hzVoltageConfig_6.Checked = False
            opt60hzVoltageConfig_7.Checked = False
        End If
        ' Save is disabled for an unknown frequency or format, so the published byte is never built
        ' from a format of 0, which would give the code minus one.
        If EC20Diagnostics.acsensingVoltageFormat = UNKNOWN_VOLTAGE_FORMAT Or EC20Diagnostics.acsensingGenFreq = FREQ_UNKNOWN Then
            cmdVoltageConfigSave.Enabled = False 'Disable SAVE button if voltage integrity is not available.
        End If

    End Sub

    ''' <summary>
    ''' Saves the new voltage setting. 
    ''' </summary>
    Private Sub cmdVoltageConfigSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdVoltageConfigSave.Click


        ' If no button is checked, nothing is saved and the dialog stays open.
        If EC20Diagnostics.acsensingGenFreq = Freq50Hz Then 'EC20 is tuned for a 50Hz system.
            If opt50hzVoltageConfig_1.Checked Then '50 Hz 230 Volt Single.
                EC20Diagnostics.acsensingSystemVoltage = 4 'Tell AC voltage signal program that 230 Volt Single Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 1 'Tell AC voltage signal program that 1 generator phase to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending. "
            ElseIf opt50hzVoltageConfig_2.Checked Then '50 Hz 380 Volt Series Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 8 'Tell AC voltage signal program that 380 Volt Series 3-Phase  was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            ElseIf opt50hzVoltageConfig_5.Checked Then '50 Hz 190 Volt WYE Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 20 'Tell AC voltage signal program that 190 Volt WYE 3-Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending. "
            ElseIf opt50hzVoltageConfig_3.Checked Then '50 Hz 110 Volt Parallel Delta Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 12 'Tell AC voltage signal program that 110 Volt Parallel Delta 3-Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            ElseIf opt50hzVoltageConfig_4.Checked Then '50 Hz 220 Volt Series Delta Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 16 'Tell AC voltage signal program that 220 Volt Series Delta 3-Phase  was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            Else
                Exit Sub 'No 50 Hz configuration is picked, so nothing is saved.
            End If
        Else 'EC20 is tuned for a 60Hz system because its is a American system default.
            ' Every frequency other than Freq50Hz lands here. For an unknown frequency Save is
            ' disabled at load. For any other value the 60 Hz buttons were disabled and unchecked,
            ' so no branch below matches and nothing is saved.
            If opt60hzVoltageConfig_1.Checked Then '60 Hz 120 Volt Single Phase.
                EC20Diagnostics.acsensingSystemVoltage = 6 'Tell AC voltage signal program that 120 Volt Single Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 1 'Tell AC voltage signal program that 1 generator phase to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            ElseIf opt60hzVoltageConfig_2.Checked Then '60 Hz 120/240 Volt Split Phase Single Phase.
                EC20Diagnostics.acsensingSystemVoltage = 10 'Tell AC voltage signal program that 120/240 Volt Split Single Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 2 'Tell AC voltage signal program that 2 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            ElseIf opt60hzVoltageConfig_3.Checked Then '60 Hz 208 Volt Parallel WYE Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 14 'Tell AC voltage signal program that 208 Volt Parallel WYE 3-Phase  was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            ElseIf opt60hzVoltageConfig_4.Checked Then '60 Hz 480 Volt WYE Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 18 'Tell AC voltage signal program that 480 Volt WYE Three Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            ElseIf opt60hzVoltageConfig_6.Checked Then '60 Hz 120 Volt Parallel Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 30 'Tell AC voltage signal program that 120 Volt Parallel Three Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            ElseIf opt60hzVoltageConfig_7.Checked Then '240 Volt Series Delta Three Phase.
                EC20Diagnostics.acsensingSystemVoltage = 34 'Tell AC voltage signal program that 240 Volt Series Three Phase was selected.
                EC20Diagnostics.acsensingNumOfPhases = 3 'Tell AC voltage signal program that 3 generator phases to be analyzed.
                EC20Diagnostics.lblGeneratorType.Text = " System Voltage: ???. ECU pending."
            Else
                Exit Sub 'No 60 Hz configuration is picked, so nothing is saved.
            End If
        End If
        EC20Diagnostics.publicSaveFlag = 1 'Tell Flasher program that all Voltage settings are saved.
        ' The published byte is the voltage code plus a format offset. For code 8, LINE_TO_NEUTRAL
        ' (1) gives 8 - 1 + 1 = 8 and LINE_TO_LINE (2) gives 9. Every code set above is even, so
        ' the format ends up in the lowest bit.
        EC20Diagnostics.publicByte1 = EC20Diagnostics.acsensingVoltageFormat - 1 + EC20Diagnostics.acsensingSystemVoltage 'Publish to the main diagnostics form which voltage config was programmed.
        EC20Diagnostics.acsensingVoltageEnabledConfirmed = 0 'Turn off associated selection flags just incase the customer wants to reconfigure the voltage setting again
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns to Main Diagnostics. 
    ''' </summary>
    Private Sub cmdVoltageConfigCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdVoltageConfigCancel.Click
        ' Closing here writes none of the shared fields, so the previous configuration, save flag
        ' and published byte stay as they were.
        Me.Close() 'Return to Main Diagnostics.
    End Sub
End Class
