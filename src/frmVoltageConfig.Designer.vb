<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVoltageConfig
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVoltageConfig))
        Me.fm50HzSettings = New System.Windows.Forms.GroupBox()
        Me.opt50hzVoltageConfig_4 = New System.Windows.Forms.RadioButton()
        Me.opt50hzVoltageConfig_3 = New System.Windows.Forms.RadioButton()
        Me.opt50hzVoltageConfig_5 = New System.Windows.Forms.RadioButton()
        Me.opt50hzVoltageConfig_2 = New System.Windows.Forms.RadioButton()
        Me.opt50hzVoltageConfig_1 = New System.Windows.Forms.RadioButton()
        Me.fm60HzSettings = New System.Windows.Forms.GroupBox()
        Me.opt60hzVoltageConfig_7 = New System.Windows.Forms.RadioButton()
        Me.opt60hzVoltageConfig_6 = New System.Windows.Forms.RadioButton()
        Me.opt60hzVoltageConfig_4 = New System.Windows.Forms.RadioButton()
        Me.opt60hzVoltageConfig_3 = New System.Windows.Forms.RadioButton()
        Me.opt60hzVoltageConfig_2 = New System.Windows.Forms.RadioButton()
        Me.opt60hzVoltageConfig_1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdVoltageConfigSave = New System.Windows.Forms.Button()
        Me.cmdVoltageConfigCancel = New System.Windows.Forms.Button()
        Me.fm50HzSettings.SuspendLayout()
        Me.fm60HzSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'fm50HzSettings
        '
        Me.fm50HzSettings.Controls.Add(Me.opt50hzVoltageConfig_4)
        Me.fm50HzSettings.Controls.Add(Me.opt50hzVoltageConfig_3)
        Me.fm50HzSettings.Controls.Add(Me.opt50hzVoltageConfig_5)
        Me.fm50HzSettings.Controls.Add(Me.opt50hzVoltageConfig_2)
        Me.fm50HzSettings.Controls.Add(Me.opt50hzVoltageConfig_1)
        Me.fm50HzSettings.Location = New System.Drawing.Point(24, 23)
        Me.fm50HzSettings.Name = "fm50HzSettings"
        Me.fm50HzSettings.Size = New System.Drawing.Size(260, 192)
        Me.fm50HzSettings.TabIndex = 0
        Me.fm50HzSettings.TabStop = False
        Me.fm50HzSettings.Text = "50 Hz Settings"
        '
        'opt50hzVoltageConfig_4
        '
        Me.opt50hzVoltageConfig_4.AutoSize = True
        Me.opt50hzVoltageConfig_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt50hzVoltageConfig_4.Location = New System.Drawing.Point(24, 152)
        Me.opt50hzVoltageConfig_4.Name = "opt50hzVoltageConfig_4"
        Me.opt50hzVoltageConfig_4.Size = New System.Drawing.Size(207, 17)
        Me.opt50hzVoltageConfig_4.TabIndex = 4
        Me.opt50hzVoltageConfig_4.TabStop = True
        Me.opt50hzVoltageConfig_4.Text = " 220V Series Delta Three Phase"
        Me.opt50hzVoltageConfig_4.UseVisualStyleBackColor = True
        '
        'opt50hzVoltageConfig_3
        '
        Me.opt50hzVoltageConfig_3.AutoSize = True
        Me.opt50hzVoltageConfig_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt50hzVoltageConfig_3.Location = New System.Drawing.Point(24, 121)
        Me.opt50hzVoltageConfig_3.Name = "opt50hzVoltageConfig_3"
        Me.opt50hzVoltageConfig_3.Size = New System.Drawing.Size(210, 17)
        Me.opt50hzVoltageConfig_3.TabIndex = 3
        Me.opt50hzVoltageConfig_3.TabStop = True
        Me.opt50hzVoltageConfig_3.Text = "110V Parallel Delta Three Phase"
        Me.opt50hzVoltageConfig_3.UseVisualStyleBackColor = True
        '
        'opt50hzVoltageConfig_5
        '
        Me.opt50hzVoltageConfig_5.AutoSize = True
        Me.opt50hzVoltageConfig_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt50hzVoltageConfig_5.Location = New System.Drawing.Point(24, 90)
        Me.opt50hzVoltageConfig_5.Name = "opt50hzVoltageConfig_5"
        Me.opt50hzVoltageConfig_5.Size = New System.Drawing.Size(208, 17)
        Me.opt50hzVoltageConfig_5.TabIndex = 2
        Me.opt50hzVoltageConfig_5.TabStop = True
        Me.opt50hzVoltageConfig_5.Text = "190V Parallel WYE Three Phase"
        Me.opt50hzVoltageConfig_5.UseVisualStyleBackColor = True
        '
        'opt50hzVoltageConfig_2
        '
        Me.opt50hzVoltageConfig_2.AutoSize = True
        Me.opt50hzVoltageConfig_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt50hzVoltageConfig_2.Location = New System.Drawing.Point(24, 59)
        Me.opt50hzVoltageConfig_2.Name = "opt50hzVoltageConfig_2"
        Me.opt50hzVoltageConfig_2.Size = New System.Drawing.Size(201, 17)
        Me.opt50hzVoltageConfig_2.TabIndex = 1
        Me.opt50hzVoltageConfig_2.TabStop = True
        Me.opt50hzVoltageConfig_2.Text = "380V Series WYE Three Phase"
        Me.opt50hzVoltageConfig_2.UseVisualStyleBackColor = True
        '
        'opt50hzVoltageConfig_1
        '
        Me.opt50hzVoltageConfig_1.AutoSize = True
        Me.opt50hzVoltageConfig_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt50hzVoltageConfig_1.Location = New System.Drawing.Point(24, 28)
        Me.opt50hzVoltageConfig_1.Name = "opt50hzVoltageConfig_1"
        Me.opt50hzVoltageConfig_1.Size = New System.Drawing.Size(132, 17)
        Me.opt50hzVoltageConfig_1.TabIndex = 0
        Me.opt50hzVoltageConfig_1.TabStop = True
        Me.opt50hzVoltageConfig_1.Text = "230V Single Phase"
        Me.opt50hzVoltageConfig_1.UseVisualStyleBackColor = True
        '
        'fm60HzSettings
        '
        Me.fm60HzSettings.Controls.Add(Me.opt60hzVoltageConfig_7)
        Me.fm60HzSettings.Controls.Add(Me.opt60hzVoltageConfig_6)
        Me.fm60HzSettings.Controls.Add(Me.opt60hzVoltageConfig_4)
        Me.fm60HzSettings.Controls.Add(Me.opt60hzVoltageConfig_3)
        Me.fm60HzSettings.Controls.Add(Me.opt60hzVoltageConfig_2)
        Me.fm60HzSettings.Controls.Add(Me.opt60hzVoltageConfig_1)
        Me.fm60HzSettings.Location = New System.Drawing.Point(24, 228)
        Me.fm60HzSettings.Name = "fm60HzSettings"
        Me.fm60HzSettings.Size = New System.Drawing.Size(260, 212)
        Me.fm60HzSettings.TabIndex = 1
        Me.fm60HzSettings.TabStop = False
        Me.fm60HzSettings.Text = "60 Hz Settings"
        '
        'opt60hzVoltageConfig_7
        '
        Me.opt60hzVoltageConfig_7.AutoSize = True
        Me.opt60hzVoltageConfig_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt60hzVoltageConfig_7.Location = New System.Drawing.Point(24, 172)
        Me.opt60hzVoltageConfig_7.Name = "opt60hzVoltageConfig_7"
        Me.opt60hzVoltageConfig_7.Size = New System.Drawing.Size(203, 17)
        Me.opt60hzVoltageConfig_7.TabIndex = 5
        Me.opt60hzVoltageConfig_7.TabStop = True
        Me.opt60hzVoltageConfig_7.Text = "240V Series Delta Three Phase"
        Me.opt60hzVoltageConfig_7.UseVisualStyleBackColor = True
        '
        'opt60hzVoltageConfig_6
        '
        Me.opt60hzVoltageConfig_6.AutoSize = True
        Me.opt60hzVoltageConfig_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt60hzVoltageConfig_6.Location = New System.Drawing.Point(24, 143)
        Me.opt60hzVoltageConfig_6.Name = "opt60hzVoltageConfig_6"
        Me.opt60hzVoltageConfig_6.Size = New System.Drawing.Size(210, 17)
        Me.opt60hzVoltageConfig_6.TabIndex = 4
        Me.opt60hzVoltageConfig_6.TabStop = True
        Me.opt60hzVoltageConfig_6.Text = "120V Parallel Delta Three Phase"
        Me.opt60hzVoltageConfig_6.UseVisualStyleBackColor = True
        '
        'opt60hzVoltageConfig_4
        '
        Me.opt60hzVoltageConfig_4.AutoSize = True
        Me.opt60hzVoltageConfig_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt60hzVoltageConfig_4.Location = New System.Drawing.Point(24, 114)
        Me.opt60hzVoltageConfig_4.Name = "opt60hzVoltageConfig_4"
        Me.opt60hzVoltageConfig_4.Size = New System.Drawing.Size(201, 17)
        Me.opt60hzVoltageConfig_4.TabIndex = 3
        Me.opt60hzVoltageConfig_4.TabStop = True
        Me.opt60hzVoltageConfig_4.Text = "480V Series WYE Three Phase"
        Me.opt60hzVoltageConfig_4.UseVisualStyleBackColor = True
        '
        'opt60hzVoltageConfig_3
        '
        Me.opt60hzVoltageConfig_3.AutoSize = True
        Me.opt60hzVoltageConfig_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt60hzVoltageConfig_3.Location = New System.Drawing.Point(24, 85)
        Me.opt60hzVoltageConfig_3.Name = "opt60hzVoltageConfig_3"
        Me.opt60hzVoltageConfig_3.Size = New System.Drawing.Size(208, 17)
        Me.opt60hzVoltageConfig_3.TabIndex = 2
        Me.opt60hzVoltageConfig_3.TabStop = True
        Me.opt60hzVoltageConfig_3.Text = "208V Parallel WYE Three Phase"
        Me.opt60hzVoltageConfig_3.UseVisualStyleBackColor = True
        '
        'opt60hzVoltageConfig_2
        '
        Me.opt60hzVoltageConfig_2.AutoSize = True
        Me.opt60hzVoltageConfig_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt60hzVoltageConfig_2.Location = New System.Drawing.Point(24, 56)
        Me.opt60hzVoltageConfig_2.Name = "opt60hzVoltageConfig_2"
        Me.opt60hzVoltageConfig_2.Size = New System.Drawing.Size(157, 17)
        Me.opt60hzVoltageConfig_2.TabIndex = 1
        Me.opt60hzVoltageConfig_2.TabStop = True
        Me.opt60hzVoltageConfig_2.Text = "120V/240V Split Phase"
        Me.opt60hzVoltageConfig_2.UseVisualStyleBackColor = True
        '
        'opt60hzVoltageConfig_1
        '
        Me.opt60hzVoltageConfig_1.AutoSize = True
        Me.opt60hzVoltageConfig_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt60hzVoltageConfig_1.Location = New System.Drawing.Point(24, 27)
        Me.opt60hzVoltageConfig_1.Name = "opt60hzVoltageConfig_1"
        Me.opt60hzVoltageConfig_1.Size = New System.Drawing.Size(132, 17)
        Me.opt60hzVoltageConfig_1.TabIndex = 0
        Me.opt60hzVoltageConfig_1.TabStop = True
        Me.opt60hzVoltageConfig_1.Text = "120V Single Phase"
        Me.opt60hzVoltageConfig_1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Info
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Chocolate
        Me.Label1.Location = New System.Drawing.Point(27, 452)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(257, 52)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select the proper voltage configuration then press Save to accept the setup or Ca" & _
    "ncel to abort the setup."
        '
        'cmdVoltageConfigSave
        '
        Me.cmdVoltageConfigSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoltageConfigSave.Location = New System.Drawing.Point(50, 519)
        Me.cmdVoltageConfigSave.Name = "cmdVoltageConfigSave"
        Me.cmdVoltageConfigSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdVoltageConfigSave.TabIndex = 3
        Me.cmdVoltageConfigSave.Text = "Save"
        Me.cmdVoltageConfigSave.UseVisualStyleBackColor = True
        '
        'cmdVoltageConfigCancel
        '
        Me.cmdVoltageConfigCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoltageConfigCancel.Location = New System.Drawing.Point(176, 519)
        Me.cmdVoltageConfigCancel.Name = "cmdVoltageConfigCancel"
        Me.cmdVoltageConfigCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdVoltageConfigCancel.TabIndex = 4
        Me.cmdVoltageConfigCancel.Text = "Cancel"
        Me.cmdVoltageConfigCancel.UseVisualStyleBackColor = True
        '
        'frmVoltageConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 560)
        Me.Controls.Add(Me.cmdVoltageConfigCancel)
        Me.Controls.Add(Me.cmdVoltageConfigSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fm60HzSettings)
        Me.Controls.Add(Me.fm50HzSettings)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVoltageConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AC Voltage Configuration Settings"
        Me.fm50HzSettings.ResumeLayout(False)
        Me.fm50HzSettings.PerformLayout()
        Me.fm60HzSettings.ResumeLayout(False)
        Me.fm60HzSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fm50HzSettings As System.Windows.Forms.GroupBox
    Friend WithEvents fm60HzSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdVoltageConfigSave As System.Windows.Forms.Button
    Friend WithEvents cmdVoltageConfigCancel As System.Windows.Forms.Button
    Friend WithEvents opt50hzVoltageConfig_4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt50hzVoltageConfig_3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt50hzVoltageConfig_5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt50hzVoltageConfig_2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt50hzVoltageConfig_1 As System.Windows.Forms.RadioButton
    Friend WithEvents opt60hzVoltageConfig_7 As System.Windows.Forms.RadioButton
    Friend WithEvents opt60hzVoltageConfig_6 As System.Windows.Forms.RadioButton
    Friend WithEvents opt60hzVoltageConfig_4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt60hzVoltageConfig_3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt60hzVoltageConfig_2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt60hzVoltageConfig_1 As System.Windows.Forms.RadioButton
End Class
