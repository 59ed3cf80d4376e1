Imports System.Reflection
Imports EC20_Diagnostics

''' <summary>
''' Shared steps of the tests. They run on one thread (the runner's -parallel none -maxthreads 1),
''' the thread that shows the main window, as the program's own message loop would.
''' </summary>
Friend Module TestSupport

    ''' <summary>
    ''' The main window as the program makes it: My.Application's OnCreateMainForm, then shown.
    ''' </summary>
    Friend Function MainWindow() As EC20Diagnostics
        Dim app = EC20_Diagnostics.My.MyProject.Application
        Dim appType = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase)
        appType.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim window = DirectCast(appType.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), EC20Diagnostics)
        If Not window.Visible Then window.Show()
        Application.DoEvents()
        Return window
    End Function

    ''' <summary>
    ''' Runs act while a timer answers each modal window it opens; returns the message boxes' texts.
    ''' answer gets any other open form, and closes it as a user would.
    ''' </summary>
    Friend Function Messages(act As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                                       If open.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(CStr(open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(open)))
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

End Module
