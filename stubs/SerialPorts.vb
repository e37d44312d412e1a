' Stand-in for one member of the Visual Basic run-time that fails under Mono: the port that
' My.Computer.Ports.OpenSerialPort hands back never raises DataReceived there, as Mono's
' SerialPort declares the event but nothing calls its internal OnDataReceived. Where that
' member exists, a background reader raises the event while bytes wait; on .NET Framework
' the port is handed back untouched.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Namespace My

    Partial Friend Class MyComputer

        Private ReadOnly boardPorts As New ReceivingPorts

        Public Shadows ReadOnly Property Ports As ReceivingPorts
            Get
                Return boardPorts
            End Get
        End Property

    End Class

    Friend Class ReceivingPorts
        Inherits Microsoft.VisualBasic.Devices.Ports

        Private Shared ReadOnly raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)

        Public Shadows Function OpenSerialPort(portName As String) As SerialPort
            Dim port As SerialPort = MyBase.OpenSerialPort(portName)
            If raise IsNot Nothing Then
                Dim reader As New Thread(Sub() RaiseWhileOpen(port))
                reader.IsBackground = True
                reader.Start()
            End If
            Return port
        End Function

        Private Sub RaiseWhileOpen(port As SerialPort)
            Dim args As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {SerialData.Chars}, Nothing)
            Try
                While port.IsOpen
                    If port.BytesToRead > 0 Then
                        raise.Invoke(port, New Object() {args})
                    Else
                        Thread.Sleep(20)
                    End If
                End While
            Catch ex As Exception When Not port.IsOpen
            End Try
        End Sub

    End Class

End Namespace
