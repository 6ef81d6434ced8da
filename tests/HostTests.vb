Imports RenleTro.RFID.ThingMagic

Public Class HostTests

    <Fact>
    Public Sub ItemsAreLookedUpOnTheHostAndEachWriteIsObserved()
        Using window As New MainWindow()
            Dim form = window.Form
            Assert.Equal("Host logging: [On]", form.HostStatusLabel.Text)
            window.EnterItem("Z9999999", "lot 4", "1")
            Assert.False(form.TagInitStartStopButton.Enabled)

            ' AnswerDialog closes the message box raised by this entry and returns its text; null
            ' would mean no message box appeared while the entry ran.
            Dim message = MainWindow.AnswerDialog(Sub() window.EnterItem("F6789012", "lot 4", "1"))
            Assert.NotNull(message)
            Assert.False(form.TagInitStartStopButton.Enabled)

            window.EnterItem("A1234567", "lot 4", "1")
            Assert.NotEqual("", form.DescriptionLabel.Text)
            Assert.True(form.TagInitStartStopButton.Enabled)

            form.TagInitStartStopButton.PerformClick()
            Dim tag = SimulatedField.AddTag("E200000000000001")
            ' The run counts as finished when the button shows ScanStart again; WaitUntil throws
            ' TimeoutException after 10 s otherwise.
            MainWindow.WaitUntil(Function() form.TagInitStartStopButton.Text = Tag_Initializer.frmMain.ScanStart)

            ' Single throws unless the file at TAGINIT_HOST_LOG holds exactly one line, so exactly
            ' one observed write is required.
            Dim line = IO.File.ReadAllLines(window.ObservationLog).Single().Split(ControlChars.Tab)
            ' "Station 7" is the StationName that MainWindow puts into the settings.
            Assert.Equal({"Initializing", "Station 7", tag.EPCString, "A1234567"}, {line(2), line(3), line(4), line(5)})
            Assert.Equal("lot 4", line(8))
        End Using
    End Sub

End Class
