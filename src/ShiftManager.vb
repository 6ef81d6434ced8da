Option Explicit On 
Option Strict On

Imports System.Collections.Generic
Imports System.Timers

''' <summary>
''' Keeps track of shift changes, code is everywhere in production versions to
''' check for shift changes and reset status and do any needed shift related
''' changes. 2011.6.20
''' </summary>
Public Class ShiftManager

    Public Delegate Sub OnShiftChangeDelegate(ByVal ShiftMgr As ShiftManager)

    ''' <summary>
    ''' So far only two programs wanted to use this, but both want to know about shift changes
    ''' separate than other events.  Use incoming ShiftMgr object to check shift numbers, StartTime1st
    ''' etc. to determine if start of day, shift end, etc.
    ''' </summary>
    Public Event OnShiftChange As OnShiftChangeDelegate

    Public Class ShiftInfo
        Public StartTime As TimeSpan
        Public ShiftNum As Integer

        Public Sub New(ByVal StartTime As TimeSpan, ByVal ShiftNum As Integer)
            Me.StartTime = StartTime
            Me.ShiftNum = ShiftNum
        End Sub

    End Class

    ' shift info
    Protected mShiftInfoTable As New List(Of ShiftInfo)
    Protected mCurrentStartShiftDateTime As DateTime

    ' note shift num is 1 based, shift info index is 0 based
    Protected mCurrentShiftNum As Integer
    Protected mNextStartShiftDateTime As DateTime

    Protected mShiftCheckTimer As New Timers.Timer

    ' tags processed since the current shift started
    Protected mReadCount As Integer

    Public Sub New()
        With mShiftCheckTimer
            .Enabled = True
            ' 1000 * 60 * 5 = 300,000 ms, which is 5 minutes.
            .Interval = 1000 * 60 * 5
        End With
        AddHandler mShiftCheckTimer.Elapsed, AddressOf OnTimedClicks
    End Sub

    Public Sub New(ByVal StartTime1st As TimeSpan, _
        ByVal StartTime2nd As TimeSpan, _
        ByVal StartTime3rd As TimeSpan)
        Me.New
        Set3Shifts(StartTime1st, StartTime2nd, StartTime3rd)
        'Note - Clicks Repeat code not support yet - could maybe use a seperate timer for longer time repeats
    End Sub

    Public ReadOnly Property NumberOfShifts() As Integer
        Get
            Return mShiftInfoTable.Count
        End Get
    End Property

    ''' <summary>
    ''' Start date time of the current (most recent) shift.
    ''' </summary>
    Public ReadOnly Property CurrentStartShiftDateTime() As DateTime
        Get
            Return mCurrentStartShiftDateTime
        End Get
    End Property

    ''' <summary>
    ''' Current Shift number, 1 based, 1 is for start shift 1, 2 for start shift 2
    ''' etc.
    ''' </summary>
    Public ReadOnly Property CurrentShiftNum() As Integer
        Get
            Return mCurrentShiftNum
        End Get
    End Property

    ''' <summary>
    ''' Current shift number, as the status strip shows it.
    ''' </summary>
    Public ReadOnly Property ShiftId() As Integer
        Get
            Return mCurrentShiftNum
        End Get
    End Property

    ''' <summary>
    ''' Tags processed in the current shift; a shift change sets it back to 0.
    ''' </summary>
    Public Property ReadCount() As Integer
        Get
            Return mReadCount
        End Get
        Set(ByVal value As Integer)
            mReadCount = value
        End Set
    End Property

    Public Sub Set3Shifts(ByVal StartTime1st As TimeSpan, _
       ByVal StartTime2nd As TimeSpan, _
       ByVal StartTime3rd As TimeSpan)
        ' The timer is stopped while the table is rebuilt so no tick reads a half-filled list.
        ' Re-enabling it at the end restarts the interval countdown.
        mShiftCheckTimer.Enabled = False
        SyncLock mShiftInfoTable
            ClearShifts()
            ' add 3 shifts
            AddShift(StartTime1st, 1)
            ' AddShift sorts by start time, not shift number, so shift 1 need not be at index 0
            ' when the start times are out of order.
            AddShift(StartTime2nd, 2)
            AddShift(StartTime3rd, 3)

            UpdateCurrentAndNextShiftTimes()
        End SyncLock
        mShiftCheckTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Gets the start shift date time and shift number for any supplied date.  Note even
    ''' tho sending in Datetime.Now won't give you the current shift (due to datetime.now
    ''' being changed by the time thru the routine, if you are dealing with during shift
    ''' events you should call this at the start of the datetime change event and reuse
    ''' the same date and time for the current shift time and current shift number when
    ''' calling UpdateCurrentAndNextShiftTimes or calling into calling UpdateCurrentAndNextShiftTimes
    ''' to set the current shift start date time and current shift number values.
    ''' </summary>
    Public Sub GetCurrentStartShiftDateTimeAndShift(ByVal AtDateTime As DateTime, ByRef StartShiftDateTime As DateTime, ByRef ShiftNum As Integer)
        Dim constToUseForCurrentShift As Integer
        ' get current (most recent shift start)
        Dim shiftInfoIndex As Integer = GetShiftInfoIndex(AtDateTime)

        ' assume current shift started the previous day (e.g. if start shift times are 7:30am, 5:00pm, 11:00pm then if the time of day is between 11:00pm and the following 7:30am then the start shift was yesturday)
        constToUseForCurrentShift = -1

        ' if the inputed time is ON SOME DAY AFTER the shift start time for the found shift then this shift started that same day, not the previous day
        If mShiftInfoTable(shiftInfoIndex).StartTime <= AtDateTime.TimeOfDay Then
            constToUseForCurrentShift = 0
        End If

        StartShiftDateTime = AtDateTime.Date.AddDays(constToUseForCurrentShift).Add(mShiftInfoTable(shiftInfoIndex).StartTime)
        ShiftNum = mShiftInfoTable(shiftInfoIndex).ShiftNum
    End Sub

    ''' <summary>
    ''' Gets the next start shift date time and shift number for any supplied date.  Note even
    ''' tho sending in Datetime.Now won't give you the current shift (due to datetime.now
    ''' being changed by the time thru the routine, if you are dealing with during shift
    ''' events you should call this at the start of the datetime change event and reuse
    ''' the same date and time for the current shift time and current shift number when
    ''' calling UpdateCurrentAndNextShiftTimes or calling into calling UpdateCurrentAndNextShiftTimes
    ''' to set the current shift start date time and current shift number values.
    ''' </summary>
    Public Sub GetNextStartShiftDateTimeAndShift(ByVal AtDateTime As DateTime, ByRef StartShiftDateTime As DateTime, ByRef ShiftNum As Integer)
        Dim constToUseForCurrentShift As Integer
        ' Get Current shift info
        Dim shiftInfoIndex As Integer = GetShiftInfoIndex(AtDateTime)

        ' now add one to the Shift Info index to get the next sequential shift info (wrap to 0 if at end of array)
        shiftInfoIndex = (shiftInfoIndex + 1) Mod mShiftInfoTable.Count

        ' assume the next shift starts the same day
        constToUseForCurrentShift = 0

        ' if the next shift start time is earlier in the day than the inputed time then the next shift starts the following day (e.g. if start shift times are 7:30am, 5:00pm, 11:00pm then if the time of day is after 11:00pm the next shift is the following 7:30am)
        If mShiftInfoTable(shiftInfoIndex).StartTime < AtDateTime.TimeOfDay Then
            constToUseForCurrentShift = 1
        End If

        StartShiftDateTime = AtDateTime.Date.AddDays(constToUseForCurrentShift).Add(mShiftInfoTable(shiftInfoIndex).StartTime)
        ShiftNum = mShiftInfoTable(shiftInfoIndex).ShiftNum
    End Sub

    ''' <summary>
    ''' Returns the index of the latest shift whose start time of day is at or before AtDateTime.
    ''' With no shifts added, the loop is skipped and -1 is returned.
    ''' </summary>
    Public Function GetShiftInfoIndex(ByVal AtDateTime As DateTime) As Integer
        Dim atTime As TimeSpan
        Dim startIndex As Integer

        atTime = AtDateTime.TimeOfDay

        ' must save last shift start time (could be previous day)
        ' or could be after last start shift this day
        startIndex = mShiftInfoTable.Count - 1

        ' for every start shift except the last, the last shift start may occur
        ' the previous day due to time of day now less than last start shift time
        ' therefore need to keep counting down, checking if time of day to match is before the start shift time
        ' of the shift we are checking.

        ' if time of day past shift start time, we found our shift and if the
        ' see if need to back up one more shift (still could be previous shift)

        ' NOTE one problem case - if for some reason the shift times all changed due
        ' to daylight savings time change, then using this brute force check code 
        ' it is possible to get the shift time before the shift change to be used
        ' for much of the latter day.  Should also check if start of shift at same time
        ' as previous shift hours which would determine which shift started later 
        ' today, tho if the shift change greatly changed like 8 hours then the 
        ' shift change would still frequently occur in the middle of the first shift
        ' start time time period - Should not make such a sudden shift change
        ' without adding code to check for this case to do the right date shifting
        ' calculations 
        Do While startIndex >= 0
            If atTime >= mShiftInfoTable(startIndex).StartTime Then
                Exit Do
            End If

            startIndex -= 1
        Loop
        If startIndex < 0 Then
            ' No shift has started yet today, so the last shift of the previous day is still
            ' running. With starts 7:30, 17:00 and 23:00, a time of 03:00 matches nothing, giving
            ' -1 + 3 = index 2, the 23:00 shift.
            startIndex += mShiftInfoTable.Count
        End If
        Return startIndex
    End Function

    Protected Sub ClearShifts()
        mShiftInfoTable.Clear()
    End Sub

    Protected Sub AddShift(ByVal StartTime As TimeSpan, ByVal ShiftNum As Integer)
        Dim startIndex As Integer
        SyncLock mShiftInfoTable
            ' Shifts should be added in order
            ' but we check anyway - shift times with sort from earliest to latest in a day
            ' not from the current time or from time when program started
            ' we many need to insert a shift among previously inserted shifts
            '   the table is already sorted, so the new shift is inserted in sorted order.
            startIndex = 0
            ' A new time goes before the first strictly later one. An equal start time goes after
            ' the existing entries.
            Do While startIndex <= (mShiftInfoTable.Count - 1)
                If StartTime < mShiftInfoTable(startIndex).StartTime Then
                    Exit Do
                End If
                startIndex += 1
            Loop
            mShiftInfoTable.Insert(startIndex, New ShiftInfo(StartTime, ShiftNum))
        End SyncLock
    End Sub

    Protected Sub CheckForShiftChange()
        SyncLock mShiftInfoTable
            ' The lock is held across the update and the event, so readers see matching current
            ' and next values.
            If Now >= mNextStartShiftDateTime Then
                UpdateCurrentAndNextShiftTimes()
                mReadCount = 0

                ' can call a event so program may check for shift change
                RaiseEvent OnShiftChange(Me)
            End If
        End SyncLock
    End Sub

    Protected Sub UpdateCurrentAndNextShiftTimes()
        ' we get a current date time here to avoid calling now in two places below
        ' since if now returns different/changed dates time values then we would also
        ' get different/changed current and next shift start times which could
        ' seem odd to the user if they are displayed among other debug log 
        ' events, or be an sync  issue in the program depending on the values.
        Dim ourNow As Date
        ' All lookups use local time, so the shift boundaries follow the local clock.
        ourNow = Now
        GetCurrentStartShiftDateTimeAndShift(ourNow, mCurrentStartShiftDateTime, mCurrentShiftNum)
        ' only the next shift start time is kept, the next shift number is not used
        GetNextStartShiftDateTimeAndShift(ourNow, mNextStartShiftDateTime, 0)
    End Sub


    ''' <summary>
    ''' System.Timers.Timer can raise Elapsed again while a previous call is still running. The flag
    ''' makes any overlapping call return at once.
    ''' </summary>
    Private Sub OnTimedClicks(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' Static locals in an instance method are kept per instance, so each ShiftManager has its
        ' own guard.
        Static inTimedClicksLock As New Object
        Static inTimedClicks As Boolean = False

        ' If set then a thread is already in this subroutine. With no shifts added yet there is
        ' nothing to check.
        SyncLock inTimedClicksLock
            If inTimedClicks OrElse mShiftInfoTable.Count = 0 Then
                Return
            End If
            inTimedClicks = True
        End SyncLock

        ' The flag is cleared even when the check throws, so later ticks still run it.
        Try
            CheckForShiftChange()

            ' if next shift start is getting close we check more often
            Dim timeDiff As TimeSpan
            timeDiff = mNextStartShiftDateTime - Now
            ' The next start has already passed, so a 1 ms interval makes the next tick run the check
            ' almost immediately.
            If timeDiff.TotalDays <= 0 Then
                ' shift change time near, it must have been changed, maybe due to daylight
                ' savings time change or program shift settings change.
                mShiftCheckTimer.Interval = 1
            ElseIf timeDiff.TotalDays <= 1 Then
                ' Within a day of the next start, the check runs every 60,000 ms (1 minute). Otherwise
                ' it runs every 300,000 ms (5 minutes).
                mShiftCheckTimer.Interval = 1000 * 60
            Else
                mShiftCheckTimer.Interval = 1000 * 60 * 5
            End If
        Finally
            inTimedClicks = False
        End Try
    End Sub

End Class
