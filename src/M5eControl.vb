' Drives an RFID reader from a worker thread. Public calls only set fields or enqueue CtrlEvent
' items. ThreadMain, the ThreadManager override, connects the reader and drains the queue through
' ThreadProcessEvent. It then waits on the quit event, the queue and two manual-reset events.
' While the write event is set, each wake-up runs one WriteNewTag pass; while the poll event is
' set, each wake-up runs ReadGen2Tag and raises RFIDTagsRead. Power, antenna and Gen2 properties
' reach the reader only when connecting or when a read or write starts, and a one-shot timer armed
' by each start faults the control unless a stop comes first.
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.RFID.EPCglobal.TDS
Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.FTDI

''' <summary>
''' Events raised by ThreadMain and the methods it calls run on the worker thread, not on the thread
''' that called StartReadTag or StartWriteTag, and each handler holds up the worker until it
''' returns.
''' </summary>
Public Class M5eControl
    Inherits RenleTro.Threading.ThreadManager


    '******************************************************************************************
    ' CONSTRUCTOR
    '
    '******************************************************************************************
    Public Sub New()
        ' VB runs the field initializers, including mMercuryComm, mWriteTagMgr and the
        ' process-timeout timer, right after this call and before the statements below.
        MyBase.New()

        ' Both connect helpers try these rates in this order and keep the first that answers, so a
        ' reader at 115200 connects on the first try while one at 57600 connects only after six
        ' failed attempts; ConnectReader then moves any other rate back to 115200.
        Me.BaudRateList = New List(Of Integer)(New Integer() {115200, 38400, _
                                                              9600, 2400, _
                                                              1200, 19200, _
                                                              57600})
        ' ThreadMain puts the queue itself at index 1 of its WaitAny array, so the queue type is a
        ' WaitHandle; the queue is drained in full at the top of each connected pass before the
        ' thread waits again.
        mEventQueue = New RenleTro.Utility.BlockingQueue(Of CtrlEvent)(100)
        ' StopReadTagWithWait and StopWriteTagWithWait reset these before queuing their stop, so
        ' only a stop that the thread processes after that releases the wait.
        mReadTagStopped = New System.Threading.AutoResetEvent(True)
        mWriteTagStopped = New System.Threading.AutoResetEvent(True)
        ' Manual-reset, so once set they stay signalled and WaitAny returns at once on every pass;
        ' reads or writes repeat back to back until a stop, a timeout or WriteTagProcessFeedback
        ' resets them. Both start unset, so a fresh connection only waits on quit, the queue and
        ' the wake-up timeout.
        mPollReaderEvent = New System.Threading.ManualResetEvent(False)
        mWriteTagEvent = New System.Threading.ManualResetEvent(False)
    End Sub


    '******************************************************************************************
    ' PUBLIC API
    '
    '******************************************************************************************
#Region "PUBLIC API"
    '------------------------------------------------------------
    ' EVENTS
    '------------------------------------------------------------
    Public Delegate Sub ConnectionStatusChangedDelegate(ByVal IsConnected As Boolean)
    ''' <summary>
    ''' TagRec is a record from mWriteTagMgr, or a new one for multiple or swapped tags, whose
    ''' Status, ErrorCode and ErrorString describe how the write ended.
    ''' </summary>
    Public Delegate Sub TagWriteResponseDelegate(ByVal sender As Object, _
                                                 ByVal TagRec As WriteTagRecord)
    ''' <summary>
    ''' TagList may be empty: ReadGen2Tag raises this after every poll, including when no tags were
    ''' found, a reader call failed or an exception was caught.
    ''' </summary>
    Public Delegate Sub RFIDTagsReadDelegate(ByVal sender As M5eControl, _
                                             ByVal TagList As List(Of C1G2.RFIDTag))
    ''' <summary>
    ''' Raised from SetState only when the new state differs from the current one.
    ''' </summary>
    Public Delegate Sub StatusChangeDelegate(ByVal sender As M5eControl, _
                                             ByVal Status As CtrlState)
    ''' <summary>
    ''' Raised after ProcessTimeout has already stopped reading and writing and set the state to
    ''' Faulted, so handlers see Faulted.
    ''' </summary>
    Public Delegate Sub RFIDProcessTimeoutDelegate(ByVal sender As M5eControl)
    ''' <summary>
    ''' Raised with the reader's information after each successful connect and configuration, and
    ''' after a successful refresh in ProcessReaderInformationChange.
    ''' </summary>
    Public Delegate Sub ReaderInformationChangeDelegate(ByVal sender As M5eControl, _
                                                        ByVal ReaderInfo As ReaderInformation)


    '----------------------------------------------------------------------------------
    ' Indicates that the state of the connection to a reader has been changed.
    '----------------------------------------------------------------------------------
    Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate


    '----------------------------------------------------------------------------------
    ' Occurs when a record is read that represents the attempt at writing a new tag
    '----------------------------------------------------------------------------------
    Public Event TagWriteResponse As TagWriteResponseDelegate


    '----------------------------------------------------------------------------------
    ' Occurs when a read tag is detected
    '----------------------------------------------------------------------------------
    Public Event RFIDTagsRead As RFIDTagsReadDelegate


    '----------------------------------------------------------------------------------
    ' Indicates that the state of the RFID system has changed.
    '----------------------------------------------------------------------------------
    Public Event StatusChange As StatusChangeDelegate


    '----------------------------------------------------------------------------------
    ' This event is raised when a read or write operation times out.
    '----------------------------------------------------------------------------------
    Public Event RFIDProcessTimeout As RFIDProcessTimeoutDelegate


    '----------------------------------------------------------------------------------
    ' Occurs when the current reader control information changes.
    '----------------------------------------------------------------------------------
    Public Event ReaderInformationChange As ReaderInformationChangeDelegate


    '------------------------------------------------------------
    ' PROPERTIES
    '------------------------------------------------------------

    '--------------------------------------------------------------------------
    ' Sets the COM port for the device to connect to.
    '--------------------------------------------------------------------------
    Public Property ComPort() As String
        Get
            Return Me.mComPort

        End Get
        Set(ByVal value As String)
            Me.mComPort = value
            ' Clearing the serial number makes ConnectReader, which prefers a non-empty serial
            ' number, use this port on its next connection; an open connection is not changed by
            ' setting the property.
            Me.mSerialNumber = Nothing
        End Set
    End Property


    '--------------------------------------------------------------------------
    ' Sets the serial number of the device to connect to.
    '--------------------------------------------------------------------------
    Public Property SerialNumber() As String
        Get
            Return Me.mSerialNumber

        End Get
        Set(ByVal value As String)
            Me.mSerialNumber = value
            ' Clearing the port keeps the two ways of finding the reader exclusive; if both end up
            ' Nothing or empty, ConnectReader faults with its not-set message and retries about
            ' once a second.
            Me.mComPort = Nothing

        End Set
    End Property


    '--------------------------------------------------------------------------
    ' Gets whether a connection to the RFID reader is currently active
    '--------------------------------------------------------------------------
    Public ReadOnly Property IsConnected() As Boolean
        Get
            If Not Me.mMercuryComm Is Nothing Then
                ' ThreadMain uses this to choose between serving events and reconnecting, so as
                ' soon as isConnected reports false the next loop pass goes into ConnectReader.
                Return Me.mMercuryComm.isConnected

            Else
                Return False

            End If
        End Get
    End Property


    '--------------------------------------------------------------------------
    ' Indicates whether the current RFID control state is Idle
    '--------------------------------------------------------------------------
    Public ReadOnly Property IsIdle() As Boolean
        Get
            ' Set False by a read or write start and by ProcessTimeout; set True by ReadTagStop,
            ' by a write stop when no read is polling, and by each successful connect.
            Return Me.mIsIdle
        End Get
    End Property


    '--------------------------------------------------------------------------
    ' Provides for the accessing of this reader's TxPower in dBm
    '--------------------------------------------------------------------------
    Public Const MinTxPower_dBm As Double = 10.0
    Public Const MaxTxPower_dBm As Double = 23.0
    Public Property TxPower() As Double
        Get
            Return Me.mTxPower_dBm
        End Get
        Set(ByVal value As Double)
            ' Out-of-range values are clamped, not rejected: 25.0 stores 23.0 and 5.0 stores 10.0.
            ' The reader gets the new value only at the next connect or read/write start, sent in
            ' hundredths, so 15.5 goes out as 1550.
            If value < MinTxPower_dBm Then
                value = MinTxPower_dBm
            ElseIf value > MaxTxPower_dBm Then
                value = MaxTxPower_dBm
            End If
            Me.mTxPower_dBm = value
        End Set
    End Property


    '--------------------------------------------------------------------------
    ' Gets or sets which antenna is to be used for RFID processing
    '--------------------------------------------------------------------------
    Public Property Antenna() As Antennas
        Get
            Return Me.mAntenna
        End Get
        Set(ByVal value As Antennas)
            Me.mAntenna = value
        End Set
    End Property


    '--------------------------------------------------------------------------
    ' Gets or sets the Gen2 protocol's Session value to be used
    '--------------------------------------------------------------------------
    Public Property Gen2Session() As C1G2.Session
        Get
            Return Me.mGen2Session
        End Get
        Set(ByVal value As C1G2.Session)
            Me.mGen2Session = value
        End Set
    End Property


    '--------------------------------------------------------------------------
    ' Gets or sets the Gen2 protocol's Target value to be used
    '--------------------------------------------------------------------------
    Public Property Gen2Target() As C1G2.Target
        Get
            Return Me.mGen2Target
        End Get
        Set(ByVal value As C1G2.Target)
            Me.mGen2Target = value
        End Set
    End Property


    '--------------------------------------------------------------------------
    ' Gets or sets the Gen2 protocol's StartingQ value to be used
    '--------------------------------------------------------------------------
    Public Property Gen2StartingQ() As Byte
        Get
            Return Me.mGen2StartingQ
        End Get
        Set(ByVal value As Byte)
            ' Values above 15 are dropped without error and the previous Q stays, so setting 20 on
            ' a new control leaves the default 7.
            If value >= 0 AndAlso value <= 15 Then
                Me.mGen2StartingQ = value
            End If
        End Set
    End Property


    ' -------------------------------------------------------------------------
    ' Name: Name 
    ' Desc: Provides a name for this thread
    '--------------------------------------------------------------------------
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "M5e Control"
        End Get
    End Property


    '------------------------------------------------------------
    ' METHODS
    '------------------------------------------------------------

    '----------------------------------------------------------------------------------
    ' Starts reading tags
    '----------------------------------------------------------------------------------
    Public Sub StartReadTag(ByVal TimeOut_ms As Integer)
        ' The timeout is shared with writes and is read only when the worker handles the start
        ' event, so a second Start call before that replaces it. The timer is armed once per start
        ' and not restarted by each read, so it bounds the whole read session: StartReadTag(3000)
        ' with no StopReadTag within about 3 s ends in ProcessTimeout and Faulted.
        mProcessTimeOut_ms = TimeOut_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReadTagStart))
    End Sub

    '----------------------------------------------------------------------------------
    ' Stops reading tags and waits for the reading to stop
    '----------------------------------------------------------------------------------
    Public Function StopReadTagWithWait(Optional ByVal Timeout_ms As Integer = 1500) As Boolean
        Dim Stopped As Boolean = False

        mReadTagStopped.Reset()
        StopReadTag()
        ' The wait times out when the worker is busy longer than Timeout_ms or is disconnected,
        ' since ThreadMain drains the queue only while IsConnected is true; the stop stays queued
        ' and runs later. Called from a handler of this class's events, which runs on the worker,
        ' it always times out because the worker can't handle the stop until the handler returns.
        If mReadTagStopped.WaitOne(Timeout_ms, False) Then
            Stopped = True
        Else
            RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Urgent, _
                                           "M5e Control: timed out waiting for tag reading to stop.")
        End If
        Return Stopped

    End Function

    '----------------------------------------------------------------------------------
    ' Stops reading tags
    '----------------------------------------------------------------------------------
    Public Sub StopReadTag()
        ' Only queues the stop; a read pass already under way finishes and raises RFIDTagsRead
        ' before the stop is handled.
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReadTagStop))
    End Sub

    '----------------------------------------------------------------------------------
    ' Clears the records of the tags written so far
    '----------------------------------------------------------------------------------
    Public Sub ClearWriteTagBuffer()
        ' A new manager forgets every tag's status, so a tag already written or verified is
        ' treated as new on the next WriteNewTag pass and goes through HandleTagWriteNewTag again.
        ' Clearing the pending TID stops the next pass from reporting the tag in the field as a
        ' replacement.
        mPendingTagWrite = Nothing
        mWriteTagMgr = New WriteTagManager
    End Sub

    '----------------------------------------------------------------------------------
    ' Starts writing a new tag
    '----------------------------------------------------------------------------------
    Public Sub StartWriteTag(ByVal TimeOut_ms As Integer, ByVal NewTag As EPCEncoding)
        ' NewTag must be a CALVENEX96 for a write to go through, because HandleTagWriteNewTag and
        ' the Written case of WriteNewTag cast the target with DirectCast. The timer armed from
        ' this timeout bounds the whole write, from first read to verified result.
        mProcessTimeOut_ms = TimeOut_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.WriteTagStart, NewTag))
    End Sub

    '----------------------------------------------------------------------------------
    ' Starts rewriting an existing tag
    '----------------------------------------------------------------------------------
    Public Sub StartReWriteTag(ByVal TimeOut_ms As Integer, ByVal NewTag As EPCEncoding)
        ' Differs from StartWriteTag only in the event id, which sets mTagRewrite. The write is
        ' then accepted only on a tag that already decodes as CALVENEX96, and that tag's six
        ' identity fields are kept.
        mProcessTimeOut_ms = TimeOut_ms
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ReWriteTagStart, NewTag))
    End Sub

    '----------------------------------------------------------------------------------
    ' Stops writing tags and waits for the writing to stop
    '----------------------------------------------------------------------------------
    Public Function StopWriteTagWithWait(Optional ByVal Timeout_ms As Integer = 1500) As Boolean
        Dim Stopped As Boolean = False

        mWriteTagStopped.Reset()
        StopWriteTag()
        ' Same contract as StopReadTagWithWait. Handling the write stop takes at least ThreadSleep
        ' (250 ms) when no read is polling, because the stop handler waits on the poll event that
        ' long.
        If mWriteTagStopped.WaitOne(Timeout_ms, False) Then
            Stopped = True
        Else
            RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Urgent, _
                                           "M5e Control: timed out waiting for tag writing to stop.")
        End If
        Return Stopped

    End Function

    '----------------------------------------------------------------------------------
    ' Stops writing tags
    '----------------------------------------------------------------------------------
    Public Sub StopWriteTag()
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.WriteTagStop))
    End Sub
#End Region


    '******************************************************************************************
    ' EVENT CLASSES
    '
    '******************************************************************************************
#Region "EVENT CLASSES"

    '----------------------------------------------------------------------------------
    ' Enumerates the allowable states for this Control
    ' Faulted: Unable to recover from this state without user intervention
    '----------------------------------------------------------------------------------
    Public Enum CtrlState

        Idle
        Initializing
        ReadingTag
        WritingTag
        Gen2Inventory
        Gen2AutoInventory
        GetReaderStatus
        Gen2WriteEPC
        ''' <summary>
        ''' Set only after ThreadMain has left its loop and disconnected.
        ''' </summary>
        Stopped
        ''' <summary>
        ''' Entered on ProcessTimeout, a failed connect, a failed temperature check, reader errors
        ''' and exceptions in ThreadMain. The loop keeps running, and a later read or write stop,
        ''' WriteTagProcessFeedback or reconnect moves the state on.
        ''' </summary>
        Faulted

    End Enum


    '----------------------------------------------------------------------------------
    ' Event members and data for the Control
    '----------------------------------------------------------------------------------
    Public Class CtrlEvent

        '******************************************************************************************
        ' PUBLIC MEMBERS
        '
        '******************************************************************************************
        Public EventId As CtrlEventId
        ''' <summary>
        ''' ThreadProcessEvent casts Data according to EventId: EPCEncoding for WriteTagStart and
        ''' ReWriteTagStart, UShort for ReadTag; the other ids carry Nothing.
        ''' </summary>
        Public Data As Object


        '******************************************************************************************
        ' CONSTRUCTORS
        '
        '******************************************************************************************

        '----------------------------------------------------------------------------------
        Public Sub New(ByVal EventId As CtrlEventId)
            '----------------------------------------------------------------------------------
            Me.New(EventId, Nothing)
        End Sub

        Public Sub New(ByVal EventId As CtrlEventId, ByVal Data As Object)
            Me.EventId = EventId
            Me.Data = RenleTro.Utility.ObjectEx.Clone(Data)
        End Sub


        '******************************************************************************************
        ' PUBLIC METHODS
        '
        '******************************************************************************************
        Public Overrides Function ToString() As String

            '----------------------------------------------------------------------------------
            Dim sb As String = RenleTro.Utility.ObjectEx.ToString(Me.EventId)

            ' Used for logging: the id alone, or the id followed by ": Data = " and the data's
            ' text when there is data.
            If Not Me.Data Is Nothing Then
                sb = sb & ": Data = " & RenleTro.Utility.ObjectEx.ToString(Me.Data)
            End If
            Return sb

        End Function

    End Class


    '******************************************************************************************
    ' PUBLIC EVENT DATA
    '
    '******************************************************************************************
    Public Enum CtrlEventId

        ''' <summary>
        ''' ThreadProcessEvent acts on ReadTagStart, ReadTag, ReadTagStop, both write starts and
        ''' stops, and ProcessTimeout. ReWriteTagStop is handled like WriteTagStop, and TagRead and
        ''' GetReaderStatus reach empty cases.
        ''' </summary>
        ReadTagStart
        ReadTagStop
        ReadTag
        TagRead
        WriteTagStart
        WriteTagStop
        ReWriteTagStart
        ReWriteTagStop
        ProcessTimeout
        GetReaderStatus
    End Enum


    ''' <summary>
    ''' Snapshot of one tag sighting. The constructors set only EPCTag, Antenna, RSSI and
    ''' SerializedTID; the remaining public fields are left for callers to fill.
    ''' </summary>
    Public Class TagActivity

        '******************************************************************************************
        ' PUBLIC MEMBERS
        '
        '******************************************************************************************
        Public EPCTag As EPCEncoding
        Public Antenna As Integer
        Public RSSI As SByte
        Public SerializedTID As List(Of UShort)
        Public ReadCount As Integer
        Public Frequency, TimeStamp As UInteger
        Public Phase As UShort
        Public ProtocolID As Byte
        Public TagDataLength As UShort
        Public TagData() As UShort
        Public GPIO As Byte
        Public Gen2TagAccessStatus As C1G2.AccessStatus
        Public Gen2AccessDataError As C1G2.ErrorCodes
        Public Gen2WriteResult As C1G2.WriteResult
        Public Gen2Handle As UShort


        '******************************************************************************************
        ' CONSTRUCTORS
        '
        '******************************************************************************************

        '----------------------------------------------------------------------------------
        Public Sub New(ByVal Tag As EPCMemory, _
                       ByVal Ant As Integer, _
                       ByVal RSSI As SByte)
            '----------------------------------------------------------------------------------
            Me.EPCTag = RenleTro.Utility.ObjectEx.Clone(Tag)
            Me.Antenna = Ant
            Me.RSSI = RSSI

        End Sub

        '----------------------------------------------------------------------------------
        Public Sub New(ByVal Tag As EPCMemory, _
                       ByVal Ant As Integer, _
                       ByVal RSSI As SByte, _
                       ByVal SerializedTID As List(Of UShort))
            '----------------------------------------------------------------------------------
            Me.New(Tag, Ant, RSSI)
            ' A Nothing list leaves SerializedTID as Nothing, which SerializedTIDString and
            ' ToString treat as no TID. Any other list is copied into a new list, so later changes
            ' to the caller's list don't show here.
            If Not SerializedTID Is Nothing Then
                Me.SerializedTID = New List(Of UShort)
                Me.SerializedTID.AddRange(SerializedTID)
            End If

        End Sub


        '******************************************************************************************
        ' READ ONLY PROPERTIES
        '
        '******************************************************************************************
        Public ReadOnly Property SerializedTIDString() As String
            Get
                ' Nothing and an empty list both give Nothing rather than an empty string.
                ' Otherwise each word is formatted with "X4", four uppercase hex digits, so &H00AB
                ' appears as 00AB, with an empty third argument to AsString.
                If Me.SerializedTID Is Nothing OrElse _
                   Me.SerializedTID.Count = 0 Then
                    Return Nothing
                Else
                    Return RenleTro.Utility.ArrayEx.AsString(Of UShort)(Me.SerializedTID.ToArray, _
                                                                            "X4", "")
                End If
            End Get
        End Property


        '******************************************************************************************
        ' PUBLIC METHODS
        '
        '******************************************************************************************
        Public Overrides Function ToString() As String
            Dim Info As String

            Info = ""
            ' Any exception while building the text, such as from EPCTag.ToString, gives the same
            ' result as a missing tag, so this ToString never throws to a logging caller.
            Try
                If Not Me.EPCTag Is Nothing Then

                    Info = String.Format("Tag = {0}, Ant = {1}, RSSI = {2}", _
                                         EPCTag.ToString, Me.Antenna, Me.RSSI)
                    If Not Me.SerializedTID Is Nothing Then

                        Info = Info & "; TID = [" & _
                               RenleTro.Utility.ArrayEx.AsString(Of UShort)(Me.SerializedTID.ToArray, _
                                                                                "X4", "") & "]"
                    End If
                Else
                    Info = "Tag = Nothing"
                End If
            Catch ex As Exception
                Info = "Tag = Nothing"
            End Try
            Return Info

        End Function
    End Class

#End Region


    '******************************************************************************************
    ' PRIVATE CLASSES AND ENUMS
    '
    '******************************************************************************************
#Region "PRIVATE CLASSES AND ENUMS"
    ''' <summary>
    ''' Pairs the EPC found on a tag before a write with the EPC requested for it. PerformTagOpEPC
    ''' builds one only after the tag passes its count and kind checks, just before writing.
    ''' </summary>
    Public Class WriteTagResult

        '******************************************************************************************
        ' PUBLIC MEMBERS
        '
        '******************************************************************************************
        Public OriginalTag As EPCEncoding
        Public NewTag As EPCEncoding


        '******************************************************************************************
        ' CONSTRUCTORS
        '
        '******************************************************************************************
        Public Sub New()
            '----------------------------------------------------------------------------------
            MyBase.New()

        End Sub

        '----------------------------------------------------------------------------------
        Public Sub New(ByVal OriginalTag As EPCEncoding, _
                       ByVal NewTag As EPCEncoding)
            '----------------------------------------------------------------------------------
            Me.OriginalTag = RenleTro.Utility.ObjectEx.Clone(OriginalTag)
            Me.NewTag = RenleTro.Utility.ObjectEx.Clone(NewTag)

        End Sub

    End Class

#End Region


    '******************************************************************************************
    ' PRIVATE VARIABLES
    '
    '******************************************************************************************
#Region "PRIVATE VARIABLES"


    '----------------------------------------------------------------------------------
    ' The time in ms in which this thread should wake up automatically
    '----------------------------------------------------------------------------------
    Protected Const MIN_WAKEUP_INTERVAL_MS As Integer = 10000
    Protected Const MAX_WAKEUP_INTERVAL_MS As Integer = 60000
    Protected Const DEFAULT_WAKEUP_INTERVAL_MS As Integer = 60000
    ''' <summary>
    ''' ThreadMain's WaitAny timeout. After 5000 ms with no quit, queued event, write or poll, the
    ''' worker reads the reader's temperature as a liveness check. Because the write and poll events
    ''' stay set while running, the check happens only when neither is active.
    ''' </summary>
    Protected mWakeupInterval As Integer = 5000

    '----------------------------------------------------------------------------------
    ' Indicate the timeout value used for reading tags
    '----------------------------------------------------------------------------------
    Private Const DEFAULT_TAGID_TIME_OUT_MS As Integer = 500
    ''' <summary>
    ''' Created here and never set to Nothing in this class; the connect helpers call Cleanup and
    ''' reuse it, and DetectReader uses its own separate instance.
    ''' </summary>
    Protected mMercuryComm As MercuryComm = New MercuryComm

    '----------------------------------------------------------------------------------
    ' The Com port or serial number identifying the reader
    '----------------------------------------------------------------------------------
    Protected mComPort As String = ""
    ''' <summary>
    ''' Both start empty, so until ComPort or SerialNumber is set, each ConnectReader attempt faults
    ''' and sleeps one second.
    ''' </summary>
    Protected mSerialNumber As String = ""

    '----------------------------------------------------------------------------------
    ' Selects which reader's antenna to use
    '----------------------------------------------------------------------------------
    Protected mAntenna As Antennas = Antennas.Antenna_1

    '----------------------------------------------------------------------------------
    ' Indicates the current operating temperature
    '----------------------------------------------------------------------------------
    Protected mTempDegreesC As Byte

    '----------------------------------------------------------------------------------
    ' Indicates what the power setting of the RFID reader should be
    ' This value is represented in dBm
    '----------------------------------------------------------------------------------
    Protected mTxPower_dBm As Double = 15.0

    '----------------------------------------------------------------------------------
    ' The Gen2 protocol session value to be used to inventory a Gen2 tag
    '----------------------------------------------------------------------------------
    Protected mGen2StartingQ As Byte = 7
    ''' <summary>
    ''' The session is also sent, as a byte, as the last value of the Gen2DenseReaderMode setting in
    ''' ConfigureReaderTxPower, besides its own Gen2Session setting.
    ''' </summary>
    Protected mGen2Session As C1G2.Session = C1G2.Session.S0
    Protected mGen2Target As C1G2.Target = C1G2.Target.Target_A


    '----------------------------------------------------------------------------------
    ' Holds the one EPC to be written in the WriteTag() API if there is one to write
    '----------------------------------------------------------------------------------
    Private mPendingTagWrite As String
    ''' <summary>
    ''' mPendingTagWrite above holds the TID string of the tag the current write is working on, not
    ''' an EPC. This manager is keyed by TID string, and each record's TagStatus is advanced by
    ''' WriteNewTag across passes, so a tag is written on one pass and verified on a later one.
    ''' </summary>
    Protected mWriteTagMgr As New WriteTagManager

    '-----------------------------------------------------------------------------------
    ' Holds the tag data to be written in the WriteTag() API
    '----------------------------------------------------------------------------------
    Protected mTagDataToWrite As EPCEncoding
    ''' <summary>
    ''' True only after a ReWriteTagStart event; it decides which tags HandleTagWriteNewTag and
    ''' PerformTagOpEPC accept and whether the tag's identity fields are kept.
    ''' </summary>
    Protected mTagRewrite As Boolean

    '----------------------------------------------------------------------------------
    ' The event thread queue for this thread
    '----------------------------------------------------------------------------------
    Protected mEventQueue As RenleTro.Utility.BlockingQueue(Of CtrlEvent)

    '----------------------------------------------------------------------------------
    ' Current state
    '----------------------------------------------------------------------------------
    Protected mCurrentState As CtrlState = CtrlState.Idle

    '----------------------------------------------------------------------------------
    ' Indicates whether the last command has completed
    '----------------------------------------------------------------------------------
    Protected mIsIdle As Boolean = True

    '----------------------------------------------------------------------------------
    'Times out when performing inventory or adding new EPCs
    '----------------------------------------------------------------------------------
    Protected mProcessTimeOutTimer As New System.Threading.Timer(AddressOf ProcessTimeOutTimerCallback, Nothing, System.Threading.Timeout.Infinite, System.Threading.Timeout.Infinite)
    ''' <summary>
    ''' The timer above is created disabled, with Infinite due time and period, and is armed only by
    ''' the start events. Its callback runs on a timer thread and only enqueues ProcessTimeout, so
    ''' the resulting state change happens on the worker. This default is replaced by every Start
    ''' call.
    ''' </summary>
    Protected mProcessTimeOut_ms As Integer = 200

    '----------------------------------------------------------------------------------
    ' Events that drive the writing of tags and the polling of the reader
    '----------------------------------------------------------------------------------
    Protected mWriteTagEvent As System.Threading.ManualResetEvent
    Protected mPollReaderEvent As System.Threading.ManualResetEvent

    '----------------------------------------------------------------------------------
    ' These auto reset events are set when reading or writing stops
    '----------------------------------------------------------------------------------
    Protected mReadTagStopped As System.Threading.AutoResetEvent
    Protected mWriteTagStopped As System.Threading.AutoResetEvent

    '----------------------------------------------------------------------------------
    ' The thread sleep
    '----------------------------------------------------------------------------------
    Protected Const ThreadSleep As Integer = 250

#End Region


    '******************************************************************************************
    ' PRIVATE DATA
    '
    '******************************************************************************************
#Region "PRIVATE DATA"

    '----------------------------------------------------------------------------------
    ' The baud rates to try in succession.
    '----------------------------------------------------------------------------------
    Protected BaudRateList As List(Of Integer)

#End Region


    '******************************************************************************************
    ' PROTECTED API
    '
    '******************************************************************************************
#Region "PROTECTED API"

    '------------------------------------------------------------
    ' STATIC API
    '------------------------------------------------------------

    '----------------------------------------------------------------------------------
    ' Returns whether the specified ComPort has a reader connected on it.
    '----------------------------------------------------------------------------------
    Public Shared Function DetectReader(ByVal ComPort As String) As Boolean

        '------------------------------------------------------------
        Dim IsPresent As Boolean = False
        ' Uses its own MercuryComm, separate from the control's connection, so it needs no running
        ' worker. It makes one SetReader(ComPort) call rather than trying the baud rate list.
        Dim MercuryComm As MercuryComm

        '------------------------------------------------------------
        MercuryComm = New MercuryComm
        Try

            MercuryComm.SetReader(ComPort)
            ' Any exception counts as not present; when SetReader throws, the Cleanup call below
            ' is skipped.
            IsPresent = MercuryComm.isConnected
            MercuryComm.Cleanup()
            MercuryComm = Nothing
        Catch ex As Exception
            IsPresent = False
        End Try
        Return IsPresent

    End Function


    '----------------------------------------------------------------------------------
    ' Validates power setting of the RFID reader. 
    ' This value is represented in dBm.
    '----------------------------------------------------------------------------------
    Public Shared Function TxPowerIsValid(ByVal TxPower As Double) As Boolean

        '------------------------------------------------------------
        Return MinTxPower_dBm <= TxPower And TxPower <= MaxTxPower_dBm

    End Function


#End Region



    '******************************************************************************************
    ' PRIVATE API
    '
    '******************************************************************************************
#Region "PRIVATE API"

    '----------------------------------------------------------------------------------
    ' The thread main control block
    '----------------------------------------------------------------------------------
    Protected Overrides Sub ThreadMain()
        '------------------------------------------------------------
        Dim Status As Boolean
        ' The array order sets priority: WaitAny returns the lowest signalled index, so quit (0)
        ' and queued events (1) come before a pending write (2), and a write comes before a read
        ' poll (3) when both are set.
        Dim WaitHandles() As System.Threading.WaitHandle
        Dim EventIndex As Integer

        '------------------------------------------------------------
        WaitHandles = New System.Threading.WaitHandle() {QuitEvent, _
                                                          mEventQueue, _
                                                          mWriteTagEvent, _
                                                          mPollReaderEvent}

        ' Status turns true only when QuitEvent is seen, and that is the only way out of the loop.
        Status = False

        EventIndex = 0
        Do
            Try
                ' Quit is checked first on every pass, ahead of reconnecting and queued events;
                ' events still queued at that point are not processed. Resetting the write and
                ' poll events stops any further pass from being started.
                If QuitEvent.WaitOne(0, False) Then
                    Status = True
                    mWriteTagEvent.Reset()
                    mPollReaderEvent.Reset()

                ElseIf Me.IsConnected Then

                    '------------------------------
                    While Not mEventQueue.IsEmpty
                        ' Draining the whole queue before waiting keeps events in order, so a
                        ' start and a stop queued together are both applied before any read or
                        ' write pass runs.
                        ThreadProcessEvent(mEventQueue.Dequeue)
                    End While

                    '---------------------------------------------
                    ' Wait for either the quit event, the incoming event queue
                    ' or the write and poll events
                    '---------------------------------------------
                    EventIndex = System.Threading.WaitHandle.WaitAny(WaitHandles, _
                                                                      mWakeupInterval, _
                                                                      False)
                    ' Cases 0 and 1 need no work here because the next pass checks quit and drains
                    ' the queue at the top. The write and poll events are manual-reset, so cases 2
                    ' and 3 repeat on every pass until something resets them.
                    Select Case EventIndex
                        Case 0, 1

                        Case 2
                            ' One write pass per wake-up; errors inside it are caught and logged
                            ' by WriteNewTag.
                            WriteNewTag()

                        Case 3
                            ' Each poll is a full inventory with the 500 ms tag timeout that ends
                            ' in RFIDTagsRead, so read results arrive as a steady stream while
                            ' polling is on.
                            ReadGen2Tag(DEFAULT_TAGID_TIME_OUT_MS)

                        Case System.Threading.WaitHandle.WaitTimeout
                            ' The temperature read is the liveness check. On failure the control
                            ' faults and disconnects, and the next pass sees IsConnected false and
                            ' reconnects.
                            If Not mMercuryComm.GetTemp(mTempDegreesC) Then
                                SetState(CtrlState.Faulted)
                                DisconnectReader()
                            End If
                    End Select

                Else
                    ' Queued events are not processed while disconnected, including before the
                    ' first connection after the thread starts; they wait until ConnectReader
                    ' succeeds.
                    ConnectReader()
                End If

                '-------------------------------------------------------------------------------------
            Catch ex As Exception
                ' Exceptions don't end the thread: the loop continues, and a lost connection is
                ' picked up by IsConnected on the next pass.
                SetState(CtrlState.Faulted)
                RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Urgent, _
                                               "M5e Control: has encountered a fatal error. Exception = {0}", _
                                               New Object() {RenleTro.ExceptionForensics.FormatException(ex)})
            End Try

        Loop Until Status

        '---------------------------------------
        DisconnectReader()
        ' Reached only after quit. DisconnectReader raises ConnectionStatusChanged(False) even
        ' when the link was already down, and the state ends at Stopped.
        SetState(CtrlState.Stopped)

    End Sub

    '----------------------------------------------------------------------------------
    ' Processes a control event.
    '----------------------------------------------------------------------------------
    Private Sub ThreadProcessEvent(ByVal TE As CtrlEvent)

        ' Each case arms or clears the manual-reset events ThreadMain waits on, arms or disarms
        ' the shared timeout timer, and updates mIsIdle and the state.
        Select Case TE.EventId

            Case CtrlEventId.ReadTagStart
                '----------------------------------------------------------------------------------
                ConfigureReaderTxPower()
                ' Power, antenna and Gen2 settings are pushed first, so property changes since
                ' connecting apply to this read; polling starts whatever ConfigureReaderTxPower
                ' returns.
                mPollReaderEvent.Set()

                mIsIdle = False
                SetState(CtrlState.ReadingTag)
                ' One-shot: the period is Infinite, so the timer fires once after
                ' mProcessTimeOut_ms unless ReadTagStop disarms it first.
                mProcessTimeOutTimer.Change(mProcessTimeOut_ms, _
                                            System.Threading.Timeout.Infinite)

                '----------------------------------------------------------------------------------
            Case CtrlEventId.ReadTag
                '----------------------------------------------------------------------------------
                ReadGen2Tag(DirectCast(TE.Data, UShort))

                '------------------------------------------------------
            Case CtrlEventId.ReadTagStop
                '------------------------------------------------------
                mProcessTimeOutTimer.Change(System.Threading.Timeout.Infinite, _
                                            System.Threading.Timeout.Infinite)
                ' The timer is disarmed before the poll stops, so no new ProcessTimeout can be
                ' queued; one already queued before this stop is still handled afterwards and
                ' faults the control.
                mPollReaderEvent.Reset()
                SetState(CtrlState.Idle)

                mIsIdle = True
                ' Releases StopReadTagWithWait. With no waiter, the AutoResetEvent stays set until
                ' the next Reset in StopReadTagWithWait.
                mReadTagStopped.Set()

                '------------------------------------------------------
            Case CtrlEventId.TagRead
                '------------------------------------------------------

                '------------------------------------------------------
            Case CtrlEventId.WriteTagStart, CtrlEventId.ReWriteTagStart
                '------------------------------------------------------

                'Copy these items only when State is Idle
                mTagDataToWrite = CType(TE.Data, EPCEncoding)
                ' The event id alone decides rewrite mode. A payload that isn't an EPCEncoding
                ' makes the CType above throw, which ThreadMain logs before setting Faulted.
                mTagRewrite = TE.EventId = CtrlEventId.ReWriteTagStart

                mIsIdle = False
                SetState(CtrlState.WritingTag)

                ConfigureReaderTxPower()
                ' Setting the write event makes ThreadMain run WriteNewTag on every pass until
                ' WriteTagProcessFeedback, a stop or a timeout resets it.
                mWriteTagEvent.Set()
                ' As with reads, the timer bounds the whole write: the tag must reach a final
                ' outcome within mProcessTimeOut_ms, or ProcessTimeout faults the control.
                ' WriteTagProcessFeedback disarms the timer when an outcome is reported.
                mProcessTimeOutTimer.Change(mProcessTimeOut_ms, _
                                            System.Threading.Timeout.Infinite)

                '------------------------------------------------------
            Case CtrlEventId.WriteTagStop, CtrlEventId.ReWriteTagStop
                '------------------------------------------------------
                mProcessTimeOutTimer.Change(System.Threading.Timeout.Infinite, _
                                            System.Threading.Timeout.Infinite)
                ' The timer is shared with reads, so stopping a write also disarms the timeout of
                ' a read that is still polling.
                mWriteTagEvent.Reset()

                ' WaitOne on the poll event doubles as a test for an active read. It returns at
                ' once when polling is on, and the state goes back to ReadingTag; otherwise the
                ' worker blocks for ThreadSleep (250 ms) and then goes Idle.
                If Not mPollReaderEvent.WaitOne(ThreadSleep, False) Then
                    mIsIdle = True
                    SetState(CtrlState.Idle)
                Else
                    SetState(CtrlState.ReadingTag)
                End If

                mWriteTagStopped.Set()

                '----------------------------------------------------------------------------------
            Case CtrlEventId.ProcessTimeout
                '----------------------------------------------------------------------------------
                mIsIdle = False
                ' Both loops stop, mIsIdle stays False and the state is Faulted until a stop or a
                ' new start moves it on. The event is raised after the state change.
                mPollReaderEvent.Reset()
                mWriteTagEvent.Reset()
                SetState(CtrlState.Faulted)

                RaiseEvent RFIDProcessTimeout(Me)

                '----------------------------------------------------------------------------------
            Case CtrlEventId.GetReaderStatus
                '----------------------------------------------------------------------------------
        End Select
    End Sub

    '----------------------------------------------------------------------------------
    ' Changes the control state and informs any event listener if necessary
    '----------------------------------------------------------------------------------
    Protected Sub SetState(ByVal NewState As CtrlState)
        '----------------------------------------------------------------------------------
        If Me.mCurrentState <> NewState Then
            ' Listeners hear only real changes, while the field is written either way. RaiseEvent
            ' calls handlers synchronously on the calling thread, which here is the worker.
            RaiseEvent StatusChange(Me, NewState)
        End If
        Me.mCurrentState = NewState

    End Sub

    '----------------------------------------------------------------------------------
    ' Establishes a connection to the reader by setting the control parameters
    '----------------------------------------------------------------------------------
    Private Sub ConnectReader()
        '------------------------------------------------------------------------
        Dim BaudRate As Integer
        Dim ErrMsg As String = Nothing

        ' BaudRate is set by a connect helper only on success. A reader found at 38400 is switched
        ' to 115200 before configuration; one found at 115200 is left alone.
        BaudRate = 0

        '------------------------------------------------------------------------
        SetState(CtrlState.Initializing)

        '------------------------------------------------------------------------
        ' Try connecting with the reader using the various baud rates 
        '------------------------------------------------------------------------
        If Not String.IsNullOrEmpty(Me.mSerialNumber) Then
            ' A non-empty serial number takes precedence over the port; the setters normally keep
            ' only one of them set.
            ErrMsg = ConnectReaderBySerialNumber(Me.mSerialNumber, _
                                                 BaudRate)

        ElseIf Not String.IsNullOrEmpty(Me.mComPort) Then
            ErrMsg = ConnectReaderByComPort(Me.mComPort, _
                                            BaudRate)

        Else
            ErrMsg = "Either ComPort or SerialNumber or not set."
        End If

        '------------------------------------------------------------------------
        If Not String.IsNullOrEmpty(ErrMsg) Then
            ' The one-second sleep paces retries. ThreadMain calls ConnectReader again on its next
            ' pass, so a missing reader is retried about once a second plus the time spent trying
            ' the baud rates.
            SetState(CtrlState.Faulted)
            System.Threading.Thread.Sleep(1000)
            Return
        End If

        '------------------------------------------------------------------------
        ' Configure the reader control
        '------------------------------------------------------------------------
        If BaudRate <> 115200 Then
            ' After connecting, the reader is asked to run at 115200 whatever rate it answered on;
            ' the baud rate list and DetectReader are the only places other rates are used.
            mMercuryComm.SetBaudRate(115200)
        End If

        ' On success, listeners get ConnectionStatusChanged(True) twice: once from the connect
        ' helper and again here after configuration. A failed configuration disconnects and raises
        ' False, and the state stays Initializing until the next pass retries.
        If ConfigureReaderControl() Then
            RaiseEvent ConnectionStatusChanged(True)

            RaiseEvent ReaderInformationChange(Me, _
                                               Me.mMercuryComm.ReaderInformation)

            ' mIsIdle is forced True on each successful connect, while the write and poll events
            ' keep whatever state they had before the link dropped.
            mIsIdle = True

        Else
            DisconnectReader()
        End If

    End Sub

    '----------------------------------------------------------------------------------
    Private Function ConnectReaderByComPort(ByVal ComPort As String,
                                            ByRef CurrentBaudRate As Integer _
                                            ) As String

        '------------------------------------------------------------------------
        Dim BaudRate As Integer

        '------------------------------------------------------------------------
        If Me.mMercuryComm Is Nothing Then
            ' Both helpers reuse the existing MercuryComm after Cleanup, so a reconnect always
            ' starts from a closed link.
            mMercuryComm = New MercuryComm
        Else
            mMercuryComm.Cleanup()

        End If

        If Not String.IsNullOrEmpty(ComPort) Then
            ' The first rate at which isConnected turns true is kept. For a reader at 9600 this
            ' tries 115200, then 38400, then connects at 9600 and hands 9600 back to
            ' ConnectReader.
            For Each BaudRate In Me.BaudRateList
                Me.mMercuryComm.SetReader(ComPort, BaudRate)

                If Me.mMercuryComm.isConnected Then
                    CurrentBaudRate = BaudRate
                    Exit For

                End If
            Next
        End If

        ' Raised on failure too, so each failed attempt tells listeners False.
        RaiseEvent ConnectionStatusChanged(Me.mMercuryComm.isConnected)

        If Not Me.mMercuryComm.isConnected Then
            Return "Unable to connect to Reader."
        Else
            Return Nothing
        End If

    End Function

    '----------------------------------------------------------------------------------
    Private Function ConnectReaderBySerialNumber(ByVal SerialNumber As String,
                                                 ByRef CurrentBaudRate As Integer _
                                                 ) As String

        '------------------------------------------------------------------------
        Dim BaudRate As Integer
        Dim FTDI_USBConnection As FTDIUSBConnection

        '------------------------------------------------------------------------
        If mMercuryComm Is Nothing Then
            mMercuryComm = New MercuryComm
        Else
            mMercuryComm.Cleanup()
        End If

        If Not String.IsNullOrEmpty(SerialNumber) Then
            For Each BaudRate In Me.BaudRateList
                ' A new FTDIUSBConnection is built for each rate, with eight data bits, no parity
                ' and one stop bit, and handed to SetReader; the first rate that connects is kept,
                ' as in ConnectReaderByComPort.
                FTDI_USBConnection = New FTDIUSBConnection _
                        (SerialNumber, _
                         BaudRate, _
                         FTDI.Data_Bits.Eight_Bits, _
                         FTDI.Parity.None, _
                         FTDI.Stop_Bits.One)

                Me.mMercuryComm.SetReader(FTDI_USBConnection)

                If Me.mMercuryComm.isConnected Then
                    CurrentBaudRate = BaudRate
                    Exit For

                End If
            Next
        End If

        RaiseEvent ConnectionStatusChanged(Me.mMercuryComm.isConnected)

        If Not Me.mMercuryComm.isConnected Then
            Return "Unable to connect to Reader."
        Else
            Return Nothing
        End If

    End Function

    '----------------------------------------------------------------------------------
    ' Disconnects from the reader
    '----------------------------------------------------------------------------------
    Private Function DisconnectReader() As Integer
        '----------------------------------------------------------------------------------
        ' Clean up and leave
        '----------------------------------------------------------------------------------
        If Not Me.mMercuryComm Is Nothing AndAlso _
            Me.mMercuryComm.isConnected Then

            Me.mMercuryComm.Cleanup()
        End If
        ' Cleanup happens only when connected, but ConnectionStatusChanged(False) is raised on
        ' every call, including from ThreadMain's exit when the link was already down.
        RaiseEvent ConnectionStatusChanged(False)
        Return 0

    End Function

    '----------------------------------------------------------------------------------
    ' Configures the reader control settings into production mode
    '----------------------------------------------------------------------------------
    Private Function ConfigureReaderControl() As Boolean
        '------------------------------------------------------------ 
        Dim Status As Boolean = True

        '------------------------------------------------------------ 
        Status = Me.mMercuryComm.EnableSupportForHighVolumeTagDensities(Antennas.Antenna_16)

        ' Each step runs only if all earlier ones succeeded, so the first failure skips the rest
        ' and ConnectReader disconnects. The values in these steps are fixed; only the last step
        ' uses the control's properties.
        If Status Then
            Status = Me.mMercuryComm.SetRegion(RegionCodes.FCC)
        End If

        If Status Then
            Status = Me.mMercuryComm.SetReaderConfiguration(ReaderConfigCode.RECORD_HIGHEST_RSSI_VALUE, _
                                                            1)
        End If

        If Status Then
            Status = Me.mMercuryComm.SetReaderConfiguration(ReaderConfigCode.TAG_READ_DATA_RECORD_OPTIONS, _
                                                            &H3D)
        End If

        If Status Then
            ' The power, antenna and Gen2 step is shared with the read and write starts, which
            ' send the same settings again.
            Status = ConfigureReaderTxPower()
        End If
        Return Status

    End Function

    '----------------------------------------------------------------------------------
    ' Configures the reader power, antenna and Gen2 protocol settings
    '----------------------------------------------------------------------------------
    Private Function ConfigureReaderTxPower() As Boolean
        '------------------------------------------------------------ 
        Dim Status As Boolean = True

        '------------------------------------------------------------ 
        Status = Me.mMercuryComm.SetTxPower(CUShort(Me.mTxPower_dBm * 100))

        ' Power is sent in hundredths of a dBm, so the default 15.0 becomes 1500, and the clamped
        ' range of 10.0 to 23.0 maps to 1000 to 2300, which fits a UShort. The same number goes to
        ' SetRxDecoderSeparationLoss.
        If Status Then
            Status = Me.mMercuryComm.SetRxDecoderSeparationLoss(CUShort(Me.mTxPower_dBm * 100))
        End If

        If Status Then
            ' mAntenna is passed for both antenna arguments.
            Status = Me.mMercuryComm.SetAntenna(Me.mAntenna, mAntenna)
        End If

        If Status Then
            ' The settings are sent in this order and stop at the first failure. Session and
            ' target go in as bytes, and Q uses Gen2StartingQ, which the property keeps within 0
            ' to 15.
            Status = Me.mMercuryComm.SetProtocolValue(ProtocolValue.Gen2DenseReaderMode, _
                                                      ProtocolID.Gen2, _
                                                      Nothing, _
                                                      CByte(Me.mGen2Session))
        End If

        If Status Then
            Status = Me.mMercuryComm.SetProtocolValue(ProtocolValue.Gen2TagEncoding, _
                                                      ProtocolID.Gen2, _
                                                      CByte(C1G2.TagEncoding.M8), _
                                                      Nothing)
        End If

        If Status Then
            Status = Me.mMercuryComm.SetProtocolValue(ProtocolValue.Gen2Session, _
                                                      ProtocolID.Gen2, _
                                                      CByte(Me.mGen2Session), _
                                                      CByte(Me.mGen2Target))
        End If

        If Status Then
            Status = Me.mMercuryComm.SetProtocolValue(ProtocolValue.Gen2Q, _
                                                      ProtocolID.Gen2, _
                                                      Nothing, _
                                                      Me.mGen2StartingQ)
        End If

        Return Status

    End Function


    '----------------------------------------------------------------------------------
    ' Reads the RFID tags in the antenna field and reports them.
    '----------------------------------------------------------------------------------
    Private Sub ReadGen2Tag(Optional ByVal TimeOut_ms As UShort = DEFAULT_TAGID_TIME_OUT_MS)

        '------------------------------------------------------------ 
        Dim TagCount As Byte
        ' Reads all tags in the field and reports them in one RFIDTagsRead event. The event is
        ' raised after the Try in every case, so the list is empty when no tags were seen, a
        ' reader call failed or an exception was caught.
        Dim RetainedTags As List(Of C1G2.RFIDTag)
        Dim Status As Boolean
        Dim LastSeenTags As List(Of C1G2.RFIDTag) = New List(Of C1G2.RFIDTag)

        '------------------------------------------------------------ 
        RetainedTags = New List(Of C1G2.RFIDTag)
        Status = True

        Dim RemainingCount As Integer = 0

        '------------------------------------------------------------ 
        Try
            ' The buffer is cleared so this pass reports only tags from this inventory; the status
            ' of this call is overwritten by the next one.
            Status = mMercuryComm.ClearTagBuffer()

            'Reads the tags from the RFID
            Status = mMercuryComm.GetTagsWithSerializedTID(TagCount, _
                                                           TimeOut_ms)
            ' Batches are fetched until GetTagBufferCount reports none left, and each batch in
            ' LastSeenTags is appended to RetainedTags.
            If Status AndAlso TagCount > 0 Then

                Do
                    'Retrieve asset ids from all antennas.
                    Status = mMercuryComm.GetMetadataFromTagBuffer(MetaDataFlags.CRC_PC_RSSI_EPCData, _
                                                                   LastSeenTags)
                    Status = mMercuryComm.GetTagBufferCount(RemainingCount)
                    RetainedTags.AddRange(LastSeenTags)

                Loop While RemainingCount > 0
            End If

            ' Status here comes from the last reader call. No tags found is a normal empty result
            ' and leaves the state alone; any other error sets Faulted, but polling continues.
            If Not Status Then
                If mMercuryComm.LastError <> ReaderCodeResponse.ERROR_NO_TAGS_FOUND Then
                    SetState(CtrlState.Faulted)
                End If
            End If

            '-------------------------------------------------------------------------------------
        Catch ex As Exception
            RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Urgent, _
                                           "M5e Control: has encountered a fatal error. Exception = {0}", _
                                           New Object() {RenleTro.ExceptionForensics.FormatException(ex)})
            SetState(CtrlState.Faulted)
        End Try

        '-------------------------------------------------------------------------------------
        RaiseEvent RFIDTagsRead(Me, _
                                RetainedTags)

    End Sub

    '----------------------------------------------------------------------------------
    ' Flags to the user the current state of the writing of new EPCs
    '----------------------------------------------------------------------------------
    Private Sub WriteTagProcessFeedback(ByVal TagRec As WriteTagRecord)

        '------------------------------------------------------------ 
        RaiseEvent TagWriteResponse(Me, _
                                    TagRec)

        ' Every final write outcome passes through here. The event goes out first; then the write
        ' event and timer are cleared, so no further WriteNewTag pass runs and no ProcessTimeout
        ' fires for this write. The state returns to Idle even if a read is polling, and mIsIdle
        ' is left as it is.
        mWriteTagEvent.Reset()
        mProcessTimeOutTimer.Change(System.Threading.Timeout.Infinite, _
                                    System.Threading.Timeout.Infinite)

        SetState(CtrlState.Idle)

    End Sub

    '----------------------------------------------------------------------------------
    ' TAG CONTROL
    '----------------------------------------------------------------------------------
    Private Function WriteNewTag() As Boolean

        '------------------------------------------------------------ 
        Dim TagList As List(Of C1G2.RFIDTag)
        ' Each call is one pass of a state machine kept in mWriteTagMgr records. The first pass on
        ' a tag writes it (Written); the next pass reads it back and, on a match, reports
        ' PassedVerification. On a mismatch it writes once more, and a pass that then finds
        ' FailedVerification reports it. Example: a blank tag is Written on pass 1 and reported as
        ' PassedVerification on pass 2 if its EPC now matches.
        Dim Result As Boolean = True
        Dim Status As Boolean
        Dim TagRec As WriteTagRecord
        Dim Tag As C1G2.RFIDTag
        Dim CALVENEX As CALVENEX96

        TagList = Nothing

        '------------------------------------------------------------ 
        Try
            ' Reads 2 TID words per tag with the 500 ms timeout. When the read fails nothing
            ' changes, and the next pass tries again until the process timer expires.
            If ReadTagIDs(2, DEFAULT_TAGID_TIME_OUT_MS, TagList) Then

                '---------------------------------------------
                ' More than one tag in the antenna field
                '---------------------------------------------
                If TagList.Count > 1 Then
                    TagRec = Nothing
                    ' The error goes onto the record of the tag being worked on when one exists,
                    ' so listeners get that tag's record; otherwise a new record carries only the
                    ' message and error code.
                    If Not String.IsNullOrEmpty(mPendingTagWrite) AndAlso _
                       mWriteTagMgr.ContainsKey(mPendingTagWrite) Then
                        TagRec = mWriteTagMgr.Item(mPendingTagWrite)
                        TagRec.ErrorString = "More than one tag found in antenna. Tag count = " & TagList.Count.ToString
                        TagRec.ErrorCode = WriteTagRecord.TagError.MultipleTagsFound
                    Else
                        TagRec = New WriteTagRecord("More than one tag found in antenna. Tag count = " & TagList.Count.ToString, _
                                                    WriteTagRecord.TagError.MultipleTagsFound)
                    End If

                    ' Clearing the pending TID means the next write start won't treat the tag in
                    ' the field as a replacement; the feedback call then ends this write.
                    mPendingTagWrite = Nothing
                    WriteTagProcessFeedback(TagRec)
                    Return True
                End If

                ' From here on, the first tag in the list is the one being written.
                Tag = TagList(0)
                TagRec = Nothing

                '---------------------------------------------
                ' The tag being written has been replaced by another one
                '---------------------------------------------
                If Not String.IsNullOrEmpty(mPendingTagWrite) Then
                    ' A pending TID that differs from the tag now seen means the tag was swapped
                    ' mid-write. The write ends with TagRemoved instead of starting on the new
                    ' tag.
                    If mPendingTagWrite <> Tag.TIDString Then
                        RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Urgent, _
                                                       "M5e Control: tag {0} was replaced by tag {1} while writing.", _
                                                       New Object() {mPendingTagWrite, Tag.TIDString})
                        If mWriteTagMgr.ContainsKey(mPendingTagWrite) Then
                            TagRec = mWriteTagMgr.Item(mPendingTagWrite)
                            TagRec.ErrorCode = WriteTagRecord.TagError.TagRemoved
                            TagRec.ErrorString = "Tag " & TagRec.GetEPCString & " was replaced by tag " & Tag.TIDString
                        Else
                            TagRec = New WriteTagRecord("Tag " & mPendingTagWrite & " was replaced by tag " & Tag.TIDString, _
                                                        WriteTagRecord.TagError.TagRemoved)
                        End If

                        mPendingTagWrite = Nothing
                        WriteTagProcessFeedback(TagRec)
                        Return True
                    End If
                End If

                '---------------------------------------------
                ' Process the tag according to its write status
                '---------------------------------------------
                If Not mWriteTagMgr.ContainsKey(Tag.TIDString) Then
                    ' HandleTagWriteNewTag adds its record under TagRec.TIDAsString, and the
                    ' lookup below uses Tag.TIDString, so both must give the same key.
                    HandleTagWriteNewTag(Tag)
                End If

                TagRec = mWriteTagMgr.Item(Tag.TIDString)
                ' Remembering the TID lets the next pass detect a swapped tag.
                mPendingTagWrite = Tag.TIDString

                Select Case TagRec.Status
                    ' A FailedVerification left by an earlier pass is final: it is reported with
                    ' VerificationFailed.
                    Case WriteTagRecord.TagStatus.FailedVerification
                        TagRec.ErrorString = "Unable to verify the tag write."
                        TagRec.ErrorCode = WriteTagRecord.TagError.VerificationFailed
                        mPendingTagWrite = Nothing
                        WriteTagProcessFeedback(TagRec)

                    ' NotWritable, from a rejection in HandleTagWriteNewTag, and AlreadyExists,
                    ' for a tag that already held the target EPC, are reported with whatever error
                    ' text the record already holds.
                    Case WriteTagRecord.TagStatus.NotWritable, _
                         WriteTagRecord.TagStatus.AlreadyExists
                        mPendingTagWrite = Nothing
                        WriteTagProcessFeedback(TagRec)

                    Case WriteTagRecord.TagStatus.NotWritten, _
                         WriteTagRecord.TagStatus.WriteFailed
                        ' A record that hasn't been written yet, or whose last write failed, gets
                        ' another write attempt; the result is reported only after a later pass
                        ' verifies it.
                        If PerformTagOpTagID(TagRec.TagID, TagRec.EPCEncoding.ToWordArray) Then
                            TagRec.Status = WriteTagRecord.TagStatus.Written
                        Else
                            TagRec.Status = WriteTagRecord.TagStatus.WriteFailed
                        End If

                    Case WriteTagRecord.TagStatus.Written
                        ' Compares the tag's EPC as read back with the target. The target must be
                        ' a CALVENEX96, or the DirectCast throws and the pass ends in the Catch.
                        CALVENEX = TryCast(Tag.EPCData, CALVENEX96)
                        If CALVENEX Is Nothing OrElse _
                           Not CALVENEX.Equals(DirectCast(TagRec.EPCEncoding, CALVENEX96)) Then
                            ' A mismatch gets one more write. Success sets Written again, so the
                            ' next pass verifies once more; failure leaves FailedVerification,
                            ' which the next pass reports.
                            TagRec.Status = WriteTagRecord.TagStatus.FailedVerification
                            If PerformTagOpTagID(TagRec.TagID, TagRec.EPCEncoding.ToWordArray) Then
                                TagRec.Status = WriteTagRecord.TagStatus.Written
                            Else
                                TagRec.Status = WriteTagRecord.TagStatus.FailedVerification
                            End If
                        Else
                            ' Reset before the feedback so no further pass starts;
                            ' WriteTagProcessFeedback resets it again.
                            mWriteTagEvent.Reset()
                            TagRec.Status = WriteTagRecord.TagStatus.PassedVerification
                            TagRec.ErrorCode = WriteTagRecord.TagError.None
                            mPendingTagWrite = Nothing
                            WriteTagProcessFeedback(TagRec)
                        End If
                End Select

                ' Stores the record, with the status changes made on this pass, for the next pass.
                mWriteTagMgr.Update(TagRec)
            End If

            ' Result stays True, so the function returns True unless an exception reaches the
            ' Catch.
            Status = Result

            '-------------------------------------------------------------------------------------
        Catch ex As Exception
            ' Exceptions here are logged but don't change the state or end the write. The write
            ' event stays set, so the next pass retries until the process timer fires.
            RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Urgent, _
                                           "M5e Control: error while writing a tag. Exception = {0}", _
                                           New Object() {ex})
            Status = False
        End Try

        Return Status

    End Function

    '----------------------------------------------------------------------------------
    ' Reads the tag IDs of the tags in the antenna field
    '----------------------------------------------------------------------------------
    Private Function ReadTagIDs(ByVal WordCount As Byte, _
                                ByVal TimeOut_ms As UShort, _
                                ByRef TagList As List(Of C1G2.RFIDTag)) As Boolean

        '------------------------------------------------------------ 
        Dim TagCount As Byte
        Dim Status As Boolean
        Dim RemainingCount As Integer
        Dim LastSeenTags As List(Of C1G2.RFIDTag) = New List(Of C1G2.RFIDTag)

        ' TagList is replaced with a new list before anything can fail, so callers always get a
        ' list, possibly empty. Tags are read over all antennas from the TID memory bank,
        ' WordCount words each.
        TagList = New List(Of C1G2.RFIDTag)

        '------------------------------------------------------------ 
        TagCount = 0
        Status = True
        RemainingCount = 0
        Try
            ' Clearing first keeps tags from an earlier inventory out of this result.
            Status = mMercuryComm.ClearTagBuffer()

            'Reads for and populates a list of tags
            Status = mMercuryComm.GetTagIDs(AntennaSelection.All, _
                                            C1G2.MemoryBank.TID, _
                                            4, _
                                            WordCount, _
                                            TagCount, _
                                            TimeOut_ms)

            If Status Then
                If TagCount > 0 Then

                    '---------------------------------------------
                    ' Fetch the tags from the tag buffer
                    '---------------------------------------------
                    Do
                        Status = mMercuryComm.GetMetadataFromTagBuffer(MetaDataFlags.CRC_PC_RSSI_EPCData, _
                                                                       LastSeenTags)
                        For Each Tag As C1G2.RFIDTag In LastSeenTags
                            ' Tags whose TagData is empty are dropped, so TagList holds only tags
                            ' whose TID data came back.
                            If RenleTro.Utility.ArrayEx.HasData(Tag.TagData) Then
                                TagList.Add(Tag)
                            End If
                        Next
                        Status = mMercuryComm.GetTagBufferCount(RemainingCount)

                    Loop While RemainingCount > 0
                End If
            End If

            '------------------------------------------------------------ 
            If Not Status Then
                ' Both no-tags codes count as an empty field, and any other failure sets Faulted.
                ' The return value is the status of the last reader call, so True can come with an
                ' empty list.
                If mMercuryComm.LastError <> ReaderCodeResponse.ERROR_NO_TAGS_FOUND_ON_KILL AndAlso _
                   mMercuryComm.LastError <> ReaderCodeResponse.ERROR_NO_TAGS_FOUND Then
                    SetState(CtrlState.Faulted)
                End If
            End If

            '-------------------------------------------------------------------------------------
        Catch ex As Exception
            RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Urgent, _
                                           "M5e Control: has encountered a fatal error. Exception = {0}", _
                                           New Object() {RenleTro.ExceptionForensics.FormatException(ex)})
            SetState(CtrlState.Faulted)
        End Try

        Return Status

    End Function

    '------------------------------------------------------------
    ' TAG CONTROL - SECONDARY METHODS
    '------------------------------------------------------------
    Protected Function HandleTagWriteNewTag(ByVal TA As C1G2.RFIDTag) As Boolean

        '------------------------------------------------------------ 
        Dim CALVENEX As CALVENEX96
        ' Builds the record for a tag seen for the first time, decides whether it may be written,
        ' and writes it if needed. The record is added to mWriteTagMgr in every case, so
        ' WriteNewTag can look it up right after; the return value is True when the tag was
        ' rejected.
        Dim Rejected As Boolean = False
        Dim IsCALVENEXTag As Boolean
        Dim TagRec As WriteTagRecord _
            = New WriteTagRecord(TA.EPCData, _
                                 TA.TagData, _
                                 mTagDataToWrite)

        CALVENEX = TryCast(TA.EPCData, CALVENEX96)
        IsCALVENEXTag = CALVENEX IsNot Nothing

        ' A new write only goes onto a tag whose EPC does not already decode as CALVENEX96, and a
        ' rewrite only goes onto a tag whose EPC does. Either rejection marks the record
        ' NotWritable without writing to the tag.
        If IsCALVENEXTag AndAlso Not mTagRewrite Then
            TagRec.ErrorString = "Unrecognized tag."
            TagRec.Status = WriteTagRecord.TagStatus.NotWritable
            Rejected = True
        ElseIf Not IsCALVENEXTag AndAlso mTagRewrite Then
            TagRec.ErrorString = "Can't determine tag status."
            TagRec.Status = WriteTagRecord.TagStatus.NotWritable
            Rejected = True
        End If

        If Not Rejected Then
            ' The data to write must be an CALVENEX96, or this cast throws and WriteNewTag logs the
            ' exception. On a rewrite, the six fields from ArmourCase to MadeYear are taken from
            ' the tag's current EPC, so only the remaining fields of the requested encoding
            ' change.
            Dim NewCALVENEX As CALVENEX96 = DirectCast(TagRec.EPCEncoding, CALVENEX96)

            '------------------------------------------------------------ 
            ' Updates the record with the proper entries that should be written to the tag
            '------------------------------------------------------------ 
            If mTagRewrite Then
                'Overwrite the memory of the new tag with the old
                'tag values.
                NewCALVENEX.ArmourCase = CALVENEX.ArmourCase
                NewCALVENEX.PressureSensor = CALVENEX.PressureSensor
                NewCALVENEX.SerialNo = CALVENEX.SerialNo
                NewCALVENEX.MadeMonth = CALVENEX.MadeMonth
                NewCALVENEX.MadeDay = CALVENEX.MadeDay
                NewCALVENEX.MadeYear = CALVENEX.MadeYear
            End If

            'Performs the writing proper to the new tag
            If CALVENEX Is Nothing OrElse _
                Not CALVENEX.Equals(DirectCast(TagRec.EPCEncoding, CALVENEX96)) Then
                ' For a new write, CALVENEX is Nothing here, because any tag that decodes as
                ' CALVENEX96 was rejected, so the write always happens. For a rewrite, nothing is
                ' written when the target already equals the tag's EPC, and the status becomes
                ' AlreadyExists.
                If PerformTagOpTagID(TagRec.TagID, _
                                     TagRec.EPCEncoding.ToWordArray) Then
                    TagRec.Status = WriteTagRecord.TagStatus.Written
                Else
                    TagRec.Status = WriteTagRecord.TagStatus.WriteFailed
                End If
            Else
                TagRec.Status = WriteTagRecord.TagStatus.AlreadyExists
            End If
        End If

        '------------------------------------------------------------ 
        mWriteTagMgr.Add(TagRec.TIDAsString, _
                         TagRec)
        Return Rejected

    End Function

    '----------------------------------------------------------------------------------
    Private Function PerformTagOpTagID(ByVal TagID As Byte(), _
                                       ByVal NewEPC As UShort()) As Boolean

        '------------------------------------------------------------ 
        Dim Status As Boolean = False

        '------------------------------------------------------------ 
        Try
            ' The select filter restricts the write to the tag whose TID matches TagID. The new
            ' words go into the EPC bank from word 2, the first EPC word after the CRC and PC
            ' words in the Gen2 layout.
            mMercuryComm.ClearTagBuffer()

            ' Tells the reader to isolate specific RFID tag
            Dim SF As SelectFilter = New SelectFilter(SelectContents.TID, _
                                                      False, _
                                                      True, _
                                                      0UI, _
                                                      CUShort(64), _
                                                      TagID)

            ' Write the values to the RFID tag
            Status = Me.mMercuryComm.WriteTagData(0UI, _
                                                  C1G2.MemoryBank.EPC, _
                                                  2UI, _
                                                  SF, _
                                                  NewEPC, _
                                                  CUShort(500))
        Catch ex As Exception
            ' An exception counts as a failed write, which callers record as WriteFailed or
            ' FailedVerification.
            Status = False
        End Try

        Return Status

    End Function

    '----------------------------------------------------------------------------------
    Private Function PerformTagOpEPC(ByVal NewTag As EPCEncoding, _
                                     ByRef TagWriteResult As WriteTagResult, _
                                     ByRef ErrorMessage As String) As Boolean

        '------------------------------------------------------------ 
        Dim TagCount As Byte

        '------------------------------------------------------------ 
        Try
            ' The return value and ErrorMessage together give the outcome. True with Nothing means
            ' the new EPC was written and found on read-back. True with a message means nothing
            ' was written because the field held no tag, several tags or a tag of the wrong kind.
            ' False means a reader call failed or the new EPC wasn't found. TagWriteResult is set
            ' only once the checks pass.
            ErrorMessage = Nothing
            mMercuryComm.ClearTagBuffer()

            Dim CALVENEX As CALVENEX96
            Dim MetadataList As List(Of C1G2.RFIDTag)
            Dim IsCALVENEXTag As Boolean
            Dim Target_EPCEnc As EPCEncoding
            Dim Status As Boolean = False

            Status = mMercuryComm.GetTagsWithSerializedTID(TagCount, _
                                                           DEFAULT_TAGID_TIME_OUT_MS)
            ' The reported count decides before any metadata is fetched; with 0 tags or more than
            ' 1 the method returns early without writing.
            If Not Status Then
                ErrorMessage = "Unable to detect how many tags are in tha antenna field."
                Return False
            End If

            If TagCount = 0 Then
                'No RFID found
                ErrorMessage = "No tags found in antenna."
                Return True
            End If

            If TagCount > 1 Then
                'The system currently deals with one tag at the time
                ErrorMessage = "More than one tags found in antenna."
                Return True
            End If


            'Reads for and populates a list of tags
            MetadataList = Nothing
            Status = mMercuryComm.GetMetadataFromTagBuffer(MetaDataFlags.CRC_PC_RSSI_EPCData, _
                                                           MetadataList)

            If Not Status Then
                ErrorMessage = "Unable to detect how many tags are in tha antenna field."
                Return False
            End If

            ' The fetched list is checked against the same one-tag rule, since the write below has
            ' no select filter.
            If MetadataList Is Nothing OrElse _
               MetadataList.Count = 0 Then
                'No RFID found
                ErrorMessage = "No tags found in antenna."
                Return True
            End If

            If MetadataList.Count > 1 Then
                ErrorMessage = "More than one tags found in antenna."
                Return True
            End If

            Target_EPCEnc = MetadataList(0).EPCData

            '------------------------------------------------------------ 
            CALVENEX = TryCast(Target_EPCEnc, CALVENEX96)
            IsCALVENEXTag = CALVENEX IsNot Nothing
            ' Same acceptance rule as HandleTagWriteNewTag: a new write needs a tag that doesn't
            ' decode as CALVENEX96, and a rewrite needs one that does.
            If IsCALVENEXTag AndAlso Not mTagRewrite Then
                ErrorMessage = "Unrecognized tag."
                Return True
            End If

            If Not IsCALVENEXTag AndAlso mTagRewrite Then
                ErrorMessage = "Can't determine tag status."
                Return True
            End If

            If mTagRewrite Then
                'Overwrite the memory of the new tag with the old
                'tag values.
                Dim NewCALVENEX As CALVENEX96 = DirectCast(NewTag, CALVENEX96)
                ' DirectCast returns the same object, so the caller's NewTag itself receives the
                ' six fields from the tag.
                NewCALVENEX.ArmourCase = CALVENEX.ArmourCase
                NewCALVENEX.PressureSensor = CALVENEX.PressureSensor
                NewCALVENEX.SerialNo = CALVENEX.SerialNo
                NewCALVENEX.MadeMonth = CALVENEX.MadeMonth
                NewCALVENEX.MadeDay = CALVENEX.MadeDay
                NewCALVENEX.MadeYear = CALVENEX.MadeYear
            End If

            '------------------------------------------------------------ 
            ' The original tag gets passed back to the calling procedure
            '------------------------------------------------------------ 
            TagWriteResult = New WriteTagResult(Target_EPCEnc, _
                                                NewTag)

            '------------------------------------------------------------ 
            ' Write new EPC to tag
            '------------------------------------------------------------ 
            Status = mMercuryComm.WriteTagData(0UI, _
                                               C1G2.MemoryBank.EPC, _
                                               2UI, _
                                               NewTag.ToWordArray)

            ' This write has no select filter, unlike PerformTagOpTagID; it relies on the one-tag
            ' checks above.
            If Not Status Then
                ErrorMessage = "Unable to write new EPC to Target tag."
                Return False
            End If


            '------------------------------------------------------------ 
            ' Read all tags in vicinity to verify the change
            '------------------------------------------------------------ 
            If Not ReadTagIDs(2, DEFAULT_TAGID_TIME_OUT_MS, MetadataList) Then
                ErrorMessage = "Unable to verify new tag EPC write."
                Return False
            End If

            'Return true if the new tag is among the tags in the vicinity
            For Each TargetTag As C1G2.RFIDTag In MetadataList
                ' The read-back passes when any tag seen carries the new EPC; MetadataList is
                ' reused to hold this list.
                If TargetTag.EPCData.Equals(NewTag) Then
                    Return True
                End If
            Next

            ErrorMessage = "Unable to find new tag among tags in the vicinity."
            Return False

        Catch ex As Exception
            ' Any exception, including a failed cast on a rewrite, is reported as not finding the
            ' new tag.
            ErrorMessage = "Unable to find new tag among tags in the vicinity."
            Return False

        End Try

    End Function


    '-----------------------------------------------------------------------------------
    Private Sub ProcessReaderInformationChange()

        '-----------------------------------------------------------------------------------
        If Not Me.mMercuryComm.RefreshReaderInformation() Then
            'Oops lost the reader somewhere
            SetState(CtrlState.Faulted)

        Else
            ' Refreshes ReaderInformation from the reader. A failed refresh only sets Faulted, and
            ' the next liveness check or reader call decides whether the link is lost.
            RaiseEvent ReaderInformationChange(Me, _
                                               Me.mMercuryComm.ReaderInformation)
        End If

    End Sub

    '-----------------------------------------------------------------------------------
    Private Sub ProcessTimeOutTimerCallback(ByVal State As Object)

        '-----------------------------------------------------------------------------------
        mEventQueue.Enqueue(New CtrlEvent(CtrlEventId.ProcessTimeout))

    End Sub

#End Region


End Class
