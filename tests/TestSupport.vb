
''' <summary>
''' Shared steps of the tests. They run on one thread (the runner's -parallel none -maxthreads 1),
''' the thread that shows the main window, as the program's own message loop would.
''' </summary>
Friend Module TestSupport

    ''' <summary>
    ''' A new main window as the program makes it: My.Application's OnCreateMainForm, then shown.
    ''' The windows of an earlier test are closed first.
    ''' </summary>
    Friend Function MainWindow() As EC20Diagnostics
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        Dim app = Global.EC20_Diagnostics.My.MyProject.Application
        Dim appType = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase)
        appType.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim window = DirectCast(appType.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), EC20Diagnostics)
        window.Show()
        Application.DoEvents()
        Return window
    End Function

    ''' <summary>
    ''' Lets the window work, its timer and what the serial port hands on, until done or seconds pass.
    ''' </summary>
    Friend Function WaitFor(done As Func(Of Boolean), seconds As Double) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do Until done()
            If DateTime.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs act while a timer answers each modal window it opens; returns the message boxes' texts.
    ''' answer gets any other modal window, and closes it as a user would.
    ''' </summary>
    Friend Function Messages(act As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                                       If open.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(CStr(Field(open, "msgbox_text")))
                                           open.Close()
                                       ElseIf open.Modal AndAlso answer IsNot Nothing Then
                                           answer(open)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>
    ''' Answers the file dialog as a user would: types fileName and clicks Save, or clicks Cancel
    ''' when fileName is Nothing.
    ''' </summary>
    Friend Function SaveDialogAnswer(dialog As FileDialog, fileName As String) As Action(Of Form)
        Return Sub(open)
                   If fileName Is Nothing Then
                       DirectCast(Field(dialog, "cancelButton"), Button).PerformClick()
                   Else
                       DirectCast(Field(dialog, "fileNameComboBox"), ComboBox).Text = fileName
                       DirectCast(Field(dialog, "openSaveButton"), Button).PerformClick()
                   End If
               End Sub
    End Function

    Friend Function Field(target As Object, name As String) As Object
        Dim type = target.GetType()
        Do Until type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic) IsNot Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    ''' <summary>
    ''' Hands one message to the window as the serial port does, through its private sDataReceived.
    ''' </summary>
    Friend Sub Receive(window As EC20Diagnostics, id As Byte, value As UInteger)
        Dim message = New Byte() {id, CByte(value And &HFF), CByte(value >> 8 And &HFF), CByte(value >> 16 And &HFF), CByte(value >> 24), 0}
        GetType(EC20Diagnostics).GetMethod("sDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(window, New Object() {message})
    End Sub

    ''' <summary>
    ''' Presses keys in the window, as the keyboard hands a key that its controls do not take on to it.
    ''' </summary>
    Friend Sub Press(window As Form, keys As Keys)
        Dim message = Windows.Forms.Message.Create(window.Handle, &H100, CType(keys And Keys.KeyCode, IntPtr), IntPtr.Zero)
        GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(window, New Object() {message, keys})
    End Sub

    ''' <summary>
    ''' Selects the port in the window's list and clicks Start Comm, as a user would.
    ''' </summary>
    Friend Sub StartComm(window As EC20Diagnostics, port As String)
        window.DetectCOMPortToolStripMenuItem.PerformClick()
        window.ListBox1.SelectedItem = port
        window.StartCommToolStripMenuItem.PerformClick()
    End Sub

End Module

''' <summary>
''' The ECU stand-in joined by socat to a pseudo-terminal at Port, with the sample readings of
''' stubs/ecu/ecu.txt and lines of "id value" that override them; or, given a command, that command
''' in its place.
''' </summary>
Friend Class StandIn
    Implements IDisposable

    Friend Const Port As String = "/dev/ttyUSB7"
    Private ReadOnly socat As Process

    Friend Sub New(Optional readings As String() = Nothing, Optional command As String = Nothing)
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        Dim values = Path.GetTempFileName()
        File.WriteAllLines(values, File.ReadAllLines(Path.Combine(folder, "ecu.txt")).Concat(If(readings, {})))
        If command Is Nothing Then command = "mono " & Path.Combine(folder, "EcuStandIn.exe") & " " & values
        File.Delete(Port)
        ' Its output goes to this process, so that a command left running holds no pipe of the runner's.
        socat = Process.Start(New ProcessStartInfo("socat", "PTY,link=" & Port & ",raw,echo=0 EXEC:""" & command & """") With {
                              .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        WaitFor(Function() File.Exists(Port), 5)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        socat.Kill()
        socat.WaitForExit()
        File.Delete(Port)
    End Sub
End Class
