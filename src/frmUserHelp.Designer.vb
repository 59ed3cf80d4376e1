<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtSteps = New System.Windows.Forms.TextBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtSteps
        '
        Me.txtSteps.Location = New System.Drawing.Point(12, 12)
        Me.txtSteps.Multiline = True
        Me.txtSteps.Name = "txtSteps"
        Me.txtSteps.ReadOnly = True
        Me.txtSteps.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSteps.Size = New System.Drawing.Size(460, 300)
        Me.txtSteps.TabIndex = 1
        Me.txtSteps.Lines = New String() { _
            "1. Plug the communications cable into an available USB port of the computer.", _
            "2. Communication > Detect COM Port lists the active COM ports in the Communication Status box.", _
            "3. Select the port in that box, then click Communication > Start Comm... The engine parameters, control states, battery voltage and AC voltage of the genset are shown while COMMUNICATION is lit.", _
            "4. Data Logging > Start Logging... asks for a file name and records the readings; Data Logging > Finish Logging saves the file.", _
            "5. With the Engine Control in the Idle State: A.C. Voltage Configuration Settings selects the generator wiring configuration, and in the NMEA 2000 Configuration panel Write New Number changes the device instance or a serial number.", _
            "6. Select Battery Voltage: 12 Volts DC or 24 Volts DC.", _
            "7. Communication > Finish Comm... closes the COM port. File > Exit closes the program."}
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(397, 325)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmUserHelp
        '
        Me.AcceptButton = Me.cmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 360)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.txtSteps)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Using the Interface"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSteps As System.Windows.Forms.TextBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
