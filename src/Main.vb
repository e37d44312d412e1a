Imports System.IO.Ports
Imports System.Threading

Public Class Main

    Public Delegate Sub SetTextCallback([text] As String)


    Dim connected As Boolean = False
    Dim port As SerialPort = Nothing

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PopulateSerialPorts()
    End Sub

    ' Find all available serial ports and list them in the combo box
    Private Sub PopulateSerialPorts()
        ComboBoxPorts.Items.Clear()
        For Each strPort As String In My.Computer.Ports.SerialPortNames
            ComboBoxPorts.Items.Add(strPort)
        Next
        If ((ComboBoxPorts.Items.Count) > 0) Then ComboBoxPorts.SelectedIndex = 0

        Me.Update()
    End Sub

    '-----------------------------------------------------
    Private Sub DataReceivedHandler(ByVal sender As Object, _
      ByVal e As SerialDataReceivedEventArgs)

        Dim sp As SerialPort = CType(sender, SerialPort)
        Dim indata As String = sp.ReadExisting()
        Console.Write(indata)

        SetText(indata)

    End Sub

    Private Sub SetText(ByVal [text] As String)

        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.TextBoxReceive.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.BeginInvoke(d, New Object() {[text]})
        Else
            Me.TextBoxReceive.AppendText([text])
        End If

    End Sub

   
    Private Sub ButtonConnect_Click(sender As Object, e As EventArgs) Handles ButtonConnect.Click
        If connected = True Then
            If port IsNot Nothing Then port.Close()
            connected = False
            ButtonConnect.Text = "Connect"
        Else
            Try
                port = My.Computer.Ports.OpenSerialPort(ComboBoxPorts.SelectedItem)
                port.BaudRate = 115200
                port.ReadTimeout = 10000
                port.Encoding = System.Text.Encoding.UTF8

                AddHandler port.DataReceived, AddressOf DataReceivedHandler

                connected = True
                ButtonConnect.Text = "Disconnect"

            Catch ex As System.TimeoutException
                Dim strError As String = "Error: Serial Port read timed out."
            Catch ex As Exception
                Dim strError As String = "Error: Serial Port could not be opened."
            End Try
        End If
    End Sub

    Private Sub ButtonSend_Click(sender As Object, e As EventArgs) Handles ButtonSend.Click
        If connected = True Then
            port.WriteLine(TextBoxSend.Text)
            TextBoxSend.Clear()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If connected = True Then
            port.WriteLine("root")
            wait(1)
            port.WriteLine("chip")
            wait(1)
        End If
    End Sub

    Private Sub wait(delay As Integer)
        Thread.Sleep(delay * 1000)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If connected = True Then
            port.WriteLine("mkdir /tmp/privenex")
            wait(1)
            port.WriteLine("cd /tmp/privenex")
            wait(1)
            port.WriteLine("vi /tmp/privenex/unpack")
            wait(1)
            port.WriteLine("i")
            wait(1)
        End If
    End Sub

  
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If connected = True Then
            Console.WriteLine("finished writing file to chip")
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If connected = True Then
            port.Write(ChrW(27)) ' Escape
            wait(1)
            port.WriteLine(":x")
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim cmd As String = "nmcli dev disconnect wlan0; nmcli device wifi connect '" & TextBoxSSID.Text.Replace("'", "'\''") & "' password '" & TextBoxPassword.Text.Replace("'", "'\''") & "' ifname wlan0"
        If connected = True Then port.WriteLine(cmd)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim cmd As String = "nmcli device wifi list ifname wlan0"
        If connected = True Then port.WriteLine(cmd)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim cmd As String = "nmcli device status"
        If connected = True Then
            port.WriteLine(cmd)
            wait(1)
            cmd = "nmcli connection show --active"
            port.WriteLine(cmd)
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If connected = True Then
            port.WriteLine("root")
            wait(1)
            port.WriteLine("chip")
            wait(3)

            Dim cmd As String = "nmcli dev disconnect wlan0; nmcli device wifi connect '" & TextBoxSSID.Text.Replace("'", "'\''") & "' password '" & TextBoxPassword.Text.Replace("'", "'\''") & "' ifname wlan0;"
            cmd &= "mkdir /tmp/privenex;cd /tmp/privenex;" 'line 1
            cmd &= "wget http://downloads.example:10000/chip/PrivenexMeshChip.tar;" ' line 2
            cmd &= "tar -xf PrivenexMeshChip.tar;" ' line 3
            cmd &= "mkdir /root/.ssh;" ' line 4
            cmd &= "cp /tmp/privenex/privenex_rsa /root/.ssh/.;" ' line 5
            cmd &= "cat /tmp/privenex/privenex/rsa.pub >> /root/.ssh/authorized_keys;" ' line 6
            Dim dNow As Date = Now()
            Dim datestr As String = Microsoft.VisualBasic.Right("0" & dNow.Month.ToString, 2)
            datestr &= Microsoft.VisualBasic.Right("0" & dNow.Day.ToString, 2)
            datestr &= Microsoft.VisualBasic.Right("0" & dNow.Hour.ToString, 2)
            datestr &= Microsoft.VisualBasic.Right("0" & dNow.Minute.ToString, 2)
            datestr &= Microsoft.VisualBasic.Right("0" & dNow.Year.ToString, 4)
            datestr &= "."
            datestr &= Microsoft.VisualBasic.Right("0" & dNow.Second.ToString, 2)
            cmd &= "date " & datestr & ";" ' line 7
            cmd &= "chmod +x /tmp/privenex/routine;" ' line 8
            cmd &= "/tmp/privenex/./routine;" ' line 9
            cmd &= "echo -e ""\n\n\n\n\n\n\n\n\nInstallation complete.  Please navigate to http://chip.local"";"

            port.WriteLine(cmd) ' line 10
        End If
    End Sub
End Class
