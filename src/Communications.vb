' Drives a timer-paced serial exchange, keeping all of its state in fields of EC20Diagnostics.
' Each call to CommTick writes at most one byte to SerialPort1. That byte is either the next byte
' of a queued outgoing command or the next request code in a fixed polling cycle of up to 36
' requests. A queued command (outgoing_command_waiting = 1) takes priority and pauses the poll.
' SerialIndex is left untouched meanwhile, so polling resumes at the request it had reached.
' CommCount rises on every call and sets ClosePort once it passes 100.
Option Explicit On

Module Communications
    ''' <summary>
    ''' Each call advances one step of either the command sender or the poller, so the call rate
    ''' sets the byte rate. At ten calls per second, a full 36-request poll cycle takes about 3.6
    ''' seconds.
    ''' </summary>
    Public Sub CommTick()     ' 10 times per second

        ' Any run-time error, such as a Write on a closed port, jumps to the empty ErrC handler
        ' and ends the tick quietly. Counters changed before the failing Write keep their new
        ' values, so the next tick moves on to the following byte or request.
        On Error GoTo ErrC

        ' Nothing here lowers CommCount or clears ClosePort. Starting from 0, the 101st call sets
        ' the flag, and every later call sets it again.
        EC20Diagnostics.CommCount = EC20Diagnostics.CommCount + 1
        If EC20Diagnostics.CommCount > 100 Then
            ' closes port automatically
            EC20Diagnostics.ClosePort = True
        End If

        ' multiple_bytes is the command sender's 1-based step counter. Poll writes leave it at 0,
        ' so a newly queued command starts with its type byte.
        If EC20Diagnostics.outgoing_command_waiting = 1 Then
            EC20Diagnostics.multiple_bytes = EC20Diagnostics.multiple_bytes + 1

            ' With outgoing_command_num_bytes = 2: the first tick makes the step 1 and sends the
            ' type byte; the second sends bytes(1); the third sends bytes(2). On the fourth tick 2
            ' >= 3 fails, so the command is cleared.
            If EC20Diagnostics.outgoing_command_num_bytes >= EC20Diagnostics.multiple_bytes - 1 Then
                ' need to slow down everything - do by outputting arrays of data evry 100ms

                ' SerialIndex stays the same, so polling goes on where it paused
            Else
                ' The clear happens on the tick after the last byte. The Select below then sees
                ' -1, which matches no case, so that tick sends nothing and the next tick goes
                ' back to polling.
                EC20Diagnostics.multiple_bytes = 0
                EC20Diagnostics.outgoing_command_waiting = 0
            End If
            ' this sends the 1st byte of the command
            Select Case EC20Diagnostics.multiple_bytes - 1

                Case 0
                    ' The type byte is sent on the first tick of a command.
                    EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_type))
                Case 1
                    ' Reaching step k already means outgoing_command_num_bytes >= k, so with the
                    ' outer check in force this guard and the matching guards below always hold.
                    If (EC20Diagnostics.outgoing_command_num_bytes > 0) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(1)))
                    End If

                Case 2
                    If (EC20Diagnostics.outgoing_command_num_bytes > 1) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(2)))
                    End If

                Case 3
                    If (EC20Diagnostics.outgoing_command_num_bytes > 2) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(3)))
                    End If

                Case 4
                    If (EC20Diagnostics.outgoing_command_num_bytes > 3) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(4)))
                    End If

                Case 5
                    If (EC20Diagnostics.outgoing_command_num_bytes > 4) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(5)))
                    End If

                Case 6
                    If (EC20Diagnostics.outgoing_command_num_bytes > 5) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(6)))
                    End If

                Case 7
                    If (EC20Diagnostics.outgoing_command_num_bytes > 6) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(7)))
                    End If

                Case 8
                    If (EC20Diagnostics.outgoing_command_num_bytes > 7) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(8)))
                    End If


                Case 9
                    If (EC20Diagnostics.outgoing_command_num_bytes > 8) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(9)))
                    End If


                Case 10
                    If (EC20Diagnostics.outgoing_command_num_bytes > 9) Then
                        EC20Diagnostics.SerialPort1.Write(Chr(EC20Diagnostics.outgoing_command_bytes(10)))
                    End If

            End Select
        Else
            ' SerialIndex advances before the blocks are tested, so a value of 0 sends request 1
            ' on this tick. The blocks are separate If statements, not ElseIf, so a block that
            ' raises SerialIndex lets the following blocks run in the same tick.
            EC20Diagnostics.SerialIndex = EC20Diagnostics.SerialIndex + 1

            If EC20Diagnostics.SerialIndex = 1 Then          ' READ VERSION - command 175 so just use version checked to send 1 or the text based request for version
                ' VersionChecked chooses which of the two version requests is sent.
                If (EC20Diagnostics.VersionChecked = 1) Then
                    EC20Diagnostics.SerialPort1.Write(Chr(1))
                Else
                    EC20Diagnostics.SerialPort1.Write(Chr(175))
                End If
                ' Every poll write resets multiple_bytes to 0, the starting state the command
                ' sender relies on when a command is queued next.
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 2 Then
                EC20Diagnostics.SerialPort1.Write(Chr(4))    ' Engine RPM
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 3 Then
                EC20Diagnostics.SerialPort1.Write(Chr(6))    ' Coolant Temperature
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 4 Then
                EC20Diagnostics.SerialPort1.Write(Chr(7))    ' injector pulse width 
                EC20Diagnostics.multiple_bytes = 0
            End If


            If EC20Diagnostics.SerialIndex = 5 Then
                EC20Diagnostics.SerialPort1.Write(Chr(8))    'oxygen sensor
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 6 Then
                EC20Diagnostics.SerialPort1.Write(Chr(10))   ' intake air temp
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 7 Then
                EC20Diagnostics.SerialPort1.Write(Chr(20))   ' oil pressure switch
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 8 Then
                EC20Diagnostics.SerialPort1.Write(Chr(21))    ' closed throttle
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 9 Then
                EC20Diagnostics.SerialPort1.Write(Chr(22))    ' open throttle
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 10 Then
                EC20Diagnostics.SerialPort1.Write(Chr(23))    ' temp sensor 1
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 11 Then
                EC20Diagnostics.SerialPort1.Write(Chr(27))   ' battery voltage
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 12 Then
                EC20Diagnostics.SerialPort1.Write(Chr(183))   ' request tps
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 13 Then
                EC20Diagnostics.SerialPort1.Write(Chr(184))   ' reveleation sensor value
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 14 Then
                EC20Diagnostics.SerialPort1.Write(Chr(12))  ' misc
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 15 Then
                EC20Diagnostics.SerialPort1.Write(Chr(37))   ' ram
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 16 Then
                EC20Diagnostics.SerialPort1.Write(Chr(165))   ' requests current RPM LSB
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 17 Then
                EC20Diagnostics.SerialPort1.Write(Chr(169))   ' requests current RPM MSB
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 18 Then
                EC20Diagnostics.SerialPort1.Write(Chr(29))  ' current temp sensor 1
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 19 Then
                EC20Diagnostics.SerialPort1.Write(Chr(30)) ' the current timer value
                EC20Diagnostics.multiple_bytes = 0
            End If

            ' these data requests are only done if cpu 1 and airbag 1 is fitted


            If EC20Diagnostics.SerialIndex = 20 Then

                ' When acsensingVoltageEnabledConfirmed is anything other than 2, the index goes
                ' 20, 21, 22, 23 within one tick. That tick sends MIL status 1 (34) instead, and
                ' the cycle shrinks from 36 to 33 ticks.
                If (EC20Diagnostics.acsensingVoltageEnabledConfirmed = 2) Then
                    EC20Diagnostics.SerialPort1.Write(Chr(31))   'ac sensing voltage
                    EC20Diagnostics.multiple_bytes = 0
                Else
                    ' The increment falls through to the block for 21 on this same tick.
                    EC20Diagnostics.SerialIndex = EC20Diagnostics.SerialIndex + 1     ' skip to the next command (basically skiping the airbag 1)
                End If
            End If


            If EC20Diagnostics.SerialIndex = 21 Then

                If (EC20Diagnostics.acsensingVoltageEnabledConfirmed = 2) Then
                    EC20Diagnostics.SerialPort1.Write(Chr(32))  'ignmition cut off switch for airbag
                    EC20Diagnostics.multiple_bytes = 0
                Else
                    ' This falls through to the block for 22 on this same tick.
                    EC20Diagnostics.SerialIndex = EC20Diagnostics.SerialIndex + 1     ' skip to the next command (basically skiping the airbag 1)
                End If
            End If

            If EC20Diagnostics.SerialIndex = 22 Then

                If (EC20Diagnostics.acsensingVoltageEnabledConfirmed = 2) Then
                    EC20Diagnostics.SerialPort1.Write(Chr(33))  ' hazzard warning lights and buzzer for airbag
                    EC20Diagnostics.multiple_bytes = 0
                Else
                    ' This lands on 23, so the block below sends a request on this tick.
                    EC20Diagnostics.SerialIndex = EC20Diagnostics.SerialIndex + 1     ' skip to the next command (basically skiping the airbag 1)
                End If
            End If


            If EC20Diagnostics.SerialIndex = 23 Then
                ' From here on, the requests are sent whatever acsensingVoltageEnabledConfirmed
                ' holds.
                EC20Diagnostics.SerialPort1.Write(Chr(34))  ' MIL status 1
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 24 Then
                EC20Diagnostics.SerialPort1.Write(Chr(35))  ' MIL status 2
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 25 Then
                EC20Diagnostics.SerialPort1.Write(Chr(46))  ' Current MIL Status
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 26 Then
                EC20Diagnostics.SerialPort1.Write(Chr(47))  ' Previous MIL Status
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 27 Then
                EC20Diagnostics.SerialPort1.Write(Chr(160))  ' ROM Check
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 28 Then
                EC20Diagnostics.SerialPort1.Write(Chr(161))  ' RAM Check
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 29 Then
                EC20Diagnostics.SerialPort1.Write(Chr(162))  ' ROM Error type
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 30 Then
                EC20Diagnostics.SerialPort1.Write(Chr(163))  ' RAM Error type
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 31 Then
                EC20Diagnostics.SerialPort1.Write(Chr(164))  ' MAch Chip error
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 32 Then
                EC20Diagnostics.SerialPort1.Write(Chr(48))  ' 0x30 = low limit
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 33 Then
                EC20Diagnostics.SerialPort1.Write(Chr(51))  ' 0x33 = high limit
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 34 Then
                EC20Diagnostics.SerialPort1.Write(Chr(52))  '0x34 =  cold limit
                EC20Diagnostics.multiple_bytes = 0
            End If


            If EC20Diagnostics.SerialIndex = 35 Then
                EC20Diagnostics.SerialPort1.Write(Chr(61))  '0x3D = Cod value
                EC20Diagnostics.multiple_bytes = 0
            End If

            If EC20Diagnostics.SerialIndex = 36 Then
                EC20Diagnostics.SerialPort1.Write(Chr(63))  '0x3F = Barometric Pressure
                EC20Diagnostics.multiple_bytes = 0
                ' Setting 0 here makes the next tick's increment land on request 1. It also keeps
                ' the check below from firing on this tick.
                EC20Diagnostics.SerialIndex = 0   ' start all over
            End If

            ' Because 36 is reset above, this is reached only when SerialIndex entered the tick at
            ' 36 or more. In that case nothing is sent this tick, and polling restarts at request
            ' 1 on the next.
            If EC20Diagnostics.SerialIndex > 36 Then
                EC20Diagnostics.SerialIndex = 0
                EC20Diagnostics.multiple_bytes = 0
            End If
        End If
        ' This exits before the handler label, so normal runs never pass through ErrC.
        Exit Sub

' The handler is empty. An error simply ends the tick, with no retry and no report.
ErrC:

    End Sub

End Module
