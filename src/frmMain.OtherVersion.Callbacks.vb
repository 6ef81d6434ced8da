' Handles events from the RFID reader control and the shift manager, and keeps the form's status
' bar, tag details, tag list and write handling up to date. Each callback checks InvokeRequired
' and, if it is off the UI thread, posts itself back through BeginInvoke with the same arguments;
' the posted call then takes the UI branch. Failures inside a callback are logged, not rethrown.
' The callbacks share _isBusy and _runMode, which decide whether a write result is handled.
' AddTagsToList wraps its list updates between WorkingPendingControl and PendingCompleted.
Imports NorthernApex
Imports NorthernApex.CabineTRACK.AWC
Imports NorthernApex.Windows.Forms
Imports NorthernApex.RFID.ThingMagic.C1G2
Imports NorthernApex.RFID.ThingMagic

Partial Public Class frmMain
    Inherits Form

#Region "Declarations"
#Region "Enums"
    ''' <summary>
    ''' Identifies the mode in which the application is running as a whole.
    ''' </summary>
    Private Enum RunModes
        DetermineMode
        Print
        ''' <summary>
        ''' Only in Run mode does OnTagWriteResponse pass write records on to HandleWriteResult.
        ''' </summary>
        Run
    End Enum
#End Region

#Region "Variables"
#End Region
#End Region

#Region "Methods"
    ''' <summary>
    ''' Fills the EPC status label from a resource format string, using the current shift number and
    ''' label output. OnShiftChanged calls it on every shift change.
    ''' </summary>
    Private Sub RefreshStatusBar()
        Dim statusLabel As ToolStripStatusLabel = statusEPC
        statusLabel.Text = String.Format(My.Resources.frmMain_EPCStatusText, _shiftManager.ShiftNumber.ToString(), _shiftManager.LabelOutput)
    End Sub

    ''' <summary>
    ''' Asks the tag manager for a new card and shows its text. If no card comes back, it shows the
    ''' not-initialized message instead. If the call throws, the exception message is shown in red.
    ''' </summary>
    Private Sub ReadCurrentTag()
        Dim tagRead As Boolean = False
        Try
            Dim currentCardInfo As IAWCTag = _tagManager.GetNewCard()

            If currentCardInfo IsNot Nothing Then
                Dim snapshot As String = currentCardInfo.ToString()
                If _isShiftChecked Then
                    ' Each CRLF becomes CRLF, marker, CRLF. For example, "A" CRLF "B" turns into
                    ' three lines with the marker in the middle. Text without a CRLF is left
                    ' unchanged.
                    snapshot = snapshot.Replace(vbCrLf, vbCrLf & "****** INTENTIONAL FAILURE ******" & vbCrLf)
                End If
                txtTagInfo.Text = snapshot
                tagRead = True
                lblTagMessage.Text = Nothing
            Else
                lblTagMessage.Text = My.Resources.frmMain_AWCCardNotInitialized
            End If
            ' This line is reached only when nothing threw, so it resets any red colour left by an
            ' earlier failure.
            lblTagMessage.ForeColor = SystemColors.ControlText
        Catch ex As Exception
            lblTagMessage.Text = ex.Message
            lblTagMessage.ForeColor = Color.Red
        End Try

        ' The label takes one of three forms. If the current count is zero or less, only the
        ' previous count is shown. If previous is 3 and current is 5, both counts are shown with
        ' their difference, "(3, 5, 2 more)". If previous is 5 and current is 3, it shows "5/3".
        If _currentReadCount > 0 Then
            If _previousReadCount < _currentReadCount Then
                lblReadCount.Text = String.Format("Connected to more times, use more more blanks than prescribed ({0}, {1}, {2} more)", _previousReadCount, _currentReadCount, _currentReadCount - _previousReadCount)
            Else
                lblReadCount.Text = String.Format("Connected to {0}/{1} more times", _previousReadCount, _currentReadCount)
            End If
        Else
            lblReadCount.Text = String.Format("Connected to {0} more times", _previousReadCount)
        End If
        ' The box ends up checked only when a card was returned and shown without an exception.
        checkAutoUpdate.Checked = tagRead
    End Sub
#End Region

#Region "Callbacks"
    Private Sub OnShiftChanged(shift As ShiftManager)
        Try
            If InvokeRequired Then
                Dim cb As New ShiftManager.OnShiftChangeDelegate(AddressOf OnShiftChanged)
                Dim args(0) As Object
                args(0) = shift
                ' BeginInvoke returns without waiting, so the UI update runs later on the UI
                ' thread.
                BeginInvoke(cb, args)
            Else
                RefreshStatusBar()
                ' The tag is read again only when the settings panel passes validation.
                If _formValidator.IsValid(pnlSettings) Then
                    ReadCurrentTag()
                End If
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Error, "Shift change failed: {0}", ex.Message)
        End Try
    End Sub

    Private Sub OnConnectionStatusChanged(connected As Boolean)
        Try
            If InvokeRequired Then
                Dim cb As New M5eControl.ConnectionStatusChangedDelegate(AddressOf OnConnectionStatusChanged)
                Dim args(0) As Object
                args(0) = connected
                BeginInvoke(cb, args)
            Else
                UpdateStatusBar()
                UpdateControlStates()
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Error, "Connection status change failed: {0}", ex.Message)
        End Try
    End Sub

    Private Sub OnControlStatusChanged(reader As M5eControl, state As M5eControl.CtrlState)
        Try
            If InvokeRequired Then
                Dim cb As New M5eControl.StatusChangeDelegate(AddressOf OnControlStatusChanged)
                Dim args(1) As Object
                args(0) = reader
                args(1) = state
                BeginInvoke(cb, args)
            Else
                ' If the reader stops while a write is still busy, this is treated as a write
                ' mismatch failure. OnIdle runs afterwards in either case.
                If _isBusy And state = M5eControl.CtrlState.Stopped Then
                    HandleWriteResult(New WriteTagRecord(My.Resources.frmMain_AWCTagCarFailureToWrite, WriteTagRecord.TagError.WriteMisMatch))
                End If
                OnIdle()
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Error, "Reader status change failed: {0}", ex.Message)
        End Try
    End Sub

    Private Sub OnReaderInformationChanged(reader As M5eControl, information As ReaderInformation)
        Try
            If InvokeRequired Then
                Dim cb As New M5eControl.ReaderInformationChangeDelegate(AddressOf OnReaderInformationChanged)
                Dim args(1) As Object
                args(0) = reader
                args(1) = information
                BeginInvoke(cb, args)
            Else
                ' Reader information updates are ignored once they reach the UI thread.
                Return 'Do nothing for this event.
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Error, "Reader information change failed: {0}", ex.Message)
        End Try
    End Sub

    Private Sub OnRfidTagsRead(reader As M5eControl, tags As List(Of RFIDTag))
        Try
            If InvokeRequired Then
                Dim cb As New M5eControl.RFIDTagsReadDelegate(AddressOf OnRfidTagsRead)
                Dim args(1) As Object
                args(0) = reader
                args(1) = tags
                BeginInvoke(cb, args)
            Else
                AddTagsToList(tags)
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Error, "Reading tags failed: {0}", ex.Message)
        End Try
    End Sub

    Private Sub OnTagWriteResponse(sender As Object, record As WriteTagRecord)
        Try
            If InvokeRequired Then
                Dim cb As New M5eControl.TagWriteResponseDelegate(AddressOf OnTagWriteResponse)
                Dim args(1) As Object
                args(0) = sender
                args(1) = record
                BeginInvoke(cb, args)
            Else
                ' A write response is dropped if the mode is not Run or if no write is busy.
                Select Case _runMode
                    Case RunModes.Run
                        If _isBusy Then
                            HandleWriteResult(record)
                        End If
                End Select
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Error, "Tag write response failed: {0}", ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Each tag is matched to a list row by its EPC string, which is also the row's Name. A known
    ''' EPC gets its count column raised by one, for example "4" to "5". An unknown EPC gets a new
    ''' row at the top with count 1.
    ''' </summary>
    Private Sub AddTagsToList(tags As List(Of RFIDTag))
        WorkingPendingControl()
        For Each currentTag As RFIDTag In tags
            Dim epc As String = currentTag.EPCData.ToString()
            Dim lvi As ListViewItem() = lvTags.Items.Find(epc, True)
            If lvi IsNot Nothing Then
                If lvi.Length > 0 Then
                    Dim item As ListViewItem = lvi(0)
                    ' This column only ever holds integer text written by this method, so CInt can
                    ' parse it.
                    Dim value As Integer = CInt(item.SubItems(2).Text)
                    item.SubItems(2).Text = (value + 1).ToString()
                    item.BackColor = Color.LightGreen
                    ' The Tag holds the time this EPC was last seen.
                    item.Tag = DateTime.Now
                    Continue For
                End If
            End If
            ' The description stays empty unless the EPC data is an IAWCTag whose item code
            ' TryGetItem can resolve.
            Dim card As IAWCTag = TryCast(currentTag.EPCData, IAWCTag)
            Dim descrip As String = ""
            Dim descripItem As ItemRecord = Nothing
            If card IsNot Nothing Then
                If TryGetItem(card.ItemCode, descripItem) Then
                    descrip = descripItem.Description
                End If
            End If
            Dim lviWalkIn As ListViewItem = New ListViewItem(New String() {epc, descrip, (1).ToString()})
            lviWalkIn.Name = epc
            lviWalkIn.BackColor = Color.LightGreen
            lviWalkIn.Tag = DateTime.Now
            lviWalkIn.Selected = True
            lvTags.Items.Insert(0, lviWalkIn)
            ' This counts distinct EPCs added to the list; repeat reads of the same EPC do not
            ' change it.
            _listItemCount += 1
            lblItemCount.Text = _listItemCount.ToString()
        Next
        PendingCompleted()
    End Sub
End Class
