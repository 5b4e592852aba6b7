' Part of the YMLib stand-in: the modal dialog behind CALL_USER_SETTINGS and CALL_IP_SETTINGS.
Imports System.Drawing

Friend Class SettingsDialog
    Inherits Form

    Private ReadOnly boxes As New List(Of TextBox)

    Public Sub New(title As String, ParamArray fields() As String)
        Text = title
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        For i = 0 To fields.Length - 1
            Controls.Add(New Label With {.Text = fields(i), .Location = New Point(10, 13 + 26 * i), .AutoSize = True})
            Dim box As New TextBox With {.Name = fields(i), .Location = New Point(100, 10 + 26 * i), .Width = 120,
                                         .UseSystemPasswordChar = fields(i) = "Password"}
            boxes.Add(box)
            Controls.Add(box)
        Next
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(64, 12 + 26 * fields.Length)}
        Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(145, 12 + 26 * fields.Length)}
        Controls.Add(ok)
        Controls.Add(cancel)
        AcceptButton = ok
        CancelButton = cancel
        ClientSize = New Size(230, 45 + 26 * fields.Length)
    End Sub

    ' The fields' values, separated by spaces, as the device reads them.
    Public ReadOnly Property Values As String
        Get
            Return String.Join(" ", boxes.Select(Function(box) box.Text))
        End Get
    End Property

End Class
