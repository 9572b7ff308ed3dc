' Stand-in for the USB cash drawer: a pseudo-terminal whose slave side is linked as /dev/ttyUSB0 and which answers
' each STX + name + ETX frame with one line ending in LF, keeping its state while it runs.

Public Class CashDrawer

    Private Const STX As Char = ChrW(2)
    Private Const ETX As Char = ChrW(3)
    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100

    <DllImport("libc", SetLastError:=True)> Private Shared Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function open(ByVal path As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function symlink(ByVal target As String, ByVal link As String) As Integer
    End Function
    <DllImport("libc")> Private Shared Function tcgetattr(ByVal fd As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Shared Sub cfmakeraw(ByVal termios As Byte())
    End Sub
    <DllImport("libc")> Private Shared Function tcsetattr(ByVal fd As Integer, ByVal action As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function read(ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function write(ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    End Function

    Private master As Integer
    Private slave As Integer
    Private serialNumber As String = "0"
    Private pulseWidth, pulsePause, alarmDelay, alarmOnTime As Integer
    Private isOpen, alarmOn As Boolean

    ''' <summary>
    ''' Opens the pseudo-terminal, links the given name to its slave side and answers on a background thread.
    ''' </summary>
    Public Shared Sub Start(Optional ByVal link As String = "/dev/ttyUSB0")
        Dim drawer As New CashDrawer()
        drawer.master = Check(posix_openpt(O_RDWR Or O_NOCTTY))
        Check(grantpt(drawer.master))
        Check(unlockpt(drawer.master))
        Dim slaveName As String = Marshal.PtrToStringAnsi(ptsname(drawer.master))
        ' The slave side stays open here too, so that reading the master never fails when the program closes it.
        drawer.slave = Check(open(slaveName, O_RDWR Or O_NOCTTY))
        Dim termios(255) As Byte
        Check(tcgetattr(drawer.slave, termios))
        cfmakeraw(termios)
        Check(tcsetattr(drawer.slave, 0, termios))
        IO.File.Delete(link)
        Check(symlink(slaveName, link))
        drawer.SetDefault()
        Dim thread As New Threading.Thread(AddressOf drawer.Serve)
        thread.IsBackground = True
        thread.Start()
    End Sub

    Private Shared Function Check(ByVal result As Integer) As Integer
        If result < 0 Then Throw New ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
        Return result
    End Function

    Private Sub SetDefault()
        pulseWidth = 250
        pulsePause = 1000
        alarmDelay = 30
        alarmOnTime = 5
    End Sub

    Private Sub Serve()
        Dim buffer(255) As Byte
        Dim frame As StringBuilder = Nothing
        Do
            Dim count As Integer = read(master, buffer, New IntPtr(buffer.Length)).ToInt32()
            If count <= 0 Then
                Threading.Thread.Sleep(10)
                Continue Do
            End If
            For i As Integer = 0 To count - 1
                Dim c As Char = ChrW(buffer(i))
                If c = STX Then
                    frame = New StringBuilder()
                ElseIf c = ETX AndAlso frame IsNot Nothing Then
                    Dim reply As Byte() = Encoding.ASCII.GetBytes(Answer(frame.ToString()) & vbLf)
                    write(master, reply, New IntPtr(reply.Length))
                    frame = Nothing
                ElseIf frame IsNot Nothing Then
                    frame.Append(c)
                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Stores a whole number; anything else leaves the target unchanged.
    ''' </summary>
    Private Shared Function TryStore(ByVal value As String, ByRef target As Integer) As Boolean
        Dim number As Integer
        If Not Integer.TryParse(value, Globalization.NumberStyles.None, Nothing, number) Then Return False
        target = number
        Return True
    End Function

    ''' <summary>
    ''' The reply to one frame's text: a name, optionally followed by "(" value ")".
    ''' </summary>
    Private Function Answer(ByVal frame As String) As String
        Dim name As String = frame
        Dim value As String = Nothing
        If frame.Contains("(") AndAlso frame.EndsWith(")") Then
            name = frame.Substring(0, frame.IndexOf("("))
            value = frame.Substring(name.Length + 1, frame.Length - name.Length - 2)
        End If

        Select Case name
            Case "GET_VERSION"
                Return "Cash-Drawer stand-in 1.0"
            Case "GET_SN"
                Return serialNumber
            Case "GET_STATE"
                Return If(isOpen, "OPEN", "CLOSED") & If(alarmOn, " ALARM", "")
            Case "GET_PULSE_WIDTH"
                Return pulseWidth.ToString()
            Case "GET_PULSE_PAUSE"
                Return pulsePause.ToString()
            Case "GET_ALARM_DELAY"
                Return alarmDelay.ToString()
            Case "GET_ALARM_ONTIME"
                Return alarmOnTime.ToString()
            Case "SET_DEFAULT"
                SetDefault()
            Case "SET_SN"
                If String.IsNullOrEmpty(value) Then Return "ERROR"
                serialNumber = value
            Case "SET_PULSE_WIDTH"
                If Not TryStore(value, pulseWidth) Then Return "ERROR"
            Case "SET_PULSE_PAUSE"
                If Not TryStore(value, pulsePause) Then Return "ERROR"
            Case "SET_ALARM_DELAY"
                If Not TryStore(value, alarmDelay) Then Return "ERROR"
            Case "SET_ALARM_ONTIME"
                If Not TryStore(value, alarmOnTime) Then Return "ERROR"
            Case "CMD_OPEN"
                isOpen = True
            Case "CMD_ALARM_ON"
                alarmOn = True
            Case "CMD_ALARM_OFF"
                alarmOn = False
            Case "CMD_TEST_ALARM"
            Case Else
                Return "ERROR"
        End Select
        Return "OK"
    End Function

End Class
