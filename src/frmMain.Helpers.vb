Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.RFID.EPCGlobal
Imports RenleTro.FTDI


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Messages "
    Public Const ScanStop As String = "Stop"
    Public Const ScanStart As String = "Start"
    Private Const MsgbConfirmAppClose As String = "The application can't be closed while this activity runs: "
    Private Const RMT_TagInit As String = "Tag Initialization"
    Private Const RMT_ReadTags As String = "Read Tags"
#End Region


#Region " Show, Close, Restore Routines "
    Protected Sub RestoreWindowState()
        ' An empty saved location keeps the form's default position.
        If Not My.Settings.Location.IsEmpty Then
            Me.Location = My.Settings.Location
        End If

        Me.WindowState = My.Settings.WindowState
    End Sub
#End Region


#Region " Helper Functions "
    ''' <summary>
    ''' Gives the labels that show values the background of an input field.
    ''' </summary>
    Private Sub ActiveLabelBackgroundColor()
        For Each valueLabel As Label In New Label() {NextTagIdValueLabel, LastTagIdValueLabel, ResultValueLabel, MessageValueLabel, DescriptionLabel, CountStatusLabel}
            valueLabel.BackColor = SystemColors.Window
        Next
    End Sub

    ''' <summary>
    ''' Shows the program and the station in the title bar.
    ''' </summary>
    Private Sub SetSystemTitle()
        Me.Text = String.Format("Tag Initializer - {0}", My.Settings.StationName)
    End Sub

    ''' <summary>
    ''' Asks for the password and compares its hash with t_password, a hash made by EncryptString.
    ''' </summary>
    Private Function CheckPassword(ByVal t_password As String) As Boolean
        Dim confirmed As Boolean = False
        Dim password As frmEnterPassword = New frmEnterPassword

        Try
            ' A cancelled dialog returns False without any warning message.
            If password.ShowDialog() = DialogResult.OK Then
                Dim t_passwordChallenge As String = EncryptString(Trim(password.GetPassword()))

                ' The entry is trimmed before it is hashed, so surrounding spaces don't cause a
                ' rejection; the hashes are compared ignoring case.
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
        Const READ_ONLY As Boolean = True

        t_txtbox.SelectAll()
        ' Clearing ReadOnly first makes BackColor report the normal editable color, not the
        ' read-only gray, so that color can be captured.
        t_txtbox.ReadOnly = Not READ_ONLY

        Dim background As Color = t_txtbox.BackColor
        t_txtbox.ReadOnly = READ_ONLY
        ' Setting ReadOnly back on switches to the read-only gray, so the captured color is
        ' reapplied explicitly.
        t_txtbox.BackColor = background
        t_txtbox.Refresh()

    End Sub
#End Region


End Class
