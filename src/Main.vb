' Defines a Windows Forms window with twelve numbered rows of controls, each made of an address
' text box, a name text box, a status label, an enabled check box, a clear button and an email
' text box. It also has a menu strip, a tray icon, three timers, a progress bar and an interval
' text box with a set button. Per-row state sits in parallel numbered fields: a test flag starting
' False, a notify flag starting True and an integer counter starting at zero. Only the shared
' numeric suffix ties a field to its row's controls. Construction builds the controls through
' InitializeComponent, and Dispose releases the component container before the base form's own
' cleanup.
Imports System.Threading
Imports System.Net.Mail
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring each control WithEvents lets handler methods attach to it with Handles clauses,
    ''' and assigning a new instance to one of these fields moves those handlers from the old
    ''' control to the new one.
    ''' </summary>
    Friend WithEvents IPAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Status1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FriendlyName1 As System.Windows.Forms.TextBox
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveConfigFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigureEmailSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimizeToSystemTrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The clear buttons follow the same numbering as the other row controls, so Clear1 belongs to
    ''' the row holding IPAddress1 and Email1.
    ''' </summary>
    Friend WithEvents Clear1 As System.Windows.Forms.Button
    Friend WithEvents Enabled1 As System.Windows.Forms.CheckBox
    Friend WithEvents IconTimer As System.Windows.Forms.Timer
    Friend WithEvents PingTimer As System.Windows.Forms.Timer
    Friend WithEvents Email1 As System.Windows.Forms.TextBox
    Friend WithEvents RestoreConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Email2 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled2 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear2 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName2 As System.Windows.Forms.TextBox
    Friend WithEvents Status2 As System.Windows.Forms.Label
    Friend WithEvents IPAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Email3 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled3 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear3 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName3 As System.Windows.Forms.TextBox
    Friend WithEvents Status3 As System.Windows.Forms.Label
    Friend WithEvents IPAddress3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' EnableAll is a single check box apart from the twelve numbered Enabled boxes, so it is not
    ''' part of any row.
    ''' </summary>
    Friend WithEvents EnableAll As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Interval As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SetInterval As System.Windows.Forms.Button
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewHelpFileRequiresAdobeReaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitSupportPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Activation As System.Windows.Forms.Button
    ''' <summary>
    ''' Rows are declared in the order 1, 2, 3, 6, 5, 4, 9, 8, 7, 12, 11, 10, but declaration order
    ''' has no effect on behaviour, because the numeric suffix alone pairs a control with its row.
    ''' </summary>
    Friend WithEvents Email6 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled6 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear6 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName6 As System.Windows.Forms.TextBox
    Friend WithEvents Status6 As System.Windows.Forms.Label
    Friend WithEvents IPAddress6 As System.Windows.Forms.TextBox
    Friend WithEvents Email5 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled5 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear5 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName5 As System.Windows.Forms.TextBox
    Friend WithEvents Status5 As System.Windows.Forms.Label
    Friend WithEvents IPAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents Email4 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled4 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear4 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName4 As System.Windows.Forms.TextBox
    Friend WithEvents Status4 As System.Windows.Forms.Label
    Friend WithEvents IPAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents Email9 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled9 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear9 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName9 As System.Windows.Forms.TextBox
    Friend WithEvents Status9 As System.Windows.Forms.Label
    Friend WithEvents IPAddress9 As System.Windows.Forms.TextBox
    Friend WithEvents Email8 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled8 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear8 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName8 As System.Windows.Forms.TextBox
    Friend WithEvents Status8 As System.Windows.Forms.Label
    Friend WithEvents IPAddress8 As System.Windows.Forms.TextBox
    Friend WithEvents Email7 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled7 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear7 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName7 As System.Windows.Forms.TextBox
    Friend WithEvents Status7 As System.Windows.Forms.Label
    Friend WithEvents IPAddress7 As System.Windows.Forms.TextBox
    Friend WithEvents Email12 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled12 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear12 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName12 As System.Windows.Forms.TextBox
    Friend WithEvents Status12 As System.Windows.Forms.Label
    Friend WithEvents IPAddress12 As System.Windows.Forms.TextBox
    Friend WithEvents Email11 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled11 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear11 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName11 As System.Windows.Forms.TextBox
    Friend WithEvents Status11 As System.Windows.Forms.Label
    Friend WithEvents IPAddress11 As System.Windows.Forms.TextBox
    Friend WithEvents Email10 As System.Windows.Forms.TextBox
    Friend WithEvents Enabled10 As System.Windows.Forms.CheckBox
    Friend WithEvents Clear10 As System.Windows.Forms.Button
    Friend WithEvents FriendlyName10 As System.Windows.Forms.TextBox
    Friend WithEvents Status10 As System.Windows.Forms.Label
    Friend WithEvents IPAddress10 As System.Windows.Forms.TextBox
    Friend WithEvents WebServerSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WWWEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents ViewLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Variables"

    '*** Member variables ***
    Private ProductActivated As Boolean = False
    ''' <summary>
    ''' These three Booleans are form-wide rather than per row, and each starts False when the form
    ''' is constructed.
    ''' </summary>
    Private AllEnabled As Boolean = False
    Private IconIsOn As Boolean = False
    Private Pinging As Boolean = False

    'Test enable/disable
    ' - True  - Enabled
    ' - False - Disabled
    Private cantest1 As Boolean = False
    ''' <summary>
    ''' Twelve test flags, one per row number, all start False, so every row begins in the disabled
    ''' state described above until something sets its flag.
    ''' </summary>
    Private cantest2 As Boolean = False
    Private cantest3 As Boolean = False
    Private cantest4 As Boolean = False
    Private cantest5 As Boolean = False
    Private cantest6 As Boolean = False
    Private cantest7 As Boolean = False
    Private cantest8 As Boolean = False
    Private cantest9 As Boolean = False
    Private cantest10 As Boolean = False
    Private cantest11 As Boolean = False
    Private cantest12 As Boolean = False

    'Email notify enable/disable
    ' - True  - Enabled
    ' - False - Disabled
    Private cannotify1 As Boolean = True
    ''' <summary>
    ''' The notify flags start True, the opposite default to the test flags, so a row's notify state
    ''' begins enabled even while its test state is disabled.
    ''' </summary>
    Private cannotify2 As Boolean = True
    Private cannotify3 As Boolean = True
    Private cannotify4 As Boolean = True
    Private cannotify5 As Boolean = True
    Private cannotify6 As Boolean = True
    Private cannotify7 As Boolean = True
    Private cannotify8 As Boolean = True
    Private cannotify9 As Boolean = True
    Private cannotify10 As Boolean = True
    Private cannotify11 As Boolean = True
    Private cannotify12 As Boolean = True

    'Packet Loss
    Private PacketLoss1 As Integer = 0
    ''' <summary>
    ''' One Integer counter per row, each starting at zero. Being Integer, a counter holds whole
    ''' numbers up to 2,147,483,647.
    ''' </summary>
    Private PacketLoss2 As Integer = 0
    Private PacketLoss3 As Integer = 0
    Private PacketLoss4 As Integer = 0
    Private PacketLoss5 As Integer = 0
    Private PacketLoss6 As Integer = 0
    Private PacketLoss7 As Integer = 0
    Private PacketLoss8 As Integer = 0
    Private PacketLoss9 As Integer = 0
    Private PacketLoss10 As Integer = 0
    Private PacketLoss11 As Integer = 0
    Private PacketLoss12 As Integer = 0
    ''' <summary>
    ''' PingInterval is the only numeric setting that is not per row; it starts at 60 and is held as
    ''' an Integer.
    ''' </summary>
    Private PingInterval As Integer = 60

#End Region

    ''' <summary>
    ''' InitializeComponent runs before the constructor returns, so every control field above stays
    ''' Nothing until that call completes. Any code touching controls must run after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the form's own cleanup is never skipped.
        Try
            ' A disposing value of False means the call came from finalization, and then the
            ' managed container is left alone. The Nothing check covers a form whose container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose disposes the form's child controls and releases its window
            ' handle, so it must run whichever branch above was taken.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
