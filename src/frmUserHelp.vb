''' <summary>
''' Help > Using the Interface: the steps of using the main window, read-only.
''' </summary>
Public Class frmUserHelp

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
