''' <summary>
''' The rules by which the main window reads the controller's messages.
''' </summary>
Public Class MessageTests

    <Fact>
    Public Sub SignedAndCodedReadingsAreShownAsTheirMeaning()
        Dim window = MainWindow()

        ' 65526 is 65536 - 10, so read as signed 16-bit it shows -10, and -10 × 9 / 5 + 32 gives
        ' 14.0 in the Fahrenheit box.
        Receive(window, 21, 65526)
        ' 65436 is 65536 - 100, signed -100, shown in hundredths as -1.00.
        Receive(window, 7, 65436)
        ' 255 in this message shows as INVALID rather than a number.
        Receive(window, 51, 255)
        Receive(window, 184, 25)
        ' The low 16 bits carry part number 54475, the third byte the character A as major
        ' revision, and the top byte 3 as minor revision.
        Receive(window, 34, 3 * 2 ^ 24 + Asc("A") * 2 ^ 16 + 54475)

        Assert.Equal({"-10", "14.0", "-1.00", "INVALID", "Fault Code: 25", "54475", "A", "3"},
                     {window.EngineTemperature.Text, window.CoolantTempF.Text, window.pwmDuty.Text, window.txtECUNetAddress.Text, window.FailureState.Text, window.txtPartNum.Text, window.txtMajorRev.Text, window.txtMinorRev.Text})
        ' Part 54475 shows frameNMEA2 and hides frameNMEA.
        Assert.True(window.frameNMEA2.Visible)
        Assert.False(window.frameNMEA.Visible Or window.warningState.Visible)
    End Sub

    <Fact>
    Public Sub SystemVoltageChoosesTheVoltageLayout()
        For Each genset In {
            New With {.Hz = 60UI, .Value = &HAUI, .Label = "System Voltage: 120V/240V  Split Phase.", .Shown = {"Phase A Voltage", "Phase B Voltage"}},
            New With {.Hz = 60UI, .Value = &HBUI, .Label = "System Voltage: 120V/240V  Split Phase.", .Shown = {"A - B Voltage"}},
            New With {.Hz = 60UI, .Value = &H6UI, .Label = "System Voltage: 120V  Single Phase.", .Shown = {"Phase A Voltage"}},
            New With {.Hz = 60UI, .Value = &H13UI, .Label = "System Voltage: 480V  Series WYE  Three Phase.", .Shown = {"A - B Voltage", "B - C Voltage", "C - A Voltage"}},
            New With {.Hz = 50UI, .Value = &H4UI, .Label = "System Voltage: 230V  Single Phase.", .Shown = {"Phase A Voltage"}},
            New With {.Hz = 50UI, .Value = &H6UI, .Label = "System Voltage: Unknown.", .Shown = {"Phase A", "Phase B", "Phase C"}}}
            Dim window = MainWindow()
            ' The frequency comes first because message 30 reads differently by it: &H6 is 120V
            ' single phase at 60 Hz but Unknown at 50 Hz, which keeps the startup labels.
            Receive(window, 169, genset.Hz)
            Receive(window, 30, genset.Value)
            Receive(window, 30, genset.Value)
            Receive(window, 29, 1)

            Assert.Equal(genset.Label, window.lblGeneratorType.Text)
            Dim labels = {window.lblPhaseAVoltage, window.lblPhaseBVoltage, window.lblPhaseCVoltage}
            Assert.Equal(genset.Shown, labels.Where(Function(label) label.Visible).Select(Function(label) label.Text))
        Next
    End Sub

End Class
