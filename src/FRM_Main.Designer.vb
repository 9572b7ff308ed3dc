<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BTN_Get_Version = New System.Windows.Forms.Button()
        Me.BTN_Get_SerialNumber = New System.Windows.Forms.Button()
        Me.BTN_Set_SerialNumber = New System.Windows.Forms.Button()
        Me.TXT_Get_Version = New System.Windows.Forms.TextBox()
        Me.BTN_Get_PulseWidth = New System.Windows.Forms.Button()
        Me.BTN_Get_PulsePause = New System.Windows.Forms.Button()
        Me.BTN_Get_AlarmDelay = New System.Windows.Forms.Button()
        Me.BTN_Get_AlarmOnTime = New System.Windows.Forms.Button()
        Me.TXT_Get_SerialNumber = New System.Windows.Forms.TextBox()
        Me.TXT_Get_PulseWidth = New System.Windows.Forms.TextBox()
        Me.TXT_Get_PulsePause = New System.Windows.Forms.TextBox()
        Me.TXT_Get_AlarmDelay = New System.Windows.Forms.TextBox()
        Me.TXT_Get_AlarmOnTime = New System.Windows.Forms.TextBox()
        Me.CMB_Port = New System.Windows.Forms.ComboBox()
        Me.TXT_Set_SerialNumber = New System.Windows.Forms.TextBox()
        Me.BTN_Set_PulseWidth = New System.Windows.Forms.Button()
        Me.BTN_Set_PulsePause = New System.Windows.Forms.Button()
        Me.BTN_Set_AlarmDelay = New System.Windows.Forms.Button()
        Me.BTN_Set_AlarmOnTime = New System.Windows.Forms.Button()
        Me.TXT_Set_PulseWidth = New System.Windows.Forms.TextBox()
        Me.TXT_Set_PulsePause = New System.Windows.Forms.TextBox()
        Me.TXT_Set_AlarmDelay = New System.Windows.Forms.TextBox()
        Me.TXT_Set_AlarmOnTime = New System.Windows.Forms.TextBox()
        Me.BTN_Cmd_Open = New System.Windows.Forms.Button()
        Me.BTN_Cmd_AlarmOn = New System.Windows.Forms.Button()
        Me.BTN_Cmd_AlarmOff = New System.Windows.Forms.Button()
        Me.BTN_Cmd_TestAlarm = New System.Windows.Forms.Button()
        Me.BTN_Set_Default = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_Message = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.BTN_Get_State = New System.Windows.Forms.Button()
        Me.TXT_Get_State = New System.Windows.Forms.TextBox()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BTN_Get_Version
        '
        Me.BTN_Get_Version.Enabled = False
        Me.BTN_Get_Version.Location = New System.Drawing.Point(12, 54)
        Me.BTN_Get_Version.Name = "BTN_Get_Version"
        Me.BTN_Get_Version.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Get_Version.TabIndex = 0
        Me.BTN_Get_Version.Text = "Get Version"
        Me.BTN_Get_Version.UseVisualStyleBackColor = True
        '
        'BTN_Get_SerialNumber
        '
        Me.BTN_Get_SerialNumber.Enabled = False
        Me.BTN_Get_SerialNumber.Location = New System.Drawing.Point(12, 85)
        Me.BTN_Get_SerialNumber.Name = "BTN_Get_SerialNumber"
        Me.BTN_Get_SerialNumber.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Get_SerialNumber.TabIndex = 0
        Me.BTN_Get_SerialNumber.Text = "Get Serial-Number"
        Me.BTN_Get_SerialNumber.UseVisualStyleBackColor = True
        '
        'BTN_Set_SerialNumber
        '
        Me.BTN_Set_SerialNumber.Enabled = False
        Me.BTN_Set_SerialNumber.Location = New System.Drawing.Point(312, 85)
        Me.BTN_Set_SerialNumber.Name = "BTN_Set_SerialNumber"
        Me.BTN_Set_SerialNumber.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Set_SerialNumber.TabIndex = 0
        Me.BTN_Set_SerialNumber.Text = "Set Serial-Number"
        Me.BTN_Set_SerialNumber.UseVisualStyleBackColor = True
        '
        'TXT_Get_Version
        '
        Me.TXT_Get_Version.Enabled = False
        Me.TXT_Get_Version.Location = New System.Drawing.Point(152, 57)
        Me.TXT_Get_Version.Name = "TXT_Get_Version"
        Me.TXT_Get_Version.ReadOnly = True
        Me.TXT_Get_Version.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Get_Version.TabIndex = 1
        Me.TXT_Get_Version.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BTN_Get_PulseWidth
        '
        Me.BTN_Get_PulseWidth.Enabled = False
        Me.BTN_Get_PulseWidth.Location = New System.Drawing.Point(12, 147)
        Me.BTN_Get_PulseWidth.Name = "BTN_Get_PulseWidth"
        Me.BTN_Get_PulseWidth.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Get_PulseWidth.TabIndex = 0
        Me.BTN_Get_PulseWidth.Text = "Get Pulse-Width"
        Me.BTN_Get_PulseWidth.UseVisualStyleBackColor = True
        '
        'BTN_Get_PulsePause
        '
        Me.BTN_Get_PulsePause.Enabled = False
        Me.BTN_Get_PulsePause.Location = New System.Drawing.Point(12, 178)
        Me.BTN_Get_PulsePause.Name = "BTN_Get_PulsePause"
        Me.BTN_Get_PulsePause.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Get_PulsePause.TabIndex = 0
        Me.BTN_Get_PulsePause.Text = "Get Pulse-Pause"
        Me.BTN_Get_PulsePause.UseVisualStyleBackColor = True
        '
        'BTN_Get_AlarmDelay
        '
        Me.BTN_Get_AlarmDelay.Enabled = False
        Me.BTN_Get_AlarmDelay.Location = New System.Drawing.Point(12, 209)
        Me.BTN_Get_AlarmDelay.Name = "BTN_Get_AlarmDelay"
        Me.BTN_Get_AlarmDelay.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Get_AlarmDelay.TabIndex = 0
        Me.BTN_Get_AlarmDelay.Text = "Get Alarm-Delay"
        Me.BTN_Get_AlarmDelay.UseVisualStyleBackColor = True
        '
        'BTN_Get_AlarmOnTime
        '
        Me.BTN_Get_AlarmOnTime.Enabled = False
        Me.BTN_Get_AlarmOnTime.Location = New System.Drawing.Point(12, 240)
        Me.BTN_Get_AlarmOnTime.Name = "BTN_Get_AlarmOnTime"
        Me.BTN_Get_AlarmOnTime.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Get_AlarmOnTime.TabIndex = 0
        Me.BTN_Get_AlarmOnTime.Text = "Get Alarm-On-Time"
        Me.BTN_Get_AlarmOnTime.UseVisualStyleBackColor = True
        '
        'TXT_Get_SerialNumber
        '
        Me.TXT_Get_SerialNumber.Enabled = False
        Me.TXT_Get_SerialNumber.Location = New System.Drawing.Point(152, 88)
        Me.TXT_Get_SerialNumber.Name = "TXT_Get_SerialNumber"
        Me.TXT_Get_SerialNumber.ReadOnly = True
        Me.TXT_Get_SerialNumber.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Get_SerialNumber.TabIndex = 1
        Me.TXT_Get_SerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Get_PulseWidth
        '
        Me.TXT_Get_PulseWidth.Enabled = False
        Me.TXT_Get_PulseWidth.Location = New System.Drawing.Point(152, 150)
        Me.TXT_Get_PulseWidth.Name = "TXT_Get_PulseWidth"
        Me.TXT_Get_PulseWidth.ReadOnly = True
        Me.TXT_Get_PulseWidth.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Get_PulseWidth.TabIndex = 1
        Me.TXT_Get_PulseWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Get_PulsePause
        '
        Me.TXT_Get_PulsePause.Enabled = False
        Me.TXT_Get_PulsePause.Location = New System.Drawing.Point(152, 181)
        Me.TXT_Get_PulsePause.Name = "TXT_Get_PulsePause"
        Me.TXT_Get_PulsePause.ReadOnly = True
        Me.TXT_Get_PulsePause.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Get_PulsePause.TabIndex = 1
        Me.TXT_Get_PulsePause.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Get_AlarmDelay
        '
        Me.TXT_Get_AlarmDelay.Enabled = False
        Me.TXT_Get_AlarmDelay.Location = New System.Drawing.Point(152, 212)
        Me.TXT_Get_AlarmDelay.Name = "TXT_Get_AlarmDelay"
        Me.TXT_Get_AlarmDelay.ReadOnly = True
        Me.TXT_Get_AlarmDelay.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Get_AlarmDelay.TabIndex = 1
        Me.TXT_Get_AlarmDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Get_AlarmOnTime
        '
        Me.TXT_Get_AlarmOnTime.Enabled = False
        Me.TXT_Get_AlarmOnTime.Location = New System.Drawing.Point(152, 243)
        Me.TXT_Get_AlarmOnTime.Name = "TXT_Get_AlarmOnTime"
        Me.TXT_Get_AlarmOnTime.ReadOnly = True
        Me.TXT_Get_AlarmOnTime.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Get_AlarmOnTime.TabIndex = 1
        Me.TXT_Get_AlarmOnTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CMB_Port
        '
        Me.CMB_Port.FormattingEnabled = True
        Me.CMB_Port.Location = New System.Drawing.Point(152, 12)
        Me.CMB_Port.Name = "CMB_Port"
        Me.CMB_Port.Size = New System.Drawing.Size(134, 21)
        Me.CMB_Port.TabIndex = 2
        '
        'TXT_Set_SerialNumber
        '
        Me.TXT_Set_SerialNumber.Enabled = False
        Me.TXT_Set_SerialNumber.Location = New System.Drawing.Point(452, 88)
        Me.TXT_Set_SerialNumber.Name = "TXT_Set_SerialNumber"
        Me.TXT_Set_SerialNumber.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Set_SerialNumber.TabIndex = 1
        Me.TXT_Set_SerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BTN_Set_PulseWidth
        '
        Me.BTN_Set_PulseWidth.Enabled = False
        Me.BTN_Set_PulseWidth.Location = New System.Drawing.Point(312, 147)
        Me.BTN_Set_PulseWidth.Name = "BTN_Set_PulseWidth"
        Me.BTN_Set_PulseWidth.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Set_PulseWidth.TabIndex = 0
        Me.BTN_Set_PulseWidth.Text = "Set Pulse-Width"
        Me.BTN_Set_PulseWidth.UseVisualStyleBackColor = True
        '
        'BTN_Set_PulsePause
        '
        Me.BTN_Set_PulsePause.Enabled = False
        Me.BTN_Set_PulsePause.Location = New System.Drawing.Point(312, 178)
        Me.BTN_Set_PulsePause.Name = "BTN_Set_PulsePause"
        Me.BTN_Set_PulsePause.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Set_PulsePause.TabIndex = 0
        Me.BTN_Set_PulsePause.Text = "Set Pulse-Pause"
        Me.BTN_Set_PulsePause.UseVisualStyleBackColor = True
        '
        'BTN_Set_AlarmDelay
        '
        Me.BTN_Set_AlarmDelay.Enabled = False
        Me.BTN_Set_AlarmDelay.Location = New System.Drawing.Point(312, 209)
        Me.BTN_Set_AlarmDelay.Name = "BTN_Set_AlarmDelay"
        Me.BTN_Set_AlarmDelay.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Set_AlarmDelay.TabIndex = 0
        Me.BTN_Set_AlarmDelay.Text = "Set Alarm-Delay"
        Me.BTN_Set_AlarmDelay.UseVisualStyleBackColor = True
        '
        'BTN_Set_AlarmOnTime
        '
        Me.BTN_Set_AlarmOnTime.Enabled = False
        Me.BTN_Set_AlarmOnTime.Location = New System.Drawing.Point(312, 240)
        Me.BTN_Set_AlarmOnTime.Name = "BTN_Set_AlarmOnTime"
        Me.BTN_Set_AlarmOnTime.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Set_AlarmOnTime.TabIndex = 0
        Me.BTN_Set_AlarmOnTime.Text = "Set Alarm-On-Time"
        Me.BTN_Set_AlarmOnTime.UseVisualStyleBackColor = True
        '
        'TXT_Set_PulseWidth
        '
        Me.TXT_Set_PulseWidth.Enabled = False
        Me.TXT_Set_PulseWidth.Location = New System.Drawing.Point(452, 150)
        Me.TXT_Set_PulseWidth.Name = "TXT_Set_PulseWidth"
        Me.TXT_Set_PulseWidth.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Set_PulseWidth.TabIndex = 1
        Me.TXT_Set_PulseWidth.Text = "250"
        Me.TXT_Set_PulseWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Set_PulsePause
        '
        Me.TXT_Set_PulsePause.Enabled = False
        Me.TXT_Set_PulsePause.Location = New System.Drawing.Point(452, 181)
        Me.TXT_Set_PulsePause.Name = "TXT_Set_PulsePause"
        Me.TXT_Set_PulsePause.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Set_PulsePause.TabIndex = 1
        Me.TXT_Set_PulsePause.Text = "1000"
        Me.TXT_Set_PulsePause.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Set_AlarmDelay
        '
        Me.TXT_Set_AlarmDelay.Enabled = False
        Me.TXT_Set_AlarmDelay.Location = New System.Drawing.Point(452, 212)
        Me.TXT_Set_AlarmDelay.Name = "TXT_Set_AlarmDelay"
        Me.TXT_Set_AlarmDelay.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Set_AlarmDelay.TabIndex = 1
        Me.TXT_Set_AlarmDelay.Text = "30"
        Me.TXT_Set_AlarmDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Set_AlarmOnTime
        '
        Me.TXT_Set_AlarmOnTime.Enabled = False
        Me.TXT_Set_AlarmOnTime.Location = New System.Drawing.Point(452, 243)
        Me.TXT_Set_AlarmOnTime.Name = "TXT_Set_AlarmOnTime"
        Me.TXT_Set_AlarmOnTime.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Set_AlarmOnTime.TabIndex = 1
        Me.TXT_Set_AlarmOnTime.Text = "5"
        Me.TXT_Set_AlarmOnTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BTN_Cmd_Open
        '
        Me.BTN_Cmd_Open.Enabled = False
        Me.BTN_Cmd_Open.Location = New System.Drawing.Point(612, 54)
        Me.BTN_Cmd_Open.Name = "BTN_Cmd_Open"
        Me.BTN_Cmd_Open.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Cmd_Open.TabIndex = 0
        Me.BTN_Cmd_Open.Text = "Open"
        Me.BTN_Cmd_Open.UseVisualStyleBackColor = True
        '
        'BTN_Cmd_AlarmOn
        '
        Me.BTN_Cmd_AlarmOn.Enabled = False
        Me.BTN_Cmd_AlarmOn.Location = New System.Drawing.Point(612, 85)
        Me.BTN_Cmd_AlarmOn.Name = "BTN_Cmd_AlarmOn"
        Me.BTN_Cmd_AlarmOn.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Cmd_AlarmOn.TabIndex = 0
        Me.BTN_Cmd_AlarmOn.Text = "Alarm On"
        Me.BTN_Cmd_AlarmOn.UseVisualStyleBackColor = True
        '
        'BTN_Cmd_AlarmOff
        '
        Me.BTN_Cmd_AlarmOff.Enabled = False
        Me.BTN_Cmd_AlarmOff.Location = New System.Drawing.Point(612, 116)
        Me.BTN_Cmd_AlarmOff.Name = "BTN_Cmd_AlarmOff"
        Me.BTN_Cmd_AlarmOff.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Cmd_AlarmOff.TabIndex = 0
        Me.BTN_Cmd_AlarmOff.Text = "Alarm Off"
        Me.BTN_Cmd_AlarmOff.UseVisualStyleBackColor = True
        '
        'BTN_Cmd_TestAlarm
        '
        Me.BTN_Cmd_TestAlarm.Enabled = False
        Me.BTN_Cmd_TestAlarm.Location = New System.Drawing.Point(612, 147)
        Me.BTN_Cmd_TestAlarm.Name = "BTN_Cmd_TestAlarm"
        Me.BTN_Cmd_TestAlarm.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Cmd_TestAlarm.TabIndex = 0
        Me.BTN_Cmd_TestAlarm.Text = "Test Alarm"
        Me.BTN_Cmd_TestAlarm.UseVisualStyleBackColor = True
        '
        'BTN_Set_Default
        '
        Me.BTN_Set_Default.Enabled = False
        Me.BTN_Set_Default.Location = New System.Drawing.Point(312, 54)
        Me.BTN_Set_Default.Name = "BTN_Set_Default"
        Me.BTN_Set_Default.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Set_Default.TabIndex = 0
        Me.BTN_Set_Default.Text = "Set Default"
        Me.BTN_Set_Default.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.LBL_Message})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 314)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(762, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(56, 17)
        Me.ToolStripStatusLabel1.Text = "Message:"
        '
        'LBL_Message
        '
        Me.LBL_Message.Name = "LBL_Message"
        Me.LBL_Message.Size = New System.Drawing.Size(0, 17)
        '
        'BTN_Get_State
        '
        Me.BTN_Get_State.Enabled = False
        Me.BTN_Get_State.Location = New System.Drawing.Point(12, 116)
        Me.BTN_Get_State.Name = "BTN_Get_State"
        Me.BTN_Get_State.Size = New System.Drawing.Size(134, 25)
        Me.BTN_Get_State.TabIndex = 0
        Me.BTN_Get_State.Text = "Get State"
        Me.BTN_Get_State.UseVisualStyleBackColor = True
        '
        'TXT_Get_State
        '
        Me.TXT_Get_State.Enabled = False
        Me.TXT_Get_State.Location = New System.Drawing.Point(152, 119)
        Me.TXT_Get_State.Name = "TXT_Get_State"
        Me.TXT_Get_State.ReadOnly = True
        Me.TXT_Get_State.Size = New System.Drawing.Size(134, 20)
        Me.TXT_Get_State.TabIndex = 1
        Me.TXT_Get_State.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 336)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CMB_Port)
        Me.Controls.Add(Me.TXT_Get_AlarmOnTime)
        Me.Controls.Add(Me.TXT_Get_AlarmDelay)
        Me.Controls.Add(Me.TXT_Get_PulsePause)
        Me.Controls.Add(Me.TXT_Get_State)
        Me.Controls.Add(Me.TXT_Get_PulseWidth)
        Me.Controls.Add(Me.TXT_Get_SerialNumber)
        Me.Controls.Add(Me.TXT_Set_AlarmOnTime)
        Me.Controls.Add(Me.TXT_Set_AlarmDelay)
        Me.Controls.Add(Me.TXT_Set_PulsePause)
        Me.Controls.Add(Me.TXT_Set_PulseWidth)
        Me.Controls.Add(Me.TXT_Set_SerialNumber)
        Me.Controls.Add(Me.TXT_Get_Version)
        Me.Controls.Add(Me.BTN_Set_Default)
        Me.Controls.Add(Me.BTN_Cmd_TestAlarm)
        Me.Controls.Add(Me.BTN_Cmd_AlarmOff)
        Me.Controls.Add(Me.BTN_Cmd_AlarmOn)
        Me.Controls.Add(Me.BTN_Cmd_Open)
        Me.Controls.Add(Me.BTN_Set_SerialNumber)
        Me.Controls.Add(Me.BTN_Set_AlarmOnTime)
        Me.Controls.Add(Me.BTN_Get_AlarmOnTime)
        Me.Controls.Add(Me.BTN_Set_AlarmDelay)
        Me.Controls.Add(Me.BTN_Get_AlarmDelay)
        Me.Controls.Add(Me.BTN_Set_PulsePause)
        Me.Controls.Add(Me.BTN_Get_PulsePause)
        Me.Controls.Add(Me.BTN_Set_PulseWidth)
        Me.Controls.Add(Me.BTN_Get_State)
        Me.Controls.Add(Me.BTN_Get_PulseWidth)
        Me.Controls.Add(Me.BTN_Get_SerialNumber)
        Me.Controls.Add(Me.BTN_Get_Version)
        Me.Name = "Form1"
        Me.Text = "Test-USB-Cash-Drawer"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BTN_Get_Version As System.Windows.Forms.Button
    Friend WithEvents BTN_Get_SerialNumber As System.Windows.Forms.Button
    Friend WithEvents BTN_Set_SerialNumber As System.Windows.Forms.Button
    Friend WithEvents TXT_Get_Version As System.Windows.Forms.TextBox
    Friend WithEvents BTN_Get_PulseWidth As System.Windows.Forms.Button
    Friend WithEvents BTN_Get_PulsePause As System.Windows.Forms.Button
    Friend WithEvents BTN_Get_AlarmDelay As System.Windows.Forms.Button
    Friend WithEvents BTN_Get_AlarmOnTime As System.Windows.Forms.Button
    Friend WithEvents TXT_Get_SerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Get_PulseWidth As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Get_PulsePause As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Get_AlarmDelay As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Get_AlarmOnTime As System.Windows.Forms.TextBox
    Friend WithEvents CMB_Port As System.Windows.Forms.ComboBox
    Friend WithEvents TXT_Set_SerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents BTN_Set_PulseWidth As System.Windows.Forms.Button
    Friend WithEvents BTN_Set_PulsePause As System.Windows.Forms.Button
    Friend WithEvents BTN_Set_AlarmDelay As System.Windows.Forms.Button
    Friend WithEvents BTN_Set_AlarmOnTime As System.Windows.Forms.Button
    Friend WithEvents TXT_Set_PulseWidth As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Set_PulsePause As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Set_AlarmDelay As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Set_AlarmOnTime As System.Windows.Forms.TextBox
    Friend WithEvents BTN_Cmd_Open As System.Windows.Forms.Button
    Friend WithEvents BTN_Cmd_AlarmOn As System.Windows.Forms.Button
    Friend WithEvents BTN_Cmd_AlarmOff As System.Windows.Forms.Button
    Friend WithEvents BTN_Cmd_TestAlarm As System.Windows.Forms.Button
    Friend WithEvents BTN_Set_Default As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LBL_Message As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents BTN_Get_State As System.Windows.Forms.Button
    Friend WithEvents TXT_Get_State As System.Windows.Forms.TextBox

End Class
