' Stand-in for System.IO.Ports.SerialPort, built into the program off Windows only.
' Mono's SerialPort throws NotImplementedException from the ReceivedBytesThreshold setter and cannot
' open a pseudo-terminal, so this class takes its full name; Visual Basic prefers it to System.dll's.
' PortName is the device's path, opened as a file. Write sends text through Encoding, ASCII at first
' like the real class. When Encoding is Encoding.Default, text goes out in the ANSI code page (1252),
' so Chr(n) goes out as byte n as on Windows: Mono's Encoding.Default is UTF-8. A reader thread takes
' in what arrives, and raises DataReceived on that thread once ReceivedBytesThreshold bytes wait.
Namespace Global.System.IO.Ports

    Public Delegate Sub SerialDataReceivedEventHandler(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)

    Public Class SerialDataReceivedEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class SerialPort
        Inherits Global.System.ComponentModel.Component

        <Global.System.Runtime.InteropServices.StructLayout(Global.System.Runtime.InteropServices.LayoutKind.Sequential)>
        Private Structure PollFd
            Public fd As Integer
            Public events As Short
            Public revents As Short
        End Structure

        ' A blocked read would keep a closed port open, so the reader waits in poll for 100 ms at a time.
        Private Declare Function poll Lib "libc" (ByRef fds As PollFd, ByVal nfds As ULong, ByVal timeout As Integer) As Integer
        ' A pseudo-terminal keeps what was sent while the port was closed; a port opens with none of it.
        Private Declare Function tcflush Lib "libc" (ByVal fd As Integer, ByVal queue As Integer) As Integer

        Private stream As FileStream
        Private ReadOnly received As New Global.System.Collections.Generic.Queue(Of Byte)

        Public Event DataReceived As SerialDataReceivedEventHandler

        Public Sub New(ByVal container As Global.System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Property BaudRate As Integer = 9600
        Public Property ReceivedBytesThreshold As Integer = 1
        Public Property PortName As String = "COM1"
        Public Property Encoding As Global.System.Text.Encoding = Global.System.Text.Encoding.ASCII

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return stream IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock received
                    Return received.Count
                End SyncLock
            End Get
        End Property

        Public Sub Open()
            If stream IsNot Nothing Then Throw New InvalidOperationException("The port is already open.")
            received.Clear()
            stream = New FileStream(PortName, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            tcflush(stream.SafeFileHandle.DangerousGetHandle().ToInt32(), 0)
            Dim reader As New Global.System.Threading.Thread(AddressOf ReadLoop)
            reader.IsBackground = True
            reader.Start(stream)
        End Sub

        Public Sub Close()
            If stream IsNot Nothing Then stream.Dispose()
            stream = Nothing
        End Sub

        Public Sub Write(ByVal text As String)
            If stream Is Nothing Then Throw New InvalidOperationException("The port is closed.")
            Dim textEncoding = If(Encoding Is Global.System.Text.Encoding.Default, Global.System.Text.Encoding.GetEncoding(1252), Encoding)
            Dim bytes = textEncoding.GetBytes(text)
            stream.Write(bytes, 0, bytes.Length)
            stream.Flush()
        End Sub

        Public Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            SyncLock received
                Dim taken = Math.Min(count, received.Count)
                For i = 0 To taken - 1
                    buffer(offset + i) = received.Dequeue()
                Next
                Return taken
            End SyncLock
        End Function

        Private Sub ReadLoop(ByVal state As Object)
            Dim port = DirectCast(state, FileStream)
            Dim buffer(255) As Byte
            Dim pollFd As New PollFd With {.fd = port.SafeFileHandle.DangerousGetHandle().ToInt32(), .events = 1}
            Try
                Do While stream Is port
                    If poll(pollFd, 1, 100) > 0 Then
                        Dim count = port.Read(buffer, 0, buffer.Length)
                        If count = 0 Then Exit Do
                        SyncLock received
                            For i = 0 To count - 1
                                received.Enqueue(buffer(i))
                            Next
                        End SyncLock
                        If BytesToRead >= ReceivedBytesThreshold Then RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs())
                    End If
                Loop
            Catch ex As Exception
                ' The port was closed, or its other end went away.
            End Try
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
