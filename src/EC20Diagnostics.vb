' Declares the diagnostic window as a partial Windows Forms class holding its shared state:
' protocol constants, public fields that track the serial link, a staged outgoing command and the
' decoded AC sensing setup, plus the designer-declared controls, a SerialPort and a Forms timer.
' The constructor runs InitializeComponent before anything else, and Dispose releases the
' component container before the base form. None of the fields are locked, so every handler on the
' form reads and writes the same copy for its instance. A kernel32 import gives raw access to
' comm-port control functions through a device handle.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EC20Diagnostics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The firmware check value that message 175 must report for this program to talk to the ECU.
    ''' </summary>
    Const ECU_VERSION As Integer = 96

    'Timer
    Dim TimeIndex As Long

    'Data Logging Timers
    Private StartLogTime As Long
    Private TotalNumberOfTeeth As Long
    Private RecordData As Boolean          'True while recording data

    'Frequency indicates 50Hz or 60Hz alternator
    Const Freq50Hz As Integer = 1
    ''' <summary>
    ''' Freq50Hz and Freq60Hz use codes 1 and 2, leaving 0 free; 0 matches FREQ_UNKNOWN below, so a
    ''' zero frequency code means neither.
    ''' </summary>
    Const Freq60Hz As Integer = 2

    'Variables to hold Frequency, System Voltage, Voltage Format, and Number of Phases 
    Public Const FREQ_UNKNOWN As Integer = &H0

    ''' <summary>
    ''' All three unknown markers are 0. An Integer field that has never been assigned is also 0, so
    ''' it already reads as unknown before any data arrives.
    ''' </summary>
    Public Const SYSTEM_VOLTAGE_UNKNOWN As Integer = &H0
    Public Const UNKNOWN_VOLTAGE_FORMAT As Integer = &H0

    ''' <summary>
    ''' Voltage format codes: 1 is line-to-neutral, 2 is line-to-line and 0 is unknown.
    ''' </summary>
    Public Const LINE_TO_LINE As Integer = &H2
    Public Const LINE_TO_NEUTRAL As Integer = &H1

    ''' <summary>
    ''' SUM_OF_ALL_PHASES has the same value as LINE_TO_LINE (2), so a stored 2 can only be read
    ''' correctly by knowing which field holds it. Comparing a phase value against the format
    ''' constants would give a false match.
    ''' </summary>
    Public Const SUM_OF_ALL_PHASES As Integer = &H2

    ''' <summary>
    ''' As a Byte it can only hold 0 to 255, and it starts at 0 when the form is created.
    ''' </summary>
    Public VersionChecked As Byte        'Tracks the Version of the controller

    'Count Serial Number
    Public CommCount As Long             'Tracks the number bytes read over Mport
    Public SerialIndex As Long           'Parses incoming 28 bytes of serial data

    'Boolean for closing Serial Port
    Public ClosePort As Boolean

    ''' <summary>
    ''' The staged command is spread over several separate public fields. Any code that sets the
    ''' waiting flag should first fill the type, count and bytes, or a reader could see a half-built
    ''' command.
    ''' </summary>
    Public multiple_bytes As Integer
    Public outgoing_command_waiting As Byte
    Public outgoing_command_type As Byte
    ''' <summary>
    ''' The count can be as large as 255, but the buffer below has only 11 slots. A count above 11
    ''' would index past the end of the array.
    ''' </summary>
    Public outgoing_command_num_bytes As Byte
    ''' <summary>
    ''' In VB the bound 10 means indexes 0 through 10, so the buffer holds 11 bytes, not 10.
    ''' </summary>
    Public outgoing_command_bytes(10) As Byte

    ''' <summary>
    ''' Each of these Integers starts at 0, which equals FREQ_UNKNOWN, SYSTEM_VOLTAGE_UNKNOWN and
    ''' UNKNOWN_VOLTAGE_FORMAT, until decoded values are stored.
    ''' </summary>
    Public acsensingGenFreq As Integer
    Public acsensingSystemVoltage As Integer
    Public acsensingNumOfPhases As Integer
    Public acsensingVoltageFormat As Integer
    Public acsensingVoltageByte As Integer
    Public acsensingVoltageEnabledConfirmed As Integer '0=Not Confirmed, 1=Configured
    Public engineType As Integer


    'Enable 12v & 24v checks by passing disables the other
    Public publicByte1 As Byte
    Public publicSaveFlag As Byte

#Region "EC-20 Timing (Must be Converted to 400Hz from 100Hz)"

    ''' <summary>
    ''' The % type characters make both the return value and nFunc Integers. The Win32 function
    ''' applies a function code to the comm device behind the handle and returns nonzero on success
    ''' or zero on failure.
    ''' </summary>
    Private Declare Function EscapeCommFunction% Lib "kernel32" (ByVal nCid As IntPtr, ByVal nFunc%)

#End Region

    ''' <summary>
    ''' The array is created with six elements, indexes 0 to 5, matching the six-digit length in its
    ''' comment; code that indexes it must stay within that range.
    ''' </summary>
    Private sData() As Byte = {0, 1, 2, 3, 4, 5}  'Serial Number (6 digit string)
    ''' <summary>
    ''' Encoding.Default depends on the runtime: it is the system's active code page on .NET
    ''' Framework and UTF-8 on .NET Core and later. Bytes above 127 can therefore turn into
    ''' different characters on different machines or runtimes.
    ''' </summary>
    Private PortEncoding As System.Text.Encoding = System.Text.Encoding.Default

    ''' <summary>
    ''' WithEvents control fields stay Nothing until InitializeComponent assigns them, so it must
    ''' run before any code here touches a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, and other managed objects
            ' may already be finalized, so the container is left alone. Components can also be
            ' Nothing if the form never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new object to any WithEvents field unhooks the Handles-clause handlers from the
    ''' old object and hooks them to the new one, so replacing a control at run time keeps its event
    ''' wiring.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents frameNMEA As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataLoggingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetectCOMPortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartCommToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinishCommToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartLoggingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinishLoggingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsingTheMonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtGensetModel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMinorRev As System.Windows.Forms.TextBox
    Friend WithEvents txtMajorRev As System.Windows.Forms.TextBox
    Friend WithEvents txtPartNum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents OilPressure As System.Windows.Forms.TextBox
    Friend WithEvents OilPressBAR As System.Windows.Forms.TextBox
    Friend WithEvents pwmDuty As System.Windows.Forms.TextBox
    Friend WithEvents mag_pickup As System.Windows.Forms.TextBox
    Friend WithEvents AirTemperatureF As System.Windows.Forms.TextBox
    Friend WithEvents CoolantTempF As System.Windows.Forms.TextBox
    Friend WithEvents AirTemperature As System.Windows.Forms.TextBox
    Friend WithEvents EngineTemperature As System.Windows.Forms.TextBox
    Friend WithEvents txtGeneratorFrequency As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents BatteryVoltage As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' If both radio buttons share a parent container, WinForms makes them mutually exclusive, so
    ''' checking one clears the other.
    ''' </summary>
    Friend WithEvents Option24VDC As System.Windows.Forms.RadioButton
    Friend WithEvents Option12VDC As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblPhaseCVoltageUnit As System.Windows.Forms.Label
    Friend WithEvents lblPhaseBVoltageUnit As System.Windows.Forms.Label
    Friend WithEvents lblPhaseAVoltageUnit As System.Windows.Forms.Label
    Friend WithEvents lblPhaseCVoltage As System.Windows.Forms.Label
    Friend WithEvents lblPhaseBVoltage As System.Windows.Forms.Label
    Friend WithEvents lblPhaseAVoltage As System.Windows.Forms.Label
    Friend WithEvents txtPhaseCVoltage As System.Windows.Forms.TextBox
    Friend WithEvents txtPhaseBVoltage As System.Windows.Forms.TextBox
    Friend WithEvents txtPhaseAVoltage As System.Windows.Forms.TextBox
    Friend WithEvents lblGeneratorType As System.Windows.Forms.Label
    Friend WithEvents lblVoltageFormat As System.Windows.Forms.Label
    Friend WithEvents FrequencyOption As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents FailureState As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtEngineHours As System.Windows.Forms.TextBox
    Friend WithEvents GlowPlugState As System.Windows.Forms.TextBox
    Friend WithEvents EngineState As System.Windows.Forms.TextBox
    Friend WithEvents txtNetworkCommState As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtWriteDeviceInstance As System.Windows.Forms.TextBox
    Friend WithEvents txtReadDeviceInstance As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents btnDevInstanceWrite As System.Windows.Forms.Button
    Friend WithEvents txtNewECUSerialNum As System.Windows.Forms.TextBox
    Friend WithEvents txtECUSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents btnECUSerWrite As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents btnRem1SerWrite As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtNewRem1SerialNum As System.Windows.Forms.TextBox
    Friend WithEvents txtRemote1SerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents btnRem2SerWrite As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtNewRem2SerialNum As System.Windows.Forms.TextBox
    Friend WithEvents txtRemote2SerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents btnRem3SerWrite As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtNewRem3SerialNum As System.Windows.Forms.TextBox
    Friend WithEvents txtRemote3SerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtECUNetAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtRemote3NetAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtRemote2NetAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtRemote1NetAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents frameNMEA2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ShowDialog returns a DialogResult; FileName should only be used when that result is OK,
    ''' because a cancelled dialog leaves the previous or empty name.
    ''' </summary>
    Friend WithEvents SaveCommonDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DataLogLabel As System.Windows.Forms.Label
    Friend WithEvents CommLabel As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents LabelWarningState As System.Windows.Forms.Label
    Friend WithEvents warningState As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SerialPort raises DataReceived on a thread-pool thread rather than the UI thread, so
    ''' handlers must marshal through Invoke or BeginInvoke before updating any text box. Closing
    ''' the port while a handler is waiting on the UI thread can deadlock.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' A Windows.Forms.Timer raises Tick on the UI thread only after Enabled is set, with Interval
    ''' in milliseconds. A long Tick handler blocks the window and delays later ticks instead of
    ''' overlapping them.
    ''' </summary>
    Friend WithEvents CommTimer As System.Windows.Forms.Timer
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' ListBox items accumulate until removed, so code that appends lines on every update grows the
    ''' list without bound unless it trims it.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

End Class
