' Reacts to events from the shift manager, the host connection and the RFID reader, and builds tag
' observations to send to the host. Each handler may be raised on a background thread. In that
' case it re-posts itself to the UI thread through BeginInvoke with the same arguments, and then
' refreshes labels and control states. Errors are written to the logger and not rethrown. Reader
' status and write results reach HandleTagRecord only while _isScanning is set, which ties this
' code to the scanning state kept elsewhere in the form.
Option Explicit On
Option Strict On
Imports RenleTro.CabineTRACK.Lordezo
Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.Windows.Forms
Imports RenleTro.Logger
Imports RenleTro.RFID.ThingMagic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"

    'validator to ensure form elements have valid data

#End Region

#Region "Objects"
    ''' <summary>
    ''' Every handler's catch block writes through this field, so it has to be set before any
    ''' handler is wired up; if it is Nothing, the catch itself throws.
    ''' </summary>
    Private logger As RenleTro.Logger

#End Region

    ''' <summary>
    ''' Stamps the observation with local time and with station, reader and antenna values from
    ''' settings, lets the providers add tag-specific data, and then passes it to _hostControl for
    ''' logging.
    ''' </summary>
    Private Sub SendObservation(ByVal tag As CALVENEX96, ByVal obsType As TagObservation.ObservationType)
        Dim observation As New TagObservation
        observation.Timestamp = Date.Now
        observation.StationName = My.Settings.StationName
        observation.Location = Nothing
        observation.LocationCode = Nothing
        observation.ObsType = obsType
        observation.ReaderId = My.Settings.CALVENEX96_StationId
        observation.Antenna = My.Settings.RG900_Antenna
        providers.AddTagData(observation, tag)
        ' These assignments run after AddTagData, so DefectCode, UserId and Comment end up with
        ' these values whatever the providers set.
        observation.DefectCode = Nothing
        observation.UserId = Nothing
        observation.Comment = _comment
        ' Any nonzero ViewOnlyMode, such as 1 or -1, marks the observation as provider-based
        ' scrap.
        observation.ProviderBasedScrap = My.Settings.ViewOnlyMode <> 0
        _hostControl.LogTagObservation(observation)
    End Sub 'SendObservation

    Private Sub UpdateShiftStatus()
        ' For example, ReadCount 12 and ShiftId 3 give "Items Processed: 12   Shift: 3".
        CurrentShiftLabel.Text = String.Format("Items Processed: {0}   Shift: {1}", _
            _shiftManager.ReadCount.ToString(), _shiftManager.ShiftId)
    End Sub 'UpdateShiftStatus

    ''' <summary>
    ''' Shows the next unknown tag, clears or reports an error, updates the count label and sets the
    ''' write button, in that order.
    ''' </summary>
    Private Sub RefreshTagDisplay()

        ' Computed before the Try so the write tag button below still gets a value when reading the
        ' current tag throws.
        Dim [readOnly] As Boolean = My.Settings.ViewOnlyMode <> 0
        Try
            Dim curTag As CALVENEX96 = _tagManager.CurUnknownTag

            If curTag IsNot Nothing Then
                Dim strEPC As String = Encode112Hex(curTag)
                ' In rewrite mode the reader's ID is appended as 16 uppercase hex digits,
                ' zero-padded, e.g. 255 becomes 00000000000000FF.
                If _isRewriteMode Then strEPC = strEPC + " * Reader $" & curTag.ID.ID.ToString("X16")
                NextTagIdValueLabel.Text = strEPC
                [readOnly] = My.Settings.ViewOnlyMode <> 0
            Else
                NextTagIdValueLabel.Text = "No Tag ID"
            End If
            ' A successful read clears any earlier error text and restores the normal background;
            ' the catch below shows the error in red instead.
            MessageValueLabel.Text = Nothing
            MessageValueLabel.BackColor = SystemColors.Control
        Catch ex As Exception
            MessageValueLabel.Text = ex.Message
            MessageValueLabel.BackColor = Color.Red
        End Try

        ' With _tagCount 10 and _currentCount 7 the label reads "Count: 7 of 10 (3 remaining)"; at
        ' 10 or more it reads "Count: 10 of 10". A _tagCount of zero or less drops the target,
        ' giving "Count: 7".
        If _tagCount > 0 Then
            If _currentCount < _tagCount Then
                CountStatusLabel.Text = String.Format("Count: {0} of {1} ({2} remaining)", _currentCount, _tagCount, _tagCount - _currentCount)
            Else
                CountStatusLabel.Text = String.Format("Count: {0} of {1}", _currentCount, _tagCount)
            End If
        Else
            CountStatusLabel.Text = String.Format("Count: {0}", _currentCount)
        End If
        ' The write tag button is enabled only in read-only mode.
        WriteTagButton.Enabled = [readOnly]

    End Sub 'RefreshTagDisplay

#Region "Events"

    Private Sub OnShiftChanged(ByVal manager As ShiftManager)

        Try
            ' Update info labels
            If InvokeRequired Then
                ' BeginInvoke posts without waiting, so the raising thread returns at once, and
                ' the posted call comes back in with InvokeRequired False.
                BeginInvoke(New ShiftManager.OnShiftChangeDelegate(AddressOf OnShiftChanged), manager)
            Else
                UpdateShiftStatus()
                ' The tag display is refreshed only when the item number box passes validation;
                ' the shift label is updated in either case.
                If _formValidator.ValidateForm(ItemNumberTextBox) Then
                    RefreshTagDisplay()
                End If
            End If
        Catch ex As Exception
            logger.Log(LogLevel.Error, "Cannot update the display in ShiftChange: {0}", ex.Message)
        End Try

    End Sub 'OnShiftChanged

    ''' <summary>
    ''' Event handler for tracking the connection status of the Host Control connection to the PrimeWatch
    ''' Service
    ''' </summary>
    ''' <param name="sender">The sender of the event</param>
    ''' <param name="connected">a boolean value inidicating the connection status.  True = Connection is
    ''' connected properly. False = Connection is Disconnected</param>
    ''' <remarks></remarks>
    Private Sub OnHostConnectionChanged(ByVal sender As HostControl, ByVal connected As Boolean)
        ' Connection changes and sent or stored observations all end in RefreshHostStatus, so each
        ' of them redraws the whole host status.
        Try
            If InvokeRequired Then
                BeginInvoke(New HostControl.ConnectionStatusChangedDelegate( _
                                                                AddressOf OnHostConnectionChanged), sender, connected)
            Else
                RefreshHostStatus()
            End If
        Catch ex As Exception
            ' This handler and the two observation handlers log the whole exception, while the
            ' reader and shift handlers log only its message.
            logger.Log(LogLevel.Error, "WebService Update Error: {0}", ex)
        End Try
    End Sub 'OnHostConnectionChanged

    Private Sub OnTagObservationSent(ByVal sender As HostControl, ByVal observationId As Integer)
        Try
            If InvokeRequired Then
                BeginInvoke(New HostControl.TagObservationSentDelegate(AddressOf OnTagObservationSent), sender, _
                            observationId)
            Else
                RefreshHostStatus()
            End If
        Catch ex As Exception
            logger.Log(LogLevel.Error, "WebService Status Error: {0}", ex)
        End Try
    End Sub 'OnTagObservationSent

    Private Sub OnTagObservationStored(ByVal sender As HostControl, ByVal observationId As Integer)
        Try
            If InvokeRequired Then
                BeginInvoke(New HostControl.TagObservationStoredDelegate(AddressOf OnTagObservationStored), _
                            sender, observationId)
            Else
                RefreshHostStatus()
            End If
        Catch ex As Exception
            logger.Log(LogLevel.Error, "WebService Stored Status Error: {0}", ex)
        End Try
    End Sub 'OnTagObservationStored

    ''' <summary>
    ''' The reader's connection delegate carries only the flag, with no sender.
    ''' </summary>
    Private Sub OnReaderConnectionChanged(ByVal connected As Boolean)
        Try
            If InvokeRequired Then
                BeginInvoke(New M5eControl.ConnectionStatusChangedDelegate( _
                                            AddressOf OnReaderConnectionChanged), _
                            connected)
            Else
                ' After a connect or disconnect, the reader info is refreshed first, then control
                ' states, then the host settings are applied.
                RefreshReaderInfo()
                UpdateControlStates()
                ApplyHostSettings()
            End If
        Catch ex As Exception
            logger.Log(LogLevel.Error, "Cannot read data in ConnectionStatusChanged: {0}", ex.Message)
        End Try
    End Sub 'OnReaderConnectionChanged

    Private Sub OnReaderStatusChanged(ByVal msg As M5eControl, ByVal val As M5eControl.CtrlState)
        Try
            If InvokeRequired Then
                BeginInvoke(New M5eControl.StatusChangeDelegate(AddressOf OnReaderStatusChanged), msg, val)
            Else
                ' While scanning, the reader returning to IDLE is handled like a write that
                ' finished with an empty tag and no error.
                If _isScanning = True And (val = M5eControl.CtrlState.IDLE) Then
                    HandleTagRecord(New WriteTagRecord("", WriteTagRecord.TagError.NoTagError))
                End If
                ' Runs on every status change, after any synthetic record above has been handled.
                CheckControlState()
            End If
        Catch ex As Exception
            logger.Log(LogLevel.Error, "Cannot read data in StatusChanged: {0}", ex.Message)
        End Try
    End Sub 'OnReaderStatusChanged

    Private Sub OnReaderInformationChanged(ByVal sender As M5eControl, ByVal rInfo As ReaderInformation)
        Try
            If InvokeRequired Then
                BeginInvoke(New M5eControl.ReaderInformationChangeDelegate( _
                                            AddressOf OnReaderInformationChanged), _
                            sender, rInfo)
            End If
        Catch ex As Exception
            logger.Log(LogLevel.Error, "Cannot read data in ReaderInformationChange: {0}", ex.Message)
        End Try
    End Sub 'OnReaderInformationChanged

    ''' <summary>
    ''' The list reference itself is posted to the UI thread, not a copy of it.
    ''' </summary>
    Private Sub OnRfidTagsRead(ByVal sender As M5eControl, ByVal tagList As List(Of RenleTro.RFID.ThingMagic.C1G2.RFIDTag))
        Try
            If InvokeRequired Then
                BeginInvoke(New M5eControl.RFIDTagsReadDelegate(AddressOf OnRfidTagsRead), sender, tagList)
            Else
                ' The tags are added only on the UI thread, after marshalling.
                AddTagsToList(tagList)
            End If
        Catch ex As Exception
            logger.Log(LogLevel.Error, "Cannot read data in TagsRead: {0}", ex.Message)
        End Try
    End Sub 'OnRfidTagsRead

#End Region

    ''' <summary>
    ''' Receives the reader's result for a tag write and marshals it to the UI thread like the other
    ''' handlers, though its sender is typed as Object.
    ''' </summary>
    Private Sub OnTagWriteResponse(ByVal sender As Object, ByVal e As WriteTagRecord)
        Try
            If InvokeRequired Then
                BeginInvoke(New M5eControl.TagWriteResponseDelegate(AddressOf OnTagWriteResponse), sender, e)
            Else
                ' Write results are handled only in tag initialization mode while scanning. In every
                ' other case they are dropped.
                Select Case _runMode
                    Case RunModes.TagInitialization
                        If _isScanning = True Then
                            HandleTagRecord(e)
                        End If

                End Select
            End If
        Catch ex As Exception
            ' A failure inside HandleTagRecord is caught here and logged, so it does not reach the
            ' reader's calling thread.
            logger.Log(LogLevel.Error, "Cannot handle the tag in TagWriteResponse: {0}", ex.Message)
        End Try
    End Sub 'OnTagWriteResponse

End Class
