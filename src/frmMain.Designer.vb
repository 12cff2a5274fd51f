Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents tmrTimer As System.Windows.Forms.Timer
    Friend WithEvents lblCurrentTime As System.Windows.Forms.Label
    Friend WithEvents grpMenu As System.Windows.Forms.GroupBox
    Friend WithEvents lnkAlarm As System.Windows.Forms.LinkLabel
    Friend WithEvents grpAlarm As System.Windows.Forms.GroupBox
    Friend WithEvents grpAbout As System.Windows.Forms.GroupBox
    Friend WithEvents lblAlarmTime As System.Windows.Forms.Label
    Friend WithEvents txtAlarmTime As System.Windows.Forms.TextBox
    Friend WithEvents lblAlarmDate As System.Windows.Forms.Label
    Friend WithEvents chkAlarmVisual As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmAudible As System.Windows.Forms.CheckBox
    Friend WithEvents lblAlarmOn As System.Windows.Forms.Label
    Friend WithEvents lblAlarmMessage As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCurrentDate As System.Windows.Forms.Label
    Friend WithEvents txtAlarmMessage As System.Windows.Forms.TextBox
    Friend WithEvents lnkStopwatch As System.Windows.Forms.LinkLabel
    Friend WithEvents tmrStopwatch As System.Windows.Forms.Timer
    Friend WithEvents grpStopwatch As System.Windows.Forms.GroupBox
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdStopwatch As System.Windows.Forms.Button
    Friend WithEvents lblStopwatch As System.Windows.Forms.Label
    Friend WithEvents lblMS As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblCurrentTime = New System.Windows.Forms.Label()
        Me.grpMenu = New System.Windows.Forms.GroupBox()
        Me.lnkStopwatch = New System.Windows.Forms.LinkLabel()
        Me.lnkAlarm = New System.Windows.Forms.LinkLabel()
        Me.grpAlarm = New System.Windows.Forms.GroupBox()
        Me.txtAlarmMessage = New System.Windows.Forms.TextBox()
        Me.lblAlarmMessage = New System.Windows.Forms.Label()
        Me.lblAlarmOn = New System.Windows.Forms.Label()
        Me.chkAlarmAudible = New System.Windows.Forms.CheckBox()
        Me.chkAlarmVisual = New System.Windows.Forms.CheckBox()
        Me.lblAlarmDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.txtAlarmTime = New System.Windows.Forms.TextBox()
        Me.lblAlarmTime = New System.Windows.Forms.Label()
        Me.grpAbout = New System.Windows.Forms.GroupBox()
        Me.lblCurrentDate = New System.Windows.Forms.Label()
        Me.tmrStopwatch = New System.Windows.Forms.Timer(Me.components)
        Me.grpStopwatch = New System.Windows.Forms.GroupBox()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdStopwatch = New System.Windows.Forms.Button()
        Me.lblStopwatch = New System.Windows.Forms.Label()
        Me.lblMS = New System.Windows.Forms.Label()
        Me.grpMenu.SuspendLayout()
        Me.grpAlarm.SuspendLayout()
        Me.grpStopwatch.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrTimer
        '
        Me.tmrTimer.Enabled = True
        '
        'lblCurrentTime
        '
        Me.lblCurrentTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTime.Location = New System.Drawing.Point(16, 16)
        Me.lblCurrentTime.Name = "lblCurrentTime"
        Me.lblCurrentTime.Size = New System.Drawing.Size(264, 26)
        Me.lblCurrentTime.TabIndex = 0
        Me.lblCurrentTime.Text = "00:00:00"
        Me.lblCurrentTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMenu
        '
        Me.grpMenu.Controls.Add(Me.lnkStopwatch)
        Me.grpMenu.Controls.Add(Me.lnkAlarm)
        Me.grpMenu.Location = New System.Drawing.Point(8, 72)
        Me.grpMenu.Name = "grpMenu"
        Me.grpMenu.Size = New System.Drawing.Size(88, 216)
        Me.grpMenu.TabIndex = 1
        Me.grpMenu.TabStop = False
        Me.grpMenu.Text = "Menu"
        '
        'lnkStopwatch
        '
        Me.lnkStopwatch.Location = New System.Drawing.Point(8, 40)
        Me.lnkStopwatch.Name = "lnkStopwatch"
        Me.lnkStopwatch.Size = New System.Drawing.Size(64, 16)
        Me.lnkStopwatch.TabIndex = 4
        Me.lnkStopwatch.TabStop = True
        Me.lnkStopwatch.Text = "Stopwatch"
        '
        'lnkAlarm
        '
        Me.lnkAlarm.Location = New System.Drawing.Point(8, 24)
        Me.lnkAlarm.Name = "lnkAlarm"
        Me.lnkAlarm.Size = New System.Drawing.Size(64, 16)
        Me.lnkAlarm.TabIndex = 3
        Me.lnkAlarm.TabStop = True
        Me.lnkAlarm.Text = "Alarm"
        '
        'grpAlarm
        '
        Me.grpAlarm.Controls.Add(Me.txtAlarmMessage)
        Me.grpAlarm.Controls.Add(Me.lblAlarmMessage)
        Me.grpAlarm.Controls.Add(Me.lblAlarmOn)
        Me.grpAlarm.Controls.Add(Me.chkAlarmAudible)
        Me.grpAlarm.Controls.Add(Me.chkAlarmVisual)
        Me.grpAlarm.Controls.Add(Me.lblAlarmDate)
        Me.grpAlarm.Controls.Add(Me.dtpDate)
        Me.grpAlarm.Controls.Add(Me.txtAlarmTime)
        Me.grpAlarm.Controls.Add(Me.lblAlarmTime)
        Me.grpAlarm.Location = New System.Drawing.Point(104, 72)
        Me.grpAlarm.Name = "grpAlarm"
        Me.grpAlarm.Size = New System.Drawing.Size(176, 216)
        Me.grpAlarm.TabIndex = 2
        Me.grpAlarm.TabStop = False
        Me.grpAlarm.Text = "Alarm"
        '
        'txtAlarmMessage
        '
        Me.txtAlarmMessage.Location = New System.Drawing.Point(16, 80)
        Me.txtAlarmMessage.Multiline = True
        Me.txtAlarmMessage.Name = "txtAlarmMessage"
        Me.txtAlarmMessage.Size = New System.Drawing.Size(152, 56)
        Me.txtAlarmMessage.TabIndex = 8
        Me.txtAlarmMessage.Text = ""
        '
        'lblAlarmMessage
        '
        Me.lblAlarmMessage.Location = New System.Drawing.Point(16, 64)
        Me.lblAlarmMessage.Name = "lblAlarmMessage"
        Me.lblAlarmMessage.Size = New System.Drawing.Size(112, 16)
        Me.lblAlarmMessage.TabIndex = 7
        Me.lblAlarmMessage.Text = "Message:"
        '
        'lblAlarmOn
        '
        Me.lblAlarmOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarmOn.ForeColor = System.Drawing.Color.Maroon
        Me.lblAlarmOn.Location = New System.Drawing.Point(24, 192)
        Me.lblAlarmOn.Name = "lblAlarmOn"
        Me.lblAlarmOn.Size = New System.Drawing.Size(96, 16)
        Me.lblAlarmOn.TabIndex = 6
        Me.lblAlarmOn.Text = "Alarm Off"
        Me.lblAlarmOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAlarmAudible
        '
        Me.chkAlarmAudible.Location = New System.Drawing.Point(32, 160)
        Me.chkAlarmAudible.Name = "chkAlarmAudible"
        Me.chkAlarmAudible.Size = New System.Drawing.Size(80, 16)
        Me.chkAlarmAudible.TabIndex = 5
        Me.chkAlarmAudible.Text = "Audible"
        '
        'chkAlarmVisual
        '
        Me.chkAlarmVisual.Checked = True
        Me.chkAlarmVisual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlarmVisual.Location = New System.Drawing.Point(32, 144)
        Me.chkAlarmVisual.Name = "chkAlarmVisual"
        Me.chkAlarmVisual.Size = New System.Drawing.Size(80, 16)
        Me.chkAlarmVisual.TabIndex = 4
        Me.chkAlarmVisual.Text = "Visual"
        '
        'lblAlarmDate
        '
        Me.lblAlarmDate.Location = New System.Drawing.Point(80, 24)
        Me.lblAlarmDate.Name = "lblAlarmDate"
        Me.lblAlarmDate.Size = New System.Drawing.Size(80, 16)
        Me.lblAlarmDate.TabIndex = 3
        Me.lblAlarmDate.Text = "Date:"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(80, 40)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(88, 20)
        Me.dtpDate.TabIndex = 2
        '
        'txtAlarmTime
        '
        Me.txtAlarmTime.Location = New System.Drawing.Point(16, 40)
        Me.txtAlarmTime.Name = "txtAlarmTime"
        Me.txtAlarmTime.Size = New System.Drawing.Size(56, 20)
        Me.txtAlarmTime.TabIndex = 1
        Me.txtAlarmTime.Text = ""
        '
        'lblAlarmTime
        '
        Me.lblAlarmTime.Location = New System.Drawing.Point(16, 24)
        Me.lblAlarmTime.Name = "lblAlarmTime"
        Me.lblAlarmTime.Size = New System.Drawing.Size(56, 16)
        Me.lblAlarmTime.TabIndex = 0
        Me.lblAlarmTime.Text = "Time:"
        '
        'grpAbout
        '
        Me.grpAbout.Location = New System.Drawing.Point(104, 72)
        Me.grpAbout.Name = "grpAbout"
        Me.grpAbout.Size = New System.Drawing.Size(176, 216)
        Me.grpAbout.TabIndex = 3
        Me.grpAbout.TabStop = False
        Me.grpAbout.Text = "WonkoTimer.NET"
        '
        'lblCurrentDate
        '
        Me.lblCurrentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentDate.Location = New System.Drawing.Point(16, 42)
        Me.lblCurrentDate.Name = "lblCurrentDate"
        Me.lblCurrentDate.Size = New System.Drawing.Size(264, 26)
        Me.lblCurrentDate.TabIndex = 4
        Me.lblCurrentDate.Text = "DD/MM/YYYY"
        Me.lblCurrentDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrStopwatch
        '
        Me.tmrStopwatch.Interval = 1
        '
        'grpStopwatch
        '
        Me.grpStopwatch.Controls.Add(Me.cmdReset)
        Me.grpStopwatch.Controls.Add(Me.cmdStopwatch)
        Me.grpStopwatch.Controls.Add(Me.lblStopwatch)
        Me.grpStopwatch.Controls.Add(Me.lblMS)
        Me.grpStopwatch.Location = New System.Drawing.Point(104, 72)
        Me.grpStopwatch.Name = "grpStopwatch"
        Me.grpStopwatch.Size = New System.Drawing.Size(176, 216)
        Me.grpStopwatch.TabIndex = 6
        Me.grpStopwatch.TabStop = False
        Me.grpStopwatch.Text = "Stopwatch"
        '
        'cmdReset
        '
        Me.cmdReset.Enabled = False
        Me.cmdReset.Location = New System.Drawing.Point(56, 152)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(64, 32)
        Me.cmdReset.TabIndex = 4
        Me.cmdReset.Text = "Reset"
        '
        'cmdStopwatch
        '
        Me.cmdStopwatch.Location = New System.Drawing.Point(56, 112)
        Me.cmdStopwatch.Name = "cmdStopwatch"
        Me.cmdStopwatch.Size = New System.Drawing.Size(64, 32)
        Me.cmdStopwatch.TabIndex = 2
        Me.cmdStopwatch.Text = "Start"
        '
        'lblStopwatch
        '
        Me.lblStopwatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopwatch.Location = New System.Drawing.Point(16, 62)
        Me.lblStopwatch.Name = "lblStopwatch"
        Me.lblStopwatch.Size = New System.Drawing.Size(120, 26)
        Me.lblStopwatch.TabIndex = 1
        Me.lblStopwatch.Text = "0"
        Me.lblStopwatch.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblMS
        '
        Me.lblMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.lblMS.Location = New System.Drawing.Point(128, 56)
        Me.lblMS.Name = "lblMS"
        Me.lblMS.Size = New System.Drawing.Size(40, 32)
        Me.lblMS.TabIndex = 3
        Me.lblMS.Text = "ms"
        Me.lblMS.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 295)
        Me.Controls.Add(Me.grpAbout)
        Me.Controls.Add(Me.lblCurrentDate)
        Me.Controls.Add(Me.grpMenu)
        Me.Controls.Add(Me.lblCurrentTime)
        Me.Controls.Add(Me.grpAlarm)
        Me.Controls.Add(Me.grpStopwatch)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "WonkoTimer.NET"
        Me.grpMenu.ResumeLayout(False)
        Me.grpAlarm.ResumeLayout(False)
        Me.grpStopwatch.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
