Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.RFID.ThingMagic
Imports Tag_Initializer

Public Class ReadTagsTests

    Private Shared Function Row(ByVal form As frmMain, ByVal epc As String) As ListViewItem
        Return form.InventoryListView.Items.Cast(Of ListViewItem)().Single(Function(r) r.Name = epc)
    End Function

    <Fact>
    Public Sub ReadsTheFieldIntoTheListUntilStopped()
        Using window As New MainWindow()
            Dim form = window.Form
            ' The known tag carries a CALVENEX96 EPC built from item code 3456789 and serial 9.
            ' The blank tag is given only a TID, which leaves its EPC as 24 zeros, as the reader
            ' tests check.
            Dim known = SimulatedField.AddTag("E200000000000051", New CALVENEX96() With {.ItemCode = 3456789UI, .SerialNo = 9US}.ToString())
            Dim blank = SimulatedField.AddTag("E200000000000052")
            form.ModeTabs.SelectedTab = form.ReadTagsTab
            form.ReadTagsStartStopButton.PerformClick()
            ' While a read is running, the tag-initialization start button is disabled, so the two
            ' modes cannot run at the same time.
            Assert.False(form.TagInitStartStopButton.Enabled)

            ' This waits for both rows and for the known tag's count in column 2 to pass 2. That
            ' shows repeated reads of one tag raise its count instead of adding rows.
            MainWindow.WaitUntil(Function() form.InventoryListView.Items.Count = 2 AndAlso CInt(Row(form, known.EPCString).SubItems(2).Text) > 2)
            Assert.Equal("Tall pantry cabinet", Row(form, known.EPCString).SubItems(1).Text)
            ' Column 1 shows a description for the known tag's item code and stays empty for the
            ' tag whose EPC is all zeros.
            Assert.Equal("", Row(form, blank.EPCString).SubItems(1).Text)
            Assert.Equal("2", form.ReadTagCountLabel.Text)

            ' The second click stops reading. The 300 ms pump lets late reads settle, then the
            ' count must stay the same over another 500 ms.
            form.ReadTagsStartStopButton.PerformClick()
            MainWindow.Pump(300)
            Dim count = Row(form, known.EPCString).SubItems(2).Text
            MainWindow.Pump(500)
            Assert.Equal(count, Row(form, known.EPCString).SubItems(2).Text)

            ' Clearing removes every row and resets the count label to "0".
            form.ClearInventoryButton.PerformClick()
            Assert.Equal(0, form.InventoryListView.Items.Count)
            Assert.Equal("0", form.ReadTagCountLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RowsFadeTowardRedAndStopAtSixtySeconds()
        Using window As New MainWindow()
            Dim form = window.Form
            Dim tag = SimulatedField.AddTag("E200000000000061")
            form.ModeTabs.SelectedTab = form.ReadTagsTab
            form.ReadTagsStartStopButton.PerformClick()
            MainWindow.WaitUntil(Function() form.InventoryListView.Items.Count = 1)
            ' Emptying the field stops new reads, so only the test controls how old the row looks.
            SimulatedField.Clear()
            MainWindow.Pump(200)

            Dim faded = form.InventoryListView.Items(0)
            ' The row's Tag holds its last-seen UTC time. Backdating it by 32 s lets the fade
            ' timer colour the row without a real wait.
            faded.Tag = DateTime.UtcNow.AddSeconds(-32)
            MainWindow.WaitUntil(Function() faded.BackColor <> Color.White, 3000)
            ' About 33 s old when the timer ticks: (33 - 5) / 55 of the way from white to red.
            Assert.Equal(255, CInt(faded.BackColor.R))
            ' Green and blue fade together to about 255 × (1 − 28/55) ≈ 125, which is why the
            ' range is 115 to 135.
            Assert.Equal(faded.BackColor.G, faded.BackColor.B)
            Assert.InRange(CInt(faded.BackColor.G), 115, 135)

            ' At 90 s the row is past 60 s, so it turns fully red and its Tag is cleared, which
            ' ends further fading.
            faded.Tag = DateTime.UtcNow.AddSeconds(-90)
            MainWindow.WaitUntil(Function() faded.Tag Is Nothing, 3000)
            Assert.Equal(Color.FromArgb(255, 255, 0, 0), faded.BackColor)
        End Using
    End Sub

End Class
