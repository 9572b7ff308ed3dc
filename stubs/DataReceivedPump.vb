' Stand-in for the DataReceived event that Mono's SerialPort declares but never raises: a background thread finds
' each open SerialPort held by a field of an open form and, when bytes are waiting, raises its DataReceived through
' Mono's internal SerialPort.OnDataReceived, off the UI thread, as .NET does on Windows.

Public Class DataReceivedPump

    Private Const AnyInstance As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Private Shared ReadOnly onDataReceived As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", AnyInstance, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
    Private Shared ReadOnly charsArgs As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), AnyInstance, Nothing, New Object() {SerialData.Chars}, Nothing)

    Public Shared Sub Start()
        Dim thread As New Threading.Thread(AddressOf Pump)
        thread.IsBackground = True
        thread.Start()
    End Sub

    Private Shared Sub Pump()
        Do
            Threading.Thread.Sleep(5)
            Try
                For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    For Each field As FieldInfo In form.GetType().GetFields(AnyInstance)
                        Dim port As SerialPort = TryCast(field.GetValue(form), SerialPort)
                        If port IsNot Nothing AndAlso port.IsOpen AndAlso port.BytesToRead > 0 Then
                            onDataReceived.Invoke(port, {charsArgs})
                        End If
                    Next
                Next
            Catch ex As Exception
                ' A form or port closed while it was looked at; the next round sees the new state.
            End Try
        Loop
    End Sub

End Class
