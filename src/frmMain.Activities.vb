' Runs the form's three activities (writing a counted batch of tags, reading nearby tags, and
' changing options) from one run-mode state, so each activity starts only from Idle and returns to
' it. StartTagInitialization validates the inputs and enters TagInitialization. Each
' WritePendingTag call then starts one write, whose result arrives in HandleTagRecord. That
' handler records an observation, advances the count and the tag manager, and ends the batch once
' the requested quantity is written. The options handler snapshots settings before showing the
' dialog, then rebuilds only what the changed settings affect.
Imports RenleTro.Utility
Partial Public Class frmMain
    Inherits Form

#Region "RFID Variables"
#End Region

#Region "Lordezo Master Variables"
    ''' <summary>
    ''' Set by WritePendingTag and set back to Nothing by HandleTagRecord only after a successful
    ''' write.
    ''' </summary>
    Private _calvenex As RenleTro.CabineTRACK.CALVENEX.CALVENEX96
#End Region

#Region "Controls"
#End Region

#Region "Tag Initialization"

    ''' <summary>
    ''' The item code and comment are stored before the quantity is checked, so they stay updated
    ''' even when the start is rejected.
    ''' </summary>
    Private Sub StartTagInitialization()
        If _runMode <> RunModes.Idle Then
            Return
        End If

        _tagManager.ItemCode = ItemNumberTextBox.Text
        _comment = CommentTextBox.Text

        ' TryParse writes straight into _tagCount, so an input such as "abc" leaves it at 0, and "
        ' 5 " is trimmed and parses to 5.
        If Not Integer.TryParse(Trim(QuantityTextBox.Text), _tagCount) Then
            Return
        End If

        ' A quantity of 0 or less is rejected and the mode stays Idle.
        If _tagCount < 1 Then
            Return
        End If

        ' Progress restarts at zero for every batch, and the display is refreshed before the mode
        ' switch.
        _currentCount = 0
        RefreshTagDisplay()

        My.Settings.LastItemNumber = ItemNumberTextBox.Text
        SetRunMode(RunModes.TagInitialization)
        ' The reader's write buffer is cleared only after the mode is TagInitialization.
        _reader.ClearWriteTagBuffer()
    End Sub

    ''' <summary>
    ''' Does nothing outside TagInitialization. An in-flight write is stopped only while scanning,
    ''' and resetFields True clears the form, which HandleTagRecord asks for when a batch completes.
    ''' </summary>
    Private Sub StopTagInitialization(ByVal resetFields As Boolean)
        If _runMode <> RunModes.TagInitialization Then
            Return
        End If

        NextTagIdValueLabel.Text = Nothing
        If _isScanning Then
            _reader.StopWriteTag()
            SetScanning(False)
        End If
        SetRunMode(RunModes.Idle)

        If resetFields Then
            ItemNumberTextBox.Text = Nothing
            DescriptionLabel.Text = Nothing
            CommentTextBox.Text = Nothing
            QuantityTextBox.Text = ""
            TagRewriteModeCheckBox.Checked = False
        End If

        ItemNumberTextBox.Focus()
    End Sub

    Private Sub WritePendingTag(ByVal tag As RenleTro.CabineTRACK.CALVENEX.CALVENEX96)
        ' Scanning is flagged before the write starts, so StopTagInitialization sees the in-flight
        ' write and HandleTagRecord can clear the flag when the result arrives.
        SetScanning(True)

        ResultValueLabel.Text = ""
        ResultValueLabel.ForeColor = Color.Green

        ' The pending tag is kept until a successful write clears it. The write waits, with no
        ' timeout, for a tag to come to the antenna.
        _calvenex = tag

        ' The same tag goes to either a plain write or a rewrite, chosen by _isRewriteMode.
        If Not _isRewriteMode Then
            _reader.StartWriteTag(System.Threading.Timeout.Infinite, tag)
        Else
            _reader.StartReWriteTag(System.Threading.Timeout.Infinite, tag)
        End If
    End Sub

#End Region

#Region "RF Events: Tag Observations Written"

    ''' <summary>
    ''' Handles one write result. Success records an observation, counts the tag and shows its code.
    ''' Failure shows the error in red, and the completion check still runs after either outcome.
    ''' </summary>
    Private Sub HandleTagRecord(ByVal e As WriteTagRecord)
        If e.IsSuccess Then

            ' Rewrite mode records a Ck_Touch observation. Otherwise the write is recorded as
            ' Initializing.
            If _isRewriteMode Then
                SendObservation(DirectCast(e.EPCEncoding, RenleTro.CabineTRACK.CALVENEX.CALVENEX96), RenleTro.CabineTRACK.Lordezo.TagObservation.ObservationType.Ck_Touch)
            Else
                SendObservation(DirectCast(e.EPCEncoding, RenleTro.CabineTRACK.CALVENEX.CALVENEX96), RenleTro.CabineTRACK.Lordezo.TagObservation.ObservationType.Initializing)
            End If

            ' _currentCount counts only successful writes, so failed attempts do not shorten the
            ' batch.
            _currentCount = _currentCount + 1

            ' Rewrite mode keeps the tag manager where it is, so only fresh initialization moves
            ' on to the next tag.
            If Not _isRewriteMode Then
                _tagManager.NextTag()
            End If

            ResultValueLabel.Text = ""
            ResultValueLabel.ForeColor = Color.Green

            LastTagIdValueLabel.Text = RenleTro.CabineTRACK.Lordezo.LordezoSupport.CALVENEX.GetCodeFromEPC(e.EPCEncoding)

            _calvenex = Nothing
            RefreshTagDisplay()

        Else

            Select Case (e.Status)

                ' NotWritable does nothing here, so the tag manager is not advanced.
                Case WriteTagRecord.TagStatus.NotWritable

                ' A failed verification advances the tag manager outside rewrite mode even though
                ' nothing was counted.
                Case WriteTagRecord.TagStatus.FailedVerification

                    If Not _isRewriteMode Then
                        _tagManager.NextTag()
                    End If
                    RefreshTagDisplay()
            End Select

            ResultValueLabel.Text = String.Format("{0}", e.ErrorString)
            ResultValueLabel.ForeColor = Color.Red
        End If

        ' Scanning is switched off after both outcomes, before the completion check; the shift
        ' status then shows the tags used up in this shift.
        SetScanning(False)
        UpdateShiftStatus()

        ' With _tagCount 3, the third success makes _currentCount 3, and the batch stops with the
        ' fields reset.
        If (_tagCount > 0) And (_currentCount >= _tagCount) Then

            StopTagInitialization(True)

        End If

    End Sub

#End Region

#Region "Read Tags"

    ''' <summary>
    ''' Each click flips between Idle and ReadTags, so nearby tags are read from one click until
    ''' the next. During tag initialization the click only disables the button.
    ''' </summary>
    Private Sub OnReadTagsStartStopClick(ByVal sender As Object, ByVal e As EventArgs) Handles ReadTagsStartStopButton.Click
        If Not IsReaderAvailable Then
            Return
        End If

        Select Case _runMode
            Case RunModes.Idle
                StartReadTags()
            Case RunModes.TagInitialization
                ReadTagsStartStopButton.Enabled = False
            Case RunModes.ReadTags
                StopReadTags()
        End Select
    End Sub

    ''' <summary>
    ''' The list and its counter label are cleared together so the count shown matches the empty
    ''' list.
    ''' </summary>
    Private Sub OnClearInventoryClick(ByVal sender As Object, ByVal e As EventArgs) Handles ClearInventoryButton.Click
        InventoryListView.Items.Clear()
        _readTagCount = 0
        ReadTagCountLabel.Text = _readTagCount.ToString()
    End Sub

    Private Sub StartReadTags()
        If _runMode <> RunModes.Idle Then
            Return
        End If

        SetRunMode(RunModes.ReadTags)
        ' While reading, tag ages are refreshed once a second through OnInventoryColorUpdateTick.
        InventoryColorUpdateTimer.Interval = 1000
        InventoryColorUpdateTimer.Enabled = True
        ' Reading goes on, with no timeout, until the user stops it.
        _reader.StartReadTag(System.Threading.Timeout.Infinite)
    End Sub

    Private Sub StopReadTags()
        If _runMode <> RunModes.ReadTags Then
            Return
        End If

        ' The age timer is stopped before the reader, and the mode returns to Idle last.
        InventoryColorUpdateTimer.Enabled = False
        _reader.StopReadTag()
        SetRunMode(RunModes.Idle)
    End Sub

    Private Sub OnInventoryColorUpdateTick(ByVal sender As Object, ByVal e As EventArgs) Handles InventoryColorUpdateTimer.Tick
        UpdateTagAges()
    End Sub

#End Region

#Region "Options"

    Private Sub OnOptionsClick(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsButton.Click
        If Not CheckPassword(My.Settings.InstalledResourceCode) Then
            Return
        End If

        ' The dialog gets the reader and a flag that is True whenever an activity is running.
        Using optionsForm As New frmOptions(_reader, _runMode <> RunModes.Idle)
            Dim oldFilterValue As Byte
            Dim oldHostPort As String
            ' Settings are snapshotted before the dialog so that each change can be detected once
            ' it closes.
            Dim oldPlantCode As Byte = My.Settings.CALVENEX96_PlantCode
            Dim oldMfrCode As Byte = My.Settings.CALVENEX96_MfrCode
            Dim oldProcCode As Byte
            Dim oldFirstShift, oldSecondShift, oldThirdShift As TimeSpan
            Dim oldStationId As Byte = My.Settings.CALVENEX96_StationId

            oldFilterValue = My.Settings.CALVENEX96_FilterValue
            oldProcCode = My.Settings.CALVENEX96_ProcCode
            oldFirstShift = My.Settings.Shift1StartTime
            oldSecondShift = My.Settings.Shift2StartTime
            oldThirdShift = My.Settings.Shift3StartTime
            oldHostPort = My.Settings.HostPort

            optionsForm.ShowDialog()

            If My.Settings.HostPort <> oldHostPort Then
                ' Outputs are switched off before the host connection is closed and reopened on
                ' the new port.
                _hostControl.SetOutputs(False, False, False)
                _hostControl.Close(0)
                _hostControl.Open()
            End If

            If My.Settings.Shift1StartTime <> oldFirstShift OrElse My.Settings.Shift2StartTime <> oldSecondShift OrElse My.Settings.Shift3StartTime <> oldThirdShift Then
                ' The handler is removed from the old shift manager before it is replaced, so only
                ' the new one raises OnShiftChanged.
                RemoveHandler _shiftManager.OnShiftChange, AddressOf OnShiftChanged
                _shiftManager = New ShiftManager(My.Settings.Shift1StartTime, My.Settings.Shift2StartTime, My.Settings.Shift3StartTime)
                AddHandler _shiftManager.OnShiftChange, AddressOf OnShiftChanged
                UpdateShiftStatus()
                ' The tag manager is rebuilt on the new shift manager, which also covers any tag
                ' setting changed at the same time.
                _tagManager = New TagManager(_shiftManager)
            ElseIf My.Settings.CALVENEX96_PlantCode <> oldPlantCode OrElse My.Settings.CALVENEX96_MfrCode <> oldMfrCode OrElse My.Settings.CALVENEX96_StationId <> oldStationId OrElse My.Settings.CALVENEX96_FilterValue <> oldFilterValue OrElse My.Settings.CALVENEX96_ProcCode <> oldProcCode Then
                ' A change to the plant, manufacturer, station, filter or process code alone
                ' rebuilds only the tag manager.
                _tagManager = New TagManager(_shiftManager)
            End If

            If _reader.IsOpen Then
                ' An open reader is closed if it has lost its connection or its serial number no
                ' longer matches the settings.
                If Not _reader.IsConnected OrElse _reader.SerialNumber <> My.Settings.RG900_SerialNumber Then
                    _reader.Close(0)
                End If
            End If

            ' A closed reader, whether just closed or never opened, is opened with the configured
            ' serial number.
            If Not _reader.IsOpen Then
                _reader.SerialNumber = My.Settings.RG900_SerialNumber
                _reader.Open()
            End If

            ' Transmit power is applied every time the dialog closes, whether or not it changed.
            _reader.TxPower = My.Settings.RG900_TxPower_dBm
        End Using
    End Sub

#End Region

End Class
