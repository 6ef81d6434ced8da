' Runs a form's tag-writing workflow through a run mode that moves between Idle, TagInitialization
' and ReadTags. A poll tick starts a writing session from Idle with a target count taken from the
' form. Each write result afterwards adds to a success counter, and the session ends with the
' fields cleared once that counter reaches the target. A separate poll-stop handler switches
' between Idle and a timed inventory read. The options handler records the configuration, shows
' the dialog, then rebuilds the managers or reconnects the reader only where values changed.
Imports NorthernApex
Imports NorthernApex.CabineTRACK
Imports NorthernApex.CabineTRACK.AWC
Imports NorthernApex.RFID.EPCglobal.TDS
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.TagManagement
Imports System.Text.RegularExpressions

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	#Region "Tag Initialization Variables"

	#End Region

	''' <summary>
	''' Works as a toggle: from Idle it starts a session, and during a session it ends it while
	''' keeping the entered fields for another run.
	''' </summary>
	Private Sub OnPollTick(ByVal sender As Object, ByVal e As EventArgs)
		If Me.IsReady Then
			Select Case _runMode
				Case RunModes.Idle
					StartTagInitialization()

				Case RunModes.TagInitialization
					FinishTagInitialization(False)

				Case RunModes.ReadTags
					chkWriteTags.Checked = True

			End Select
		End If
	End Sub

	Private Sub OnReadAllowedCheck(ByVal sender As Object, ByVal e As EventArgs)
		If _reader IsNot Nothing Then
			' A write is only issued during initialization and while _isBusy is clear, so a new
			' write is not started while _isBusy is set.
			If _runMode = RunModes.TagInitialization AndAlso Not _isBusy Then
				SetCurrentTag(_tagManager.InventoryData)
			End If
		End If
	End Sub

    ''' <summary>
    ''' Returns True only for a trimmed six-digit item number that TryGetItem finds and whose
    ''' process code is not Inventory_Adjustment; only then is the tag manager's process code
    ''' replaced. For example, " 123456 " passes after Trim, while "12345" or "12345a" fails the
    ''' pattern. An item that is found but rejected for its process code still leaves its
    ''' description on the label.
    ''' </summary>
    Protected Function ValidateItemNum(ByVal Ctrl As Control) As Boolean
		lblItemDescription.Text = Nothing

		If Not String.IsNullOrWhiteSpace(Ctrl.Text) Then
			Dim strItemNum As String = Trim(Ctrl.Text)
			Dim pr As ItemRecord = Nothing

			If Regex.IsMatch(strItemNum, "^\d{6}$") Then
				If TryGetItem(strItemNum, pr) Then
					lblItemDescription.Text = pr.Description

                    If pr.ProcessCode = ProcessCodes.Inventory_Adjustment Then
                        MessageBox.Show("This process code is to be used only by Inventory Control Management software.", "Invalid Process Code", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    Else
                        _tagManager.ProcessCode = pr.ProcessCode
                        Return True
                    End If
				Else
					Return False
				End If
			Else
				Return False
			End If
		Else
			Return False
		End If
    End Function

	''' <summary>
	''' The Idle guard stops a repeated call from restarting a running session. The count must parse
	''' as an integer of at least 1; "0" or "abc" leaves the mode Idle, the reader not started and
	''' the SCID not saved. The success counter is reset before the first tag is prepared.
	''' </summary>
	Private Sub StartTagInitialization()
		If _runMode = RunModes.Idle Then
			_tagManager.SCID = txtSCID.Text
			_lastTagId = cbItemNum.Text

			If Integer.TryParse(Trim(txtTagCount.Text), _currentReadCount) AndAlso _currentReadCount >= 1 Then
				_previousReadCount = 0
				ReadCurrentTag()

				Config.SCID(App.Configuration) = txtSCID.Text

				SetRunMode(RunModes.TagInitialization)

				_reader.StartReading()
			End If
		End If
	End Sub

	''' <summary>
	''' bClearFields is True only when HandleWriteResult reaches the target count. Focus returns to
	''' txtSCID in either case.
	''' </summary>
	Private Sub FinishTagInitialization(ByVal bClearFields As Boolean)
		If _runMode = RunModes.TagInitialization Then
			lblNextTag.Text = Nothing
			SetRunMode(RunModes.Idle)

			If bClearFields Then
				txtSCID.Text = Nothing
				lblItemDescription.Text = Nothing
				cbItemNum.Text = Nothing
				txtTagCount.Text = ""
				chkShift.Checked = False
			End If

			txtSCID.Focus()
		End If
	End Sub

	''' <summary>
	''' When _isShiftChecked is set, the tag is written with WriteTagLocked instead of WriteTag. The
	''' tag is kept in _awcTag until a successful result clears it.
	''' </summary>
	Private Sub SetCurrentTag(ByVal tag As IAWCTag)
    	SetReadingState(True)

		lblStatus.Text = "Write AWCTag..."
		lblStatus.ForeColor = Color.Black

		_awcTag = tag

        If Not _isShiftChecked Then
            _reader.WriteTag(1, CType(tag, EPCEncoding))
        Else
            _reader.WriteTagLocked(1, CType(tag, EPCEncoding))
        End If
    End Sub

	''' <summary>
	''' In shift mode the tag manager is not advanced, so the next tag prepared comes from the same
	''' state. A TagWrongType failure also advances the tag manager (outside shift mode) and
	''' prepares the next tag. RecordNotFound and other errors only show the red status.
	''' </summary>
	Private Sub HandleWriteResult(ByVal WriteInvData As WriteTagRecord)
		If WriteInvData.Succeeded Then
			_previousReadCount += 1

			If Not _isShiftChecked Then
				_tagManager.NextTag()
			End If

			lblStatus.Text = ""
			lblStatus.ForeColor = Color.Black
			lblLastTag.Text = WriteInvData.TagInfo.RFID_HEX
			_awcTag = Nothing
			ReadCurrentTag()
		Else
            Select Case WriteInvData.Error
                Case WriteTagRecord.TagError.TagWrongType
                    If Not _isShiftChecked Then
                        _tagManager.NextTag()
                    End If

                    ReadCurrentTag()

                Case WriteTagRecord.TagError.RecordNotFound

            End Select

            lblStatus.Text = String.Format("Error: {0}", WriteInvData.Error)
            lblStatus.ForeColor = Color.Red
		End If

		SetReadingState(True)

		' Only successful writes count. For example, with a target of 3, the third success makes
		' _previousReadCount 3, so 3 < 3 is False and the session finishes with the fields
		' cleared.
		If _currentReadCount > 0 And (_previousReadCount < _currentReadCount) = False Then
			FinishTagInitialization(True)
		End If
	End Sub

	''' <summary>
	''' Idle goes to the timed ReadTags cycle, and ReadTags returns to Idle. During initialization
	''' this handler only checks chkStockSCAN.
	''' </summary>
	Private Sub OnPollStop(ByVal sender As Object, ByVal e As EventArgs)
		If Me.IsReady Then
			Select Case _runMode
				Case RunModes.Idle
					ResetUi()

				Case RunModes.TagInitialization
					chkStockSCAN.Checked = True

				Case RunModes.ReadTags
					ReadTagsCycle()

			End Select
		End If
	End Sub

	Private Sub InitializeProgress(ByVal sender As Object, ByVal e As EventArgs)
		lstItems.Items.Clear()
		_listItemCount = 0
		lblItemCount.Text = _listItemCount.ToString()
	End Sub

	''' <summary>
	''' Switches from Idle into ReadTags, with tmrRead firing every 1000 ms and the reader's
	''' inventory started; ReadTagsCycle reverses all three steps.
	''' </summary>
	Private Sub ResetUi()
		If _runMode = RunModes.Idle Then
			SetRunMode(RunModes.ReadTags)
			tmrRead.Interval = 1000
			tmrRead.Enabled = True
			_reader.StartInventory(0)
		End If
	End Sub

	Private Sub ReadTagsCycle()
		If _runMode = RunModes.ReadTags Then
			tmrRead.Enabled = False
			_reader.StopInventory(0)
			SetRunMode(RunModes.Idle)
		End If
	End Sub

	Private Sub OnRestartClicked(ByVal sender As Object, ByVal e As EventArgs)
		UpdateItemTimes()
	End Sub

    ''' <summary>
    ''' Runs only after CheckPassword succeeds. Values are recorded before ShowDialog so that
    ''' changes made in the dialog can be detected afterwards.
    ''' </summary>
    Private Sub OnFormLoaded(ByVal sender As Object, ByVal e As EventArgs)
        If CheckPassword(Config.OptionsPassword(App.Configuration)) Then

            Using Opts As New frmOptions(_reader, _runMode <> RunModes.Idle)

                Dim strSCID As String = Config.SCID(App.Configuration)
                Dim intTimeoutStartWriting As TimeSpan = Config.TimeoutToStartWriting(App.Configuration)
                Dim intTimeoutReadTags As TimeSpan = Config.TimeoutToReadTags(App.Configuration)
                Dim intTimeoutToIdle As TimeSpan = Config.TimeoutToIdle(App.Configuration)
                Dim intWatchdogCounter As Byte = Config.WatchDogCounterReset(App.Configuration)
                Dim intWritesPerShift As Byte = Config.WriteAttemptsPerShift(App.Configuration)
                Dim intAutoFilesUploaded As Byte = Config.AutoFilesUploaded(App.Configuration)
                Dim intFileUploadCounter As Byte = Config.FileUploadCounter(App.Configuration)
                Dim intPerpetualInventoryTimer As Byte = Config.PerpetualInventoryTimer(App.Configuration)

                Opts.ShowDialog()

                ' A timeout change rebuilds the shift manager and a new tag manager built on it. A
                ' change to only the counters rebuilds the tag manager and reuses the existing
                ' shift manager.
                If Config.TimeoutToStartWriting(App.Configuration) <> intTimeoutStartWriting _
                OrElse Config.TimeoutToReadTags(App.Configuration) <> intTimeoutReadTags _
                OrElse Config.TimeoutToIdle(App.Configuration) <> intTimeoutToIdle Then

                    _shiftManager = New ShiftManager(Config.TimeoutToStartWriting(App.Configuration), _
                                                     Config.TimeoutToReadTags(App.Configuration), _
                                                     Config.TimeoutToIdle(App.Configuration))
                    RefreshStatusBar()
                    _tagManager = New TagManager(_shiftManager)
                Else
                    If Config.WatchdogCounterReset(App.Configuration) <> intWatchdogCounter _
                    OrElse Config.WriteAttemptsPerShift(App.Configuration) <> intWritesPerShift _
                    OrElse Config.AutoFilesUploaded(App.Configuration) <> intAutoFilesUploaded _
                    OrElse Config.FileUploadCounter(App.Configuration) <> intFileUploadCounter _
                    OrElse Config.PerpetualInventoryTimer(App.Configuration) <> intPerpetualInventoryTimer Then

                        _tagManager = New TagManager(_shiftManager)
                    End If
                End If

                ' Disconnects when the reader is not initialized or its port differs from the
                ' configured one, compared ignoring case, so "COM3" and "com3" match. The block
                ' below then reconnects on the configured port.
                If _reader.IsConnected Then
                    If Not _reader.IsInitialized OrElse String.Compare(_reader.ConnectionPort, Config.ReaderConnectionPort(App.Configuration), True) <> 0 Then
                        _reader.Disconnect(0)
                    End If
                End If

                If Not _reader.IsConnected Then
                    _reader.ConnectionPort = Config.ReaderConnectionPort(App.Configuration)
                    _reader.Connect()
                End If

                ' The read delay is applied and the items are reloaded every time the dialog
                ' closes, whether or not anything changed.
                _reader.ShortMessageDelay = Config.ReadDelay(App.Configuration)

                LoadItems()

            End Using
        End If
    End Sub
End Class
