' Drives the installer's Main form through xUnit by setting control text and pressing buttons. It
' then checks what the board wrote to the log file named by BOARD_LOG and what the form shows.
' Each test gets a fresh form and an emptied log. Helpers pump messages after each click so the
' handlers run. Replies arrive asynchronously, so WaitFor polls for up to ten seconds.
Imports System.IO
Imports System.IO.Ports
Imports System.Windows.Forms
Imports Xunit

' The jobs of the form Main, clicked as a person would, against the stand-in board (stubs/board.sh).
Public Class MainTests
    Implements IDisposable

    Private Const BoardPort As String = "/dev/ttyACM0"
    Private ReadOnly boardLog As String = Environment.GetEnvironmentVariable("BOARD_LOG")
    Private ReadOnly form As New MicroMeshInstaller.Main()

    Public Sub New()
        ' Emptying the log first lets each test compare the whole file against its own writes
        ' only.
        File.WriteAllText(boardLog, "")
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disconnecting through the form's own button keeps one test's open port from outliving
        ' it.
        If Control("ButtonConnect").Text = "Disconnect" Then Click("ButtonConnect")
        form.Close()
    End Sub

    Private Function Control(name As String) As Control
        Return form.Controls(name)
    End Function

    Private Sub Click(name As String)
        CType(Control(name), Button).PerformClick()
        Application.DoEvents()
    End Sub

    Private Sub Connect()
        CType(Control("ComboBoxPorts"), ComboBox).SelectedItem = BoardPort
        Click("ButtonConnect")
    End Sub

    Private Function OpenPort() As SerialPort
        ' Reading the private field port gives the exact SerialPort the form opened, so its baud
        ' rate and open state can be checked.
        Return CType(GetType(MicroMeshInstaller.Main).GetField("port", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), SerialPort)
    End Function

    ' Waits, pumping the form's messages, until what is read holds the text; returns what was read last.
    Private Function WaitFor(read As Func(Of String), text As String) As String
        Dim deadline As Date = Now.AddSeconds(10)
        Do
            Application.DoEvents()
            Dim found As String = read()
            ' On timeout it returns what it has instead of throwing, so the next assertion fails
            ' showing the actual text.
            If found.Contains(text) OrElse Now > deadline Then Return found
            Threading.Thread.Sleep(50)
        Loop
    End Function

    Private Function BoardReceived(text As String) As String
        Return WaitFor(Function() File.ReadAllText(boardLog), text)
    End Function

    <Fact>
    Public Sub StartListsTheBoardsPort()
        Assert.Contains(BoardPort, CType(Control("ComboBoxPorts"), ComboBox).Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ConnectOpensAt115200AndDisconnectCloses()
        CType(Control("ComboBoxPorts"), ComboBox).SelectedIndex = -1
        Click("ButtonConnect")
        Assert.Equal("Connect", Control("ButtonConnect").Text)

        Connect()
        Dim port As SerialPort = OpenPort()
        Assert.Equal("Disconnect", Control("ButtonConnect").Text)
        Assert.True(port.IsOpen)
        Assert.Equal(BoardPort, port.PortName)
        Assert.Equal(115200, port.BaudRate)

        Click("ButtonConnect")
        Assert.Equal("Connect", Control("ButtonConnect").Text)
        Assert.False(port.IsOpen)
    End Sub

    <Fact>
    Public Sub SendReachesTheBoardAndItsEchoIsShown()
        Connect()
        Control("TextBoxSend").Text = "uname -a"
        Click("ButtonSend")
        ' Waiting for the first line feed and then comparing the whole log checks that exactly one
        ' LF-terminated line was written.
        Assert.Equal("uname -a" & vbLf, BoardReceived(vbLf))
        Assert.Equal("", Control("TextBoxSend").Text)
        Assert.Equal("uname -a" & vbLf, WaitFor(Function() Control("TextBoxReceive").Text, vbLf))
    End Sub

    <Fact>
    Public Sub RoutineLogsInAndSendsOneQuotedInstallLine()
        Connect()
        Control("TextBoxSSID").Text = "Bob's net"
        Control("TextBoxPassword").Text = "pa ss"
        Dim before As Date = Now.AddSeconds(-1)
        Click("Button8")
        Dim after As Date = Now.AddSeconds(1)

        ' Splitting after the final LF gives four parts: login, password, the install line and an
        ' empty string.
        Dim lines As String() = BoardReceived("chip.local"";" & vbLf).Split(vbLf(0))
        Assert.Equal(4, lines.Length)
        Assert.Equal("root", lines(0))
        Assert.Equal("chip", lines(1))
        ' The SSID's single quote is closed, escaped and reopened for the shell, so Bob's net
        ' becomes 'Bob'\''s net'.
        Assert.StartsWith("nmcli dev disconnect wlan0; nmcli device wifi connect 'Bob'\''s net' password 'pa ss' ifname wlan0;mkdir /tmp/privenex;", lines(2))
        Assert.EndsWith(";echo -e ""\n\n\n\n\n\n\n\n\nInstallation complete.  Please navigate to http://chip.local"";", lines(2))
        ' The text after ";date " must parse as MMddHHmmyyyy.ss and fall within a second either
        ' side of the click.
        Dim stamp As Date = Date.ParseExact(lines(2).Split({";date "}, StringSplitOptions.None)(1).Split(";"c)(0), "MMddHHmmyyyy.ss", Nothing)
        Assert.InRange(stamp, before, after)
        Assert.EndsWith("chip.local"";" & vbLf, WaitFor(Function() Control("TextBoxReceive").Text, "chip.local"";" & vbLf))
    End Sub

    <Fact>
    Public Sub SendAndRoutineWriteNothingWhenNotConnected()
        Control("TextBoxSend").Text = "ls"
        Click("ButtonSend")
        Click("Button8")
        ' The half-second pause gives any stray write time to reach the log before asserting that
        ' it is still empty.
        Threading.Thread.Sleep(500)
        Assert.Equal("", File.ReadAllText(boardLog))
    End Sub

End Class
