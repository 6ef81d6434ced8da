Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.RFID.ThingMagic
Imports Tag_Initializer

Public Class ReaderTests

    ''' <summary>
    ''' Clearing the field first means each test starts with no tags. The reader is pointed at the
    ''' simulated serial and the call blocks until IsConnected is true.
    ''' </summary>
    Private Shared Function OpenReader() As M5eControl
        SimulatedField.Clear()
        Dim reader As New M5eControl()
        reader.SerialNumber = SimulatedField.SerialNumber
        reader.Open()
        MainWindow.WaitUntil(Function() reader.IsConnected)
        Return reader
    End Function

    ''' <summary>
    ''' A handler stores the record and signals the event. The test fails if no response comes
    ''' within 10 s. The handler is removed before StopWriteTag, so any later response cannot
    ''' replace the record being returned.
    ''' </summary>
    Private Shared Function WriteAndWait(ByVal reader As M5eControl, ByVal tag As CALVENEX96) As WriteTagRecord
        Dim response As WriteTagRecord = Nothing
        Dim done As New Threading.ManualResetEvent(False)
        Dim handler As M5eControl.TagWriteResponseDelegate = Sub(sender, record)
                                                                 response = record
                                                                 done.Set()
                                                             End Sub
        AddHandler reader.TagWriteResponse, handler
        reader.StartWriteTag(Threading.Timeout.Infinite, tag)
        Assert.True(done.WaitOne(10000))
        RemoveHandler reader.TagWriteResponse, handler
        reader.StopWriteTag()
        Return response
    End Function

    <Fact>
    Public Sub WritesTheTagAloneAtTheAntennaAndRefusesSeveral()
        Dim reader = OpenReader()
        Try
            Dim first = SimulatedField.AddTag("E200000000000011")
            ' PlantCode is set along with item and serial so the later EPC comparison covers all
            ' three fields.
            Dim wanted As New CALVENEX96() With {.ItemCode = 1234567UI, .SerialNo = 42US, .PlantCode = 3}

            ' The first write comes before any ClearWriteTagBuffer.
            Dim record = WriteAndWait(reader, wanted)
            ' With a single tag at the antenna, the write passes verification and the tag's EPC
            ' string becomes exactly wanted.ToString().
            Assert.Equal(WriteTagRecord.TagStatus.PassedVerification, record.Status)
            Assert.Equal(wanted.ToString(), first.EPCString)

            ' A second tag is added, so the next write sees two tags at once.
            Dim second = SimulatedField.AddTag("E200000000000012")
            reader.ClearWriteTagBuffer()
            record = WriteAndWait(reader, New CALVENEX96() With {.ItemCode = 7654321UI})
            ' With two tags present, the write is refused with MultipleTagsFound. Neither tag
            ' changes: the first keeps wanted, and the second keeps its 24 zeros.
            Assert.Equal(WriteTagRecord.TagError.MultipleTagsFound, record.ErrorCode)
            Assert.False(record.IsSuccess)
            Assert.Equal(wanted.ToString(), first.EPCString)
            Assert.Equal(New String("0"c, 24), second.EPCString)
        Finally
            ' The Finally block closes the reader and empties the field even when an assertion
            ' fails, so no tags carry into other tests.
            reader.Close(0)
            SimulatedField.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub StopWithWaitReturnsOnceTheReadOrWriteHasStopped()
        Dim reader = OpenReader()
        Try
            reader.StartReadTag(Threading.Timeout.Infinite)
            ' Waiting until the reader leaves idle makes sure the stop acts on a running read. A
            ' true result must mean IsIdle already holds.
            MainWindow.WaitUntil(Function() Not reader.IsIdle)
            Assert.True(reader.StopReadTagWithWait())
            Assert.True(reader.IsIdle)

            ' The same check is repeated for a write, using a default CALVENEX96.
            reader.StartWriteTag(Threading.Timeout.Infinite, New CALVENEX96())
            MainWindow.WaitUntil(Function() Not reader.IsIdle)
            Assert.True(reader.StopWriteTagWithWait())
            Assert.True(reader.IsIdle)
        Finally
            reader.Close(0)
        End Try
    End Sub

    <Fact>
    Public Sub ARecordExpiresAfterItsExpirationSeconds()
        Dim record As New WriteTagRecord()
        ' 200 s old is not expired but 2600 s old is, so the expiration limit lies between those
        ' two ages.
        record.LastSeen = Now.AddSeconds(-200)
        Assert.False(record.IsExpired)
        record.LastSeen = Now.AddSeconds(-2600)
        Assert.True(record.IsExpired)
    End Sub

    <Fact>
    Public Sub AnotherReaderSerialLeavesTheWindowDisconnected()
        ' "RG950-0000" differs from the simulated reader's serial. After 1500 ms the reader label
        ' stays white, and the item still resolves to a description, but the start button stays
        ' disabled.
        Using window As New MainWindow("RG950-0000")
            MainWindow.Pump(1500)
            Assert.Equal(Color.White, window.Form.ReaderNameLabel.BackColor)
            window.EnterItem("A1234567", "lot 1", "1")
            Assert.NotEqual("", window.Form.DescriptionLabel.Text)
            Assert.False(window.Form.TagInitStartStopButton.Enabled)
        End Using
    End Sub

End Class
