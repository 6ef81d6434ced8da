' Keeps the main form's display in step with tag reads, run mode, scanning state, reader and host
' status, and saves user settings. AddTagsToList stamps each row's Tag with a UTC time, and
' UpdateTagAges later reads that stamp to fade the row from white to red. SetRunMode and
' SetScanning store their state first and then call UpdateControlStates, because it reads _runMode
' and _isScanning to enable buttons and lock the text boxes.
Option Explicit On
Option Strict On

Imports RenleTro.RFID.ThingMagic
Imports RenleTro.RFID.ThingMagic.C1G2
Imports RenleTro.CabineTRACK
Imports RenleTro.RFID.EPCglobal
Imports RenleTro.Windows.Forms
Imports RenleTro.CabineTRACK.CALVENEX

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

    ' Methods
    Private Sub AddTagsToList(ByVal tags As List(Of RFIDTag))
        Me.SuspendLayout()
        For Each rfidTag As RFIDTag In tags
            Dim tagData As String = rfidTag.EPCData.ToString()
            ' Rows are keyed by their Name, which is set to the EPC string when the row is
            ' created, so a repeat read finds the existing row instead of adding a duplicate.
            Dim listItems As ListViewItem() = Me.InventoryListView.Items.Find(tagData, False)
            Dim readCount As Integer
            If ((listItems IsNot Nothing) AndAlso (listItems.Length > 0)) Then
                Dim oListItem As ListViewItem = listItems(0)
                Dim item As ListViewItem.ListViewSubItem = oListItem.SubItems(2)
                ' The read count lives only in column 2's text and is parsed back for each repeat
                ' read.
                readCount = CInt(oListItem.SubItems(2).Text) + 1
                item.Text = readCount.ToString()
                ' Resetting the colour and timestamp restarts the fade that UpdateTagAges applies.
                oListItem.BackColor = Color.White
                oListItem.Tag = DateTime.UtcNow
            Else
                Dim calvenexTag As CALVENEX96 = TryCast(rfidTag.EPCData, CALVENEX96)
                Dim description As String = ""
                Dim record As Lordezo.RFIDItemBaseRecord = Nothing
                ' Only CALVENEX96 EPCs are looked up on the host. Any other tag, or a failed lookup,
                ' gets an empty description.
                If (calvenexTag IsNot Nothing) Then
                    If Me._hostControl.GetRfidItemBaseByTagEpc(calvenexTag.ToString(), record, False, DateTime.MinValue) Then
                        description = record.Description
                    End If
                End If
                Dim subItems As String() = New String(2) {}
                subItems(0) = tagData
                subItems(1) = description
                readCount = 1
                subItems(2) = readCount.ToString()
                Dim item As ListViewItem = New ListViewItem(subItems)
                item.Name = tagData
                item.BackColor = Color.White
                item.Tag = DateTime.UtcNow
                item.Checked = True
                ' New rows go to the top of the list, and only new rows raise _readTagCount, so
                ' the label counts distinct EPCs rather than reads.
                Me.InventoryListView.Items.Insert(0, item)
                Me._readTagCount += 1
                Me.ReadTagCountLabel.Text = Me._readTagCount.ToString()
            End If
        Next
        Me.ResumeLayout()
    End Sub

    Private Sub UpdateTagAges()
        Me.SuspendLayout()
        For Each li As ListViewItem In Me.InventoryListView.Items
            ' A row whose fade has finished has a null Tag and is skipped until a new read stamps
            ' it again.
            If li.Tag Is Nothing Then
                Continue For
            End If
            Dim lastModified As DateTime

            If TypeOf li.Tag Is DateTime Then
                lastModified = CType(li.Tag, DateTime)
            Else
                lastModified = DateTime.MinValue
            End If

            Dim elapsed As TimeSpan = DateTime.UtcNow - lastModified
            ' CInt rounds to the nearest whole number, so 4.6 seconds becomes 5 and the fade
            ' starts.
            Dim numberOfSeconds As Integer = CInt(elapsed.TotalSeconds)

            ' Rows younger than 5 seconds keep the white set when they were read.
            If numberOfSeconds >= 5 Then
                If (numberOfSeconds > 60) Then
                    numberOfSeconds = 60
                End If
                ' The fade runs linearly from 5 to 60 seconds. For example, at 32 seconds the
                ' ratio is 27/55 ≈ 0.491, so green and blue become 255 − 125 = 130, giving a pink
                ' row. At 5 seconds the row is white, and at 60 it is pure red.
                Dim ratio As Double = (numberOfSeconds - 5) / 55.0
                Dim alpha As Integer = 255
                Dim red As Integer = 255
                Dim green As Integer = 255 - CInt(Math.Round(255.0 * ratio))
                Dim blue As Integer = 255 - CInt(Math.Round(255.0 * ratio))
                li.BackColor = Color.FromArgb(alpha, red, green, blue)

                If (numberOfSeconds = 60) Then
                    ' Clearing the timestamp at full red ends the updates for that row, so it
                    ' stays red.
                    li.Tag = Nothing
                End If
            End If
        Next
        Me.ResumeLayout()
    End Sub

    Private Sub ApplyHostSettings()
        Me._hostControl.BeginControl((Me._runMode = RunModes.ReadTags), False, Me._reader.IsConnected)
    End Sub

    Private Sub RefreshHostStatus()
        Dim bEnabled As Boolean = False
        Dim status As String
        Dim iHostLogLevel As Integer = 0

        If (Me._hostControl IsNot Nothing) Then
            bEnabled = Me._hostControl.Logging
            iHostLogLevel = Me._hostControl.LogLevel
        End If

        ' If there is no host control, the status shows logging as off with gray text.
        status = String.Format(Data.msgLogging, If(bEnabled, Data.msgOnBracketed, Data.msgOffBracketed))

        ' The log level is appended only when it is above zero.
        If (iHostLogLevel > 0) Then
            status = status & String.Format(Data.msgLogAdditionalLevel, iHostLogLevel)
        End If

        Me.HostStatusLabel.Text = status
        Me.HostStatusLabel.BackColor = If(bEnabled, Color.LightGreen, Color.White)
        Me.HostStatusLabel.ForeColor = If(bEnabled, Color.Black, Color.Gray)
    End Sub

    Private Sub SetRunMode(ByVal mode As RunModes)
        ' The mode is stored before the two calls below because both read _runMode.
        Me._runMode = mode
        Me.UpdateControlStates()
        Me.ApplyHostSettings()
    End Sub

    Private Sub SetScanning(ByVal scanning As Boolean)
        Me._isScanning = scanning
        If Me._isScanning Then
            ' WriteTagButton is disabled while scanning. Remember whether it had focus so focus can
            ' be returned when scanning stops.
            Me.WriteTagButton.Tag = If(Me.WriteTagButton.Focused, "Focused", "")
        ElseIf Me.WriteTagButton.Tag.ToString() = "Focused" Then
            Me.WriteTagButton.Focus()
        End If
        Me.Cursor = If(Me._isScanning, Cursors.WaitCursor, Cursors.Default)
        Me.UpdateControlStates()
    End Sub

    Private Sub RefreshReaderInfo()
        Dim readerName As String
        Dim connected As Boolean = False
        ' "None" remains only when there is no reader object; a reader that is present but
        ' disconnected still shows its serial number.
        readerName = "None"

        If (Me._reader IsNot Nothing) Then
            connected = Me._reader.IsConnected
            readerName = Me._reader.SerialNumber
        End If

        Me.ReaderNameLabel.Text = String.Format("Reader: {0}", readerName)
        Me.ReaderNameLabel.BackColor = If(connected, Color.LightGreen, Color.White)
        Me.ReaderNameLabel.ForeColor = If(connected, Color.Black, Color.Gray)
    End Sub

    Private Sub UpdateControlStates()
        Me.TagInitStartStopButton.Text = If((Me._runMode = RunModes.TagInitialization), frmMain.ScanStop, frmMain.ScanStart)
        ' TagInitStartStopButton and ReadTagsStartStopButton exclude each other: each is disabled in the
        ' other's run mode.
        Me.TagInitStartStopButton.Enabled = (Me._runMode <> RunModes.ReadTags AndAlso Me.IsReaderAvailable AndAlso Me._formValidator.IsValid)
        Me.ItemNumberTextBox.ReadOnly = (Me._runMode <> RunModes.Idle)
        Me.CommentTextBox.ReadOnly = (Me._runMode <> RunModes.Idle)
        Me.QuantityTextBox.ReadOnly = (Me._runMode <> RunModes.Idle)
        ' Writing is allowed only when idle and not scanning.
        Me.WriteTagButton.Enabled = (Me._runMode = RunModes.Idle AndAlso Not Me._isScanning)
        Me.ReadTagsStartStopButton.Text = If((Me._runMode = RunModes.ReadTags), frmMain.ScanStop, frmMain.ScanStart)
        Me.ReadTagsStartStopButton.Enabled = (Me._runMode <> RunModes.TagInitialization AndAlso Me.IsReaderAvailable)
    End Sub

    Private Sub CheckControlState()
        Dim state As M5eControl.CtrlState = M5eControl.CtrlState.Idle
    End Sub

#Region " Status Messages "

    Protected Sub UpgradeMySettings()
        ' The flag is saved together with the upgraded values, so Upgrade runs only once for each
        ' settings store.
        If Not My.Settings.SettingsUpgraded Then
            My.Settings.Upgrade()
            My.Settings.SettingsUpgraded = True
            My.Settings.Save()
        End If
    End Sub

    Protected Sub SaveWindowState()
        ' When the form is minimized or maximized, Location does not hold the normal position, so
        ' RestoreBounds supplies the location for the normal state.
        If (Me.WindowState = FormWindowState.Normal) Then
            My.Settings.Location = Me.Location
        Else
            My.Settings.Location = Me.RestoreBounds.Location
        End If

        My.Settings.WindowState = Me.WindowState
        My.Settings.Save()
    End Sub
#End Region

End Class
