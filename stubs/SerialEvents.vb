' Stand-in for the serial driver's DataReceived event, which Mono never raises (shared/MONO.md 5).
' Under Mono only, a background thread calls the port's own OnDataReceived while bytes wait, so the
' handlers joined with Handles SerialPort1.DataReceived run as on Windows, off the UI thread.
Imports System.IO.Ports
Imports System.Reflection

Friend Module SerialEvents

    Friend Sub Watch(ByVal port As SerialPort)
        If Type.GetType("Mono.Runtime") Is Nothing Then Return
        Dim raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.NonPublic Or BindingFlags.Instance,
            Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim args As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs),
            BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {SerialData.Chars}, Nothing)
        Dim watcher As New Threading.Thread(
            Sub()
                Do
                    Try
                        If port.IsOpen AndAlso port.BytesToRead > 0 Then
                            raise.Invoke(port, {args})
                            Continue Do
                        End If
                    Catch ex As Exception
                        ' The port was closed between the two looks, or the handler failed as it may on Windows.
                    End Try
                    Threading.Thread.Sleep(5)
                Loop
            End Sub)
        watcher.IsBackground = True
        watcher.Start()
    End Sub

End Module
