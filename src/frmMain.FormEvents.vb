' Runs the form's lifecycle and its top-level event handlers. On load it restores settings and
' window state and wires validation for the item number, comment and quantity fields. It then
' builds the shift manager, the tag manager that takes it, the host connection and the RFID
' reader, in that order. The run-mode field gates the rest: closing and tab switching are blocked
' unless it is Idle, and the 250 ms poll timer writes the pending tag only in initialization mode
' while no scan is running. Validation results drive the start/stop button, which is enabled only
' when the reader is connected and the whole form validates.
Imports System.Text.RegularExpressions
Imports RenleTro.RFID.EPCglobal
Imports RenleTro.CabineTRACK.Lordezo
Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.Windows.Forms
Imports RenleTro

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Base Form Overrides"
    ''' <summary>
    ''' Settings are upgraded before RestoreWindowState reads them. Each host and reader handler is
    ''' attached before Connect or Open, so status events raised by those calls reach the form.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        UpgradeMySettings()
        RestoreWindowState()

        ' Maximize and lock window
        MaximizedLockedFormState(Me)
        AddControlAdornerToAll(Me)
        AddPromptToAll(Me, New ControlPrompter(Me.Text, "", GetPromptOptions(GetPromptStyle(GetPromptTheme(PromptThemes.Standard)))))

        ResetLoggers()
        logger = InitializeLogger(Logger.LogLevel.Trace)
        AddLogger(logger)

        ' Initialize form validaton
        _formValidator = GetNewFormValidator()
        ' OnControlValidated re-evaluates the start/stop button each time a registered control
        ' finishes validating.
        AddControlValidatedEventDelegate(_formValidator, AddressOf OnControlValidated)

        AddValidatedItemNumberControl(_formValidator, ItemNumberTextBox, Nothing, AddressOf ValidateItemNum, True)
        AddValidatedTextControl(_formValidator, CommentTextBox, Nothing, "", True)
        ' The quantity field is numeric, with 1 and 999 as its bounds.
        AddValidatedNumericControl(_formValidator, QuantityTextBox, 1, 1, 999, True, True)

        ' Clear labels and reset status
        SetLabel(NextTagIdValueLabel, Nothing)
        SetLabel(CountStatusLabel, Nothing)
        SetLabel(LastTagIdValueLabel, Nothing)
        SetLabel(ResultValueLabel, Nothing)
        SetLabel(MessageValueLabel, Nothing)
        SetLabel(DescriptionLabel, Nothing)
        UpdateControlStates()
        RefreshReaderInfo()
        RefreshHostStatus()

        ' Idle is the only mode in which OnClosing lets the form close and OnModeTabSelecting
        ' allows a tab change.
        _runMode = RunModes.Idle

        ' Backgrounds
        ActiveLabelBackgroundColor()

        ' Set the title
        SetSystemTitle()

        ' Set up shift manager
        _shiftManager = New ShiftManager(My.Settings.Shift1StartTime, My.Settings.Shift2StartTime, My.Settings.Shift3StartTime)

        ' Be informed when the shift changes
        AddHandler _shiftManager.OnShiftChange, AddressOf OnShiftChanged

        ' Create the Tag Manager
        _tagManager = New TagManager(_shiftManager)
        UpdateShiftStatus()

        ' The inventory colour timer is only set up here at 1000 ms, while the write poll timer is
        ' set to 250 ms and started at once.
        InitializeTimer(InventoryColorUpdateTimer, 1000)
        InitializeTimer(TagWritePollTimer, 250)
        TagWritePollTimer.Start()

        _hostControl = New HostControl(My.Settings.HostIPAdrs, My.Settings.HostPort, My.Settings.StationName)
        AddHandler _hostControl.OnConnectionStatusChanged, AddressOf OnHostConnectionChanged
        AddHandler _hostControl.OnTagObservationSentToHost, AddressOf OnTagObservationSent
        AddHandler _hostControl.OnTagObservationStored, AddressOf OnTagObservationStored
        _hostControl.Connect()

        ' The third output is switched on for the life of the form, and OnClosed resets all three
        ' outputs to False.
        _hostControl.SetOutputs(False, False, True)

        ' Configure Reader
        _reader = New M5eControl()
        AddHandler _reader.ConnectionStatusChanged, AddressOf OnReaderConnectionChanged
        AddHandler _reader.ReaderInformationChange, AddressOf OnReaderInformationChanged
        AddHandler _reader.StatusChange, AddressOf OnReaderStatusChanged
        AddHandler _reader.RFIDTagsRead, AddressOf OnRfidTagsRead
        AddHandler _reader.TagWriteResponse, AddressOf OnTagWriteResponse
        ' Serial number, antenna and transmit power come from settings and are assigned before
        ' Open. The antenna setting is cast to the library's Antennas enumeration.
        _reader.SerialNumber = My.Settings.RG900_SerialNumber
        _reader.Antenna = CType(My.Settings.RG900_Antenna, RenleTro.RFID.ThingMagic.Antennas)
        _reader.TxPower = My.Settings.RG900_TxPower_dBm
        _reader.Open()

    End Sub

    ''' <summary>
    ''' The base handler runs first, then the close is vetoed whenever a mode is active. The message
    ''' names the running activity, tag initialization or tag reading, by appending its text to the
    ''' confirmation message.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        If _runMode <> RunModes.Idle Then
            Dim sMsg As String
            Dim sActivity As String = If(_runMode = RunModes.TagInitialization, RMT_TagInit, RMT_ReadTags)
            sMsg = MsgbConfirmAppClose & sActivity
            MessageBox.Show(sMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Select Case _runMode
                Case RunModes.Idle
                Case RunModes.TagInitialization
                    ModeTabs.SelectedTab = TagInitializationTab
                Case RunModes.ReadTags
                    ModeTabs.SelectedTab = ReadTagsTab
            End Select

            ' Cancel closing event
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The window state is saved before teardown. The null checks let closing proceed even if
    ''' loading stopped before the reader or host object was created.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        MyBase.OnClosed(e)
        SaveWindowState()

        If _reader IsNot Nothing Then
            _reader.Close(0)
        End If

        If _hostControl IsNot Nothing Then
            _hostControl.SetOutputs(False, False, False)
            RemoveHandler _hostControl.OnTagObservationSentToHost, AddressOf OnTagObservationSent
            RemoveHandler _hostControl.OnTagObservationStored, AddressOf OnTagObservationStored
            Dim bLogOutOnDisconnect As Boolean = _hostControl.Setting(SettingNames.LogOutOnDisconnect)

            RemoveHandler _hostControl.OnConnectionStatusChanged, AddressOf OnHostConnectionChanged
        End If

        UninitializeLogger(Me)
    End Sub
#End Region

#Region "Status Properties"
    ''' <summary>
    ''' Returns False when no reader object exists; otherwise it reports the reader's own
    ''' IsConnected.
    ''' </summary>
    Private ReadOnly Property IsReaderAvailable() As Boolean
        Get
            If _reader Is Nothing Then
                Return False
            End If
            Return _reader.IsConnected
        End Get
    End Property
#End Region

#Region "Top Level Controls"
    ''' <summary>
    ''' Cancelling Selecting keeps the user on the current tab for as long as a mode is running.
    ''' </summary>
    Private Sub OnModeTabSelecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ModeTabs.Selecting
        If _runMode <> RunModes.Idle Then
            ' Cancel any mode changes
            e.Cancel = True
        End If
    End Sub

    Private Sub OnModeTabSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles ModeTabs.Selected
        ' Entering initialization clears the previous item's input and unticks rewrite mode.
        If e.TabPage Is TagInitializationTab Then
            ' Clear item information
            SetText(ItemNumberTextBox, Nothing)
            SetLabel(DescriptionLabel, Nothing)
            SetText(QuantityTextBox, Nothing)
            SetChecked(TagRewriteModeCheckBox, False)
        End If
    End Sub

    ''' <summary>
    ''' Both branches leave _isRewriteMode matching the box's final checked state.
    ''' </summary>
    Private Sub OnTagRewriteModeCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TagRewriteModeCheckBox.CheckedChanged
        If IsChecked(TagRewriteModeCheckBox) Then
            ' A failed password check unticks the box, so rewrite mode is set only after the
            ' password is accepted.
            If Not CheckPassword(My.Settings.InstalledResourceCode) Then
                SetChecked(TagRewriteModeCheckBox, False)
            Else
                _isRewriteMode = True
            End If
        Else
            _isRewriteMode = False
        End If
    End Sub

    Private Sub OnTagInitStartStopClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TagInitStartStopButton.Click
        ' Nothing happens while the reader is unavailable; otherwise each click advances the
        ' current mode.
        If Not IsReaderAvailable Then Exit Sub

        ' From Idle a click starts initialization, and during initialization the same click stops
        ' it, passing True.
        Select Case _runMode
            Case RunModes.Idle
                StartTagInitialization()
            Case RunModes.TagInitialization
                StopTagInitialization(True)
            Case RunModes.ReadTags
                EnableControl(TagInitStartStopButton, True)
        End Select
    End Sub

    ''' <summary>
    ''' The guards run in order (reader present, initialization mode, not scanning), and each one
    ''' returns early.
    ''' </summary>
    Private Sub OnTagWritePollTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TagWritePollTimer.Tick
        If _reader Is Nothing Then
            Exit Sub
        End If

        ' The pending tag is written only in initialization mode, and only while no write is pending.
        If _runMode <> RunModes.TagInitialization Then
            Exit Sub
        End If

        If _isScanning Then
            Exit Sub
        End If

        ' Whatever the tag manager currently holds as its pending tag is handed to WritePendingTag
        ' on each qualifying tick.
        WritePendingTag(_tagManager.PendingTag)
    End Sub
#End Region

#Region "Validation"
    ''' <summary>
    ''' The description is cleared first so that no stale text survives a failed lookup. An empty
    ''' field fails at once. A whitespace-only entry passes the empty check but is trimmed to
    ''' nothing before the host lookup. On success the host fills the record and status, and the
    ''' record's description is shown.
    ''' </summary>
    Protected Function ValidateItemNum(ByVal Ctrl As System.Windows.Forms.Control) As Boolean
        SetLabel(DescriptionLabel, Nothing)
        If String.IsNullOrEmpty(Ctrl.Text) Then
            Return False
        End If

        Dim sItemNum As String = Trim(Ctrl.Text)
        Dim bytStatus As Byte
        Dim recItem As RFIDItemBaseRecord = Nothing
        ' A status that the host call does not change stays 0 and is rejected below, even when a
        ' record was returned.
        bytStatus = 0
        If Regex.IsMatch(sItemNum, "") Then
            Dim bFound As Boolean = False
            Dim dtLastRead As Date = Date.MinValue
            If _hostControl.GetItemRecord(sItemNum, recItem, bytStatus, bFound, dtLastRead) Then
                SetLabel(DescriptionLabel, recItem.Description)
                If bytStatus = 0 Then
                    MessageBox.Show("", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                ' Only a nonzero status reaches SetItemStatus, and only after the host lookup
                ' succeeded.
                _tagManager.SetItemStatus(bytStatus)
                Return True
            End If
            Return False
        End If
        Return False
    End Function

    ''' <summary>
    ''' The changed control and its isValid value are ignored. The button state is recomputed from
    ''' the reader's connection and from FormIsValid over every registered control.
    ''' </summary>
    Private Sub OnControlValidated(ByVal ctrl As System.Windows.Forms.Control, ByVal isValid As Boolean)
        EnableControl(TagInitStartStopButton, IsReaderAvailable AndAlso FormIsValid(_formValidator))
    End Sub
#End Region
End Class
