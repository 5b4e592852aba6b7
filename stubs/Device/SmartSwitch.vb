' Stand-in for the smart switch device: listens on 127.0.0.1, sends its name as the first line of each
' connection, then keeps the user logins (USER <name> <password>) and the network config
' (NET <ip> <port> <mask> <gateway>) that YMLib sends. Usage: Device.exe [port] [name]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class SmartSwitch

    Public ReadOnly Logins As New Dictionary(Of String, String)
    Public Property Network As String
    Public ReadOnly Name As String

    Private ReadOnly listener As TcpListener
    Private ReadOnly clients As New List(Of TcpClient)

    Public Shared Sub Main(args() As String)
        Dim device As New SmartSwitch(If(args.Length > 0, CInt(args(0)), 2005), If(args.Length > 1, args(1), "SmartSwitch"))
        Console.WriteLine("device " & device.Name & " listening on " & device.listener.LocalEndpoint.ToString())
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub New(port As Integer, name As String)
        Me.Name = name
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accepting As New Thread(AddressOf Accept) With {.IsBackground = True}
        accepting.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public ReadOnly Property Connections As Integer
        Get
            SyncLock clients
                Return clients.Count
            End SyncLock
        End Get
    End Property

    ' Ends the listener and every connection, as the device going off does.
    Public Sub [Stop]()
        listener.Stop()
        SyncLock clients
            clients.ForEach(Sub(client) client.Close())
        End SyncLock
    End Sub

    Private Sub Accept()
        Try
            Do
                Dim client = listener.AcceptTcpClient()
                SyncLock clients
                    clients.Add(client)
                End SyncLock
                Dim serving As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                serving.Start()
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(client As TcpClient)
        Console.WriteLine("connection opened: " & client.Client.RemoteEndPoint.ToString())
        Try
            Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True}
            writer.WriteLine(Name)
            Dim reader As New StreamReader(client.GetStream())
            Dim line = reader.ReadLine()
            Do While line IsNot Nothing
                Take(line.Split(" "c))
                line = reader.ReadLine()
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        End Try
        client.Close()
        SyncLock clients
            clients.Remove(client)
        End SyncLock
        Console.WriteLine("connection ended")
    End Sub

    Private Sub Take(words() As String)
        If words(0) = "USER" AndAlso words.Length = 3 Then
            SyncLock Logins
                Logins(words(1)) = words(2)
            End SyncLock
            Console.WriteLine("user login created: " & words(1))
        ElseIf words(0) = "NET" AndAlso words.Length = 5 Then
            Network = String.Join(" ", words.Skip(1))
            Console.WriteLine("network config set: " & Network)
        Else
            Console.WriteLine("unknown line: " & String.Join(" ", words))
        End If
    End Sub

End Class
