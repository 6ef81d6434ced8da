Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.RFID.EPCGlobal
Imports RenleTro.FTDI


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Properties "
    Protected Enum RunModes
        Idle
        TagInitialization
        ReadTags
    End Enum
#End Region


#Region " Show, Close, Restore Routines "
    Protected Sub RestoreWindowState()
        ' An empty saved location keeps the form's default position.
        If Not My.Settings.MainFormLocation.IsEmpty Then
            Me.Location = My.Settings.MainFormLocation
        End If

        Me.WindowState = My.Settings.MainFormWindowState
    End Sub
#End Region


#Region " Helper Functions "
    Private Function CheckPassword(ByVal t_password As String) As Boolean
        Dim confirmed As Boolean = False
        Dim password As frmEnterPassword = New frmEnterPassword

        Try
            ' A cancelled dialog returns False without any warning message.
            If password.ShowDialog() = DialogResult.OK Then
                Dim t_passwordChallenge As String = Trim(password.GetPassword())

                ' The comparison ignores case, and the entry is trimmed first, so surrounding
                ' spaces don't cause a rejection.
                If String.Compare(t_passwordChallenge, t_password, True) = 0 Then
                    confirmed = True
                Else
                    Dim messageText As String = "The entered password does not grant you sufficient privileges to perform this operation."
                    Dim messageTitle As String = "Unauthorized"

                    System.Windows.Forms.MessageBox.Show(messageText, messageTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Finally
            If password IsNot Nothing Then password.Dispose()
        End Try

        Return confirmed
    End Function

    ''' <summary>
    ''' Makes the <see cref="TextBox"/> object read-only while keeping its normal background color.
    ''' </summary>
    ''' <param name="t_txtbox">A text box object.</param>
    Private Shared Sub ConfigureTextBox(ByVal t_txtbox As System.Windows.Forms.TextBox)
        Const USE_ACCEESIBLE As Boolean = True

        t_txtbox.SelectAll()
        ' Clearing ReadOnly first makes BackColor report the normal editable color, not the
        ' read-only gray, so that color can be captured.
        t_txtbox.ReadOnly = Not USE_ACCEESIBLE

        Dim background As Color = t_txtbox.BackColor
        t_txtbox.ReadOnly = USE_ACCEESIBLE
        ' Setting ReadOnly back on switches to the read-only gray, so the captured color is
        ' reapplied explicitly.
        t_txtbox.BackColor = background
        t_txtbox.Refresh()

    End Sub
#End Region


End Class
