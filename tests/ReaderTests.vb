Imports RenleTro.CabineTRACK.CALVENEX
Imports RenleTro.RFID.ThingMagic
Imports Tag_Initializer

Public Class ReaderTests

    Private Shared Function WriteAndWait(ByVal reader As M5eControl, ByVal tag As CALVENEX96) As WriteTagRecord
        Dim response As WriteTagRecord = Nothing
        Dim done As New Threading.ManualResetEvent(False)
        Dim handler As M5eControl.TagWriteResponseDelegate = Sub(sender, record)
                                                                 response = record
                                                                 done.Set()
                                                             End Sub
        AddHandler reader.TagWriteResponse, handler
        reader.ClearWriteTagBuffer()
        reader.StartWriteTag(Threading.Timeout.Infinite, tag)
        Assert.True(done.WaitOne(10000))
        RemoveHandler reader.TagWriteResponse, handler
        reader.StopWriteTag()
        Return response
    End Function

    <Fact>
    Public Sub WritesTheTagAloneAtTheAntennaAndRefusesSeveral()
        SimulatedField.Clear()
        Dim reader As New M5eControl()
        reader.SerialNumber = SimulatedField.SerialNumber
        reader.Open()
        Try
            MainWindow.WaitUntil(Function() reader.IsConnected)
            Dim first = SimulatedField.AddTag("E200000000000011")
            Dim wanted As New CALVENEX96() With {.ItemCode = 1234567UI, .SerialNo = 42US, .PlantCode = 3}

            Dim record = WriteAndWait(reader, wanted)
            Assert.Equal(WriteTagRecord.TagStatus.PassedVerification, record.Status)
            Assert.Equal(wanted.ToString(), first.EPCString)

            Dim second = SimulatedField.AddTag("E200000000000012")
            record = WriteAndWait(reader, New CALVENEX96() With {.ItemCode = 7654321UI})
            Assert.Equal(WriteTagRecord.TagError.MultipleTagsFound, record.ErrorCode)
            Assert.False(record.IsSuccess)
            Assert.Equal(wanted.ToString(), first.EPCString)
            Assert.Equal(New String("0"c, 24), second.EPCString)
        Finally
            reader.Close(0)
            SimulatedField.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub AnotherReaderSerialLeavesTheWindowDisconnected()
        Using window As New MainWindow("RG950-0000")
            MainWindow.Pump(1500)
            Assert.Equal(Color.White, window.Form.ReaderNameLabel.BackColor)
            window.EnterItem("A1234567", "lot 1", "1")
            Assert.NotEqual("", window.Form.DescriptionLabel.Text)
            Assert.False(window.Form.ActionButton.Enabled)
        End Using
    End Sub

End Class
