Imports System.Net
Imports System.Net.Sockets
Imports Device
Imports Xunit

' The window as the program starts it, against the device stand-in on 127.0.0.1.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the system pick a free port, which the tests read back through device.Port.
    ''' xUnit builds a new instance for each test, so every test gets its own device and window, and
    ''' Dispose ends both afterwards.
    ''' </summary>
    Private ReadOnly device As New SmartSwitch(0, "Switch-7")
    Private ReadOnly form As New frmCreateUserLogin()

    Public Sub New()
        ' Showing the window creates its controls and puts it in Application.OpenForms, where
        ' ClickAnswering tells it apart from any dialog.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The window is closed before the device stops, so it can end its own connection first.
        form.Close()
        form.Dispose()
        device.Stop()
    End Sub

    Private Function Find(name As String) As Control
        ' The search goes into nested controls. A name that matches nothing leaves an empty array,
        ' and indexing it throws.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Sub Click(name As String)
        CType(Find(name), Button).PerformClick()
    End Sub

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        ' The condition is tested before the deadline, so a condition that first holds at the last
        ' poll still passes. Polls come about every 10 ms for up to 10 seconds.
        Dim until = DateTime.Now.AddSeconds(10)
        Do Until condition()
            Assert.True(DateTime.Now < until, "timed out")
            ' DoEvents handles pending window messages, so updates queued for the window can run
            ' while the test thread waits.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Connect(port As Integer)
        Find("txtIp").Text = "127.0.0.1"
        Find("txtPort").Text = port.ToString()
        Click("btnConnect")
    End Sub

    Private Sub ConnectToDevice()
        Connect(device.Port)
        ' The device writes its name as the first line of each connection. Seeing "Switch-7" here
        ' proves the name arrived over the socket, not just that the click returned.
        WaitFor(Function() Find("txtrcv").Text = "Switch-7")
    End Sub

    ' Clicks the button and hands the modal dialog that the click opens to answer; returns its title.
    Private Function ClickAnswering(name As String, answer As Action(Of Form)) As String
        Dim title As String = Nothing
        ' The timer starts before the click because a modal dialog keeps Click from returning
        ' until the dialog closes. Tick runs on this thread inside that modal loop. If no dialog
        ' opens, Click returns at once and title stays Nothing.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms
                        If open IsNot form Then
                            ' The timer stops before the answer runs, so a later tick cannot
                            ' answer the same dialog twice.
                            timer.Stop()
                            title = open.Text
                            answer(open)
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            Click(name)
        End Using
        Return title
    End Function

    Private Sub AssertClosed()
        ' The closed state can arrive later, for example when the device ends the connection. The
        ' remaining checks assume the window updates them no later than txtPort.
        WaitFor(Function() Find("txtPort").Enabled)
        Assert.Equal("Socket Closed", Find("lblSockStat").Text)
        Assert.Equal("No device connected", Find("txtrcv").Text)
        Assert.True(Find("btnConnect").Enabled AndAlso Find("txtIp").Enabled)
        Assert.False(Find("btnDisconnect").Enabled OrElse Find("Button1").Enabled OrElse Find("Button4").Enabled)
    End Sub

    <Fact>
    Public Sub ConnectShowsTheDeviceAndOpensTheCommands()
        ConnectToDevice()
        Assert.Equal("Socket Open", Find("lblSockStat").Text)
        Assert.False(Find("btnConnect").Enabled OrElse Find("txtIp").Enabled OrElse Find("txtPort").Enabled)
        Assert.True(Find("btnDisconnect").Enabled AndAlso Find("Button1").Enabled AndAlso Find("Button4").Enabled)
    End Sub

    <Fact>
    Public Sub ConnectWhereNoDeviceListensOrToABadPortChangesNothing()
        ' Binding to port 0 and stopping at once yields a port where nothing should be listening.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        ' These clicks are not answered, so a modal window here would block the test. Both
        ' attempts must fail without one.
        Connect(port)
        ' 70000 is above 65535, the largest TCP port.
        Connect(70000)
        Find("txtPort").Text = ""
        ' With an empty port, the click must open some window, which is closed straight away.
        Assert.NotNull(ClickAnswering("btnConnect", Sub(dialog) dialog.Close()))
        Assert.Equal("Socket Closed", Find("lblSockStat").Text)
        Assert.True(Find("btnConnect").Enabled)
    End Sub

    <Fact>
    Public Sub DisconnectClosesTheSocketAtBothEnds()
        ConnectToDevice()
        Click("btnDisconnect")
        AssertClosed()
        ' The device drops a client from its count only after its read loop ends, so this proves
        ' the device side closed too.
        WaitFor(Function() device.Connections = 0)
    End Sub

    <Fact>
    Public Sub DeviceEndingTheConnectionShowsSocketClosed()
        ConnectToDevice()
        ' Stopping the device closes its end, and the window must notice this without any click.
        device.Stop()
        AssertClosed()
    End Sub

    <Fact>
    Public Sub ClosingTheWindowEndsTheConnection()
        ConnectToDevice()
        form.Close()
        WaitFor(Function() device.Connections = 0)
    End Sub

    <Fact>
    Public Sub CreateUserLoginSendsTheLoginToTheDevice()
        ' Before connecting, the click must open no dialog, so no title is found.
        Assert.Null(ClickAnswering("Button1", Sub(dialog) dialog.Close()))
        ConnectToDevice()
        ClickAnswering("Button1",
            Sub(dialog)
                ' The dialog names each text box after its field label, which is how these boxes
                ' are found.
                dialog.Controls.Find("User name", True)(0).Text = "alice"
                dialog.Controls.Find("Password", True)(0).Text = "s3cret"
                ' The accept button closes the dialog with OK, which is when the values are sent.
                dialog.AcceptButton.PerformClick()
            End Sub)
        ' The device reads on its own thread, so the login is awaited instead of checked at once.
        WaitFor(Function() device.Logins.ContainsKey("alice"))
        Assert.Equal("s3cret", device.Logins("alice"))
    End Sub

    <Fact>
    Public Sub DeviceNetworkConfigSendsTheFourValues()
        ConnectToDevice()
        ClickAnswering("Button4",
            Sub(dialog)
                dialog.Controls.Find("IP address", True)(0).Text = "10.0.0.2"
                dialog.Controls.Find("Port", True)(0).Text = "2006"
                dialog.Controls.Find("Subnet mask", True)(0).Text = "255.255.0.0"
                dialog.Controls.Find("Gateway", True)(0).Text = "10.0.0.1"
                dialog.AcceptButton.PerformClick()
            End Sub)
        WaitFor(Function() device.Network IsNot Nothing)
        ' The four values arrive joined by single spaces, in the dialog's field order.
        Assert.Equal("10.0.0.2 2006 255.255.0.0 10.0.0.1", device.Network)
    End Sub

    <Fact>
    Public Sub AboutNamesTheLibrary()
        ' The about window's title must name the library, and it opens without any connection.
        Assert.Contains("YMLib", ClickAnswering("Button3", Sub(dialog) dialog.Close()))
    End Sub

End Class
