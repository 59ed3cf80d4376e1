''' <summary>
''' Checks the data log: Start Logging asks for a file through the save dialog, writes eight header
''' lines and a line of column headings, then one comma-separated row each poll cycle until Finish
''' Logging or Exit. Tests that need readings connect to a StandIn first; the others set the
''' firmware boxes and enable the menu item by hand, since no connection is made. The dialog is
''' answered by SaveDialogAnswer from inside Messages, and an empty list of message texts means
''' logging started without complaint.
''' </summary>
Public Class LoggingTests

    ''' <summary>
    ''' A new file name in the temp folder each call, so no test reads or appends to another's log.
    ''' </summary>
    Private Shared Function NewLogPath() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
    End Function

    ''' <summary>
    ''' Clicks Start Logging while Messages answers the save dialog with fileName, or Cancel when it
    ''' is Nothing; returns the texts of any message boxes shown.
    ''' </summary>
    Private Shared Function StartLogging(window As EC20Diagnostics, fileName As String) As List(Of String)
        Return Messages(Sub() window.StartLoggingToolStripMenuItem.PerformClick(), SaveDialogAnswer(window.SaveCommonDialog, fileName))
    End Function

    ''' <summary>
    ''' Lets the window poll until the poll has started count cycles.
    ''' </summary>
    Private Shared Sub WaitForPollCycles(window As EC20Diagnostics, count As Integer)
        ' last starts at the current index, so a poll already sitting at index 1 is not counted as
        ' a new cycle.
        Dim started = 0, last = window.SerialIndex
        Assert.True(WaitFor(Function()
                                ' A cycle counts when SerialIndex moves to 1 from another value;
                                ' e.g. starting at 3, the run 1, 2, 1 counts two starts.
                                If window.SerialIndex = 1 And last <> 1 Then started += 1
                                last = window.SerialIndex
                                Return started >= count
                            End Function, 20))
    End Sub

    <Fact>
    Public Sub StartLoggingWritesTheHeaderThenARowEachPollCycle()
        Using New StandIn()
            Dim window = MainWindow()
            StartComm(window, StandIn.Port)
            ' The header is written from these boxes when logging starts, so they must be filled
            ' before the click.
            Assert.True(WaitFor(Function() window.txtPartNum.Text <> "" And window.txtEngineHours.Text <> "" And window.txtGensetModel.Text <> "" And window.FrequencyOption.Text <> "", 10))
            Dim log = NewLogPath()

            Assert.Empty(StartLogging(window, log))
            Assert.Equal("DATA LOGGING", window.DataLogLabel.Text)
            Assert.Equal(Drawing.Color.Green, window.DataLogLabel.ForeColor)
            Assert.True(window.FinishLoggingToolStripMenuItem.Enabled)
            WaitForPollCycles(window, 3)
            window.FinishLoggingToolStripMenuItem.PerformClick()
            Assert.Equal("NOT DATA LOGGING", window.DataLogLabel.Text)

            Dim lines = File.ReadAllLines(log)
            ' Every header line is wrapped in double quotes, the blank ones written as a quoted
            ' space.
            Assert.Equal({"""Melmeren Corporation - EC20 Diagnostics Data Log.""", """ """, """PC Interface Version EC20 Diagnostics Part #54392_A_9""",
                          """Genset Model Selected = " & window.txtGensetModel.Text & """", """Firmware Revision Number = 54476-B-1""",
                          """Engine Hours = 1234.5 Hours""", """Frequency Option = 60 Hz""", """ """}, lines.Take(8))
            ' lines(8) holds the column headings; firmware 54476-B gives twenty.
            Assert.Equal(20, lines(8).Split(","c).Length)
            Assert.StartsWith("""Time (ms)"",""Speed (rpm)""", lines(8))
            Dim rows = lines.Skip(9).Select(Function(line) line.Split(","c)).ToList()
            ' Allows one row fewer or more than the three counted cycle starts.
            Assert.InRange(rows.Count, 2, 4)
            ' Each row repeats the StandIn's steady readings in columns 1, 7, 18 and 19, each
            ' quoted.
            Assert.All(rows, Sub(row) Assert.Equal({"""1800""", """Idle""", """SYNC COMPLETE""", """Normal State"""}, {row(1), row(7), row(18), row(19)}))
            ' Column 0 is the time in milliseconds: zero or more, and growing from row to row.
            Assert.True(CLng(rows(0)(0)) >= 0 And CLng(rows(1)(0)) > CLng(rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnHeadingsFollowTheFirmware()
        ' No connection here: the firmware boxes are set directly and the menu item enabled by
        ' hand, since it starts disabled.
        Dim window = MainWindow()
        ' Part 54476 with major B and part 55850 give twenty heading columns; part 54476 with
        ' major A and part 54475 give thirteen.
        For Each firmware In {New With {.Part = "54476", .Major = "B", .Columns = 20}, New With {.Part = "55850", .Major = "A", .Columns = 20},
                              New With {.Part = "54476", .Major = "A", .Columns = 13}, New With {.Part = "54475", .Major = "A", .Columns = 13}}
            window.txtPartNum.Text = firmware.Part
            window.txtMajorRev.Text = firmware.Major
            window.StartLoggingToolStripMenuItem.Enabled = True
            Dim log = NewLogPath()

            Assert.Empty(StartLogging(window, log))
            window.FinishLoggingToolStripMenuItem.PerformClick()

            Assert.Equal(firmware.Columns, File.ReadAllLines(log)(8).Split(","c).Length)
        Next
    End Sub

    <Fact>
    Public Sub FinishLoggingAndFinishCommEachHaveTheirOwnShortcutKey()
        Dim window = MainWindow()
        window.StartLoggingToolStripMenuItem.Enabled = True
        Assert.Empty(StartLogging(window, NewLogPath()))

        ' Press goes through ProcessCmdKey, the path a menu shortcut takes when no control handles
        ' the key.
        Press(window, window.FinishCommToolStripMenuItem.ShortcutKeys)
        ' With no port open the Finish Comm shortcut only sets ClosePort, and logging carries on.
        Assert.True(window.ClosePort)
        Assert.Equal("DATA LOGGING", window.DataLogLabel.Text)

        ' Cleared so the next check shows the Finish Logging shortcut does not set it.
        window.ClosePort = False
        Press(window, window.FinishLoggingToolStripMenuItem.ShortcutKeys)
        Assert.Equal("NOT DATA LOGGING", window.DataLogLabel.Text)
        Assert.False(window.ClosePort)
    End Sub

    <Fact>
    Public Sub CancellingTheFileDialogStartsNoLog()
        Dim window = MainWindow()
        window.StartLoggingToolStripMenuItem.Enabled = True
        ' Cancelling must not fall back to the default file name in the current folder; the folder
        ' is moved to temp and any old file removed, so one existing afterwards would show a log
        ' was started.
        Environment.CurrentDirectory = Path.GetTempPath()
        File.Delete("EC20 Data Log.csv")

        Assert.Empty(StartLogging(window, Nothing))

        Assert.False(File.Exists("EC20 Data Log.csv"))
        Assert.Equal("NOT DATA LOGGING", window.DataLogLabel.Text)
        Assert.False(window.FinishLoggingToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub ClosingTheProgramWhileLoggingLeavesACompleteFile()
        Using New StandIn()
            Dim window = MainWindow()
            StartComm(window, StandIn.Port)
            Assert.True(WaitFor(Function() window.txtPartNum.Text <> "", 10))
            Dim log = NewLogPath()
            Assert.Empty(StartLogging(window, log))
            WaitForPollCycles(window, 2)

            ' Exit while logging must close the port and leave every written row in the file.
            window.ExitToolStripMenuItem.PerformClick()

            Assert.False(window.SerialPort1.IsOpen)
            Dim text = File.ReadAllText(log)
            ' The file ends with the last column of a whole row and its line break, not a cut-off
            ' row.
            Assert.EndsWith("""Normal State""" & vbCrLf, text)
            ' At least ten non-empty lines: eight header lines, the headings and at least one row.
            Assert.True(text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length >= 10)
        End Using
    End Sub

End Class
