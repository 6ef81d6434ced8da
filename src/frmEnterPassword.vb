''' <summary>
''' Asks for a password; the caller reads it with GetPassword after OK.
''' </summary>
Public Class frmEnterPassword
    Inherits System.Windows.Forms.Form

    Friend WithEvents PasswordLabel As New Label With {.Text = "Password:", .AutoSize = True, .Location = New Point(12, 15)}
    ''' <summary>
    ''' UseSystemPasswordChar only masks what is shown; GetPassword still returns the plain text.
    ''' </summary>
    Friend WithEvents PasswordTextBox As New TextBox With {.UseSystemPasswordChar = True, .Location = New Point(90, 12), .Width = 180}
    ''' <summary>
    ''' When the form is shown with ShowDialog, this button's DialogResult closes it with OK without
    ''' any click handler. The Cancel button does the same with Cancel.
    ''' </summary>
    Friend WithEvents OkButton As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(114, 45)}
    Friend WithEvents CancelPasswordButton As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(195, 45)}

    Public Sub New()
        Text = "Enter Password"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(284, 80)
        Controls.AddRange(New Control() {PasswordLabel, PasswordTextBox, OkButton, CancelPasswordButton})
        ' With these two set, Enter and Esc act as clicks on OK and Cancel.
        AcceptButton = OkButton
        CancelButton = CancelPasswordButton
    End Sub

    ''' <summary>
    ''' Returns the box's text whatever the dialog result, so checking for OK is up to the caller.
    ''' </summary>
    Public Function GetPassword() As String
        Return PasswordTextBox.Text
    End Function

End Class
