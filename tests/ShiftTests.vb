Imports Tag_Initializer

Public Class ShiftTests

    ''' <summary>
    ''' A fixed day keeps every expected start time independent of the clock.
    ''' </summary>
    Private Shared ReadOnly Day As New Date(2026, 3, 10)

    ''' <summary>
    ''' The ByRef outputs are packed into a tuple so one Assert.Equal checks the start time and the
    ''' shift number together.
    ''' </summary>
    Private Shared Function Current(ByVal manager As ShiftManager, ByVal at As Date) As Tuple(Of Date, Integer)
        Dim start As Date, shift As Integer
        manager.GetCurrentStartShiftDateTimeAndShift(at, start, shift)
        Return Tuple.Create(start, shift)
    End Function

    Private Shared Function [Next](ByVal manager As ShiftManager, ByVal at As Date) As Tuple(Of Date, Integer)
        Dim start As Date, shift As Integer
        manager.GetNextStartShiftDateTimeAndShift(at, start, shift)
        Return Tuple.Create(start, shift)
    End Function

    <Fact>
    Public Sub TheNightShiftRunsPastMidnight()
        ' Shifts start at 07:30, 17:00 and 23:00 and are numbered 1, 2 and 3. At 03:00 the current
        ' shift is 3, which began at 23:00 the day before, and the next is shift 1 at 07:30. At
        ' 23:30 the current shift is 3, begun that day, and the next is 07:30 tomorrow.
        Dim manager As New ShiftManager(New TimeSpan(7, 30, 0), New TimeSpan(17, 0, 0), New TimeSpan(23, 0, 0))
        Assert.Equal(Tuple.Create(Day.AddDays(-1).AddHours(23), 3), Current(manager, Day.AddHours(3)))
        Assert.Equal(Tuple.Create(Day.AddHours(7.5), 1), [Next](manager, Day.AddHours(3)))
        Assert.Equal(Tuple.Create(Day.AddHours(23), 3), Current(manager, Day.AddHours(23.5)))
        Assert.Equal(Tuple.Create(Day.AddDays(1).AddHours(7.5), 1), [Next](manager, Day.AddHours(23.5)))
    End Sub

    <Fact>
    Public Sub ShiftsGivenOutOfOrderKeepTheirNumbers()
        ' Numbers follow the order of the arguments, not clock order: 23:00 is 1, 07:30 is 2 and
        ' 17:00 is 3. At 08:00 the current shift is 2 and the next is 3. At 01:00 the current
        ' shift is 1, begun at 23:00 the day before.
        Dim manager As New ShiftManager(New TimeSpan(23, 0, 0), New TimeSpan(7, 30, 0), New TimeSpan(17, 0, 0))
        Assert.Equal(Tuple.Create(Day.AddHours(7.5), 2), Current(manager, Day.AddHours(8)))
        Assert.Equal(Tuple.Create(Day.AddHours(17), 3), [Next](manager, Day.AddHours(8)))
        Assert.Equal(Tuple.Create(Day.AddDays(-1).AddHours(23), 1), Current(manager, Day.AddHours(1)))
    End Sub

    ''' <summary>
    ''' A shift manager whose next shift start can be put in the past, with the next check 20 ms away.
    ''' </summary>
    Private Class DueShiftManager
        Inherits ShiftManager

        Public Sub New()
            MyBase.New(New TimeSpan(7, 30, 0), New TimeSpan(17, 0, 0), New TimeSpan(23, 0, 0))
        End Sub

        Public Sub MakeShiftChangeDue()
            ' Setting the next start a minute in the past makes the next timer check treat a shift
            ' change as due. The 20 ms interval makes that check come almost at once.
            mNextStartShiftDateTime = Now.AddMinutes(-1)
            mShiftCheckTimer.Interval = 20
        End Sub
    End Class

    <Fact>
    Public Sub AShiftChangeHandlerThatThrowsDoesNotStopTheChecks()
        Dim manager As New DueShiftManager()
        Dim changes As Integer = 0
        ' The first call re-arms the change and then throws. The test passes only if the checks
        ' keep running and raise the event a second time within 3000 ms.
        AddHandler manager.OnShiftChange, Sub(m)
                                              changes += 1
                                              If changes = 1 Then
                                                  manager.MakeShiftChangeDue()
                                                  Throw New InvalidOperationException("first change fails")
                                              End If
                                          End Sub
        manager.MakeShiftChangeDue()
        MainWindow.WaitUntil(Function() changes >= 2, 3000)
    End Sub

    <Fact>
    Public Sub ClosingAndTabsAreLockedDuringARunAndAnIdleCloseSavesTheWindow()
        Using window As New MainWindow()
            Dim form = window.Form
            window.EnterItem("A1234567", "lot 8", "2")
            form.TagInitStartStopButton.PerformClick()

            ' Closing during a run brings up a dialog, whose message AnswerDialog returns. The
            ' form stays open, and switching tabs is refused.
            Dim message = MainWindow.AnswerDialog(Sub() form.Close())
            Assert.NotNull(message)
            Assert.True(form.Visible)
            form.ModeTabs.SelectedTab = form.ReadTagsTab
            Assert.Same(form.TagInitializationTab, form.ModeTabs.SelectedTab)

            ' The second click stops the run, so the next close is an idle close.
            form.TagInitStartStopButton.PerformClick()
            Dim state = form.WindowState
            ' When the window is maximized or minimized, the location to expect is the restore
            ' bounds, not the current Location.
            Dim location = If(state = FormWindowState.Normal, form.Location, form.RestoreBounds.Location)
            ' Resetting the setting to Point.Empty means the assertion can only pass if closing
            ' wrote the location.
            Tag_Initializer.My.MySettings.Default.Location = Point.Empty
            form.Close()
            Assert.True(form.IsDisposed)
            Assert.Equal(location, Tag_Initializer.My.MySettings.Default.Location)
            Assert.Equal(state, Tag_Initializer.My.MySettings.Default.WindowState)
        End Using
    End Sub

End Class
