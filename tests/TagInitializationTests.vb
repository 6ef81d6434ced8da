Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.RFID.ThingMagic
Imports Tag_Initializer

Public Class TagInitializationTests

    Private Shared Function Decode(ByVal tag As SimulatedTag) As CALVENEX96
        ' The tag's EPC is parsed into CALVENEX96 fields so the tests can read its serial and item
        ' code.
        Return New CALVENEX96(tag.EPC)
    End Function

    <Fact>
    Public Sub WritesTheQuantityWithConsecutiveSerialNumbersAndEnds()
        Using window As New MainWindow()
            Dim form = window.Form
            window.EnterItem("A1234567", "lot 2", "3")
            form.TagInitStartStopButton.PerformClick()
            ' Starting a run turns the button text into ScanStop.
            Assert.Equal(frmMain.ScanStop, form.TagInitStartStopButton.Text)

            ' Each TID is written in turn and its serial is read back. For example, serials 10, 11
            ' and 12 satisfy the next assertion.
            Dim serials = {"E200000000000021", "E200000000000022", "E200000000000023"}.
                Select(Function(tid) Decode(window.WriteOneTag(tid))).Select(Function(t) CInt(t.SerialNo)).ToList()

            Assert.Equal({serials(0) + 1, serials(0) + 2}, {serials(1), serials(2)})
            ' After the third tag the run ends by itself. The count reads 3 of 3, the shift total
            ' includes the 3, and the item and quantity boxes are cleared.
            MainWindow.WaitUntil(Function() form.TagInitStartStopButton.Text = frmMain.ScanStart)
            Assert.Equal("Count: 3 of 3", form.CountStatusLabel.Text)
            Assert.StartsWith("Items Processed: 3 ", form.CurrentShiftLabel.Text)
            Assert.Equal("", form.ItemNumberTextBox.Text)
            Assert.Equal("", form.QuantityTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyAQuantityFrom1To999CanStartARun()
        Using window As New MainWindow()
            ' "0", non-numeric text, "1000" and an empty box all keep Start disabled, while 999
            ' enables it. The failing quantity is passed as the assertion message.
            For Each quantity In {"0", "abc", "1000", ""}
                window.EnterItem("A1234567", "lot 3", quantity)
                Assert.False(window.Form.TagInitStartStopButton.Enabled, quantity)
            Next
            window.EnterItem("A1234567", "lot 3", "999")
            Assert.True(window.Form.TagInitStartStopButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StopEndsTheRunWithTheTagsWrittenSoFar()
        Using window As New MainWindow()
            Dim form = window.Form
            window.EnterItem("A1234567", "lot 5", "3")
            form.TagInitStartStopButton.PerformClick()
            window.WriteOneTag("E200000000000031")
            ' Stopping after one tag reports 1 of 3 with 2 remaining. A tag added afterwards is
            ' still blank after 500 ms, so no further writes happen.
            form.TagInitStartStopButton.PerformClick()

            Assert.Equal(frmMain.ScanStart, form.TagInitStartStopButton.Text)
            Assert.Equal("Count: 1 of 3 (2 remaining)", form.CountStatusLabel.Text)
            Dim late = SimulatedField.AddTag("E200000000000032")
            MainWindow.Pump(500)
            Assert.Equal(New String("0"c, 24), late.EPCString)
        End Using
    End Sub

    <Fact>
    Public Sub RewriteModeNeedsThePasswordAndKeepsTheSerialNumber()
        Using window As New MainWindow()
            Dim form = window.Form
            window.EnterItem("A1234567", "lot 6", "1")
            form.TagInitStartStopButton.PerformClick()
            Dim written = window.WriteOneTag("E200000000000041")
            Dim before = Decode(written)
            MainWindow.WaitUntil(Function() form.TagInitStartStopButton.Text = frmMain.ScanStart)

            ' Checking rewrite mode asks for a password. A wrong answer leaves the box unchecked,
            ' and the correct one keeps it checked.
            MainWindow.AnswerDialog(Sub() form.TagRewriteModeCheckBox.Checked = True, "wrong")
            Assert.False(form.TagRewriteModeCheckBox.Checked)
            MainWindow.AnswerDialog(Sub() form.TagRewriteModeCheckBox.Checked = True, MainWindow.Password)
            Assert.True(form.TagRewriteModeCheckBox.Checked)

            window.EnterItem("B2345678", "lot 6", "1")
            form.TagInitStartStopButton.PerformClick()
            ' Re-adding the same TID with its written EPC puts the already-written tag back. The
            ' rewrite changes the item code but keeps the original serial.
            Dim again = SimulatedField.AddTag(written.TIDString, written.EPCString)
            MainWindow.WaitUntil(Function() Decode(again).ItemCode = 2345678UI)
            Assert.Equal(before.SerialNo, Decode(again).SerialNo)
        End Using
    End Sub

End Class
