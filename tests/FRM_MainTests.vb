' One test for each job of the cash drawer's test window, through FRM_Main with the stand-in drawer on /dev/ttyUSB0
' and the DataReceived stand-in, then the rules those jobs rest on.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FRM_MainTests

    Private Const Port As String = "/dev/ttyUSB0"

    ''' <summary>
    ''' A shared constructor runs once, before the class is first used, so all tests talk to one
    ''' drawer whose settings, alarm and open flag carry over from test to test; each test therefore
    ''' sets what it later reads.
    ''' </summary>
    Shared Sub New()
        CashDrawer.Start(Port)
        DataReceivedPump.Start()
    End Sub

    ''' <summary>
    ''' The caller owns and disposes the form. It is shown before the port is chosen, as in the
    ''' start test, where the list is read after Show; a ComboBox ignores a SelectedItem that is not
    ''' among its Items.
    ''' </summary>
    Private Shared Function Connect() As FRM_Main
        Dim form As New FRM_Main()
        form.Show()
        form.CMB_Port.SelectedItem = Port
        Return form
    End Function

    ''' <summary>
    ''' Clears the target, clicks the button and waits a few seconds at most for the reply to show in the target.
    ''' </summary>
    Private Shared Function Reply(ByVal button As Button, ByVal target As Object) As String
        ' Target is late bound, so a TextBox or a Label both work. Clearing it first keeps an
        ' earlier reply from passing for this one.
        target.Text = ""
        button.PerformClick()
        ' After five seconds without a reply the loop gives up and returns "", so a lost reply
        ' fails the assertion instead of hanging the test.
        Dim until As Date = Date.Now.AddSeconds(5)
        Do While target.Text = "" AndAlso Date.Now < until
            ' The test runs on the UI thread, so pumping its messages here lets the form handle
            ' the reply that arrives from the DataReceived thread.
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return target.Text
    End Function

    <Fact>
    Public Sub Start_ListsAnEmptyEntryThenEverySerialPort()
        Using form As New FRM_Main()
            form.Show()
            Assert.Equal("", form.CMB_Port.Items(0))
            Assert.Equal(IO.Ports.SerialPort.GetPortNames(), form.CMB_Port.Items.Cast(Of String)().Skip(1))
            ' Passes only if GetPortNames lists the link made by CashDrawer.Start.
            Assert.Contains(Port, form.CMB_Port.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub Connect_PortEnablesEveryControl_EmptyEntryClosesAndDisablesAllButThePortList()
        Using form As FRM_Main = Connect()
            Assert.True(form.SerialPort1.IsOpen)
            Assert.All(form.Controls.Cast(Of Control)(), Sub(c) Assert.True(c.Enabled, c.Name))

            form.CMB_Port.SelectedItem = ""
            Assert.False(form.SerialPort1.IsOpen)
            ' Each control's Enabled must equal whether it is the port list, so only CMB_Port
            ' stays enabled.
            Assert.All(form.Controls.Cast(Of Control)(), Sub(c) Assert.Equal(c Is form.CMB_Port, c.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub Read_EachGetShowsTheDrawersReplyInItsOwnBox()
        Using form As FRM_Main = Connect()
            Assert.Equal("Cash-Drawer stand-in 1.0", Reply(form.BTN_Get_Version, form.TXT_Get_Version))
            ' SET_DEFAULT comes first so the reads that follow give 250, 1000, 30 and 5 even after
            ' the write test has stored 300, 1200, 40 and 7.
            Assert.Equal("OK", Reply(form.BTN_Set_Default, form.LBL_Message))
            Assert.Equal("250", Reply(form.BTN_Get_PulseWidth, form.TXT_Get_PulseWidth))
            Assert.Equal("1000", Reply(form.BTN_Get_PulsePause, form.TXT_Get_PulsePause))
            Assert.Equal("30", Reply(form.BTN_Get_AlarmDelay, form.TXT_Get_AlarmDelay))
            Assert.Equal("5", Reply(form.BTN_Get_AlarmOnTime, form.TXT_Get_AlarmOnTime))
        End Using
    End Sub

    <Fact>
    Public Sub Write_EachSetSendsItsBoxsTextAndTheDrawerKeepsIt()
        Using form As FRM_Main = Connect()
            form.TXT_Set_PulseWidth.Text = "300"
            form.TXT_Set_PulsePause.Text = "1200"
            form.TXT_Set_AlarmDelay.Text = "40"
            form.TXT_Set_AlarmOnTime.Text = "7"
            Assert.Equal("OK", Reply(form.BTN_Set_PulseWidth, form.LBL_Message))
            Assert.Equal("OK", Reply(form.BTN_Set_PulsePause, form.LBL_Message))
            Assert.Equal("OK", Reply(form.BTN_Set_AlarmDelay, form.LBL_Message))
            Assert.Equal("OK", Reply(form.BTN_Set_AlarmOnTime, form.LBL_Message))
            Assert.Equal("300", Reply(form.BTN_Get_PulseWidth, form.TXT_Get_PulseWidth))
            Assert.Equal("1200", Reply(form.BTN_Get_PulsePause, form.TXT_Get_PulsePause))
            Assert.Equal("40", Reply(form.BTN_Get_AlarmDelay, form.TXT_Get_AlarmDelay))
            Assert.Equal("7", Reply(form.BTN_Get_AlarmOnTime, form.TXT_Get_AlarmOnTime))
        End Using
    End Sub

    <Fact>
    Public Sub Commands_OpenAndAlarmShowInTheDrawersState()
        Using form As FRM_Main = Connect()
            ' The alarm is switched off first because an earlier test may have left it on. No
            ' command ever clears the open flag, so "OPEN" holds whatever ran before.
            Assert.Equal("OK", Reply(form.BTN_Cmd_AlarmOff, form.LBL_Message))
            Assert.Equal("OK", Reply(form.BTN_Cmd_Open, form.LBL_Message))
            Assert.Equal("OPEN", Reply(form.BTN_Get_State, form.TXT_Get_State))
            Assert.Equal("OK", Reply(form.BTN_Cmd_AlarmOn, form.LBL_Message))
            Assert.Equal("OPEN ALARM", Reply(form.BTN_Get_State, form.TXT_Get_State))
            Assert.Equal("OK", Reply(form.BTN_Cmd_TestAlarm, form.LBL_Message))
        End Using
    End Sub

    <Fact>
    Public Sub Close_ClosesThePort()
        ' Close on a form opened with Show also disposes it, so no Using block is needed.
        Dim form As FRM_Main = Connect()
        form.Close()
        Assert.False(form.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub SetReply_GoesOnlyToTheStatusBar_AndTheValueSentIsTheTrimmedText()
        Using form As FRM_Main = Connect()
            form.TXT_Set_SerialNumber.Text = " 42 "
            Assert.Equal("OK", Reply(form.BTN_Set_SerialNumber, form.LBL_Message))
            ' The drawer stores any non-empty SET_SN value exactly as received, so reading back
            ' "42" shows that the form trimmed " 42 " before sending it.
            Assert.Equal("42", Reply(form.BTN_Get_SerialNumber, form.TXT_Get_SerialNumber))
        End Using
    End Sub

End Class
