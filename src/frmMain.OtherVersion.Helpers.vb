' Helper routines of the main form that keep its tag list, status bar, window placement and
' settings in step with application state. UpdateItemTimes ages each list row by the start time
' kept in its Tag, and clears that Tag once the row reaches its final shade. SetRunMode and
' SetReadingState store the mode or busy flag in form fields and then call UpdateGridConfiguration
' so the grid reflects it. UpgradeMySettings copies My.Settings into App.Configuration once, and
' SaveWindowState, RestoreWindowState and LoadItems then read from that configuration. LoadItems
' fills _itemRecords from the decode table file, and TryGetItem looks entries up by item number.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports NorthernApex.CabineTRACK.AWC
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.EPCglobal
Imports NorthernApex.FTDI
Imports Westwind.Utilities
Imports Core


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub UpdateItemTimes()

        ' Layout is suspended while every row's color may change and is resumed only after the
        ' loop, so the list redraws once.
        Me.SuspendLayout()

        For Each lvItem As ListViewItem In Me.lvTags.Items
            If lvItem.Tag IsNot Nothing Then
                Dim timeStarted As DateTime
                ' A Tag that is not a DateTime falls back to DateTime.MinValue as its start time.
                If TypeOf (lvItem.Tag) Is DateTime Then
                    timeStarted = DirectCast(lvItem.Tag, DateTime)
                Else
                    timeStarted = DateTime.MinValue
                End If

                ' Date.Now is local time, so start times stored in Tag must also be local for the
                ' elapsed value to be right.
                Dim tspan As TimeSpan = Date.Now - timeStarted

                Dim msElapsed As Integer = CInt(tspan.TotalMilliseconds)
                ' Only rows past the first threshold are recolored; above the upper threshold the
                ' value is clamped, so the shade stops changing from there on.
                If msElapsed >= EmbeddedDataReader.ReadInt32(788) Then
                    If msElapsed > EmbeddedDataReader.ReadInt32(792) Then
                        msElapsed = EmbeddedDataReader.ReadInt32(796)
                    End If

                    ' x grows linearly with elapsed time from an offset, and green and blue drop
                    ' in proportion to x while alpha and red stay fixed, so the row's color shifts
                    ' steadily as it ages.
                    Dim x As Double = (msElapsed - EmbeddedDataReader.ReadInt32(800)) / EmbeddedDataReader.ReadDouble(804)

                    Dim alpha As Integer = EmbeddedDataReader.ReadInt32(812)
                    Dim red As Integer = EmbeddedDataReader.ReadInt32(816)
                    Dim green As Integer = EmbeddedDataReader.ReadInt32(820) - CInt(EmbeddedDataReader.ReadDouble(824) * x)
                    Dim blue As Integer = EmbeddedDataReader.ReadInt32(832) - CInt(EmbeddedDataReader.ReadDouble(836) * x)

                    lvItem.BackColor = Color.FromArgb(alpha, red, green, blue)

                    ' When the clamped value equals this level the Tag is cleared, so later passes
                    ' skip the row and it keeps its last color.
                    If msElapsed = EmbeddedDataReader.ReadInt32(844) Then
                        lvItem.Tag = Nothing
                    End If
                End If
            End If
        Next
        Me.ResumeLayout()

    End Sub

    Private Sub SetRunMode(ByVal rType As RunModes)
        ' The field is assigned before UpdateGridConfiguration runs so the grid is built for the
        ' new mode.
        _runMode = rType

        UpdateGridConfiguration()

    End Sub

    Private Sub SetReadingState(ByVal checked As Boolean)

        _isBusy = checked

        ' While busy, an enabled tbPath shows a fixed string and a disabled one is emptied; once
        ' not busy, if the trimmed box still holds that string, focus returns to it.
        If _isBusy Then
            tbPath.Text = If(tbPath.Enabled, EmbeddedStringReader.ReadString(2749), "")
        ElseIf String.Compare(tbPath.Text.Trim(), EmbeddedStringReader.ReadString(2749), EmbeddedDataReader.ReadInt32(848) <> 0) = 0 Then
            tbPath.Focus()
        End If

        Me.Cursor = If(_isBusy, Cursors.WaitCursor, Cursors.Default)

        UpdateGridConfiguration()

    End Sub

    '
    'Set up the status bar back color so we can change it each time input selections are changed.
    '
    Private Sub UpdateStatusBar()

        Dim isWritingToFile As Boolean = EmbeddedDataReader.ReadInt32(852) <> 0
        Dim pathToFileName As String = EmbeddedStringReader.ReadString(2764)

        ' Without a reader the defaults above stand; otherwise the reader's writing flag and path
        ' replace them.
        If _reader IsNot Nothing Then
            isWritingToFile = _reader.IsWritingToFile
            pathToFileName = _reader.Path
        End If

        tsslStatusLabel.Text = EmbeddedStringReader.ReadString(2771) & pathToFileName

        ' Writing to a file shows light gray with black text, otherwise turquoise with white text.
        tsslStatusLabel.BackColor = If(isWritingToFile, Color.LightGray, Color.Turquoise)

        tsslStatusLabel.ForeColor = If(isWritingToFile, Color.Black, Color.White)

    End Sub

    Private Sub OnIdle()
    End Sub

    Protected Sub UpgradeMySettings()
        'There is a strange bug in VS 2008 that doesn't migrate settings properly.  This is an ugly work around.
        If Not My.Settings.UpgradeRequired Then
            My.Settings.Upgrade()
            My.Settings.UpgradeRequired = EmbeddedDataReader.ReadInt32(904) <> 0
            My.Settings.Save()
        End If

        ' ValueInitialized is set and Write persists everything, so later runs skip this copy and
        ' App.Configuration stays the source for window, port and decode table settings.
        If Not App.Configuration.ValueInitialized Then
            App.Configuration.ValueInitialized = EmbeddedDataReader.ReadInt32(908) <> 0
            App.Configuration.WinSettings_Location = My.Settings.WinSettings_Location
            App.Configuration.WinSettings_State = My.Settings.WinSettings_State
            App.Configuration.BlinkIntervalTimeInMillisecs = My.Settings.BlinkIntervalTimeInMillisecs
            App.Configuration.EnableBorderFaultLevel = My.Settings.EnableBorderFaultLevel
            App.Configuration.EnableVirtualFaultLevel = My.Settings.EnableVirtualFaultLevel
            App.Configuration.EnableAdvisoryLevel_WB = My.Settings.EnableAdvisoryLevel_WB
            App.Configuration.EnableAdvisoryLevel_AW = My.Settings.EnableAdvisoryLevel_AW
            App.Configuration.EnablePunchLevel_WB = My.Settings.EnablePunchLevel_WB
            App.Configuration.EnablePunchLevel_AW = My.Settings.EnablePunchLevel_AW
            App.Configuration.EnableStampLevel_WB = My.Settings.EnableStampLevel_WB
            App.Configuration.EnableStampLevel_AW = My.Settings.EnableStampLevel_AW
            App.Configuration.EnableAutomationLevel = My.Settings.EnableAutomationLevel
            App.Configuration.EnableMovementLevel = My.Settings.EnableMovementLevel
            App.Configuration.EnableMaintenanceLevel = My.Settings.EnableMaintenanceLevel
            App.Configuration.PlayBeepOnAutomationScan = My.Settings.PlayBeepOnAutomationScan
            App.Configuration.DecodeTableFileName = My.Settings.DecodeTableFileName
            App.Configuration.PortName = My.Settings.PortName
            App.Configuration.Write()
        End If
    End Sub

    Protected Sub SaveWindowState()

        ' When minimized or maximized, Location is not the normal position, so
        ' RestoreBounds.Location is saved instead and a restore puts the window back where it sat
        ' in normal state.
        If Me.WindowState = FormWindowState.Normal Then
            App.Configuration.WinSettings_Location = MyBase.Location
        Else
            App.Configuration.WinSettings_Location = MyBase.RestoreBounds.Location
        End If

        App.Configuration.WinSettings_State = Me.WindowState

        App.Configuration.Write()

    End Sub

    Protected Sub RestoreWindowState()

        Dim p As Point = App.Configuration.WinSettings_Location
        ' An empty point is taken as never saved and the default location is kept, so a window
        ' saved at exactly 0,0 is not moved.
        If Not p.IsEmpty Then MyBase.Location = App.Configuration.WinSettings_Location

        Me.WindowState = App.Configuration.WinSettings_State

    End Sub

    ''' <summary>
    ''' Returns the success value only when the dialog closes with the expected result and the
    ''' trimmed entry matches password; a mismatch shows a message, and any other dialog result
    ''' returns the default silently.
    ''' </summary>
    Private Function CheckPassword(ByVal password As String) As Boolean

        Dim ret As Boolean = EmbeddedDataReader.ReadInt32(912) <> 0

        Dim rfidPwdOverrideForm As New frmEnterPassword
        Try
            If rfidPwdOverrideForm.ShowDialog() = EmbeddedDataReader.ReadInt32(916) Then
                If String.Compare(Trim(rfidPwdOverrideForm.Password), password, EmbeddedDataReader.ReadInt32(920) <> 0) = 0 Then
                    ret = EmbeddedDataReader.ReadInt32(924) <> 0
                Else
                    MessageBox.Show(EmbeddedStringReader.ReadString(2818), EmbeddedStringReader.ReadString(2853), CType(EmbeddedDataReader.ReadInt32(928), MessageBoxButtons), CType(EmbeddedDataReader.ReadInt32(932), MessageBoxIcon))
                End If
            End If

        Finally
            ' The dialog is disposed in Finally, so it is released even if ShowDialog or the
            ' comparison throws.
            If rfidPwdOverrideForm IsNot Nothing Then rfidPwdOverrideForm.Dispose()
        End Try

        Return ret
    End Function

    Private Shared Sub StyleTextBox(ByVal txtBox As TextBox)

        ' ReadOnly is set, the back color captured, ReadOnly set again and the captured color
        ' reapplied, so the box keeps the color of the first state after the second change.
        txtBox.SuspendLayout()
        txtBox.ReadOnly = EmbeddedDataReader.ReadInt32(936) <> 0
        Dim savedColor As Color = txtBox.BackColor
        txtBox.ReadOnly = EmbeddedDataReader.ReadInt32(940) <> 0
        txtBox.BackColor = savedColor
        txtBox.ResumeLayout()

    End Sub

    Private Sub LoadItems()

        ' Clearing first keeps a reload from mixing old and new entries.
        _itemRecords.Clear()

        Dim decFile As String = App.Configuration.DecodeTableFileName
        Dim colNames() As String
        Dim firstCol As String = EmbeddedStringReader.ReadString(2870)

        If IO.File.Exists(decFile) Then
            Using txtr As New FileIO.TextFieldParser(decFile)
                txtr.SetDelimiters(firstCol)

                While Not txtr.EndOfData
                    colNames = txtr.ReadFields
                    Dim newItem As New ItemRecord
                    ' Only rows with the exact field count and an integer process code are kept,
                    ' and the first row for an item number wins; for example, a second line with
                    ' the same item number is dropped.
                    If colNames.Length = EmbeddedDataReader.ReadInt32(952) Then
                        newItem.ItemNumber = colNames(EmbeddedDataReader.ReadInt32(956))
                        newItem.Description = colNames(EmbeddedDataReader.ReadInt32(960))
                        If StringUtils.ConvertToInteger(colNames(EmbeddedDataReader.ReadInt32(964)), newItem.ProcessCode) Then
                            If Not _itemRecords.ContainsKey(newItem.ItemNumber) Then
                                _itemRecords.Add(newItem.ItemNumber, newItem)
                            End If

                        End If

                    End If

                End While
            End Using

            ' The file existed but yielded no valid row, so the user is told and _itemRecords
            ' stays empty.
            If _itemRecords.Count = 0 Then
                Dim res As DialogResult = MessageBox.Show(EmbeddedStringReader.ReadString(2873), EmbeddedStringReader.ReadString(1922), CType(EmbeddedDataReader.ReadInt32(968), MessageBoxButtons), CType(EmbeddedDataReader.ReadInt32(972), MessageBoxIcon))

            End If

        Else
            ' A missing decode file also leaves _itemRecords empty after this message.
            MessageBox.Show(EmbeddedStringReader.ReadString(2970), EmbeddedStringReader.ReadString(1922), CType(EmbeddedDataReader.ReadInt32(976), MessageBoxButtons), CType(EmbeddedDataReader.ReadInt32(980), MessageBoxIcon))

        End If

    End Sub

    Private Function TryGetItem(ByVal subItemText As String, ByRef record As ItemRecord) As Boolean
        ' Returns False with record set to Nothing when the key is absent, and also when the
        ' stored value is Nothing.
        If _itemRecords.ContainsKey(subItemText) Then
            record = _itemRecords(subItemText)
        Else
            record = Nothing
        End If

        Return record IsNot Nothing
    End Function

End Class
