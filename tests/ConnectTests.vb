Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports RadioStub
Imports RFP991

''' <summary>
''' Connects Form1 to a Radio over TCP, to a port where nothing listens, and through a pty pair.
''' </summary>
Public Class ConnectTests

    ''' <summary>
    ''' These values differ from the Radio's defaults, so the panel can only show them by reading
    ''' them back. With them, IF answers IF001007100000+0120130 followed by 00000;.
    ''' </summary>
    Private Shared Sub SetRadio(radio As Radio)
        radio.State("FA") = "007100000"
        radio.State("FB") = "014250000"
        radio.State("MD0") = "3"
        radio.State("AG0") = "077"
        radio.State("NA0") = "1"
        radio.State("RT") = "1"
        radio.Clarifier = 120
    End Sub

    ''' <summary>
    ''' Both connection tests check the same readback. MD0 3 is expected to show as CW, and RT 1 as
    ''' a ticked RIT.
    ''' </summary>
    Private Shared Sub AssertPanelFollows(f As Form1)
        Assert.Equal(7100000D, f.nudVFOA.Value)
        Assert.Equal(14250000D, f.nudVFOB.Value)
        Assert.Equal("CW", f.cbMode.Text)
        Assert.Equal(77D, f.nudAFgain.Value)
        Assert.True(f.cbNarrow.Checked)
        Assert.True(f.cbRIT.Checked)
        Assert.False(f.cbXIT.Checked)
        Assert.Equal("120", f.txbClar.Text)
        ' The monitor shows each reply with two leading spaces.
        Assert.Contains("  FA007100000;", f.txbRx.Text)
        Assert.True(f.Panel1.Enabled)
    End Sub

    <Fact>
    Public Sub ConnectByIpFillsThePanelFollowsRepliesTillTheRadioClosesAndDisconnectDisablesIt()
        Using radio As New Radio()
            SetRadio(radio)
            Dim f As Form1 = Ui.Connected(radio)
            Try
                AssertPanelFollows(f)
                ' The reply starts with a stray ";", and the panel should still take the FA value
                ' that follows it.
                f.TcpClient_dataReceived(";FA007200000;")
                Assert.Equal(7200000D, f.nudVFOA.Value)
                ' Dispose stops the listener and closes every served stream, so the panel's TCP
                ' connection ends from the radio's side.
                radio.Dispose()
                Assert.True(Ui.Pump(Function() Not f.EventDrivenTcpClient1.isConnected()))
                ' After the radio has closed, pressing the button is expected to return it to CONN
                ' and disable the controls.
                f.btnConn.PerformClick()
                Assert.Equal("CONN", f.btnConn.Text)
                Assert.False(f.Panel1.Enabled)
                Assert.False(f.btn7R0.Enabled)
            Finally
                Ui.Finish(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWhereNothingListensFailsAndLeavesThePanelDisabled()
        ' Port 0 gets a free port from the system. Stopping the listener leaves nothing listening
        ' on that port.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim f As Form1 = Ui.Open()
        Try
            f.rbIP.Checked = True
            f.txbPort.Text = port.ToString()
            Dim seen As New List(Of String)
            Dim t As Timer = Ui.Answer(seen)
            f.btnConn.PerformClick()
            t.Stop()
            ' The failure is expected as exactly one message, with the panel left disconnected.
            Assert.Equal({"Connection failure!"}, seen)
            Assert.Equal("CONN", f.btnConn.Text)
            Assert.False(f.Panel1.Enabled)
        Finally
            Ui.Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub ConnectByComThroughAPtyPairReadsTheStateByPolling()
        ' A unique folder holds the two pty links, and the whole folder is removed at the end.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "rfp991-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim rig As String = Path.Combine(folder, "rig")
        Dim com As String = Path.Combine(folder, "com")
        ' socat links two raw, no-echo ptys. The Radio serves the rig end, and the panel opens the
        ' com end as its port.
        Dim socat As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & rig & " pty,raw,echo=0,link=" & com) With {.UseShellExecute = False})
        Try
            ' The test waits until both links exist before either side opens them.
            Ui.Pump(Function() File.Exists(rig) AndAlso File.Exists(com))
            Using radio As New Radio()
                SetRadio(radio)
                radio.ServeSerial(rig)
                Dim f As Form1 = Ui.Open()
                Try
                    f.rbCOM.Checked = True
                    f.txbCOM.Text = com
                    Dim seen As New List(Of String)
                    Dim t As Timer = Ui.Answer(seen)
                    f.btnConn.PerformClick()
                    t.Stop()
                    ' A successful connect shows no message.
                    Assert.Empty(seen)
                    Assert.Equal("DISC", f.btnConn.Text)
                    ' The wait ends once a BC0 reply shows in the monitor, after which the panel
                    ' is checked.
                    Ui.Pump(Function() f.txbRx.Text.Contains("  BC0"), 10)
                    AssertPanelFollows(f)
                Finally
                    Ui.Finish(f)
                End Try
            End Using
        Finally
            ' The pty pair is torn down even when an assertion fails.
            socat.Kill()
            socat.WaitForExit()
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class
