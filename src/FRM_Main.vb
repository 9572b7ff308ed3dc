' Sets up a serial-port test console in which each button sends one framed text command to a
' device, and the reply is shown on the form. SendCommand writes the frame and records the bare
' command name in lastCommand. The DataReceived handler collects incoming text until a line feed
' arrives. It then uses lastCommand to choose the TextBox that receives the reply, or falls back
' to the status label. Choosing a port in the combo box closes any open port, opens the new one
' and switches the other controls on or off.
Imports System.IO.Ports

Public Class FRM_Main

    Private Const STX As Char = ChrW(2)
    Private Const ETX As Char = ChrW(3)

    ''' <summary>
    ''' Holds the name of the most recently sent command, without the STX/ETX framing and without
    ''' any argument, so a reply can be matched to its display field.
    ''' </summary>
    Private lastCommand As String
    ''' <summary>
    ''' Buffers reply text across DataReceived calls until a line feed arrives. It starts as
    ''' Nothing, which VB string concatenation treats as empty.
    ''' </summary>
    Private receivedBytes As String

#Region "Serial-Port"

    Private Sub SendCommand(ByVal cmd As String)

        'Remember last command
        lastCommand = cmd.Replace(STX, "").Replace(ETX, "")
        ' Drops the argument part, so the reply routing only sees the name. For example,
        ' "SET_PULSE_WIDTH(50)" has "(" at index 15 and becomes "SET_PULSE_WIDTH".
        If lastCommand.Contains("(") Then
            lastCommand = lastCommand.Substring(0, lastCommand.IndexOf("("))
        End If

        'Send command
        If SerialPort1.IsOpen Then
            ' Nothing is written and no error is raised while no port is open, yet lastCommand is
            ' still updated above.
            SerialPort1.Write(cmd)
            ' Pauses for 2 ms and then processes pending UI messages before returning to the click
            ' handler.
            Threading.Thread.Sleep(2)
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Matches SetText's signature so that BeginInvoke can queue SetText onto the UI thread with
    ''' both arguments.
    ''' </summary>
    Private Delegate Sub DEL_SetText(ByVal obj As Object, ByVal text As String)
    ''' <summary>
    ''' Sets Text on the two target kinds used by the receive handler. An object of any other type
    ''' is ignored without an error.
    ''' </summary>
    Private Sub SetText(ByVal obj As Object, ByVal text As String)
        If TypeOf obj Is TextBox Then
            Dim tb As TextBox = obj
            tb.Text = text
        ElseIf TypeOf obj Is ToolStripStatusLabel Then
            Dim lbl As ToolStripStatusLabel = obj
            lbl.Text = text
        End If
    End Sub

#End Region

#Region "Serial-Port Commands"

#Region "Form"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Alle COM-Ports hinzufügen
        CMB_Port.Items.Add("")
        ' Port names are read only once, at load, so a port that appears later is missing until
        ' the form is reopened. The blank entry added first lets the user close the port without
        ' opening another one.
        Dim alleCOMPorts() As String = IO.Ports.SerialPort.GetPortNames()
        For Each port As String In alleCOMPorts
            CMB_Port.Items.Add(port)
        Next

    End Sub

#End Region

#Region "Get"

    Private Sub BTN_Get_Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Get_Version.Click
        ' Commands go out framed by STX and ETX, while replies are read up to a line feed.
        Dim cmd As String = STX & "GET_VERSION" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Get_SerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Get_SerialNumber.Click
        Dim cmd As String = STX & "GET_SN" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Get_State_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Get_State.Click
        Dim cmd As String = STX & "GET_STATE" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Get_PulseWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Get_PulseWidth.Click
        Dim cmd As String = STX & "GET_PULSE_WIDTH" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Get_PulsePause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Get_PulsePause.Click
        Dim cmd As String = STX & "GET_PULSE_PAUSE" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Get_AlarmDelay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Get_AlarmDelay.Click
        Dim cmd As String = STX & "GET_ALARM_DELAY" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Get_AlarmOnTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Get_AlarmOnTime.Click
        Dim cmd As String = STX & "GET_ALARM_ONTIME" & ETX
        SendCommand(cmd)
    End Sub

#End Region

#Region "Set"

    Private Sub BTN_Set_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Set_Default.Click
        Dim cmd As String = STX & "SET_DEFAULT" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Set_SerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Set_SerialNumber.Click
        ' The trimmed text is placed inside parentheses, so an empty box sends "SET_SN()". Because
        ' SET_ names match no case below, the reply goes to the status label.
        Dim cmd As String = STX & String.Format("SET_SN({0})", TXT_Set_SerialNumber.Text.Trim) & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Set_PulseWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Set_PulseWidth.Click
        Dim cmd As String = STX & String.Format("SET_PULSE_WIDTH({0})", TXT_Set_PulseWidth.Text.Trim) & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Set_PulsePause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Set_PulsePause.Click
        Dim cmd As String = STX & String.Format("SET_PULSE_PAUSE({0})", TXT_Set_PulsePause.Text.Trim) & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Set_AlarmDelay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Set_AlarmDelay.Click
        Dim cmd As String = STX & String.Format("SET_ALARM_DELAY({0})", TXT_Set_AlarmDelay.Text.Trim) & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Set_AlarmOnTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Set_AlarmOnTime.Click
        Dim cmd As String = STX & String.Format("SET_ALARM_ONTIME({0})", TXT_Set_AlarmOnTime.Text.Trim) & ETX
        SendCommand(cmd)
    End Sub

#End Region

#Region "Command"

    Private Sub BTN_Cmd_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Cmd_Open.Click
        Dim cmd As String = STX & "CMD_OPEN" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Cmd_AlarmOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Cmd_AlarmOn.Click
        Dim cmd As String = STX & "CMD_ALARM_ON" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Cmd_AlarmOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Cmd_AlarmOff.Click
        Dim cmd As String = STX & "CMD_ALARM_OFF" & ETX
        SendCommand(cmd)
    End Sub
    Private Sub BTN_Cmd_TestAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Cmd_TestAlarm.Click
        Dim cmd As String = STX & "CMD_TEST_ALARM" & ETX
        SendCommand(cmd)
    End Sub

#End Region

#End Region

#Region "Received-Data"

    ''' <summary>
    ''' Runs on a worker thread, so text reaches the UI only through BeginInvoke, which does not wait
    ''' for the UI thread, so closing the port while a reply arrives cannot deadlock. Chunks pile up until
    ''' one ends with a line feed. The reply then goes wherever lastCommand points, so a reply that
    ''' arrives after a newer command was sent lands in the newer command's field.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        'Receive
        receivedBytes += SerialPort1.ReadExisting()

        'Wait until last char is Terminator-Character
        If receivedBytes.EndsWith(vbLf) Then

            'Remove last char "\n"
            receivedBytes = receivedBytes.Substring(0, receivedBytes.Length - 1)

            ' The delegate is shared by both branches below. Its target is always SetText, and the
            ' control to update is passed as the first argument.
            Dim setTextMethod = New DEL_SetText(AddressOf SetText)
            Dim myControl As Control = Nothing

            'Display value
            Select Case lastCommand
                ' Matching is exact and case-sensitive against the stripped name stored by
                ' SendCommand. Only the seven GET_ names have their own field.
                Case "GET_VERSION"
                    myControl = TXT_Get_Version
                Case "GET_SN"
                    myControl = TXT_Get_SerialNumber
                Case "GET_STATE"
                    myControl = TXT_Get_State
                Case "GET_PULSE_WIDTH"
                    myControl = TXT_Get_PulseWidth
                Case "GET_PULSE_PAUSE"
                    myControl = TXT_Get_PulsePause
                Case "GET_ALARM_DELAY"
                    myControl = TXT_Get_AlarmDelay
                Case "GET_ALARM_ONTIME"
                    myControl = TXT_Get_AlarmOnTime
                Case Else
                    myControl = Nothing
                    ' Replies to SET_ and CMD_ commands, and anything else unmatched, go to the
                    ' status label. It is a ToolStripStatusLabel, not a Control, so the form's
                    ' BeginInvoke is used instead.
                    Me.BeginInvoke(setTextMethod, LBL_Message, receivedBytes)
            End Select
            ' Stays Nothing after the Case Else branch, because that branch has already queued the
            ' update on the form.
            If myControl IsNot Nothing Then
                ' receivedBytes is evaluated when BeginInvoke is called, so clearing it just below
                ' does not change the text that the queued SetText receives.
                myControl.BeginInvoke(setTextMethod, myControl, receivedBytes)
            End If

            'Reset string
            receivedBytes = ""

        End If

    End Sub

#End Region

#Region "Port wählen"

    ''' <summary>
    ''' Re-runs for every selection. If a port is already open, it is closed before the new choice
    ''' is handled, even when the same port is chosen again.
    ''' </summary>
    Private Sub CMB_Port_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMB_Port.SelectedIndexChanged

        'Disable
        If SerialPort1.IsOpen Then
            Try
                ' Me.Controls lists only the form's top-level controls. Controls inside containers
                ' follow their container's Enabled state, not this loop.
                For Each control As Control In Me.Controls
                    If Not TypeOf control Is ComboBox Then
                        control.Enabled = False
                    End If
                Next
                ' Exceptions from disabling or closing are swallowed, so a failed close leaves no
                ' message.
                SerialPort1.Close()
            Catch ex As Exception
            End Try
        End If

        'Open COM-Port
        If CMB_Port.SelectedItem <> "" Then
            ' A blank selection never reaches this block, so the port stays closed and the other
            ' controls stay disabled.
            Try
                SerialPort1.PortName = CMB_Port.SelectedItem
                SerialPort1.Open()
                For Each control As Control In Me.Controls
                    If Not TypeOf control Is ComboBox Then
                        ' Controls are re-enabled only after Open succeeds. If Open throws, the
                        ' message box is shown and the command buttons stay disabled.
                        control.Enabled = True
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Open COM-Port", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

#End Region

#Region "Close"

    ''' <summary>
    ''' Closes the port when the form closes, so it is released for other programs. Errors during
    ''' the close are ignored and do not stop the form from closing.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'COM-Port schließen
        If SerialPort1.IsOpen Then
            Try
                SerialPort1.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

End Class
