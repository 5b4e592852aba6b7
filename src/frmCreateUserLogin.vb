Imports YMLib
Public Class frmCreateUserLogin

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below bind to its Disconnected and
    ''' FirstConnect events for the life of the form.
    ''' </summary>
    Private WithEvents YMCom As New YMTCPData

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        YMCom.CALL_ABOUT_BOX()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Close raises FormClosing first, which disconnects an open socket; the End statement
        ' after it then ends the whole process.
        Me.Close()
        End
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The settings dialogs are opened only while a socket is open.
        If (YMCom.IsOpen) Then
            YMCom.CALL_USER_SETTINGS()
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If (YMCom.IsOpen) Then
            YMCom.CALL_IP_SETTINGS()
        End If
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Dim port As Integer
        ' Only non-numeric text is rejected here; the port range is not checked before Connect
        ' receives the value.
        If Not Integer.TryParse(txtPort.Text, port) Then
            MessageBox.Show("Invalid port: " & txtPort.Text)
            Exit Sub
        End If
        ' The controls are locked only when Connect reports success; on failure the form stays as
        ' it was.
        If (YMCom.Connect(txtIp.Text, port)) Then


            btnConnect.Enabled = False
            btnDisconnect.Enabled = True
            Button1.Enabled = True
            Button4.Enabled = True
            lblSockStat.Text = "Socket Open"
            txtIp.Enabled = False
            txtPort.Enabled = False

        End If


    End Sub

    Private Sub btnDisconnect_Click(sender As Object, e As EventArgs) Handles btnDisconnect.Click

        If (YMCom.Disconnect()) Then
            ' A successful Disconnect runs the same UI reset as the Disconnected event, called
            ' directly on the UI thread.
            YMCom_Disconnected()
        End If

    End Sub

    Private Sub YMCom_Disconnected() Handles YMCom.Disconnected
        ' The event may arrive on a non-UI thread, so each control change is marshalled through
        ' Invoke; direct calls take the Else branch.
        If (Me.InvokeRequired) Then
            Me.Invoke(Sub() lblSockStat.Text = "Socket Closed")
            Me.Invoke(Sub() txtrcv.Text = "No device connected")
            Me.Invoke(Sub() btnConnect.Enabled = True)
            Me.Invoke(Sub() Button1.Enabled = False)
            Me.Invoke(Sub() Button4.Enabled = False)
            Me.Invoke(Sub() btnDisconnect.Enabled = False)
            Me.Invoke(Sub() txtIp.Enabled = True)
            Me.Invoke(Sub() txtPort.Enabled = True)
        Else
            lblSockStat.Text = "Socket Closed"
            txtrcv.Text = "No device connected"
            btnConnect.Enabled = True
            Button1.Enabled = False
            Button4.Enabled = False
            btnDisconnect.Enabled = False
            txtIp.Enabled = True
            txtPort.Enabled = True
        End If


    End Sub

    Private Sub FirstConnect() Handles YMCom.FirstConnect
        ' Invoke is used without a check, which also works when already on the UI thread.
        Me.Invoke(Sub() txtrcv.Text = YMCom.YM_Con_DeviceName)
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If YMCom.IsOpen Then

            YMCom.Disconnect()
        End If

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnConnect.Enabled = True
    End Sub




End Class
