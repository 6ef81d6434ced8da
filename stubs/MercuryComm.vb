' Stand-in for the reader device: the maker's MercuryComm link to a ThingMagic M5e, simulated in memory
' (or from a field file), written for this project from the program's calls.
Namespace RenleTro.RFID.ThingMagic

    ' A Gen2 tag: a fixed TID and a writable EPC memory.
    Public Class SimulatedTag
        Private ReadOnly mTID As UShort()
        Private mEPC As UShort()

        Public Sub New(ByVal TID As UShort(), ByVal EPC As UShort())
            mTID = DirectCast(TID.Clone(), UShort())
            mEPC = DirectCast(EPC.Clone(), UShort())
        End Sub

        Public ReadOnly Property TID As UShort()
            Get
                Return DirectCast(mTID.Clone(), UShort())
            End Get
        End Property

        Public Property EPC As UShort()
            Get
                SyncLock Me
                    Return DirectCast(mEPC.Clone(), UShort())
                End SyncLock
            End Get
            Set(ByVal value As UShort())
                SyncLock Me
                    mEPC = DirectCast(value.Clone(), UShort())
                End SyncLock
            End Set
        End Property

        Public ReadOnly Property TIDString As String
            Get
                Return SimulatedField.ToHex(mTID)
            End Get
        End Property

        Public ReadOnly Property EPCString As String
            Get
                Return SimulatedField.ToHex(EPC)
            End Get
        End Property
    End Class

    ' The tags at the simulated reader's antenna. With TAGINIT_FIELD_FILE set, the field is whatever
    ' that file lists at each inventory ("TIDHEX" or "TIDHEX EPCHEX" lines, # for comments).
    Public Class SimulatedField
        Private Shared ReadOnly mLock As New Object
        Private Shared ReadOnly mTags As New List(Of SimulatedTag)
        Private Shared ReadOnly mSeen As New Dictionary(Of String, SimulatedTag)(StringComparer.OrdinalIgnoreCase)

        Public Shared Property ReaderPresent As Boolean = True
        Public Shared Property TemperatureC As Byte = 30

        Public Shared ReadOnly Property SerialNumber As String
            Get
                Return Setting("TAGINIT_READER_SERIAL", "SIM-M5E-0001")
            End Get
        End Property

        Public Shared ReadOnly Property PortName As String
            Get
                Return Setting("TAGINIT_READER_PORT", "SIM0")
            End Get
        End Property

        Public Shared ReadOnly Property FieldFile As String
            Get
                Return Setting("TAGINIT_FIELD_FILE", Nothing)
            End Get
        End Property

        Public Shared Function AddTag(ByVal TidHex As String, Optional ByVal EpcHex As String = Nothing) As SimulatedTag
            Dim tag As New SimulatedTag(ParseHex(TidHex), If(EpcHex Is Nothing, New UShort(5) {}, ParseHex(EpcHex)))
            SyncLock mLock
                If mTags.Exists(Function(t) t.TIDString = tag.TIDString) Then
                    Throw New ArgumentException("A tag with TID " & tag.TIDString & " is already in the field.", "TidHex")
                End If
                mTags.Add(tag)
            End SyncLock
            Return tag
        End Function

        Public Shared Sub RemoveTag(ByVal tag As SimulatedTag)
            SyncLock mLock
                mTags.Remove(tag)
            End SyncLock
        End Sub

        Public Shared Sub Clear()
            SyncLock mLock
                mTags.Clear()
                mSeen.Clear()
            End SyncLock
        End Sub

        Public Shared ReadOnly Property Tags As List(Of SimulatedTag)
            Get
                SyncLock mLock
                    Return New List(Of SimulatedTag)(mTags)
                End SyncLock
            End Get
        End Property

        ' In file mode, makes the field what the file lists now; tags seen before keep their EPC.
        Friend Shared Sub Sense()
            Dim path As String = FieldFile
            If path Is Nothing Then Return
            SyncLock mLock
                Dim lines As String() = If(IO.File.Exists(path), IO.File.ReadAllLines(path), New String() {})
                mTags.Clear()
                For Each line As String In lines
                    Dim parts As String() = Fields(line)
                    If parts Is Nothing Then Continue For
                    Try
                        Dim tid As UShort() = ParseHex(parts(0))
                        Dim tag As SimulatedTag = Nothing
                        If Not mSeen.TryGetValue(ToHex(tid), tag) Then
                            tag = New SimulatedTag(tid, If(parts.Length > 1, ParseHex(parts(1)), New UShort(5) {}))
                            mSeen(tag.TIDString) = tag
                        End If
                        If Not mTags.Contains(tag) Then mTags.Add(tag)
                    Catch ex As FormatException
                        RenleTro.Logger.LogMessage(RenleTro.Logger.LogLevel.Warning, "Simulated field: line ""{0}"" skipped: {1}", New Object() {line, ex.Message})
                    End Try
                Next
            End SyncLock
        End Sub

        ' In file mode, puts the tag's current EPC on its line of the file.
        Friend Shared Sub Store(ByVal tag As SimulatedTag)
            Dim path As String = FieldFile
            If path Is Nothing Then Return
            SyncLock mLock
                If Not IO.File.Exists(path) Then Return
                Dim lines As String() = IO.File.ReadAllLines(path)
                For i As Integer = 0 To lines.Length - 1
                    Dim parts As String() = Fields(lines(i))
                    If parts IsNot Nothing AndAlso String.Equals(parts(0), tag.TIDString, StringComparison.OrdinalIgnoreCase) Then
                        lines(i) = parts(0) & " " & tag.EPCString
                    End If
                Next
                IO.File.WriteAllLines(path, lines)
            End SyncLock
        End Sub

        Private Shared Function Fields(ByVal line As String) As String()
            Dim t As String = line.Trim()
            If t.Length = 0 OrElse t.StartsWith("#") Then Return Nothing
            Return t.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        End Function

        Private Shared Function Setting(ByVal name As String, ByVal fallback As String) As String
            Dim v As String = Environment.GetEnvironmentVariable(name)
            Return If(String.IsNullOrEmpty(v), fallback, v)
        End Function

        Friend Shared Function ParseHex(ByVal hex As String) As UShort()
            hex = If(hex, "").Trim()
            If hex.Length = 0 OrElse hex.Length Mod 4 <> 0 OrElse Not hex.All(AddressOf Uri.IsHexDigit) Then
                Throw New FormatException("""" & hex & """ is not a whole number of 16-bit words in hex.")
            End If
            Dim words(hex.Length \ 4 - 1) As UShort
            For i As Integer = 0 To words.Length - 1
                words(i) = Convert.ToUInt16(hex.Substring(i * 4, 4), 16)
            Next
            Return words
        End Function

        Friend Shared Function ToHex(ByVal words As UShort()) As String
            Return RenleTro.Utility.ArrayEx.AsString(words, "X4", "")
        End Function
    End Class

    ' The M5e reader on its USB-serial link, answering from the SimulatedField.
    Public Class MercuryComm
        Private Const MaxTagsPerResponse As Integer = 8

        Private mConnected As Boolean
        Private mLastError As ReaderCodeResponse = ReaderCodeResponse.SUCCESS
        Private mInfo As New ReaderInformation
        Private mBaudRate As Integer
        Private mRegion As RegionCodes = RegionCodes.FCC
        Private mTxPower_cdBm As UShort = 1500
        Private mRxLoss As UShort
        Private mAntenna As Antennas = Antennas.Antenna_1
        Private mHighDensity As Boolean
        Private ReadOnly mBuffer As New List(Of C1G2.RFIDTag)
        Private ReadOnly mConfig As New Dictionary(Of ReaderConfigCode, Byte)
        Private ReadOnly mProtocol As New Dictionary(Of ProtocolValue, Byte())

        Public ReadOnly Property isConnected As Boolean
            Get
                Return mConnected AndAlso SimulatedField.ReaderPresent
            End Get
        End Property

        Public ReadOnly Property LastError As ReaderCodeResponse
            Get
                Return mLastError
            End Get
        End Property

        Public ReadOnly Property ReaderInformation As ReaderInformation
            Get
                Return mInfo
            End Get
        End Property

        Public Sub SetReader(ByVal ComPort As String)
            SetReader(ComPort, 115200)
        End Sub

        Public Sub SetReader(ByVal ComPort As String, ByVal BaudRate As Integer)
            Connect(String.Equals(ComPort, SimulatedField.PortName, StringComparison.OrdinalIgnoreCase), BaudRate)
        End Sub

        Public Sub SetReader(ByVal Connection As RenleTro.FTDI.FTDIUSBConnection)
            Connect(Connection IsNot Nothing AndAlso Connection.SerialNumber = SimulatedField.SerialNumber, _
                    If(Connection Is Nothing, 0, Connection.BaudRate))
        End Sub

        Private Sub Connect(ByVal found As Boolean, ByVal BaudRate As Integer)
            Cleanup()
            mConnected = found AndAlso SimulatedField.ReaderPresent
            mBaudRate = BaudRate
            If Ready() Then RefreshReaderInformation()
        End Sub

        Public Sub Cleanup()
            mConnected = False
            mBuffer.Clear()
        End Sub

        Public Function SetBaudRate(ByVal BaudRate As Integer) As Boolean
            If Not Ready() Then Return False
            If BaudRate <= 0 Then Return Fail(ReaderCodeResponse.ERROR_INVALID_PARAMETER)
            mBaudRate = BaudRate
            mInfo.BaudRate = BaudRate
            Return Ok()
        End Function

        Public Function RefreshReaderInformation() As Boolean
            If Not Ready() Then Return False
            mInfo = New ReaderInformation With {.SerialNumber = SimulatedField.SerialNumber, .Model = "M5e", _
                .Firmware = "simulated", .Hardware = "simulated", .BaudRate = mBaudRate, .Region = mRegion, _
                .TxPower_dBm = mTxPower_cdBm / 100.0, .Antenna = mAntenna}
            Return Ok()
        End Function

        Public Function GetTemp(ByRef Temperature As Byte) As Boolean
            If Not Ready() Then Return False
            ' This returns SimulatedField.TemperatureC (30 unless a caller sets it), not a
            ' measurement; a real M5e reports the reading of its own temperature sensor.
            Temperature = SimulatedField.TemperatureC
            Return Ok()
        End Function

        Public Function EnableSupportForHighVolumeTagDensities(ByVal Antenna As Antennas) As Boolean
            If Not Ready() Then Return False
            mHighDensity = True
            Return Ok()
        End Function

        Public Function SetRegion(ByVal Region As RegionCodes) As Boolean
            If Not Ready() Then Return False
            If Not [Enum].IsDefined(GetType(RegionCodes), Region) Then Return Fail(ReaderCodeResponse.ERROR_INVALID_PARAMETER)
            mRegion = Region
            mInfo.Region = Region
            Return Ok()
        End Function

        Public Function SetReaderConfiguration(ByVal Code As ReaderConfigCode, ByVal Value As Byte) As Boolean
            If Not Ready() Then Return False
            mConfig(Code) = Value
            Return Ok()
        End Function

        ' Power in hundredths of a dBm.
        Public Function SetTxPower(ByVal Power As UShort) As Boolean
            If Not Ready() Then Return False
            If Power > 3000 Then Return Fail(ReaderCodeResponse.ERROR_INVALID_PARAMETER)
            mTxPower_cdBm = Power
            mInfo.TxPower_dBm = Power / 100.0
            Return Ok()
        End Function

        Public Function SetRxDecoderSeparationLoss(ByVal Loss As UShort) As Boolean
            If Not Ready() Then Return False
            mRxLoss = Loss
            Return Ok()
        End Function

        Public Function SetAntenna(ByVal TxAntenna As Antennas, ByVal RxAntenna As Antennas) As Boolean
            If Not Ready() Then Return False
            If Not [Enum].IsDefined(GetType(Antennas), TxAntenna) OrElse Not [Enum].IsDefined(GetType(Antennas), RxAntenna) Then
                Return Fail(ReaderCodeResponse.ERROR_INVALID_PARAMETER)
            End If
            mAntenna = TxAntenna
            mInfo.Antenna = TxAntenna
            Return Ok()
        End Function

        Public Function SetProtocolValue(ByVal Value As ProtocolValue, ByVal Protocol As ProtocolID, _
                                         ByVal Param1 As Byte, ByVal Param2 As Byte) As Boolean
            If Not Ready() Then Return False
            If Protocol <> ProtocolID.Gen2 Then Return Fail(ReaderCodeResponse.ERROR_INVALID_PARAMETER)
            mProtocol(Value) = New Byte() {Param1, Param2}
            Return Ok()
        End Function

        Public Function ClearTagBuffer() As Boolean
            If Not Ready() Then Return False
            mBuffer.Clear()
            Return Ok()
        End Function

        Public Function GetTagsWithSerializedTID(ByRef TagCount As Byte, ByVal TimeOut As UShort) As Boolean
            Return Inventory(TagCount, TimeOut)
        End Function

        ' The TID words buffered are always the tag's whole TID; Address and WordCount are not used.
        Public Function GetTagIDs(ByVal Antenna As AntennaSelection, ByVal Bank As C1G2.MemoryBank, ByVal Address As UInteger, _
                                  ByVal WordCount As Byte, ByRef TagCount As Byte, ByVal TimeOut As UShort) As Boolean
            TagCount = 0
            If Not Ready() Then Return False
            If Bank <> C1G2.MemoryBank.TID Then Return Fail(ReaderCodeResponse.ERROR_INVALID_PARAMETER)
            Return Inventory(TagCount, TimeOut)
        End Function

        ' An inventory round takes some time on the air: up to InventoryRound_ms of the timeout.
        Private Const InventoryRound_ms As Integer = 25

        Private Function Inventory(ByRef TagCount As Byte, ByVal TimeOut As UShort) As Boolean
            TagCount = 0
            If Not Ready() Then Return False
            System.Threading.Thread.Sleep(Math.Min(CInt(TimeOut), InventoryRound_ms))
            SimulatedField.Sense()
            Dim found As List(Of SimulatedTag) = SimulatedField.Tags
            Dim rssi As SByte = CSByte(Math.Round(mTxPower_cdBm / 100.0) - 70)
            For Each t As SimulatedTag In found
                Dim tid As String = t.TIDString
                mBuffer.RemoveAll(Function(b) b.TIDString = tid)
                mBuffer.Add(New C1G2.RFIDTag(t.EPC, t.TID, CInt(mAntenna), rssi))
            Next
            TagCount = CByte(Math.Min(found.Count, 255))
            If found.Count = 0 Then Return Fail(ReaderCodeResponse.ERROR_NO_TAGS_FOUND)
            Return Ok()
        End Function

        ' Hands back up to MaxTagsPerResponse buffered tags and removes them from the buffer.
        Public Function GetMetadataFromTagBuffer(ByVal Flags As MetaDataFlags, ByRef Tags As List(Of C1G2.RFIDTag)) As Boolean
            Tags = New List(Of C1G2.RFIDTag)
            If Not Ready() Then Return False
            Dim n As Integer = Math.Min(MaxTagsPerResponse, mBuffer.Count)
            Tags.AddRange(mBuffer.GetRange(0, n))
            mBuffer.RemoveRange(0, n)
            Return Ok()
        End Function

        Public Function GetTagBufferCount(ByRef Count As Integer) As Boolean
            Count = 0
            If Not Ready() Then Return False
            Count = mBuffer.Count
            Return Ok()
        End Function

        ' Writes Data into EPC memory (word 2 is the first EPC word, after CRC and PC) of the tags the
        ' filter selects.
        Public Function WriteTagData(ByVal AccessPassword As UInteger, ByVal Bank As C1G2.MemoryBank, ByVal WordAddress As UInteger, _
                                     ByVal Filter As SelectFilter, ByVal Data As UShort(), ByVal TimeOut As UShort) As Boolean
            ' AccessPassword is never checked, so this writes any tag, whatever its lock state; on
            ' real Gen2 tags, a locked EPC bank takes a write only after access with the matching
            ' password.
            If Not Ready() Then Return False
            If Bank <> C1G2.MemoryBank.EPC OrElse WordAddress < 2 OrElse Not RenleTro.Utility.ArrayEx.HasData(Data) Then
                Return Fail(ReaderCodeResponse.ERROR_INVALID_PARAMETER)
            End If
            SimulatedField.Sense()
            Dim targets As List(Of SimulatedTag) = SimulatedField.Tags.FindAll(Function(t) Filter Is Nothing OrElse Filter.Matches(t))
            If targets.Count = 0 Then Return Fail(ReaderCodeResponse.ERROR_NO_TAGS_FOUND)
            If Filter Is Nothing AndAlso targets.Count > 1 Then Return Fail(ReaderCodeResponse.ERROR_MULTIPLE_TAGS_FOUND)
            Dim start As Integer = CInt(WordAddress) - 2
            For Each t As SimulatedTag In targets
                Dim epc As UShort() = t.EPC
                If start + Data.Length > epc.Length Then ReDim Preserve epc(start + Data.Length - 1)
                Array.Copy(Data, 0, epc, start, Data.Length)
                t.EPC = epc
                SimulatedField.Store(t)
            Next
            Return Ok()
        End Function

        ' Writes the one tag in the field.
        Public Function WriteTagData(ByVal AccessPassword As UInteger, ByVal Bank As C1G2.MemoryBank, ByVal WordAddress As UInteger, _
                                     ByVal Data As UShort()) As Boolean
            Return WriteTagData(AccessPassword, Bank, WordAddress, Nothing, Data, 500)
        End Function

        Private Function Ready() As Boolean
            If isConnected Then Return True
            mConnected = False
            Return Fail(ReaderCodeResponse.ERROR_NOT_CONNECTED)
        End Function

        Private Function Fail(ByVal code As ReaderCodeResponse) As Boolean
            mLastError = code
            Return False
        End Function

        Private Function Ok() As Boolean
            mLastError = ReaderCodeResponse.SUCCESS
            Return True
        End Function
    End Class

End Namespace
