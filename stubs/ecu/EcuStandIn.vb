' Stand-in for the EC20 engine controller, a device this machine lacks. It reads the bytes that the
' program sends on standard input and writes its answers on standard output; socat joins it to a
' pseudo-terminal that Detect COM Port lists:
'   socat PTY,link=/dev/ttyUSB0,raw,echo=0 EXEC:"mono EcuStandIn.exe ecu.txt"
' The text file named on the command line holds a value for each message id, one "id value" a line.
Module EcuStandIn

    Sub Main(ByVal args() As String)
        Dim values As New Dictionary(Of Integer, UInteger)
        For Each line In File.ReadAllLines(args(0))
            Dim fields = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If fields.Length = 2 Then values(CInt(fields(0))) = CUInt(fields(1))
        Next

        ' Each command type: how many data bytes follow it, low byte first, and the id that its value
        ' is read back from.
        Dim commands As New Dictionary(Of Integer, Integer()) From {
            {&H86, {2, 47}}, {&H87, {2, 48}}, {&H89, {2, 63}}, {&H8A, {2, 160}}, {&H8B, {2, 162}}, {&H9F, {1, 46}}}

        Dim input = Console.OpenStandardInput()
        Dim output = Console.OpenStandardOutput()
        Do
            Dim id = input.ReadByte()
            If id < 0 Then Exit Do
            Dim value As UInteger = 0
            If commands.ContainsKey(id) Then
                For i = 0 To commands(id)(0) - 1
                    value = value Or CUInt(input.ReadByte()) << (8 * i)
                Next
                values(commands(id)(1)) = value
            Else
                ' Any other byte asks for message id: id, its value as four bytes low first, and 0.
                values.TryGetValue(id, value)
                Dim answer = New Byte() {CByte(id), CByte(value And &HFF), CByte(value >> 8 And &HFF), CByte(value >> 16 And &HFF), CByte(value >> 24), 0}
                output.Write(answer, 0, answer.Length)
                output.Flush()
            End If
        Loop
    End Sub

End Module
