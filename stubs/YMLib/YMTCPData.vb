' Stand-in for the device maker's library YMLib: talks to the smart switch over TCP in this project's own
' text-line protocol (the device's first line is its name; then USER and NET lines go to the device).
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

Public Class YMTCPData

    Public Event FirstConnect()
    Public Event Disconnected()

    Public Property YM_Con_DeviceName As String

    Private client As TcpClient
    Private writer As StreamWriter

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return client IsNot Nothing
        End Get
    End Property

    Public Function Connect(ip As String, port As Integer) As Boolean
        Dim own As New TcpClient()
        Try
            own.Connect(ip, port)
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is ArgumentOutOfRangeException
            own.Close()
            Return False
        End Try
        writer = New StreamWriter(own.GetStream()) With {.AutoFlush = True}
        Dim reader As New StreamReader(own.GetStream())
        client = own
        Dim listener As New Thread(Sub() Listen(own, reader)) With {.IsBackground = True}
        listener.Start()
        Return True
    End Function

    ' Reads the device's name, then waits for the device to end the connection.
    Private Sub Listen(own As TcpClient, reader As StreamReader)
        Try
            YM_Con_DeviceName = reader.ReadLine()
            If YM_Con_DeviceName IsNot Nothing Then
                RaiseEvent FirstConnect()
                Do While reader.ReadLine() IsNot Nothing
                Loop
            End If
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        End Try
        If Interlocked.CompareExchange(client, Nothing, own) Is own Then
            own.Close()
            RaiseEvent Disconnected()
        End If
    End Sub

    Public Function Disconnect() As Boolean
        Dim own = Interlocked.Exchange(client, Nothing)
        If own Is Nothing Then Return False
        own.Close()
        Return True
    End Function

    Public Sub CALL_USER_SETTINGS()
        Send("USER", New SettingsDialog("Create user login", "User name", "Password"))
    End Sub

    Public Sub CALL_IP_SETTINGS()
        Send("NET", New SettingsDialog("Device network config", "IP address", "Port", "Subnet mask", "Gateway"))
    End Sub

    Public Sub CALL_ABOUT_BOX()
        Dim name = GetType(YMTCPData).Assembly.GetName()
        MessageBox.Show(name.Name & " " & name.Version.ToString(), "About " & name.Name)
    End Sub

    Private Sub Send(command As String, dialog As SettingsDialog)
        Using dialog
            If dialog.ShowDialog() = DialogResult.OK Then writer.WriteLine(command & " " & dialog.Values)
        End Using
    End Sub

End Class
